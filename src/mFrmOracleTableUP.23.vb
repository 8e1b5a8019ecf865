' Upgrades the Oracle schema one change at a time, and reports each step's outcome on its own form
' label as Pass, Working, ＯＫ or ＮＧ. Missing tables are detected by running a one-row SELECT
' through the shared mcmdMate command on mcnnMate and treating any exception as absence, after
' which a companion function sends the CREATE TABLE. Missing columns are handled in one of two
' ways. Some steps describe them in slots 1 to n of the shared TableUpData array and pass the
' count n to FncTable_Check and FncTABLE_UP. Others compare the precision from GetNumberLength
' with an expected value before sending a hand-written ALTER. DDL sent from here goes through
' FncSQL_write_Exec, whose Boolean decides ＯＫ or ＮＧ and the False return callers see.
Imports System.Xml                              'ADD 2012/04/24

Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

#Region "定数宣言"
#End Region

#Region "ALTER文の実行"
    ''' <summary>
    ''' ALTER文(ZAITZ)の実行
    ''' </summary>
    ''' <param name="column"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' 作成　2020/07/31
    ''' </remarks>
    Private Function FncZAITZ_Alter(column As String) As Boolean
        ' Starts True and is cleared only when FncSQL_write_Exec reports failure; no existence
        ' check is made first, so the ALTER is sent even for a column ZAITZ already has, and the
        ' result is whatever FncSQL_write_Exec returns for it.
        Dim RtnFncZAITZ_Alter As Boolean = True
        ''ALTER文作成
        Dim strSQL As String = "ALTER TABLE" + " ZAITZ" + " ADD " + " ( " + column + " ) " + vbCrLf
        If FncSQL_write_Exec(strSQL) Then

        Else
            RtnFncZAITZ_Alter = False
        End If

        Return RtnFncZAITZ_Alter


    End Function


#End Region

#Region "商品カタログ　新規作成"
    ''' <summary>
    ''' 商品カタログ　新規作成
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' 作成　2018/02/19
    ''' </remarks>
    Private Function Fnc商品カタログ_新規作成() As Boolean
        ' Stays True both when SYCATA already exists and when it is created here; it becomes False
        ' only when the CREATE fails.
        Dim RtnFnc商品カタログ_新規作成 As Boolean = True

        Dim strSQL As String
        ' ROWNUM = 1 limits the probe to at most one row, and the rows are never read, so an empty
        ' SYCATA still passes; only a statement that throws, such as one on a table that does not
        ' exist, sends control to the Catch that creates it.
        strSQL = " SELECT KAISYA FROM SYCATA WHERE ROWNUM = 1 "


        Try

            ' mcmdMate, mcnnMate and drdMate are shared form members, so this overwrites whatever
            ' command text an earlier step left; every probe sets its own text before executing.
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With

            '商品カタログ　存在チェック
            drdMate = mcmdMate.ExecuteReader()
            ' Closed straight away because only the success of ExecuteReader matters; an open
            ' reader would keep the shared connection busy for the next step's command.
            drdMate.Close()

            ' Reaching this line means the SELECT ran, so the table is taken as present and
            ' nothing is created or logged.
            lblSyCata.Text = "Pass"


        Catch ex As Exception
            '次処理へ
            lblSyCata.Text = "Working"
            ' Refresh repaints now so "Working" is visible while the CREATE runs synchronously on
            ' the UI thread.
            lblSyCata.Refresh()
            ' Any exception from the probe leads here, not only a missing table, so a connection
            ' error also triggers a CREATE attempt whose Boolean then decides ＯＫ or ＮＧ.
            If Fnc商品カタログ_Create() Then
                lblSyCata.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , " & "商品カタログ　新規作成OK")
            Else
                lblSyCata.Text = "ＮＧ"
                RtnFnc商品カタログ_新規作成 = False
            End If
        End Try

        ' Repaints the final Pass, ＯＫ or ＮＧ text on every path.
        lblSyCata.Refresh()

        Return RtnFnc商品カタログ_新規作成

    End Function
    ''' <summary>
    ''' Builds the CREATE TABLE for SYCATA and returns FncSQL_write_Exec's result unchanged.
    ''' </summary>
    Private Function Fnc商品カタログ_Create() As Boolean
        Dim RTN As Boolean = True

        Dim STRsQL As String
        STRsQL = ""
        STRsQL = STRsQL & "CREATE TABLE　SYCATA "
        STRsQL = STRsQL & "("
        ' KAISYA and JAN are NOT NULL with default 0 and together form the primary key below, so a
        ' row inserted without either gets 0 there, and a second such row with the same pair is
        ' rejected by the key.
        STRsQL = STRsQL & "   KAISYA            NUMBER(03,0)  DEFAULT 0   NOT NULL"
        STRsQL = STRsQL & "  ,JAN               NUMBER(14,0)  DEFAULT 0   NOT NULL"
        ' NM1 to NM10 and PGMID default to a single space, and SETDATE to TNMTNO default to 0, so
        ' a row inserted with only the key columns holds no NULLs.
        STRsQL = STRsQL & "  ,NM1               VARCHAR2(15)  DEFAULT ' ' "
        STRsQL = STRsQL & "  ,NM2               VARCHAR2(15)  DEFAULT ' ' "
        STRsQL = STRsQL & "  ,NM3               VARCHAR2(15)  DEFAULT ' ' "
        STRsQL = STRsQL & "  ,NM4               VARCHAR2(15)  DEFAULT ' ' "
        STRsQL = STRsQL & "  ,NM5               VARCHAR2(15)  DEFAULT ' ' "
        STRsQL = STRsQL & "  ,NM6               VARCHAR2(15)  DEFAULT ' ' "
        STRsQL = STRsQL & "  ,NM7               VARCHAR2(15)  DEFAULT ' ' "
        STRsQL = STRsQL & "  ,NM8               VARCHAR2(15)  DEFAULT ' ' "
        STRsQL = STRsQL & "  ,NM9               VARCHAR2(15)  DEFAULT ' ' "
        STRsQL = STRsQL & "  ,NM10              VARCHAR2(15)  DEFAULT ' ' "
        ' The three date columns hold at most eight digits and KOSTIME at most six: 12345678 fits
        ' SETDATE, while 123456789 does not.
        STRsQL = STRsQL & "  ,SETDATE           NUMBER(8,0)   DEFAULT 0 "
        STRsQL = STRsQL & "  ,HENDATE           NUMBER(8,0)   DEFAULT 0 "
        STRsQL = STRsQL & "  ,KOSDATE           NUMBER(8,0)   DEFAULT 0 "
        STRsQL = STRsQL & "  ,KOSTIME           NUMBER(6,0)   DEFAULT 0 "
        STRsQL = STRsQL & "  ,TNMTNO            NUMBER(4,0)   DEFAULT 0 "
        STRsQL = STRsQL & "  ,PGMID             VARCHAR2(10)  DEFAULT ' ' "
        ' The primary key's index goes into the MATE_INDX tablespace with its own storage clause,
        ' apart from the table data placed in MATE_DATA below.
        STRsQL = STRsQL & " ,CONSTRAINT PK_SYCATA "
        STRsQL = STRsQL & "    PRIMARY KEY (KAISYA,JAN) "
        STRsQL = STRsQL & "    USING INDEX TABLESPACE MATE_INDX "
        ' PCTINCREASE 0 keeps every extent after the first at the NEXT size of 1M instead of
        ' growing each one; the same clause is repeated for the table.
        STRsQL = STRsQL & "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "

        ' Closes the column list; the constraint and its index clauses above sit inside it.
        STRsQL = STRsQL & ") "
        STRsQL = STRsQL & "TABLESPACE MATE_DATA "

        STRsQL = STRsQL & "STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "

        RTN = FncSQL_write_Exec(STRsQL)
        Return RTN

    End Function

#End Region

#Region "九州統一化対応　売上TR/受注TR/仕入入力TRに””商品カタログ番号”” 追加"
    ''' <summary>
    ''' 九州統一化対応　売上TR/受注TR/仕入入力TRに”商品カタログ番号” 追加
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' 作成 2013/02/22
    ''' </remarks>
    Private Function Fnc_売上TR_受注TR_商品カタログ番号_追加() As Boolean

        ' Stays True when the columns are judged present (Pass) or were added (ＯＫ), and becomes
        ' False only when FncTABLE_UP fails.
        Dim RS As Boolean = True

        ' Slots are filled from index 1 upward, and the highest slot used, 5 here, is the count
        ' passed below; slot 0 is not touched, and slots above 5 keep whatever an earlier step
        ' stored.
        TableUpData(1).intFlag = 0                          ''データSET開始

        ' The same SYCATA_NM column goes into URTZM, URPRM, JYTZM, SITZM and SIPRM, each as
        ' VARCHAR2(15), the same width as NM1 to NM10 in SYCATA.
        TableUpData(1).strTable = "URTZM"
        TableUpData(1).strCULUNM = "SYCATA_NM"                          ''項目名
        TableUpData(1).strteigi = "VARCHAR2(15) "
        TableUpData(1).strTeigiP = ""

        TableUpData(2).intFlag = 0                          ''データSET開始

        TableUpData(2).strTable = "URPRM"
        TableUpData(2).strCULUNM = "SYCATA_NM"                          ''項目名
        TableUpData(2).strteigi = "VARCHAR2(15) "
        TableUpData(2).strTeigiP = ""

        TableUpData(3).intFlag = 0                          ''データSET開始

        TableUpData(3).strTable = "JYTZM"
        TableUpData(3).strCULUNM = "SYCATA_NM"                          ''項目名
        TableUpData(3).strteigi = "VARCHAR2(15) "
        TableUpData(3).strTeigiP = ""

        TableUpData(4).intFlag = 0                          ''データSET開始

        TableUpData(4).strTable = "SITZM"
        TableUpData(4).strCULUNM = "SYCATA_NM"                          ''項目名
        TableUpData(4).strteigi = "VARCHAR2(15) "
        TableUpData(4).strTeigiP = ""

        TableUpData(5).intFlag = 0                          ''データSET開始

        TableUpData(5).strTable = "SIPRM"
        TableUpData(5).strCULUNM = "SYCATA_NM"                          ''項目名
        TableUpData(5).strteigi = "VARCHAR2(15) "
        TableUpData(5).strTeigiP = ""

        ' A True from FncTable_Check is taken as already done, so FncTABLE_UP is skipped and only
        ' a skip line is logged; both calls receive the same count of 5.
        If FncTable_Check(5) Then                  ''追加項目有チェック
            lblJytzmSyCataNm.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " ," & "売上/受注/仕入明細 商品カタログ番号 追加スキップ")
        Else                                                'データ定義書一覧表情報取得

            lblJytzmSyCataNm.Text = "Working"
            ' Only this branch changes the schema: a True gives ＯＫ plus a log line, and a False
            ' gives ＮＧ and a False return.
            If FncTABLE_UP(5) Then
                lblJytzmSyCataNm.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , " & "売上/受注/仕入明細 商品カタログ番号 追加　ＯＫ")
            Else
                RS = False
                lblJytzmSyCataNm.Text = "ＮＧ"
            End If
        End If

        lblJytzmSyCataNm.Refresh()
        Return RS

    End Function
#End Region
#Region "売上TR/売上明細に掛率・受注キー追加"
    ''' <summary>
    ''' 売上TR/売上明細に掛率・受注キー追加
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' 作成 2014/02/24
    ''' </remarks>
    Private Function Fnc_売上TR_掛率_追加() As Boolean

        ' Ten slots are filled: RITU on URTZM and URPRM in slots 1 and 2, then the four JYTZM_
        ' columns on URTZM in slots 3 to 6 and on URPRM in slots 7 to 10.
        Dim RS As Boolean = True

        TableUpData(1).intFlag = 0                          ''データSET開始

        TableUpData(1).strTable = "URTZM"
        TableUpData(1).strCULUNM = "RITU"                          ''項目名
        ' NUMBER(5,2) allows three digits before the decimal point and two after: 123.45 fits,
        ' while 1234.5 does not.
        TableUpData(1).strteigi = "NUMBER(5,2) "
        TableUpData(1).strTeigiP = ""

        TableUpData(2).intFlag = 0                          ''データSET開始

        TableUpData(2).strTable = "URPRM"
        TableUpData(2).strCULUNM = "RITU"                          ''項目名
        TableUpData(2).strteigi = "NUMBER(5,2) "
        TableUpData(2).strTeigiP = ""

        '------------------------------------------
        '売上明細
        '------------------------------------------
        TableUpData(3).intFlag = 0                          ''データSET開始

        TableUpData(3).strTable = "URTZM"
        ' The four JYTZM_ definitions are identical on both tables (S_DATE NUMBER(8,0), TENPO
        ' NUMBER(5,0), SEQ NUMBER(8,0), GYO NUMBER(3,0)), so slots 3 to 6 and 7 to 10 differ only
        ' in table name.
        TableUpData(3).strCULUNM = "JYTZM_S_DATE"                          ''項目名
        TableUpData(3).strteigi = "NUMBER(8,0) "
        TableUpData(3).strTeigiP = ""

        TableUpData(4).intFlag = 0                          ''データSET開始

        TableUpData(4).strTable = "URTZM"
        TableUpData(4).strCULUNM = "JYTZM_TENPO"                          ''項目名
        TableUpData(4).strteigi = "NUMBER(5,0) "
        TableUpData(4).strTeigiP = ""

        TableUpData(5).intFlag = 0                          ''データSET開始

        TableUpData(5).strTable = "URTZM"
        TableUpData(5).strCULUNM = "JYTZM_SEQ"                          ''項目名
        TableUpData(5).strteigi = "NUMBER(8,0) "
        TableUpData(5).strTeigiP = ""

        TableUpData(6).intFlag = 0                          ''データSET開始

        TableUpData(6).strTable = "URTZM"
        TableUpData(6).strCULUNM = "JYTZM_GYO"                          ''項目名
        TableUpData(6).strteigi = "NUMBER(3,0) "
        TableUpData(6).strTeigiP = ""

        '------------------------------------------
        '売上TR
        '------------------------------------------
        TableUpData(7).intFlag = 0                          ''データSET開始

        TableUpData(7).strTable = "URPRM"
        TableUpData(7).strCULUNM = "JYTZM_S_DATE"                          ''項目名
        TableUpData(7).strteigi = "NUMBER(8,0) "
        TableUpData(7).strTeigiP = ""

        TableUpData(8).intFlag = 0                          ''データSET開始

        TableUpData(8).strTable = "URPRM"
        TableUpData(8).strCULUNM = "JYTZM_TENPO"                          ''項目名
        TableUpData(8).strteigi = "NUMBER(5,0) "
        TableUpData(8).strTeigiP = ""

        TableUpData(9).intFlag = 0                          ''データSET開始

        TableUpData(9).strTable = "URPRM"
        TableUpData(9).strCULUNM = "JYTZM_SEQ"                          ''項目名
        TableUpData(9).strteigi = "NUMBER(8,0) "
        TableUpData(9).strTeigiP = ""

        TableUpData(10).intFlag = 0                          ''データSET開始

        TableUpData(10).strTable = "URPRM"
        TableUpData(10).strCULUNM = "JYTZM_GYO"                          ''項目名
        TableUpData(10).strteigi = "NUMBER(3,0) "
        TableUpData(10).strTeigiP = ""



        ' 10 is the highest slot filled above and is passed to both the check and the update, so
        ' the RITU and JYTZM_ columns are judged and added as one step under one label.
        If FncTable_Check(10) Then                  ''追加項目有チェック
            lblURTZM_RITU.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " ," & "売上明細 受注 追加スキップ")
        Else                                                'データ定義書一覧表情報取得

            lblURTZM_RITU.Text = "Working"
            If FncTABLE_UP(10) Then
                lblURTZM_RITU.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , " & "売上明細 受注 追加　ＯＫ")
            Else
                RS = False
                lblURTZM_RITU.Text = "ＮＧ"
            End If
        End If

        lblURTZM_RITU.Refresh()
        Return RS

    End Function

#End Region
#Region "九州統一化対応　酒税法人番号にフリガナ追加"
    ''' <summary>
    ''' 九州統一化対応　酒税法人番号にフリガナ追加
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' 作成 2014/02/24
    ''' </remarks>
    Private Function Fnc_酒税法人フリガナ_追加() As Boolean

        ' Two different tables are handled as one step, HOUJINNO NUMBER(13,0) on SYSTM and
        ' FURIGANA VARCHAR2(40) on SYUZEI, so they share one label and one result.
        Dim RS As Boolean = True

        TableUpData(1).intFlag = 0                          ''データSET開始

        TableUpData(1).strTable = "SYSTM "
        TableUpData(1).strCULUNM = "HOUJINNO "                          ''項目名
        TableUpData(1).strteigi = "NUMBER(13,0) "
        TableUpData(1).strTeigiP = ""

        TableUpData(2).intFlag = 0                          ''データSET開始

        TableUpData(2).strTable = "SYUZEI "
        TableUpData(2).strCULUNM = "FURIGANA "                          ''項目名
        TableUpData(2).strteigi = "VARCHAR2(40) "
        TableUpData(2).strTeigiP = ""


        ' With count 2, both entries go through the same check and update, so Pass, ＯＫ or ＮＧ
        ' describes the pair, not each column.
        If FncTable_Check(2) Then                  ''追加項目有チェック
            lblhoujinno.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " ," & "酒税法人フリガナ　追加スキップ")
        Else                                                'データ定義書一覧表情報取得

            lblhoujinno.Text = "Working"
            If FncTABLE_UP(2) Then
                lblhoujinno.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , " & "酒税法人フリガナ　追加　ＯＫ")
            Else
                RS = False
                lblhoujinno.Text = "ＮＧ"
            End If
        End If

        lblhoujinno.Refresh()
        Return RS

    End Function

#End Region
#Region "特売マスタ M_UKIN追加"
    ''' <summary>
    ''' 特売マスタ M_UKIN追加
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' 作成 2014/03/18
    ''' </remarks>
    Private Function FncTokbiAddItem() As Boolean

        ' Presence is judged from the precision GetNumberLength returns rather than from
        ' TableUpData, and any exception inside the Try, including one from that call, ends as ＮＧ
        ' with a False result.
        Dim RS As Boolean = True
        Try

            Dim TOKBI_ATattrString As Integer = 0
            ' When GetNumberLength returns Nothing, the value stays 0 and is compared as 0 below,
            ' so the ALTERs are attempted unless F検索 is itself 0.
            Dim lengthResult As Integer? = GetNumberLength("TOKBI", "M_UKIN")
            If lengthResult.HasValue Then
                TOKBI_ATattrString = lengthResult.Value
            End If

            ' Only M_UKIN on TOKBI is examined; when it matches, all four columns that
            ' FncTokbiAddItem_Go would add are treated as present, and True is returned without
            ' logging.
            If TOKBI_ATattrString = F検索 Then                  ''追加項目有チェック
                lblTokbi_AddM_UKIN.Text = "Pass"
                ' Exit Try jumps past End Try to the Return, skipping the Working and ALTER path
                ' while RS stays True.
                Exit Try
            End If

            lblTokbi_AddM_UKIN.Text = "Working"                'データ定義書一覧表情報取得
            ' Repaints "Working" before the ALTERs run so the status shows during the wait.
            lblTokbi_AddM_UKIN.Refresh()

            If FncTokbiAddItem_Go() Then
                lblTokbi_AddM_UKIN.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , " & "特売マスタ　M_UKIN,M_DKIN　追加OK")
            Else
                lblTokbi_AddM_UKIN.Text = "ＮＧ"
                RS = False
            End If

        Catch ex As Exception

            lblTokbi_AddM_UKIN.Text = "ＮＧ"
            RS = False
        End Try
        Return RS

    End Function


    ''' <summary>
    ''' Adds M_UKIN and M_DKIN to TOKBI and then to STOKBI, four statements in that order, each sent
    ''' only after the previous one succeeded.
    ''' </summary>
    Private Function FncTokbiAddItem_Go() As Boolean

        Dim RS As Boolean = True

        ' NUMBER(11,2) holds up to nine digits before the decimal point and two after, and DEFAULT
        ' 0 gives 0 to rows inserted without a value.
        Dim ALT As String = " ALTER TABLE TOKBI ADD ( M_UKIN   NUMBER(11,2) DEFAULT 0  ) "
        ' The nesting stops at the first failure: if the third statement, on STOKBI, fails, the
        ' fourth is never sent and RS is False, and the two TOKBI columns already added are not
        ' removed here.
        If FncSQL_write_Exec(ALT) Then

            ALT = " ALTER TABLE TOKBI ADD ( M_DKIN   NUMBER(11,2) DEFAULT 0  ) "

            If FncSQL_write_Exec(ALT) Then

                ALT = " ALTER TABLE STOKBI ADD ( M_UKIN   NUMBER(11,2) DEFAULT 0  ) "
                If FncSQL_write_Exec(ALT) Then

                    ALT = " ALTER TABLE STOKBI ADD ( M_DKIN   NUMBER(11,2) DEFAULT 0  ) "

                    If FncSQL_write_Exec(ALT) Then
                    Else
                        RS = False
                    End If
                Else
                    RS = False
                End If
            Else
                RS = False
            End If
        Else
            RS = False
        End If

        Return RS

    End Function

#End Region

#Region "新機能 担当者生体情報マスタ　新規作成"
    ''' <summary>
    ''' 担当者生体情報マスタ　新規作成
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' 作成　2018/02/19
    ''' </remarks>
    Private Function Fnc担当者生体情報マスタ_新規作成() As Boolean
        ' Stays True when BIOINFO already exists or is created here, and becomes False only when
        ' the CREATE fails.
        Dim RtnFnc担当者生体情報マスタ_新規作成 As Boolean = True

        Dim strSQL As String
        ' Any SELECT that runs, even on an empty BIOINFO, counts as present; an exception of any
        ' kind leads to the CREATE in the Catch.
        strSQL = " SELECT KAISYA FROM BIOINFO WHERE ROWNUM = 1 "

        Try

            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With

            drdMate = mcmdMate.ExecuteReader()
            ' Only the success of ExecuteReader matters, so the shared reader is closed at once,
            ' freeing the connection for the next step.
            drdMate.Close()

            lblCreateBIOINFO.Text = "Pass"

        Catch ex As Exception

            lblCreateBIOINFO.Text = "Working"
            lblCreateBIOINFO.Refresh()

            ' Fnc担当者生体情報マスタ_Create's Boolean alone decides between ＯＫ with a log line and ＮＧ with
            ' a False return.
            If Fnc担当者生体情報マスタ_Create() Then
                lblCreateBIOINFO.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , " & "担当者生体情報マスタ　新規作成OK")
            Else
                lblCreateBIOINFO.Text = "ＮＧ"
                RtnFnc担当者生体情報マスタ_新規作成 = False
            End If
        End Try

        lblCreateBIOINFO.Refresh()

        Return RtnFnc担当者生体情報マスタ_新規作成

    End Function

    ''' <summary>
    ''' Builds the CREATE TABLE for BIOINFO and returns FncSQL_write_Exec's result as is.
    ''' </summary>
    Private Function Fnc担当者生体情報マスタ_Create() As Boolean

        Dim RtnCreate As Boolean = True
        Dim STRsQL As String
        STRsQL = ""
        STRsQL = STRsQL & "CREATE TABLE BIOINFO "
        STRsQL = STRsQL & "("
        ' KAISYA, TANTO and KUBN are NOT NULL and make up the three-part primary key; unlike
        ' SYCATA, no column here has a DEFAULT, so columns left out of an insert stay NULL.
        STRsQL = STRsQL & "   KAISYA                   NUMBER(3,0) NOT NULL"
        STRsQL = STRsQL & "  ,TANTO                    NUMBER(13,0) NOT NULL"
        STRsQL = STRsQL & "  ,KUBN                     NUMBER(9,0) NOT NULL"
        ' TEMPLATEBIR is the widest column, a VARCHAR2(2000); every other column is a small number
        ' or a VARCHAR2(10).
        STRsQL = STRsQL & "  ,TEMPLATEBIR              VARCHAR2(2000)      "
        STRsQL = STRsQL & "  ,SETDATE                  NUMBER(8,0)         "
        STRsQL = STRsQL & "  ,HENDATE                  NUMBER(8,0)         "
        STRsQL = STRsQL & "  ,KOSDATE                  NUMBER(8,0)         "
        STRsQL = STRsQL & "  ,KOSTIME                  NUMBER(6,0)         "
        STRsQL = STRsQL & "  ,TNMTNO                   NUMBER(4,0)         "
        STRsQL = STRsQL & "  ,PGMID                    VARCHAR2(10)        "
        STRsQL = STRsQL & " ,CONSTRAINT PK_BIOINFO "
        STRsQL = STRsQL & "    PRIMARY KEY (KAISYA,TANTO,KUBN) "
        STRsQL = STRsQL & "    USING INDEX TABLESPACE MATE_INDX "
        STRsQL = STRsQL & "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "

        STRsQL = STRsQL & ") "
        STRsQL = STRsQL & "TABLESPACE MATE_DATA "

        STRsQL = STRsQL & "STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "

        RtnCreate = FncSQL_write_Exec(STRsQL)
        Return RtnCreate

    End Function

#End Region

#Region "九州統一化対応　仕入先マスタに””H_TAX ””を追加"
    ''' <summary>
    ''' 九州統一化対応　仕入先マスタに”H_TAX ”を追加
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' 作成 2012/1222
    ''' </remarks>
    Private Function Fnc_仕入先_発注複税可_追加() As Boolean

        ' A single-slot use of TableUpData, so the count passed below is 1; NUMBER(1,0) holds one
        ' digit, from -9 to 9.
        Dim RS As Boolean = True

        TableUpData(1).intFlag = 0                          ''データSET開始

        TableUpData(1).strTable = "SIIRE"
        TableUpData(1).strCULUNM = "H_TAX "                          ''項目名
        TableUpData(1).strteigi = "NUMBER(1,0) "
        TableUpData(1).strTeigiP = ""

        ' A True from FncTable_Check skips FncTABLE_UP and logs a skip line, as in the multi-table
        ' steps.
        If FncTable_Check(1) Then                  ''追加項目有チェック
            lblSiire_HTax.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " , " & "仕入先 発注複税可 追加 スキップ")
        Else                                                'データ定義書一覧表情報取得
            lblSiire_HTax.Text = "Working"
            If FncTABLE_UP(1) Then
                lblSiire_HTax.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , " & "仕入先 発注複税可 追加　ＯＫ")
            Else
                RS = False
                lblSiire_HTax.Text = "ＮＧ"
            End If
        End If

        lblSiire_HTax.Refresh()

        Return RS

    End Function

#End Region
#Region "シフト月間TR MODIFY('WARI_DAY') 変更"
    ''' <summary>
    ''' シフト月間TR MODIFY('WARI_DAY') 変更
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' 作成 2014/09/22
    ''' </remarks>
    Private Function Fncシフト月間TR_Modify_Wari_Day() As Boolean

        ' Counts as done only when GetNumberLength reports exactly 3; any other value, such as 2,
        ' 5 or a Nothing taken as 0, leads to the MODIFY.
        Dim Result As Boolean = True
        Dim SIFTMR_ATattrString As Integer = 0
        Dim strSQL As String = " SELECT DATA_PRECISION AS LENG FROM ALL_TAB_COLUMNS WHERE table_name = 'SIFTMR' AND column_name = 'WARI_DAY' AND OWNER='MATE'"

        Try

            Dim lengthResult As Integer? = GetNumberLength("SIFTMR", "WARI_DAY")
            If lengthResult.HasValue Then
                SIFTMR_ATattrString = lengthResult.Value
            End If

            ' 3 is the precision set by the MODIFY in Fncシフト月間TR_Modify_WARI_DAY_Go, so after a
            ' successful change a later run takes this branch, if GetNumberLength reports that
            ' precision.
            If SIFTMR_ATattrString = 3 Then
                lblWARI_Day.Text = "Pass"
                ' Exit Try skips to the Return with Result still True, and no log line is written
                ' for a Pass.
                Exit Try
            End If

            lblWARI_Day.Text = "Working"
            lblWARI_Day.Refresh()

            If Fncシフト月間TR_Modify_WARI_DAY_Go() Then
                lblWARI_Day.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " ," & "シフト月間TR　MODIFY(WARI_DAY)　変更OK")
            Else
                lblWARI_Day.Text = "ＮＧ"
                Result = False
            End If

        Catch ex As Exception

            lblWARI_Day.Text = "ＮＧ"
            Result = False
        End Try
        Return Result

    End Function

    ''' <summary>
    ''' Changes WARI_DAY to NUMBER(03), a precision of 3 with scale 0, so values from -999 to 999
    ''' fit.
    ''' </summary>
    Private Function Fncシフト月間TR_Modify_WARI_DAY_Go() As Boolean

        Dim Result As Boolean = True
        Dim ALTstrSQL As String = " ALTER TABLE SIFTMR MODIFY ( WARI_DAY NUMBER(03)) "
        If FncSQL_write_Exec(ALTstrSQL) Then

        Else
            Result = False
        End If
        Return Result

    End Function

#End Region

#Region "P_TNDER TEN_AFLG追加"
    ''' <summary>
    ''' P_TNDER TEN_AFLG追加
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' 作成 2014/09/09
    ''' </remarks>
    Private Function FncP_TNDERItem() As Boolean

        ' Any exception inside the Try, including from GetNumberLength, ends as ＮＧ with a False
        ' result rather than propagating.
        Dim RS As Boolean = True
        Try

            Dim P_TNDER_ATattrString As Integer = 0
            Dim lengthResult As Integer? = GetNumberLength("P_TNDER", "TEN_AFLG")
            If lengthResult.HasValue Then
                P_TNDER_ATattrString = lengthResult.Value
            End If

            ' 1 matches the NUMBER(1) precision added by FncP_TNDERItem_Go; a Nothing result stays
            ' 0 here, so the ALTER is attempted.
            If P_TNDER_ATattrString = 1 Then                  ''追加項目有チェック
                lblP_TNDER_ADD_TEN_AFLG.Text = "Pass"
                Exit Try
            End If

            lblP_TNDER_ADD_TEN_AFLG.Text = "Working"                'データ定義書一覧表情報取得
            lblP_TNDER_ADD_TEN_AFLG.Refresh()

            If FncP_TNDERItem_Go() Then
                lblP_TNDER_ADD_TEN_AFLG.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , " & "P_TNDER　TEN_AFLG　追加OK")
            Else
                lblP_TNDER_ADD_TEN_AFLG.Text = "ＮＧ"
                RS = False
            End If

        Catch ex As Exception

            lblP_TNDER_ADD_TEN_AFLG.Text = "ＮＧ"
            RS = False
        End Try
        Return RS

    End Function

    ''' <summary>
    ''' Sends a single ALTER and turns its Boolean into the return value.
    ''' </summary>
    Private Function FncP_TNDERItem_Go() As Boolean

        Dim RS As Boolean = True
        Dim strSQL As String

        ' DEFAULT 0 gives 0 to rows inserted without TEN_AFLG; NUMBER(1) holds one digit.
        strSQL = " ALTER TABLE P_TNDER ADD ( TEN_AFLG   NUMBER(1) DEFAULT 0  ) "

        If FncSQL_write_Exec(strSQL) Then
        Else
            RS = False
        End If

        Return RS

    End Function


#End Region
#Region "予約商品マスタ　新規作成"
    ''' <summary>
    ''' 予約商品マスタ　新規作成
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' 作成　2014/09/16
    ''' </remarks>
    Private Function CreateSTNDER() As Boolean
        ' Stays True when STNDER already exists or is created, and becomes False only when
        ' CreateSTNDER_GO fails.
        Dim RtnCrate As Boolean = True

        ' The probe succeeds even on an empty STNDER, because no rows are read; only an exception
        ' leads to the CREATE.
        Dim strSQL As String = " SELECT KAISYA FROM STNDER WHERE ROWNUM = 1 "

        Try

            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With

            drdMate = mcmdMate.ExecuteReader()
            ' Closing at once releases the shared reader so the next step can reuse mcmdMate on
            ' mcnnMate.
            drdMate.Close()

            lblCreate_STNDER.Text = "Pass"

        Catch ex As Exception

            lblCreate_STNDER.Text = "Working"
            lblCreate_STNDER.Refresh()

            ' Any exception from the probe leads here, so a connection error also triggers a
            ' CREATE attempt whose result sets ＯＫ or ＮＧ.
            If CreateSTNDER_GO() Then
                lblCreate_STNDER.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , " & "予約商品マスタ　新規作成OK")
            Else
                lblCreate_STNDER.Text = "ＮＧ"
                RtnCrate = False
            End If

        End Try

        lblCreate_STNDER.Refresh()

        Return RtnCrate

    End Function

    ''' <summary>
    ''' Builds the CREATE TABLE for STNDER and turns FncSQL_write_Exec's Boolean into the return
    ''' value.
    ''' </summary>
    Private Function CreateSTNDER_GO() As Boolean

        Dim RtnCrateGO As Boolean = True
        Dim STRsQL As String

        STRsQL = ""
        STRsQL = STRsQL & "CREATE TABLE STNDER "
        STRsQL = STRsQL & "( "
        ' KAISYA, TENPO, GYO, TEN_NO, TEN_CD and TEN_KUBN are NOT NULL and together form the
        ' primary key below, so a row is identified only by all six values.
        STRsQL = STRsQL & "    KAISYA               NUMBER(3,0)  NOT NULL           ,"
        STRsQL = STRsQL & "    TENPO                NUMBER(5,0)  NOT NULL           ,"
        STRsQL = STRsQL & "    GYO                  NUMBER(6,0)  NOT NULL           ,"
        STRsQL = STRsQL & "    TEN_NO               NUMBER(5,0)  NOT NULL           ,"
        STRsQL = STRsQL & "    TEN_CD               NUMBER(5,0)  NOT NULL           ,"
        STRsQL = STRsQL & "    TEN_KUBN             NUMBER(5,0)  NOT NULL           ,"
        STRsQL = STRsQL & "    TEN_NM               VARCHAR(10)                     ,"
        ' The TEN_ flag columns are single-digit NUMBER(1,0) with no default, so they stay NULL
        ' when omitted, while SETDATE to TNMTNO default to 0.
        STRsQL = STRsQL & "    TEN_TURI             NUMBER(1,0)                     ,"
        STRsQL = STRsQL & "    TEN_SUU              NUMBER(1,0)                     ,"
        STRsQL = STRsQL & "    TEN_KIN              NUMBER(1,0)                     ,"
        STRsQL = STRsQL & "    TEN_KAN              NUMBER(1,0)                     ,"
        STRsQL = STRsQL & "    TEN_PFLG             NUMBER(1,0)                     ,"
        STRsQL = STRsQL & "    TEN_RECIPT           NUMBER(1,0)                     ,"
        STRsQL = STRsQL & "    TEN_STAMP            NUMBER(1,0)                     ,"
        STRsQL = STRsQL & "    TEN_KYAKU            NUMBER(1,0)                     ,"
        STRsQL = STRsQL & "    TEN_DRAWER           NUMBER(1,0)                     ,"
        STRsQL = STRsQL & "    TEN_AFLG             NUMBER(1,0)                     ,"
        STRsQL = STRsQL & "    SETDATE              NUMBER(8,0)  DEFAULT 0          ,"
        STRsQL = STRsQL & "    HENDATE              NUMBER(8,0)  DEFAULT 0          ,"
        STRsQL = STRsQL & "    KOSDATE              NUMBER(8,0)  DEFAULT 0          ,"
        STRsQL = STRsQL & "    KOSTIME              NUMBER(6,0)  DEFAULT 0          ,"
        STRsQL = STRsQL & "    TNMTNO               NUMBER(4,0)  DEFAULT 0          ,"
        STRsQL = STRsQL & "    PGMID                VARCHAR(10)                     ,"
        ' Every column line ends with its own comma, so the constraint needs no leading comma,
        ' unlike SYCATA and BIOINFO, where each line after the first starts with one.
        STRsQL = STRsQL & "CONSTRAINT PK_STNDER "
        STRsQL = STRsQL & "    PRIMARY KEY (KAISYA,TENPO,GYO,TEN_NO,TEN_CD,TEN_KUBN)"
        STRsQL = STRsQL & "    USING INDEX TABLESPACE MATE_INDX"
        STRsQL = STRsQL & "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0)"
        STRsQL = STRsQL & ") "
        STRsQL = STRsQL & "TABLESPACE MATE_DATA "
        ' The table's extents start at 1M and then grow in fixed 10K steps, far smaller than the
        ' 10M and 1M given to the key index above.
        STRsQL = STRsQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0)"

        If FncSQL_write_Exec(STRsQL) Then

        Else
            RtnCrateGO = False
        End If

        Return RtnCrateGO

    End Function

#End Region

#Region "【仕入登録時間追加】仕入明細/合計に””SETTIME ””を追加"
    ''' <summary>
    ''' 仕入明細/合計に”SETTIME”を追加
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' 作成 2017/11/06
    ''' </remarks>
    Private Function Fnc_仕入登録時間_追加() As Boolean

        ' Adds SETTIME as NUMBER(6,0), at most six digits, to SITZM, SITZT, SIPRM and SIPRT; the
        ' count passed below is 4.
        Dim RS As Boolean = True

        TableUpData(1).intFlag = 0                          ''データSET開始

        TableUpData(1).strTable = "SITZM"
        TableUpData(1).strCULUNM = "SETTIME "                          ''項目名
        TableUpData(1).strteigi = "NUMBER(6,0) "
        TableUpData(1).strTeigiP = ""

        TableUpData(2).intFlag = 0                          ''データSET開始

        TableUpData(2).strTable = "SITZT"
        TableUpData(2).strCULUNM = "SETTIME"                        ''項目名
        TableUpData(2).strteigi = "NUMBER(6,0) "
        TableUpData(2).strTeigiP = ""

        TableUpData(3).intFlag = 0                          ''データSET開始

        TableUpData(3).strTable = "SIPRM"
        TableUpData(3).strCULUNM = "SETTIME "                          ''項目名
        TableUpData(3).strteigi = "NUMBER(6,0) "
        TableUpData(3).strTeigiP = ""

        TableUpData(4).intFlag = 0                          ''データSET開始

        TableUpData(4).strTable = "SIPRT"
        TableUpData(4).strCULUNM = "SETTIME"                        ''項目名
        TableUpData(4).strteigi = "NUMBER(6,0) "
        TableUpData(4).strTeigiP = ""


        ' A True from FncTable_Check marks all four tables as already done and skips FncTABLE_UP;
        ' otherwise FncTABLE_UP decides ＯＫ or ＮＧ for the four together.
        If FncTable_Check(4) Then                  ''追加項目有チェック
            lblSSetTime.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " , " & "仕入明細合計　登録時間 追加 スキップ")
        Else                                                'データ定義書一覧表情報取得

            lblSSetTime.Text = "Working"
            If FncTABLE_UP(4) Then
                lblSSetTime.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , " & "仕入明細合計　登録時間 追加　ＯＫ")
            Else
                RS = False
                lblSSetTime.Text = "ＮＧ"
            End If
        End If

        lblSSetTime.Refresh()

        Return RS

    End Function

#End Region

#Region "ハンディ担当者マスタ　新規作成"
    ''' <summary>
    ''' ハンディ担当者マスタ　新規作成
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Fncハンディ担当者_Create() As Boolean
        ' Stays True when HTANTO already exists or is created here, and becomes False only when
        ' Fncハンディ担当者_Create_GO reports failure.
        Dim RtnCrate As Boolean = True

        ' The SELECT succeeds even on an empty HTANTO, so only an exception, such as from a
        ' missing table, leads to the create branch.
        Dim strSQL As String = " SELECT KAISYA FROM HTANTO WHERE ROWNUM = 1 "

        Try

            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With

            'ハンディ担当者マスタ　存在チェック
            drdMate = mcmdMate.ExecuteReader()
            ' Closed at once because only the success of ExecuteReader matters, leaving the shared
            ' reader and connection free for the next step.
            drdMate.Close()

            lblHTANTO.Text = "Pass"


        Catch ex As Exception
            '新規作成
            lblHTANTO.Text = "Working"

            lblHTANTO.Refresh()

            ' Any probe exception leads here, including a connection error, and the create
            ' function's Boolean alone sets ＯＫ with a log line or ＮＧ with a False return.
            If Fncハンディ担当者_Create_GO() Then
                lblHTANTO.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , " & "ハンディ担当者マスタ　新規作成OK")
            Else
                lblHTANTO.Text = "ＮＧ"
                RtnCrate = False
            End If

        End Try

        ' Repaints the final Pass, ＯＫ or ＮＧ text on every path.
        lblHTANTO.Refresh()

        Return RtnCrate

    End Function

#End Region

End Class
