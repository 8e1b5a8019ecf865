' Upgrades an Oracle schema step by step from a Windows form: each step probes whether a table or
' column exists, and if not it issues CREATE TABLE or ALTER TABLE text through FncSQL_write_Exec,
' then sets a status label to "Pass", "Working", "ＯＫ" or "ＮＧ" and writes a log line. Every step
' shares the command mcmdMate, the connection mcnnMate, the reader drdMate and the transaction
' mtrnOracle, so only one statement can be in flight at a time. Existence probes run a one-row
' SELECT and treat any exception as "missing", so the catch block is the creation path. Column-add
' steps first fill TableUpData entries 1..n and then call FncTable_Check(n) and FncTABLE_UP(n), so
' filling must come first. Function処理実行_Go_Yoyaku and the multi-column creators chain their steps
' so that each one runs only if the one before it succeeded.
Option Strict On

Imports System.Text
Imports Oracle.DataAccess.Client


Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 送信Table 生MATE側
    ''' </summary>
    ''' <returns>True 正常終了 False ERR</returns>
    Private Function CreateSSALE_GO() As Boolean

        ' The DDL is assembled as one string and sent in a single call. The primary key spans five
        ' columns (KAISYA, KUBN, CD, TENPO, KEY_CD). Its index is placed in MATE_INDX with its own
        ' storage clause, while the table data goes to MATE_DATA.
        Dim strSQL As New System.Text.StringBuilder

        strSQL.Append("CREATE TABLE SSALE ")
        strSQL.Append("( ")
        strSQL.Append("  KAISYA NUMBER(3,0) NOT NULL ")
        strSQL.Append("  , KUBN NUMBER(2,0) NOT NULL ")
        strSQL.Append("  , CD NUMBER(9,0) NOT NULL ")
        strSQL.Append("  , TENPO NUMBER(5,0) NOT NULL ")
        strSQL.Append("  , KEY_CD NUMBER(14,0) NOT NULL ")
        strSQL.Append("  , STARTDATE NUMBER(8,0) ")
        strSQL.Append("  , ENDDATE NUMBER(8,0) ")
        strSQL.Append("  , STARTTIME NUMBER(6,0) ")
        strSQL.Append("  , ENDTIME NUMBER(6,0) ")
        strSQL.Append("  , VALUE1 NUMBER(14,0) ")
        strSQL.Append("  , SETDATE NUMBER(8,0) ")
        strSQL.Append("  , HENDATE NUMBER(8,0) ")
        strSQL.Append("  , DELDATE NUMBER(8,0) ")
        strSQL.Append("  , KOSDATE NUMBER(8,0) ")
        strSQL.Append("  , KOSTIME NUMBER(6,0) ")
        strSQL.Append("  , TNMTNO NUMBER(4,0) ")
        strSQL.Append("  , PGMID VARCHAR2(10) ")
        strSQL.Append("  , DELFLAG NUMBER(1,0) ")
        strSQL.Append("  , CONSTRAINT PK_SSALE ")
        strSQL.Append("    PRIMARY KEY (KAISYA,KUBN,CD,TENPO,KEY_CD) ")
        strSQL.Append("    USING INDEX TABLESPACE MATE_INDX ")
        strSQL.Append("    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) ")
        strSQL.Append(") ")
        strSQL.Append("TABLESPACE MATE_DATA ")
        strSQL.Append("STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) ")

        ' The result is exactly FncSQL_write_Exec's success flag. The statement runs under
        ' whatever mtrnOracle currently holds, because that helper attaches it to the shared
        ' command.
        CreateSSALE_GO = FncSQL_write_Exec(strSQL.ToString)

    End Function

    '#################################################################################################
    '
    ' 部門MF　クラス (CLASS)追加
    '
    '#################################################################################################
    Private Function Fnc部門_Class() As Boolean

        ' The default is success. Only a failed FncTABLE_UP turns it False; the "already present"
        ' path still returns True.
        Fnc部門_Class = True

        ' Entries 1 and 2 describe the same CLASS column for BUMON and SBUMON. The count 2 passed
        ' below makes the check and the update cover both entries, so these assignments must
        ' precede those calls.
        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "BUMON"
        TableUpData(1).strCULUNM = "CLASS"
        TableUpData(1).strteigi = "NUMBER(4,0)"
        TableUpData(1).strTeigiP = ""

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "SBUMON"
        TableUpData(2).strCULUNM = "CLASS"
        TableUpData(2).strteigi = "NUMBER(4,0)"
        TableUpData(2).strTeigiP = ""

        '↓↓2014/10/30 ADD FOR 共通マスタ統合対応 ------------------------------------------------------------------------------------------------------
        If FncTable_Check(2) = True Then
            '存在する
            lblBumon_Class.Text = "Pass"
            ' A True check is handled as the columns already existing, so nothing is altered and
            ' only the skip is logged.
            gobjCommDB.psbログ出力(gstrPGMID & " , " & "部門MF　クラス(CLASS) 追加 スキップ")
        Else
            '存在しない
            lblBumon_Class.Text = "Working"
            ' FncTABLE_UP works from the same two TableUpData entries that were just checked.
            If FncTABLE_UP(2) Then

                lblBumon_Class.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , " & "部門MF　クラス(CLASS) 追加　ＯＫ")
            Else
                Fnc部門_Class = False
                lblBumon_Class.Text = "ＮＧ"
            End If
        End If
        ' Refresh repaints the label at once, so the final state shows even while later steps keep
        ' the form busy.
        lblBumon_Class.Refresh()
        '↑↑2014/10/30 ADD ----------------------------------------------------------------------------------------------------------------------------
    End Function

    ''' <summary>
    ''' This wrapper only repaints the form on success. On failure it returns False and leaves the
    ''' label as FncSSIIRE_TR_Check set it.
    ''' </summary>
    Private Function Fnc送信仕入先_新規() As Boolean

        Fnc送信仕入先_新規 = True

        If FncSSIIRE_TR_Check() Then
            Me.Refresh()
        Else
            Fnc送信仕入先_新規 = False
        End If

    End Function
    ''' <summary>
    ''' Probes SSIIRE by reading one row. If the table is missing, ExecuteReader throws and the
    ''' catch block creates it. If the probe succeeds, the label shows "Pass" and the reader is left
    ''' open until the close at the end.
    ''' </summary>
    Public Function FncSSIIRE_TR_Check() As Boolean

        FncSSIIRE_TR_Check = True
        Dim strSQL As String = " SELECT KAISYA FROM SSIIRE  WHERE ROWNUM = 1 "

        Try
            '↓↓2014/10/30 ADD FOR 共通マスタ統合対応 ------------------------------------------------------------------------------------------------------
            mcmdMate.CommandText = strSQL
            mcmdMate.Connection = mcnnMate
            drdMate = mcmdMate.ExecuteReader
            lblSSIIRE.Text = "Pass"
            '↑↑2014/10/30 ADD ----------------------------------------------------------------------------------------------------------------------------
        Catch ex As Exception
            ' A transaction is started and stored in mtrnOracle, so FncSQL_write_Exec attaches the
            ' CREATE to it. Commit or Rollback below then ends it depending on the result.
            mtrnOracle = mcnnMate.BeginTransaction

            If FncSSIIRE_TR_Create() Then
                lblSSIIRE.Text = "ＯＫ"
                '(iBase一括処理拡張) 2019/ 6/ 5 追加 ......
                mtrnOracle.Commit()
                ' Success is logged only after the commit. A failure is not logged here, but
                ' FncSQL_write_Exec has already logged the failing SQL.
                gobjCommDB.psbログ出力(gstrPGMID & " , " & "送信仕入先TABLEを新規作成しました。")
            Else
                mtrnOracle.Rollback()
                lblSSIIRE.Text = "ＮＧ"
                FncSSIIRE_TR_Check = False
            End If

        End Try

        'ADD START 2015/08/18
        If drdMate Is Nothing = False Then
            drdMate.Close()
        End If
        'ADD END   2015/08/18
    End Function
    ''' <summary>
    ''' Builds the SSIIRE definition with a two-column key (KAISYA, CD) and the same tablespace and
    ''' storage layout as SSALE. It is called only from the catch path of FncSSIIRE_TR_Check.
    ''' </summary>
    Private Function FncSSIIRE_TR_Create() As Boolean

        FncSSIIRE_TR_Create = True

        Dim strSQL As String = ""

        strSQL = strSQL & "CREATE TABLE SSIIRE "
        strSQL = strSQL & "( "
        strSQL = strSQL & "    KAISYA                   NUMBER(3,0)  NOT NULL, "
        strSQL = strSQL & "    CD                       NUMBER(6,0)  NOT NULL, "
        strSQL = strSQL & "    NM                       VARCHAR2(40)        , "
        strSQL = strSQL & "    KANA                     VARCHAR2(40)        , "
        strSQL = strSQL & "    DELFLAG                  NUMBER(1,0)         , "
        strSQL = strSQL & "    SETDATE                  NUMBER(8,0)         , "
        strSQL = strSQL & "    HENDATE                  NUMBER(8,0)         , "
        strSQL = strSQL & "    KOSDATE                  NUMBER(8,0)         , "
        strSQL = strSQL & "    KOSTIME                  NUMBER(6,0)         , "
        strSQL = strSQL & "    TNMTNO                   NUMBER(4,0)         , "
        strSQL = strSQL & "    PGMID                    VARCHAR2(10)        , "
        strSQL = strSQL & "CONSTRAINT PK_SSIIRE "
        strSQL = strSQL & "    PRIMARY KEY (KAISYA,CD) "
        strSQL = strSQL & "    USING INDEX TABLESPACE MATE_INDX "
        strSQL = strSQL & "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
        strSQL = strSQL & ") "
        strSQL = strSQL & "TABLESPACE MATE_DATA "
        strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        ' No transaction is begun here; the caller has already placed one in mtrnOracle.
        FncSSIIRE_TR_Create = FncSQL_write_Exec(strSQL)


    End Function

    '#################################################################################################
    '
    ' WebMate 項目追加
    '
    '#################################################################################################
    Private Function Fnc_WebMate項目追加() As Boolean

        ' Same skip-or-add pattern as Fnc部門_Class, but with three entries: one new column on SYSTM
        ' and two on TANTO. The count 3 below must match the number of entries filled.
        Fnc_WebMate項目追加 = True

        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "SYSTM"
        TableUpData(1).strCULUNM = "SYUHAJIME"
        TableUpData(1).strteigi = "NUMBER(1,0)"
        TableUpData(1).strTeigiP = ""

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "TANTO"
        TableUpData(2).strCULUNM = "LOGIN_ID"
        TableUpData(2).strteigi = "VARCHAR2(32)"
        TableUpData(2).strTeigiP = ""

        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "TANTO"
        TableUpData(3).strCULUNM = "LOGIN_PW"
        TableUpData(3).strteigi = "VARCHAR2(16)"
        TableUpData(3).strTeigiP = ""

        ' The column additions are treated as one unit. The check and the update both take all
        ' three entries, so the step is either skipped as a whole or attempted as a whole.
        If FncTable_Check(3) = True Then
            '存在する
            lblWebMate.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " , " & "WebMate項目追加 スキップ")
        Else
            '存在しない
            lblWebMate.Text = "Working"
            If FncTABLE_UP(3) Then

                lblWebMate.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , " & "WebMate項目追加　ＯＫ")
            Else
                Fnc_WebMate項目追加 = False
                lblWebMate.Text = "ＮＧ"
            End If
        End If

        lblWebMate.Refresh()

    End Function

    '#################################################################################################
    '
    ' 送信メーカーTable作成待2014/02 メーカー共通化
    '
    '#################################################################################################
    Private Function Fnc送信メーカー_新規() As Boolean

        ' The wrapper for the SMAKER table mirrors Fnc送信仕入先_新規. It repaints only on success and
        ' otherwise returns False.
        Fnc送信メーカー_新規 = True

        If FncSMAKER_TR_Check() Then
            Me.Refresh()
        Else
            Fnc送信メーカー_新規 = False
        End If

    End Function
    ''' <summary>
    ''' Same probe-then-create flow as FncSSIIRE_TR_Check, applied to SMAKER, with its own
    ''' transaction started in the catch block.
    ''' </summary>
    Public Function FncSMAKER_TR_Check() As Boolean

        FncSMAKER_TR_Check = True
        Dim strSQL As String = " SELECT KAISYA FROM SMAKER  WHERE ROWNUM = 1 "

        Try
            mcmdMate.CommandText = strSQL
            mcmdMate.Connection = mcnnMate
            drdMate = mcmdMate.ExecuteReader
            lblSMaker.Text = "Pass"
        Catch ex As Exception
            ' The transaction lives in the shared mtrnOracle field, which FncSQL_write_Exec reads.
            ' Commit and Rollback below both act on it.
            mtrnOracle = mcnnMate.BeginTransaction

            If FncSMAKER_TR_Create() Then
                lblSMaker.Text = "ＯＫ"
                '(iBase一括処理拡張) 2019/ 6/ 5 追加 ......
                mtrnOracle.Commit()
                gobjCommDB.psbログ出力(gstrPGMID & " , " & "送信メーカーTABLEを新規作成しました。")
            Else
                mtrnOracle.Rollback()
                lblSMaker.Text = "ＮＧ"
                FncSMAKER_TR_Check = False
            End If

        End Try

        'ADD START 2015/08/18
        If drdMate Is Nothing = False Then
            drdMate.Close()
        End If
        'ADD END   2015/08/18
    End Function
    ''' <summary>
    ''' SMAKER adds OYACD to the supplier-style layout and uses CD NUMBER(9,0), wider than SSIIRE's
    ''' NUMBER(6,0). The key is (KAISYA, CD).
    ''' </summary>
    Private Function FncSMAKER_TR_Create() As Boolean

        FncSMAKER_TR_Create = True

        Dim strSQL As String = ""

        strSQL = strSQL & "CREATE TABLE SMAKER "
        strSQL = strSQL & "( "
        strSQL = strSQL & "    KAISYA                   NUMBER(3,0)  NOT NULL, "
        strSQL = strSQL & "    CD                       NUMBER(9,0)  NOT NULL, "
        strSQL = strSQL & "    NM                       VARCHAR2(30)        , "
        strSQL = strSQL & "    KANA                     VARCHAR2(20)        , "
        strSQL = strSQL & "    OYACD                    NUMBER(9,0)         , "
        strSQL = strSQL & "    DELFLAG                  NUMBER(1,0)         , "
        strSQL = strSQL & "    SETDATE                  NUMBER(8,0)         , "
        strSQL = strSQL & "    HENDATE                  NUMBER(8,0)         , "
        strSQL = strSQL & "    KOSDATE                  NUMBER(8,0)         , "
        strSQL = strSQL & "    KOSTIME                  NUMBER(6,0)         , "
        strSQL = strSQL & "    TNMTNO                   NUMBER(4,0)         , "
        strSQL = strSQL & "    PGMID                    VARCHAR2(10)        , "
        strSQL = strSQL & "CONSTRAINT PK_SMAKER "
        strSQL = strSQL & "    PRIMARY KEY (KAISYA,CD) "
        strSQL = strSQL & "    USING INDEX TABLESPACE MATE_INDX "
        strSQL = strSQL & "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
        strSQL = strSQL & ") "
        strSQL = strSQL & "TABLESPACE MATE_DATA "
        strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        FncSMAKER_TR_Create = FncSQL_write_Exec(strSQL)


    End Function
    '↑↑2014/12/21 標準 ADD  ------------------------------------------------------------------------------



    '#################################################################################################
    '
    ' 仕入MF ｲﾝﾎﾞｲｽ追加
    '
    '#################################################################################################
    Private Function Fnc仕入先_ｲﾝﾎﾞｲｽ() As Boolean

        ' Adds two columns, T_NO and T_FLAG, to SIIRE, using the same TableUpData
        ' check-then-update flow. Both entries target the same table.
        Fnc仕入先_ｲﾝﾎﾞｲｽ = True

        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "SIIRE"
        TableUpData(1).strCULUNM = "T_NO"
        TableUpData(1).strteigi = "NUMBER(13,0)"
        TableUpData(1).strTeigiP = ""

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "SIIRE"
        TableUpData(2).strCULUNM = "T_FLAG"
        TableUpData(2).strteigi = "NUMBER(1,0)"
        TableUpData(2).strTeigiP = ""

        ' Passing 2 makes the check and the update consider both columns. A True result skips the
        ' whole addition.
        If FncTable_Check(2) = True Then
            '存在する
            lblInVoice.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " , " & "仕入MF　ｲﾝﾎﾞｲｽ 追加 スキップ")
        Else
            '存在しない
            lblInVoice.Text = "Working"
            If FncTABLE_UP(2) Then

                lblInVoice.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , " & "仕入MF　ｲﾝﾎﾞｲｽ 追加　ＯＫ")
            Else
                Fnc仕入先_ｲﾝﾎﾞｲｽ = False
                lblInVoice.Text = "ＮＧ"
            End If
        End If
        lblInVoice.Refresh()

    End Function

    '↓↓2014/11/18 メディケーション ADD ----------------------------------------------------------------------------------------------------------------------------
    Private Function Fncメディケーション_新規() As Boolean
        ' The work is chosen in three ways. intFncSelect stays 0 when the table and the NM column
        ' both check out, which means skip. It becomes 1 when the SYOHN_OTC probe throws, which
        ' means create both tables. It becomes 2 when the table exists but the NM check fails,
        ' which means add the column.
        Fncメディケーション_新規 = True

        Dim intFncSelect As Integer = 0

        ' For example, on a database without SYOHN_OTC the probe fails, so intFncSelect is 1 and
        ' the NM check is never reached.
        If FncSyohnOct_Check() = False Then
            intFncSelect = 1  'メディケーション、テーブル新規
        Else
            '新規作成済み
            '項目比較
            '項目変更と追加項目できるようになっている。テーブルがないと追加もできない。
            If FncSyohnOct_NM_Check() = False Then
                intFncSelect = 2  '変更
            End If
        End If

        Select Case intFncSelect
            Case 0
                'pass 新規作成、項目スキップ
                lblSyohnOTC.Text = "Pass"
                gobjCommDB.psbログ出力(gstrPGMID & " , " & "セルフメディケーション スキップ")
            Case 1
                ' The result of the create or update call replaces the default True. Case 0 keeps
                ' True.
                Fncメディケーション_新規 = FncSYOHN_OTC_Insert()
            Case 2
                Fncメディケーション_新規 = FncSYOHN_OTC_UpDate()
        End Select


    End Function

    ''' <summary>
    ''' Returns True when a one-row SELECT on SYOHN_OTC succeeds, and False on any exception. Only
    ''' SYOHN_OTC is probed; SSYOHN_OTC is not.
    ''' </summary>
    Public Function FncSyohnOct_Check() As Boolean
        FncSyohnOct_Check = True

        Dim strSQL As String = " SELECT KAISYA FROM SYOHN_OTC  WHERE ROWNUM = 1 "

        Try
            mcmdMate.CommandText = strSQL
            mcmdMate.Connection = mcnnMate
            drdMate = mcmdMate.ExecuteReader

            ' The reader is closed right away because only success of the query matters here.
            drdMate.Close()
        Catch ex As Exception
            FncSyohnOct_Check = False

        End Try

    End Function
    ''' <summary>
    ''' Describes the NM VARCHAR2(80) column for SYOHN_OTC and SSYOHN_OTC in entries 1 and 2, then
    ''' returns FncTable_Check(2) directly. The entries stay set for a later FncTABLE_UP(2).
    ''' </summary>
    Public Function FncSyohnOct_NM_Check() As Boolean
        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "SYOHN_OTC"
        TableUpData(1).strCULUNM = "NM"
        TableUpData(1).strteigi = "VARCHAR2(80)"
        TableUpData(1).strTeigiP = ""

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "SSYOHN_OTC"
        TableUpData(2).strCULUNM = "NM"
        TableUpData(2).strteigi = "VARCHAR2(80)"
        TableUpData(2).strTeigiP = ""

        If FncTable_Check(2) = True Then
            FncSyohnOct_NM_Check = True
        Else
            FncSyohnOct_NM_Check = False
        End If

    End Function
    ''' <summary>
    ''' Builds two tables with identical columns and keys, SYOHN_OTC and SSYOHN_OTC, differing only
    ''' in name and constraint name. Both are created without a transaction begun in this method.
    ''' </summary>
    Public Function FncSYOHN_OTC_Insert() As Boolean

        FncSYOHN_OTC_Insert = True

        Dim strSQL As String = ""
        strSQL = strSQL & "CREATE TABLE SYOHN_OTC "
        strSQL = strSQL & "( "
        strSQL = strSQL & "    KAISYA                   NUMBER(03,0)  NOT NULL, "
        strSQL = strSQL & "    CD                       NUMBER(13,0)  NOT NULL, "
        strSQL = strSQL & "    NM                       VARCHAR2(80)        , "
        strSQL = strSQL & "    SETDATE                  NUMBER(8,0)         , "
        strSQL = strSQL & "    HENDATE                  NUMBER(8,0)         , "
        strSQL = strSQL & "    KOSDATE                  NUMBER(8,0)         , "
        strSQL = strSQL & "    KOSTIME                  NUMBER(6,0)         , "
        strSQL = strSQL & "    TNMTNO                   NUMBER(4,0)         , "
        strSQL = strSQL & "    PGMID                    VARCHAR2(10)        , "
        strSQL = strSQL & "CONSTRAINT PK_SYOHN_OTC "
        strSQL = strSQL & "    PRIMARY KEY (KAISYA,CD) "
        strSQL = strSQL & "    USING INDEX TABLESPACE MATE_INDX "
        strSQL = strSQL & "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
        strSQL = strSQL & ") "
        strSQL = strSQL & "TABLESPACE MATE_DATA "
        strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "


        Dim strSQL2 As String = ""
        strSQL2 = strSQL2 & "CREATE TABLE SSYOHN_OTC "
        strSQL2 = strSQL2 & "( "
        strSQL2 = strSQL2 & "    KAISYA                   NUMBER(03,0)  NOT NULL, "
        strSQL2 = strSQL2 & "    CD                       NUMBER(13,0)  NOT NULL, "
        strSQL2 = strSQL2 & "    NM                       VARCHAR2(80)        , "
        strSQL2 = strSQL2 & "    SETDATE                  NUMBER(8,0)         , "
        strSQL2 = strSQL2 & "    HENDATE                  NUMBER(8,0)         , "
        strSQL2 = strSQL2 & "    KOSDATE                  NUMBER(8,0)         , "
        strSQL2 = strSQL2 & "    KOSTIME                  NUMBER(6,0)         , "
        strSQL2 = strSQL2 & "    TNMTNO                   NUMBER(4,0)         , "
        strSQL2 = strSQL2 & "    PGMID                    VARCHAR2(10)        , "
        strSQL2 = strSQL2 & "CONSTRAINT PK_SSYOHN_OTC "
        strSQL2 = strSQL2 & "    PRIMARY KEY (KAISYA,CD) "
        strSQL2 = strSQL2 & "    USING INDEX TABLESPACE MATE_INDX "
        strSQL2 = strSQL2 & "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
        strSQL2 = strSQL2 & ") "
        strSQL2 = strSQL2 & "TABLESPACE MATE_DATA "
        strSQL2 = strSQL2 & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "


        lblSyohnOTC.Text = "Work"
        ' SSYOHN_OTC is attempted only after SYOHN_OTC succeeds. If the second statement fails,
        ' the method returns False. On the next run FncSyohnOct_Check finds SYOHN_OTC and routes
        ' to the NM check instead of case 1.
        If FncSQL_write_Exec(strSQL) Then
            If FncSQL_write_Exec(strSQL2) Then

            Else
                FncSYOHN_OTC_Insert = False
            End If
        Else
            FncSYOHN_OTC_Insert = False
        End If


        ' The function's own return value is read back here to choose the label and the log entry.
        If FncSYOHN_OTC_Insert Then
            lblSyohnOTC.Text = "ＯＫ"
            gobjCommDB.psbログ出力(gstrPGMID & " ,セルフメディケーションを新規作成しました。")
        Else
            lblSyohnOTC.Text = "ＮＧ"
        End If

    End Function
    ''' <summary>
    ''' Adds the NM column using TableUpData entries 1 and 2. These are filled only by
    ''' FncSyohnOct_NM_Check, so this must run after that call, as case 2 of Fncメディケーション_新規 ensures.
    ''' </summary>
    Public Function FncSYOHN_OTC_UpDate() As Boolean

        FncSYOHN_OTC_UpDate = True

        lblSyohnOTC.Text = "Work"
        If FncTABLE_UP(2) Then
            lblSyohnOTC.Text = "ＯＫ"
            gobjCommDB.psbログ出力(gstrPGMID & " , " & "セルフメディケーション NM  追加　ＯＫ")
        Else
            FncSYOHN_OTC_UpDate = False

            lblSyohnOTC.Text = "ＮＧ"
        End If


    End Function
    '↑↑2014/11/18 メディケーション ADD ----------------------------------------------------------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------
    'SQL文 Write    
    '   mcnnMateとmcmdMate　を使用
    '　データセットは未使用
    '   
    '引数　SQL文
    '返り値 正常終了 TRUE  ERR False
    '-----------------------------------------------------------------------------------
    Private Function FncSQL_write_Exec(ByVal strSQL As String) As Boolean

        ' Executes one write or DDL statement on the shared command and connection. It returns
        ' True on success and False on any exception, which it catches and logs instead of
        ' rethrowing.
        Dim iRowCnt As Integer
        FncSQL_write_Exec = True

        Try
            ' The command type, text and connection are reset on each call because mcmdMate is
            ' shared with the probes, which set their own text.
            With mcmdMate
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Connection = mcnnMate
                ' With ODP.NET a CommandTimeout of 0 means the command waits with no time limit,
                ' which suits long ALTER or CREATE statements.
                .CommandTimeout = 0
            End With

            ' The statement joins whatever transaction mtrnOracle currently holds. Callers that
            ' begin one (the SSIIRE and SMAKER creators) rely on this to commit or roll back
            ' afterwards.
            mcmdMate.Transaction = mtrnOracle

            iRowCnt = mcmdMate.ExecuteNonQuery

            FncSQL_write_Exec = True

        Catch ex As Exception

            ' Only the failing SQL text and program id are logged; the exception itself is passed
            ' as Nothing.
            gobjCommDB.psbログ出力ERR(gstrPGMID, strSQL, Nothing)
            FncSQL_write_Exec = False


        End Try

    End Function


    ''' <summary>
    ''' ４０添付 予約
    ''' </summary>
    Private Function Function処理実行_Go_Yoyaku() As Boolean
        ' Starts as False and becomes True only if all twelve creation steps succeed. Each nested
        ' If runs the next step only after the previous one succeeded, so the first failure stops
        ' the chain and logs just that step's name.
        Function処理実行_Go_Yoyaku = False
        If Fnc予約シーケンス_新規() Then
            ' 予約明細シーケンス作成  
            If Fnc予約_旅行会社_新規作成() Then
                If Fnc予約_手配会社_新規作成() Then
                    If Fnc予約_案内所_新規作成() Then
                        If Fnc予約_添乗員_新規作成() Then
                            If Fnc予約_料理_新規作成() Then
                                If Fnc予約_ホテル_新規作成() Then
                                    If Fnc予約_バス会社_新規作成() Then
                                        ' For example, if the hotel step returns False, the bus
                                        ' company step and everything after it are never called,
                                        ' and the log names the hotel step.
                                        If Fnc予約_予約基本_新規作成() Then
                                            If Fnc予約_予約明細_新規作成() Then
                                                If Fnc予約_予約会計基本_新規作成() Then
                                                    If Fnc予約_予約会計明細_新規作成() Then
                                                        Function処理実行_Go_Yoyaku = True

                                                    Else
                                                        gobjCommDB.psbログ出力(gstrPGMID & "予約　予約会計明細の作成に失敗しました。")
                                                    End If
                                                Else
                                                    gobjCommDB.psbログ出力(gstrPGMID & "予約　予約会計基本の作成に失敗しました。")
                                                End If
                                            Else
                                                gobjCommDB.psbログ出力(gstrPGMID & "予約　予約明細の作成に失敗しました。")
                                            End If
                                        Else
                                            gobjCommDB.psbログ出力(gstrPGMID & "予約　予約基本の作成に失敗しました。")
                                        End If
                                    Else
                                        gobjCommDB.psbログ出力(gstrPGMID & "予約　バス会社の作成に失敗しました。")
                                    End If
                                Else
                                    gobjCommDB.psbログ出力(gstrPGMID & "予約　ホテルの作成に失敗しました。")
                                End If
                            Else
                                gobjCommDB.psbログ出力(gstrPGMID & "予約　料理の作成に失敗しました。")
                            End If
                        Else
                            gobjCommDB.psbログ出力(gstrPGMID & "予約　添乗員の作成に失敗しました。")
                        End If
                    Else
                        gobjCommDB.psbログ出力(gstrPGMID & "予約　案内所の作成に失敗しました。")
                    End If
                Else
                    gobjCommDB.psbログ出力(gstrPGMID & "予約　手配会社の作成に失敗しました。")
                End If
            Else
                gobjCommDB.psbログ出力(gstrPGMID & "予約　旅行会社の作成に失敗しました。")
            End If
        Else
            gobjCommDB.psbログ出力(gstrPGMID & "予約シーケンスの作成に失敗しました。")
        End If

    End Function


    '系　顧客関係 完　
    '#################################################################################################
    '
    ' 顧客　前回ポイント追加
    '
    '#################################################################################################
    Private Function Fnc顧客_前回ポイント追加() As Boolean

        ' Probes the ZENPOINT column on KMF. Selecting a missing column throws, and the catch
        ' block then adds it. No transaction is begun here, so the additions run under whatever
        ' mtrnOracle holds.
        Fnc顧客_前回ポイント追加 = True

        Dim strSQL As String = " SELECT ZENPOINT FROM KMF WHERE ROWNUM = 1 "

        Try
            mcmdMate.CommandText = strSQL
            mcmdMate.Connection = mcnnMate
            drdMate = mcmdMate.ExecuteReader
            ' The reader is closed right after the probe so the shared command can be reused by
            ' the ALTER statements in the catch path.
            drdMate.Close()
            lblKMF_ZENPOINT.Text = "Pass"
        Catch ex As Exception

            If FncKMF_ZENPOINT_Create() Then

                lblKMF_ZENPOINT.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , " & "顧客ＭＦ　前回ポイント　追加OK")
            Else

                lblKMF_ZENPOINT.Text = "ＮＧ"
                Fnc顧客_前回ポイント追加 = False

            End If

        End Try


    End Function
    ''' <summary>
    ''' Adds ZENPOINT with a default of 0 to KMF, then to SKMF. SKMF is attempted only if KMF
    ''' succeeds, and either failure returns False.
    ''' </summary>
    Private Function FncKMF_ZENPOINT_Create() As Boolean

        FncKMF_ZENPOINT_Create = True

        Dim strSQL As String = ""

        strSQL = "ALTER TABLE KMF  ADD    ( ZENPOINT　NUMBER(09) DEFAULT 0  ) " & vbCrLf
        If FncSQL_write_Exec(strSQL) = True Then

            ' SKMF gets the same definition as KMF. If this statement fails, KMF keeps the new
            ' column, so the probe on the next run reports "Pass".
            strSQL = "ALTER TABLE SKMF  ADD    ( ZENPOINT　NUMBER(09) DEFAULT 0  ) " & vbCrLf
            If FncSQL_write_Exec(strSQL) = False Then
                FncKMF_ZENPOINT_Create = False
            End If
        Else
            FncKMF_ZENPOINT_Create = False
        End If

    End Function

    '#################################################################################################
    '
    ' 産直　仕入先関係追加
    '
    '#################################################################################################
    Private Function Fnc産直_仕入先関係追加() As Boolean

        Fnc産直_仕入先関係追加 = True

        ' Only KUMIAICD is probed. When it exists, all eight supplier columns are treated as
        ' present and nothing else is checked.
        Dim strSQL As String = " SELECT KUMIAICD FROM SIIRE WHERE ROWNUM = 1 "

        Try
            mcmdMate.CommandText = strSQL
            mcmdMate.Connection = mcnnMate
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            lbl産直_仕入先.Text = "Pass"

        Catch ex As Exception
            ' The label is repainted before the eight ALTER statements run, so "Working" stays
            ' visible during them.
            lbl産直_仕入先.Text = "Working"
            lbl産直_仕入先.Refresh()
            If Fnc産直_仕入先_Create() Then

                lbl産直_仕入先.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , " & "仕入先ＭＦ　産直　追加OK")
            Else

                lbl産直_仕入先.Text = "ＮＧ"
                Fnc産直_仕入先関係追加 = False

            End If

        End Try


    End Function
    Private Function Fnc産直_仕入先_Create() As Boolean

        Fnc産直_仕入先_Create = True

        Dim strSQL As String = ""

        ' Eight columns are added to SIIRE, one statement at a time, each only after the previous
        ' one succeeded. For example, if the third fails, KUMIAICD and SEISANKUBN remain added,
        ' the method returns False, and the next run's KUMIAICD probe reports "Pass".
        strSQL = "ALTER TABLE SIIRE  ADD    ( KUMIAICD 　NUMBER(13,0) DEFAULT 0  ) " & vbCrLf
        If FncSQL_write_Exec(strSQL) = True Then
            strSQL = "ALTER TABLE SIIRE  ADD    ( SEISANKUBN 　NUMBER(02,0) DEFAULT 0  ) " & vbCrLf
            If FncSQL_write_Exec(strSQL) = True Then
                strSQL = "ALTER TABLE SIIRE  ADD    ( NOUKYOUCD_S  NUMBER(02,0) DEFAULT 0  ) " & vbCrLf
                If FncSQL_write_Exec(strSQL) = True Then
                    strSQL = "ALTER TABLE SIIRE  ADD    ( NOUKYOUCD_E   NUMBER(02,0) DEFAULT 0  ) " & vbCrLf
                    If FncSQL_write_Exec(strSQL) = True Then
                        strSQL = "ALTER TABLE SIIRE  ADD    ( EINOUKUBN  NUMBER(01,0) DEFAULT 0  ) " & vbCrLf
                        If FncSQL_write_Exec(strSQL) = True Then
                            ' TESURITU is NUMBER(04,2): four digits with two after the decimal
                            ' point, so the largest value is 99.99.
                            strSQL = "ALTER TABLE SIIRE  ADD    ( TESURITU　NUMBER(04,2) DEFAULT 0  ) " & vbCrLf
                            If FncSQL_write_Exec(strSQL) = True Then
                                strSQL = "ALTER TABLE SIIRE  ADD    ( BUKAIHI　NUMBER(02,0) DEFAULT 0  ) " & vbCrLf
                                If FncSQL_write_Exec(strSQL) = True Then
                                    strSQL = "ALTER TABLE SIIRE  ADD    ( LABELCD  NUMBER(02,0) DEFAULT 0  ) " & vbCrLf
                                    If FncSQL_write_Exec(strSQL) = False Then
                                        Fnc産直_仕入先_Create = False
                                    End If
                                Else
                                    Fnc産直_仕入先_Create = False
                                End If
                            Else
                                Fnc産直_仕入先_Create = False
                            End If
                        Else
                            Fnc産直_仕入先_Create = False
                        End If
                    Else
                        Fnc産直_仕入先_Create = False
                    End If
                Else
                    Fnc産直_仕入先_Create = False
                End If
            Else
                Fnc産直_仕入先_Create = False
            End If
        Else
            Fnc産直_仕入先_Create = False
        End If

    End Function

    '#################################################################################################
    '
    ' 産直　商品　追加
    '　商品Ｍ～　デッド日数　までが新規項目
    '#################################################################################################
    Private Function Fnc産直_商品関係追加() As Boolean

        Fnc産直_商品関係追加 = True

        ' Probes HIRYONO on SYOHN. If the probe throws, the three creation helpers run in order,
        ' each only after the previous one returned True, and any failure sets "ＮＧ" and returns
        ' False.
        Dim strSQL As String = " SELECT HIRYONO FROM SYOHN WHERE ROWNUM = 1 "

        Try
            mcmdMate.CommandText = strSQL
            mcmdMate.Connection = mcnnMate
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            lbl産直_商品.Text = "Pass"
        Catch ex As Exception
            lbl産直_商品.Text = "Working"
            lbl産直_商品.Refresh()
            ' Success is logged only when all three helpers succeed; a failure at any point leaves
            ' the earlier helpers' work in place.
            If Fnc産直_商品_Create1() Then
                If Fnc産直_商品_Create2() Then
                    If Fnc産直_商品_Create3() Then

                        lbl産直_商品.Text = "ＯＫ"
                        gobjCommDB.psbログ出力(gstrPGMID & " , " & "商品ＭＦ　産直　追加OK")
                    Else
                        lbl産直_商品.Text = "ＮＧ"
                        Fnc産直_商品関係追加 = False
                    End If
                Else
                    lbl産直_商品.Text = "ＮＧ"
                    Fnc産直_商品関係追加 = False
                End If
            Else
                lbl産直_商品.Text = "ＮＧ"
                Fnc産直_商品関係追加 = False

            End If

        End Try


    End Function

End Class
