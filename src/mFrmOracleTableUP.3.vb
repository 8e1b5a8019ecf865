' Checks an Oracle schema and adds missing columns or a missing table, behind an operator login.
' Load opens the database and copies the XML settings into globals. Shown builds the header and
' function-key panel, loops until a valid operator is chosen, then either runs at once from the
' command line or waits for keys. Each update routine fills TableUpData slots 1..n, probes them
' with FncTable_Check, adds missing columns through FncTABLE_UP, and reports the result on a label
' and in the log. mcmdMate and drdMate are reused by every probe, and mblnChk_Cancel and
' mblnERR_On tie the operator lookup routines together.
Imports clsTANTO
Imports Oracle.DataAccess.Client

Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

    '機能キー定数

    Private Sub mFrmOracleTableUP_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The operator, operator level and last CSV write path are put back into the settings
        ' object, since subTANTO_OK may have changed the first two during the session; "####0"
        ' gives operator 12 as "12", unpadded.
        gobjCommDB.Xml初期設定.Xml担当者 = Format(glngIni担当者, "####0")
        gobjCommDB.Xml初期設定.Xml担当Level = Format(gintIni担当Level, "0")
        gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast = gstrIniCSV_WRITE_PATHLast

        gobjCommDB.psb共通終了()
        ' After this gobjCommDB is Nothing, so nothing may use the shared object once the form has
        ' closed.
        gobjCommDB.mcnnMate.Close()
        gobjCommDB = Nothing
        gobjTANTO = Nothing

    End Sub
    Private Sub mFrmOracleTableUP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Shown later in header slot 2.
        gstrVER = "Ver " & Me.ProductVersion
        gstrAPL_PATH = Application.StartupPath
        ' Set on the shared object before the start call that follows.
        gobjCommDB.mstrPATH = gstrAPL_PATH
        '開始
        If gobjCommDB.pfc共通開始() = False Then
            MsgBox("プログラム開始できませんでした。強制終了いたします。")
            ' Ends the program at once; the settings below are then not read.
            End
        End If
        If gobjCommDB.pfcDBOpen() = False Then
            MsgBox("データベースに接続できませんでした。強制終了いたします。")
            End
        End If
        ' One connection is shared: operator checks, master lookups and the schema probes (through
        ' mcmdMate) all run on it.
        gobjTANTO.mcnnMate = gobjCommDB.mcnnMate
        mcnnMate = gobjCommDB.mcnnMate
        gobjTANTO.mobjcommDB = gobjCommDB

        '日付
        gobjCommDB.pfcGetSysdate()
        ' pfcGetSysdate fills mintSYSDATE and mintSYSDATE_Time from the database clock; the start
        ' date and time are kept from it.
        gintSTART_Date = gobjCommDB.mintSYSDATE
        gintSTART_Time = gobjCommDB.mintSYSDATE_Time

        '初期ファイル

        gintIni会社 = gobjCommDB.Xml初期設定.Xml会社
        ' Later code reads these globals, not the settings object: the company goes to operator
        ' checks and lookups, and store and terminal go to the header.
        gintIni店舗 = gobjCommDB.Xml初期設定.Xml店舗
        gstrIni名称 = gobjCommDB.Xml初期設定.Xml名称
        gintIni端末 = gobjCommDB.Xml初期設定.Xml端末
        gstrIni端末名称 = gobjCommDB.Xml初期設定.Xml端末名称
        glngIni担当者 = gobjCommDB.Xml初期設定.Xml担当者
        gintInt複数起動 = gobjCommDB.Xml初期設定.Xml複数起動
        gstrIniオラクル = gobjCommDB.Xml初期設定.Xmlオラクル

        gstrIniCSV_READ_PATH = gobjCommDB.Xml初期設定.XmlCSV_READ_PATH
        gstrIniCSV_READ_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_READ_PATHLast
        gintIniCSV_READ_Last = gobjCommDB.Xml初期設定.XmlCSV_READ_Last

        gstrIniCSV_WRITE_PATH = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATH
        gstrIniCSV_WRITE_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast
        gintIniCSV_WRITE_Last = gobjCommDB.Xml初期設定.XmlCSV_WRITE_Last

        gstrIniEXCEL_PATH = gobjCommDB.Xml初期設定.XmlEXCEL_PATH
        gstrIniPDF_PATH = gobjCommDB.Xml初期設定.XmlPDF_PATH
        gstrIniLOG_PATH = gobjCommDB.Xml初期設定.XmlLOG_PATH
        gstrIniLOG = gobjCommDB.Xml初期設定.XmlLOG

        gintIni端末Level = gobjCommDB.Xml初期設定.Xml端末Level
        gintIni担当Level = gobjCommDB.Xml初期設定.Xml担当Level
        gintIniメンテMode = gobjCommDB.Xml初期設定.XmlメンテMode

        gblnIni実行chk = gobjCommDB.Xml初期設定.Xml実行チェック
        gintIniSuperPassWord = gobjCommDB.Xml初期設定.XmlSuperPassWord
        gintIniPrintNo = gobjCommDB.Xml初期設定.XmlPrintNo
        gintIni検索 = gobjCommDB.Xml初期設定.Xml検索
        gintIni処理店舗 = gobjCommDB.Xml初期設定.Xml処理店舗
    End Sub
    Private Sub FrmOracleTableUP_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Both panels are initialised before their arrays are filled; header slot 9 is left for
        ' the operator name set by the login routines.
        CntHP.mcntHP_Init()
        CntFP.mcntFP_Init()

        CntHP.mcntHP_NAME(0) = "Mate81 OracleTableアップデート"
        ' The caption is blanked; the title is shown in header slot 0 instead.
        Me.Text = " "
        CntHP.mcntHP_NAME(1) = gstrPGMID
        CntHP.mcntHP_NAME(2) = gstrVER
        CntHP.mcntHP_NAME(3) = "店舗番号:"
        CntHP.mcntHP_NAME(4) = Format(gintIni店舗, "####0")
        CntHP.mcntHP_NAME(5) = "端末番号:"
        CntHP.mcntHP_NAME(6) = Format(gintIni端末, "####0")
        CntHP.mcntHP_NAME(7) = "担当者:"
        CntHP.mcntHP_NAME(8) = Format(glngIni担当者, "####0")
        CntHP.mcntHP_Disp()

        ' mcntFPintF_FUNC marks which keys respond; F3 and F5 to F11 get labels but stay disabled,
        ' and only 0, 1, F実行, F担当 and F設定 are enabled.
        CntFP.mcntFPintF_FUNC(0) = True
        CntFP.mcntFPintF_FUNC(1) = True

        CntFP.mcntFPstrL_NAME(1) = "F1"
        CntFP.mcntFPstrB_NAME(1) = "終了"
        CntFP.mcntFPcolBColor(1) = Color.LightCoral
        CntFP.mcntFPcolFColor(1) = Color.Black

        CntFP.mcntFPintF_FUNC(3) = False
        CntFP.mcntFPstrL_NAME(3) = "F3"
        CntFP.mcntFPstrB_NAME(3) = "中止"
        CntFP.mcntFPcolBColor(3) = Color.LightPink
        CntFP.mcntFPcolFColor(3) = Color.Red

        CntFP.mcntFPintF_FUNC(5) = False
        CntFP.mcntFPstrL_NAME(5) = "F5"
        CntFP.mcntFPstrB_NAME(5) = "フリー"
        CntFP.mcntFPcolBColor(5) = gcolBフリー
        CntFP.mcntFPcolFColor(5) = gcolFフリー

        CntFP.mcntFPintF_FUNC(6) = False
        CntFP.mcntFPstrL_NAME(6) = "F6"
        CntFP.mcntFPstrB_NAME(6) = "新規"
        CntFP.mcntFPcolBColor(6) = gcolB新規
        CntFP.mcntFPcolFColor(6) = gcolF新規

        CntFP.mcntFPintF_FUNC(7) = False
        CntFP.mcntFPstrL_NAME(7) = "F7"
        CntFP.mcntFPstrB_NAME(7) = "変更"
        CntFP.mcntFPcolBColor(7) = gcolB変更
        CntFP.mcntFPcolFColor(7) = gcolF変更

        CntFP.mcntFPintF_FUNC(8) = False
        CntFP.mcntFPstrL_NAME(8) = "F8"
        CntFP.mcntFPstrB_NAME(8) = "削除"
        CntFP.mcntFPcolBColor(8) = gcolB削除
        CntFP.mcntFPcolFColor(8) = gcolF削除

        CntFP.mcntFPintF_FUNC(9) = False
        CntFP.mcntFPstrL_NAME(9) = "F9"
        CntFP.mcntFPstrB_NAME(9) = "出力"
        CntFP.mcntFPcolBColor(9) = gcolB印字
        CntFP.mcntFPcolFColor(9) = gcolF印字

        CntFP.mcntFPintF_FUNC(F検索) = False
        CntFP.mcntFPstrL_NAME(F検索) = "F11"
        CntFP.mcntFPstrB_NAME(F検索) = "検索"
        CntFP.mcntFPcolBColor(F検索) = Color.LightGray
        CntFP.mcntFPcolFColor(F検索) = Color.Black

        CntFP.mcntFPintF_FUNC(F実行) = True
        CntFP.mcntFPstrL_NAME(F実行) = "F12"
        CntFP.mcntFPstrB_NAME(F実行) = "実行"
        CntFP.mcntFPcolBColor(F実行) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(F実行) = Color.DarkGreen

        CntFP.mcntFPintF_FUNC(F担当) = True
        ' The trailing space keeps these labels distinct from the plain "F1" and "F5" labels.
        CntFP.mcntFPstrL_NAME(F担当) = "F1 "
        CntFP.mcntFPstrB_NAME(F担当) = "担当者"
        CntFP.mcntFPcolBColor(F担当) = Color.LightGray
        CntFP.mcntFPcolFColor(F担当) = Color.Black

        CntFP.mcntFPintF_FUNC(F設定) = True
        CntFP.mcntFPstrL_NAME(F設定) = "F5 "
        CntFP.mcntFPstrB_NAME(F設定) = "設定"
        CntFP.mcntFPcolBColor(F設定) = Color.LightGray
        CntFP.mcntFPcolFColor(F設定) = Color.Black

        ' Enabled flags 1..24 are kept in Fkey so subFkey_Function can restore them after a lookup
        ' dialog; index 0 is not copied.
        For intIdx As Integer = 1 To 24
            Fkey(intIdx) = CntFP.mcntFPintF_FUNC(intIdx)
        Next
        CntFP.cntsubFP_Disp(1)
        mblnChk_Cancel = False
        ' First check of the stored operator, with no password prompt; an unknown code opens the
        ' operator picker.
        subTANTO_Get(False)

        ' Slot 8 is reloaded from glngIni担当者, which subTANTO_OK updates on success. Example:
        ' settings hold 0, so "0" gives CLng 0 <= 0 and the lookup repeats until a positive
        ' operator is accepted.
        CntHP.mcntHP_NAME(8) = Format(glngIni担当者, "####0")
        Do While CLng(CntHP.mcntHP_NAME(8)) <= 0
            subTANTO_Get(False)
        Loop

        CntHP.mcntHP_Disp()
        ' Runs only after a valid operator is in place.
        subCommand_処理()

    End Sub
    Private Sub subCommand_処理()
        Dim strVal() As String

        ' With no command-line arguments Split yields one empty element, so the form stays
        ' interactive; any argument runs Sub処理実行_Go and then closes the form, which also writes
        ' the settings back.
        strVal = Split(Command(), ",")

        If strVal(0) = vbNullString Then
            Exit Sub
        End If

        Call Sub処理実行_Go()
        Me.Close()


    End Sub
    Private Sub subFkey_Function()
        For intIdx As Integer = 1 To 24
            ' Restores the snapshot taken in the Shown handler and redraws panel page 1.
            CntFP.mcntFPintF_FUNC(intIdx) = Fkey(intIdx)
        Next
        CntFP.cntsubFP_Disp(1)
    End Sub
    Private Sub FrmOracleTableUP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim int項目Idx As Integer

        ' Holding Shift shows panel page 2, and the KeyUp handler returns to page 1.
        If e.KeyCode = Keys.ShiftKey Then
            CntFP.cntsubFP_Disp(2)

        ElseIf e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F24 Then
            ' Keys.F1 is 112, so subtracting 111 maps F1 to 1 and F12 to 12, matching the panel
            ' indexes.
            CntFP.cntFkey_Down_Chk(e.KeyCode - 111)

        ElseIf e.KeyCode = Keys.Home Then
            ' The active control's Tag indexes mudt項目Data; a positive mintHome means the field has
            ' a master lookup.
            int項目Idx = CInt(Me.ActiveControl.Tag)
            If mudt項目Data(int項目Idx).mintHome > 0 Then
                subHome_Key_Down(int項目Idx)
            End If
        End If
    End Sub
    Private Sub FrmOracleTableUP_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.ShiftKey Then
            CntFP.cntsubFP_Disp(1)
        End If
        e.Handled = True
    End Sub
    Private Sub CntFP_cntFkey_Down(e As Integer) Handles CntFP.cntFkey_Down
        '    '各個別イベント
        Select Case e
            ' Index 1 closes the form, which triggers the FormClosed write-back.
            Case 1
                Me.Close()
            Case F実行
                Call sub実行処理()
            Case F担当
                ' Setting the flag makes any operator check skip until the picker returns;
                ' subHome_Key_Down maps tag 0 to the operator master.
                mblnChk_Cancel = True
                subHome_Key_Down(0)
            Case F設定
                Dim objFrmOracleTableUP設定 As FrmOracleTableUP_設定
                objFrmOracleTableUP設定 = New FrmOracleTableUP_設定

                objFrmOracleTableUP設定.ShowDialog()
                objFrmOracleTableUP設定 = Nothing
                ' Redraws page 1 in case Shift state changed while the dialog was open.
                CntFP.cntsubFP_Disp(1)

        End Select
        ' e is passed ByVal, so this only clears the local copy.
        e = 0

    End Sub
    Private Sub subHome_Key_Down(ByVal intTag As Integer)
        Dim objfrmMASTER_GET As frmMASTER_GET.mfrmMASTER_GET
        Dim intInMast As Integer

        ' Index 0 is reserved for the operator lookup and forced to type 14 on every call, so tag
        ' 0 always lands in the Case 14 branch below.
        mudt項目Data(0).mintHome = 14

        intInMast = mudt項目Data(intTag).mintHome

        objfrmMASTER_GET = New frmMASTER_GET.mfrmMASTER_GET

        With objfrmMASTER_GET
            .mobjCmn = gobjCommDB
            .mcnnMate = gobjCommDB.mcnnMate
            .mblnInCond1_Flag = False                                   'CONDITION1を使用するか
            .mstrInCond1_Name = ""                                      'CONDITION1に表示する文字列
            .mlngInCond1_From = 0                                       'CONDITION1 From
            .mlngInCond1_To = 0                                         'CONDITION1 To
            .mblnInCond2_Flag = False                                   'CONDITION2を使用するか
            .mstrInCond2_Name = ""                                      'CONDITION2に表示する文字列
            .mlngInCond2_From = 0                                       'CONDITION2 From
            .mlngInCond2_To = 0                                         'CONDITION2 To
            .mintInMaster = intInMast                         '条件　マスタータイプ。 14=TANTO,24=NozzleKOM,7=Customer,5=BUNRUI1
            .mintInKaisya = gintIni会社

            ' While True, subTANTO_Get skips the check and only redraws the header; a cancelled
            ' dialog leaves it True until subTANTO_Get resets it at its end.
            mblnChk_Cancel = True

            Select Case .mintInMaster
                ' Only type 5 adds a range condition, labelled 分類 and limited to 0..9999.
                Case 5
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "分類:"
                    .mlngInCond1_From = 0
                    .mlngInCond1_To = 9999

            End Select

            ' The dialog grows to 500 for one condition row and 525 for two.
            If .mblnInCond1_Flag Then
                .Height = 500
                If .mblnInCond2_Flag Then
                    .Height = 525
                End If
            End If
            .ShowDialog()

            If .mblnOutFlag = True Then
                Select Case .mintInMaster
                    Case 14
                        ' Code 12 becomes "0012"; subTANTO_Get(True) then validates it and asks
                        ' for a password when the operator has one.
                        CntHP.mcntHP_NAME(8) = Format(.mlngOutCD, "0000")
                        mblnChk_Cancel = False
                        subTANTO_Get(True)

                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

                        subFkey_Function()


                End Select
            Else

                ' On cancel only the operator lookup restores the function keys; other fields keep
                ' their current state.
                If intTag = 0 Then
                    subFkey_Function()

                End If
            End If

        End With
        ' A new dialog is created for each lookup and disposed here.
        objfrmMASTER_GET.Dispose()
        objfrmMASTER_GET = Nothing
    End Sub
    Private Sub subTANTO_Get(ByVal blnCheck As Boolean)
        Dim Ret As Boolean
        Dim lngTANTO As Long

        ' The error flag starts True, and only subTANTO_OK clears it.
        mblnERR_On = True

        If mblnChk_Cancel = False Then

            ' Header slot 8 is the input; it must hold a number, since CLng is applied to it.
            lngTANTO = CLng(CntHP.mcntHP_NAME(8))

            gobjTANTO.mintKAISYA = gintIni会社
            gobjTANTO.mlngCD = lngTANTO
            Ret = gobjTANTO.fncTANTO_Check()

            If Ret = True Then           '担当者マスター内にあり
                If blnCheck = False Then
                    subTANTO_OK(lngTANTO)
                Else
                    ' A password of 0 means none is required; otherwise gobjPassWord is shown
                    ' modally and its value is compared.
                    If gobjTANTO.mintPassWord = 0 Then
                        subTANTO_OK(lngTANTO)
                    Else
                        gobjPassWord.ShowDialog()
                        If gobjTANTO.mintPassWord = gobjPassWord.mintPassWord Then
                            subTANTO_OK(lngTANTO)
                        Else
                            MsgBox("パスワードが違います。担当者入力できません")
                            mblnERR_On = True
                            ' A wrong password puts back the previous operator, formatted as
                            ' "00012", and reopens the picker, which calls this routine again on a
                            ' new selection.
                            CntHP.mcntHP_NAME(8) = Format(glngIni担当者, "00000")
                            subHome_Key_Down(0)
                        End If

                    End If
                End If
            Else
                ' An unknown code shows 担当者未登録 in slot 9 and reopens the picker, so the user stays
                ' in the lookup until a valid operator is picked or the dialog is cancelled.
                CntHP.mcntHP_NAME(9) = "担当者未登録"
                mblnERR_On = True
                subHome_Key_Down(0)

            End If
        End If

        CntHP.mcntHP_Disp()

        mblnChk_Cancel = False
    End Sub

    Private Sub subTANTO_OK(ByVal lngTANTO As Long)

        ' Accepting operator 12 shows "00012" and its name, and updates the operator and level
        ' globals that are saved on close.
        CntHP.mcntHP_NAME(8) = Format(lngTANTO, "00000")
        CntHP.mcntHP_NAME(9) = gobjTANTO.mstrTANTO_Name
        glngIni担当者 = lngTANTO
        gintIni担当Level = gobjTANTO.mintLevel
        mblnERR_On = False
    End Sub

    ''' <summary>
    ''' Probes columns 1..intCO by selecting each from one row; an empty table still succeeds, so
    ''' only the column's existence decides. intFlag becomes 1 when present and 0 when the query
    ''' fails, and the result is True only if every column is present.
    ''' </summary>
    Private Function FncTable_Check(ByVal intCO As Integer) As Boolean
        Dim strSQL As String
        Dim intIdx As Integer

        FncTable_Check = True

        strSQL = ""

        For intIdx = 1 To intCO

            ' Table and column names are joined straight into the SQL from the TableUpData slots
            ' filled by the caller.
            strSQL = " SELECT " & TableUpData(intIdx).strCULUNM & " FROM " & TableUpData(intIdx).strTable & " WHERE ROWNUM = 1 "

            Try
                If mcmdMate Is Nothing Then
                    ' The command is created once and reused by later probes; FncKAKHN_TR_Check
                    ' relies on it already existing.
                    mcmdMate = gobjCommDB.mcnnMate.CreateCommand()
                End If

                With mcmdMate
                    .CommandText = strSQL
                    .Connection = mcnnMate
                End With

                drdMate = mcmdMate.ExecuteReader

                TableUpData(intIdx).intFlag = 1

            Catch exp As Exception      'エラーがあった場合の処理
                TableUpData(intIdx).intFlag = 0
                FncTable_Check = False

            End Try

            ' The reader is closed after each probe so the next ExecuteReader can run; after a
            ' failed query drdMate may still be the earlier, already closed reader.
            If Not drdMate Is Nothing AndAlso Not drdMate.IsClosed Then
                drdMate.Close()
            End If

        Next

    End Function

    Private Function FncSeq_Check(ByVal strName As String) As Boolean
        Dim strSQL As String

        FncSeq_Check = True

        strSQL = ""

        ' Quotes are doubled to keep the literal intact; the match is exact, so the name must be
        ' given as Oracle stores it, normally in upper case.
        strSQL = " SELECT * FROM  user_sequences WHERE sequence_name = '" & Replace(strName, "'", "''") & "'"

        Try
            If mcmdMate Is Nothing Then
                mcmdMate = gobjCommDB.mcnnMate.CreateCommand()
            End If

            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With

            drdMate = mcmdMate.ExecuteReader

            ' Any row means the sequence exists.
            If drdMate.HasRows = True Then
                FncSeq_Check = True
            Else
                FncSeq_Check = False
            End If

        Catch exp As Exception      'エラーがあった場合の処理
            FncSeq_Check = False

        End Try

        If Not drdMate Is Nothing AndAlso Not drdMate.IsClosed Then
            drdMate.Close()
        End If

    End Function
    Private Function FncTABLE_UP(ByVal intCO As Integer) As Boolean
        Dim strSQL As String
        Dim intIdx As Integer

        FncTABLE_UP = True

        For intIdx = 1 To intCO
            ' Only slots flagged 0 by FncTable_Check are altered, so that check must run first.
            ' Slot 1 of Fnc営業日_営業時間 gives "ALTER TABLE EIGYO  ADD  ( EIGYOU_TIME  NUMBER(3,0) )".
            If TableUpData(intIdx).intFlag = 0 Then
                strSQL = "ALTER TABLE " & TableUpData(intIdx).strTable & "  ADD  ( " &
                TableUpData(intIdx).strCULUNM & " " & TableUpData(intIdx).strteigi & ")" _
                & vbCrLf

                If FncSQL_write_Exec(strSQL) = True Then

                Else
                    ' Stops at the first failed ALTER; columns added before it stay, since Oracle
                    ' DDL commits implicitly.
                    FncTABLE_UP = False
                    Exit For
                End If
            End If
        Next

    End Function
    Private Function Fnc営業日_営業時間() As Boolean

        Fnc営業日_営業時間 = True
        ' Both slots are set together because FncTable_Check and FncTABLE_UP read exactly slots
        ' 1..2; the trailing spaces in the names are harmless in the SQL.
        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "EIGYO"
        TableUpData(1).strCULUNM = "EIGYOU_TIME "
        TableUpData(1).strteigi = "NUMBER(3,0) "
        TableUpData(1).strTeigiP = ""

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "EIGYO"
        TableUpData(2).strCULUNM = "POINT_BAI "
        TableUpData(2).strteigi = "NUMBER(4,0) "
        TableUpData(2).strTeigiP = ""

        ' When both columns already exist, nothing is altered and the step is logged as skipped.
        If FncTable_Check(2) = True Then
            lblEigyou_Time.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " , " & "営業日MF　営業時間 追加" & " スキップ")
        Else
            lblEigyou_Time.Text = "Working"

            If FncTABLE_UP(2) = True Then
                lblEigyou_Time.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , " & "営業日MF　営業時間 追加　ＯＫ")
            Else
                Fnc営業日_営業時間 = False
                lblEigyou_Time.Text = "ＮＧ"

            End If
        End If

        ' The work runs on the UI thread, so the label is repainted explicitly to show the result.
        Call lblEigyou_Time.Refresh()

    End Function
    Private Function Fncその他_Value3Value4() As Boolean

        Fncその他_Value3Value4 = True
        ' Same pattern as the EIGYO step, for SNAME columns VALUE3 and VALUE4 as NUMBER(16,2).
        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "SNAME"
        TableUpData(1).strCULUNM = "VALUE3"
        TableUpData(1).strteigi = "NUMBER(16,2)"
        TableUpData(1).strTeigiP = ""

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "SNAME"
        TableUpData(2).strCULUNM = "VALUE4"
        TableUpData(2).strteigi = "NUMBER(16,2)"
        TableUpData(2).strTeigiP = ""

        If FncTable_Check(2) = True Then
            lblSname_v3v4.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " , " & "その他MF　Value3Value4 追加" & " スキップ")
        Else
            lblSname_v3v4.Text = "Working"

            If FncTABLE_UP(2) = True Then
                lblSname_v3v4.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , " & "その他MF　Value3Value4 追加　ＯＫ")
            Else
                Fncその他_Value3Value4 = False
                lblSname_v3v4.Text = "ＮＧ"

            End If
        End If

        Call lblSname_v3v4.Refresh()
    End Function
    Private Function Fnc価格変更ＴＲ_新規() As Boolean

        Fnc価格変更ＴＲ_新規 = True
        If FncKAKHN_TR_Check() = True Then

            ' Repaints the whole form so lblKAKHN shows its new text at once.
            Me.Refresh()
        Else
            Fnc価格変更ＴＲ_新規 = False
        End If

    End Function
    Public Function FncKAKHN_TR_Check() As Boolean
        Dim strSQL As String

        FncKAKHN_TR_Check = True

        ' Existence test only: if KAKHN or its KAISYA column cannot be queried, the exception path
        ' creates the table.
        strSQL = " SELECT KAISYA FROM KAKHN  WHERE ROWNUM = 1 "

        Try
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With

            drdMate = mcmdMate.ExecuteReader

            lblKAKHN.Text = "Pass"

        Catch exp As Exception      'エラーがあった場合の処理
            ' FncKAKHN_TR_Create runs inside a transaction that is committed on success and rolled
            ' back on failure; the label and the return value report which happened.
            mtrnOracle = mcnnMate.BeginTransaction()

            If FncKAKHN_TR_Create() = True Then
                lblKAKHN.Text = "ＯＫ"
                mtrnOracle.Commit()
                gobjCommDB.psbログ出力(gstrPGMID & " , " & "価格変更TABLEを新規作成しました。")
            Else
                mtrnOracle.Rollback()
                lblKAKHN.Text = "ＮＧ"
                FncKAKHN_TR_Check = False
            End If

        End Try

        If Not drdMate Is Nothing Then
            drdMate.Close()
        End If

    End Function
End Class
