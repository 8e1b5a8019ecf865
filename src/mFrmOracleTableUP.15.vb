' Applies incremental schema upgrades to an Oracle database, one step per table or column group.
' Each step checks whether a column or table exists, issues ALTER TABLE ... ADD or CREATE TABLE
' only for what is missing, shows "Pass", "ＯＫ" or "ＮＧ" on its own label and logs additions.
' List-driven steps use the Check and CheckTable helpers with name/definition tuples; the KMF
' steps fill the shared TableUpData array, probe each slot with a one-row SELECT, then alter only
' slots left flagged 0, so filling, probing and altering must happen in that order. All DDL goes
' through FncSQL_write_Exec, whose Boolean result drives every status.
Option Strict On
Option Explicit On

Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

#Region "クラス内共通定数定義"
#Region "ファンクションキー"
#End Region
#End Region

#Region "受注TR_QF関連"
    ''' <summary>
    ''' Adds the missing columns of 受注TR_QF関連リスト() to JYTZM. Each list entry pairs a column name
    ''' (Item1, used for the existence Check) with its full definition text (Item2, passed to the
    ''' ALTER). The label ends as "Pass" when every column already existed, "ＯＫ" when at least one
    ''' was added and none failed, and "ＮＧ" after any failure, even if earlier columns were added.
    ''' </summary>
    Private Function Fnc受注TR_QF関連() As Boolean
        Dim blnRetValue As Boolean = True
        Dim strOkNg As String = "Pass"
        ''col-Add
        For Each listColumn In 受注TR_QF関連リスト()
            ' Once one ALTER fails, blnRetValue stays False, so the AndAlso short-circuits and the
            ' remaining entries are neither checked nor added, although the loop still runs to its
            ' end.
            If blnRetValue AndAlso Not (Check("JYTZM", listColumn.Item1)) Then
                blnRetValue = FncJYTZM_Alter(listColumn.Item2)
                If blnRetValue Then strOkNg = "ＯＫ"
            End If
        Next
        ' A failure overrides an earlier "ＯＫ", so only a run that added something without any
        ' failure is logged.
        If Not blnRetValue Then strOkNg = "ＮＧ"
        If strOkNg = "ＯＫ" Then
            gobjCommDB.psbログ出力(gstrPGMID & " , 受注明細TR　QF関連　追加OK")
        End If
        lbl受注TR_QF関連.Text = strOkNg
        ' Refresh repaints the label at once, so the status shows while the following upgrade
        ' steps still hold the UI thread.
        lbl受注TR_QF関連.Refresh()
        Return blnRetValue
    End Function
    ''' <summary>
    ''' Wraps one column definition in ALTER TABLE JYTZM ADD ( ... ); a definition "X NUMBER(1,0)
    ''' DEFAULT 0" gives "ALTER TABLE JYTZM ADD  ( X NUMBER(1,0) DEFAULT 0 ) ". The text is inserted
    ''' unchanged, so the caller must pass the name together with its type. The result is
    ''' FncSQL_write_Exec's success flag.
    ''' </summary>
    Private Function FncJYTZM_Alter(column As String) As Boolean
        Dim blnRetValue As Boolean = True
        Dim strSQL As String = ""
        strSQL = "ALTER TABLE JYTZM ADD  ( " & column & " ) " & vbCrLf
        If FncSQL_write_Exec(strSQL) Then
        Else
            blnRetValue = False
        End If
        Return blnRetValue
    End Function
#End Region

#Region "受注TR_QF関連2"
    ''' <summary>
    ''' Same check-then-add flow as Fnc受注TR_QF関連, applied to 受注TR_QF関連リスト2() on JYTZM and reported
    ''' on its own label and log text.
    ''' </summary>
    Private Function Fnc受注TR_QF関連2() As Boolean
        Dim blnRetValue As Boolean = True
        Dim strOkNg As String = "Pass"
        ''col-Add
        For Each listColumn In 受注TR_QF関連リスト2()
            If blnRetValue AndAlso Not (Check("JYTZM", listColumn.Item1)) Then
                blnRetValue = FncJYTZM_Alter(listColumn.Item2)
                If blnRetValue Then strOkNg = "ＯＫ"
            End If
        Next
        If Not blnRetValue Then strOkNg = "ＮＧ"
        If strOkNg = "ＯＫ" Then
            gobjCommDB.psbログ出力(gstrPGMID & " , 受注明細TR　QF関連2(仕入)　追加OK")
        End If
        lbl受注TR_QF関連2.Text = strOkNg
        lbl受注TR_QF関連2.Refresh()
        Return blnRetValue
    End Function
#End Region

#Region "受注TR_QF関連3"
    ''' <summary>
    ''' Third column list for JYTZM, 受注TR_QF関連リスト3(), with the same Pass/ＯＫ/ＮＧ rules and the log
    ''' line written only on "ＯＫ".
    ''' </summary>
    Private Function Fnc受注TR_QF関連3() As Boolean
        Dim blnRetValue As Boolean = True
        Dim strOkNg As String = "Pass"
        ''col-Add
        For Each listColumn In 受注TR_QF関連リスト3()
            If blnRetValue AndAlso Not (Check("JYTZM", listColumn.Item1)) Then
                blnRetValue = FncJYTZM_Alter(listColumn.Item2)
                If blnRetValue Then strOkNg = "ＯＫ"
            End If
        Next
        If Not blnRetValue Then strOkNg = "ＮＧ"
        '↓2017/07/11売上TR,売上明細TRからコピー
        If strOkNg = "ＯＫ" Then gobjCommDB.psbログ出力(gstrPGMID & " , 受注明細TR　QF関連3(受注担当者,予約管理番号)　追加OK")
        '↑2017/07/11
        lbl受注TR_QF関連3.Text = strOkNg
        lbl受注TR_QF関連3.Refresh()
        Return blnRetValue
    End Function
#End Region

#Region "売上明細TR_QF関連"
    ''' <summary>
    ''' Applies one list of columns to two tables, URTZM and URPRM, so both receive the same added
    ''' columns. Each entry is checked on each table separately: a table that already has the column
    ''' is skipped while the other may still receive it.
    ''' </summary>
    Private Function Fnc売上明細TR_QF関連() As Boolean
        Dim blnRetValue As Boolean = True
        Dim strOkNg As String = "Pass"
        ''col-Add
        For Each listColumn In 売上明細TR_QF関連リスト()
            If blnRetValue AndAlso Not (Check("URTZM", listColumn.Item1)) Then
                blnRetValue = FncURTZM_Alter(listColumn.Item2)
                If blnRetValue Then strOkNg = "ＯＫ"
            End If
            ' A failure on URTZM sets blnRetValue False, so the URPRM add for the same entry and
            ' every later entry is skipped.
            If blnRetValue AndAlso Not (Check("URPRM", listColumn.Item1)) Then
                blnRetValue = FncURPRM_Alter(listColumn.Item2)
                If blnRetValue Then strOkNg = "ＯＫ"
            End If
        Next
        If Not blnRetValue Then strOkNg = "ＮＧ"
        If strOkNg = "ＯＫ" Then
            gobjCommDB.psbログ出力(gstrPGMID & " , 売上明細TR　QF関連　追加OK")
        End If
        lbl売上明細TR_QF関連.Text = strOkNg
        lbl売上明細TR_QF関連.Refresh()
        Return blnRetValue
    End Function
    ''' <summary>
    ''' ALTER TABLE URTZM ADD with the caller's full column definition; returns False when the
    ''' statement fails.
    ''' </summary>
    Private Function FncURTZM_Alter(column As String) As Boolean
        Dim blnRetValue As Boolean = True
        Dim strSQL As String = ""
        strSQL = "ALTER TABLE URTZM ADD  ( " & column & " ) " & vbCrLf
        If FncSQL_write_Exec(strSQL) Then
        Else
            blnRetValue = False
        End If
        Return blnRetValue
    End Function
    ''' <summary>
    ''' Same as FncURTZM_Alter but for URPRM; both are fed the same definition text from
    ''' 売上明細TR_QF関連リスト().
    ''' </summary>
    Private Function FncURPRM_Alter(column As String) As Boolean
        Dim blnRetValue As Boolean = True
        Dim strSQL As String = ""
        strSQL = "ALTER TABLE URPRM ADD  ( " & column & " ) " & vbCrLf
        If FncSQL_write_Exec(strSQL) Then
        Else
            blnRetValue = False
        End If
        Return blnRetValue
    End Function
#End Region

#Region "顧客_消費税関係()"
    ''' <summary>
    ''' Adds TAXKUBN and TAXCOMP to KMF through the shared TableUpData slots 1 and 2, which are
    ''' filled here first because Fnc50Table_Check and Fnc50Table_UpDate read only those slots. The
    ''' label shows "Pass" when both columns exist, "ＯＫ" after adding the missing ones and "ＮＧ" on a
    ''' failed ALTER; the return value is True on every path, so the outcome is reported only on
    ''' lblKMF_TAX.
    ''' </summary>
    Private Function Fnc顧客_消費税関係() As Boolean
        Dim blnRetValue As Boolean = True
        ' intFlag 0 means "not found"; Fnc50Table_Check overwrites it with 1 for each column its
        ' probe can read.
        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "KMF"
        TableUpData(1).strCULUNM = "TAXKUBN"
        TableUpData(1).strteigi = "NUMBER(01,0) DEFAULT 0"

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "KMF"
        TableUpData(2).strCULUNM = "TAXCOMP"
        TableUpData(2).strteigi = "NUMBER(01,0) DEFAULT 0"

        ' The check must run before the update, because it sets the intFlag values that decide
        ' which slots Fnc50Table_UpDate alters.
        If Fnc50Table_Check() Then
            lblKMF_TAX.Text = "Pass"
        Else
            If Fnc50Table_UpDate() Then
                lblKMF_TAX.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " ,顧客MF　項目追加OK")
            Else
                lblKMF_TAX.Text = "ＮＧ"
            End If
        End If
        lblKMF_TAX.Refresh()
        Return blnRetValue
    End Function
    ''' <summary>
    ''' Probes slots 1 and 2 by selecting the column from its table limited to one row; the
    ''' statement succeeds even on an empty table, so only an error leaves intFlag 0. Returns True
    ''' only when both flags are 1.
    ''' </summary>
    Private Function Fnc50Table_Check() As Boolean
        Dim blnRetValue As Boolean = True
        Dim ii As Integer = 0
        For ii = 1 To 2
            Dim strSQL As String = " SELECT " & TableUpData(ii).strCULUNM & " FROM " & _
                                    TableUpData(ii).strTable & " WHERE ROWNUM = 1 "
            Try
                With mcmdMate
                    .CommandText = strSQL
                    .Connection = mcnnMate
                End With
                ' The reader is closed at once because only the absence of an exception matters;
                ' the shared mcmdMate and drdMate are reused by the next probe.
                drdMate = mcmdMate.ExecuteReader()
                drdMate.Close()
                TableUpData(ii).intFlag = 1
            Catch ex As Exception
                TableUpData(ii).intFlag = 0
            End Try
        Next
        If TableUpData(1).intFlag = 1 Then
            If TableUpData(2).intFlag = 1 Then
            Else
                blnRetValue = False
            End If
        Else
            blnRetValue = False
        End If
        Return blnRetValue
    End Function
    ''' <summary>
    ''' Issues ALTER TABLE ... ADD (name definition) for each slot still flagged 0; slot 2 unflagged
    ''' gives "ALTER TABLE KMF  ADD ( TAXCOMP NUMBER(01,0) DEFAULT 0 ) ". Slots flagged 1 are
    ''' skipped, so a rerun after partial success adds only what is left.
    ''' </summary>
    Private Function Fnc50Table_UpDate() As Boolean
        Dim blnRetValue As Boolean = True
        Dim ii As Integer = 0
        Dim strSQL As String = ""
        For ii = 1 To 2
            If TableUpData(ii).intFlag = 0 Then
                strSQL = "ALTER TABLE " & TableUpData(ii).strTable & "  ADD ( " & TableUpData(ii).strCULUNM & " " & TableUpData(ii).strteigi & " ) " & vbCrLf
                If FncSQL_write_Exec(strSQL) Then

                Else
                    blnRetValue = False
                    ' Stops at the first failed ALTER, so later slots are not tried in this run.
                    Exit For
                End If
            End If
        Next
        Return blnRetValue
    End Function
#End Region

#Region "受注売上共通作成()"
    ''' <summary>
    ''' Ensures JUTZT exists with all its columns: creates the table when CheckTable reports it
    ''' missing, adds any absent columns from JUTZT追加項目(), and finally upgrades a table lacking
    ''' REGNO. Status follows the other steps: "Pass" when nothing changed, "ＯＫ" after a change with
    ''' no failure, "ＮＧ" after any failure.
    ''' </summary>
    Private Function Fnc受注売上共通作成() As Boolean
        Dim blnRetValue As Boolean = True
        Dim strOkNg As String = "Pass"
        If blnRetValue AndAlso Not (CheckTable("JUTZT")) Then
            blnRetValue = FncCreateTableJUTZT()
            If blnRetValue Then strOkNg = "ＯＫ"
        End If
        ''col-Add
        If blnRetValue Then
            For Each listColumn In JUTZT追加項目()
                If blnRetValue AndAlso Not (Check("JUTZT", listColumn.Item1)) Then
                    blnRetValue = FncJUTZT_Alter(listColumn.Item2)
                    If blnRetValue Then strOkNg = "ＯＫ"
                End If
            Next
        End If

        ' A table built by FncCreateTableJUTZT already has REGNO, so this branch only acts on a
        ' JUTZT that exists without it. REGNO is added with DEFAULT 0, giving every existing row
        ' REGNO 0; rows already unique on the other seven key columns stay unique once REGNO joins
        ' the primary key.
        If blnRetValue Then
            If blnRetValue AndAlso Not (Check("JUTZT", "REGNO")) Then
                blnRetValue = FncJUTZT_Alter("REGNO NUMBER(4,0) DEFAULT 0")
                ' The key is rebuilt only after the column add succeeded, because the new key
                ' refers to REGNO.
                If blnRetValue Then
                    blnRetValue = FncJUTZTResetPkey()
                    If blnRetValue Then strOkNg = "ＯＫ"
                End If
            End If
        End If

        If Not blnRetValue Then strOkNg = "ＮＧ"
        If strOkNg = "ＯＫ" Then
            gobjCommDB.psbログ出力(gstrPGMID & " , 受注売上共通TR 作成OK")
        End If

        lblJUTZT.Text = strOkNg
        lblJUTZT.Refresh()
        Return blnRetValue
    End Function
    ''' <summary>
    ''' Builds the full CREATE TABLE statement for JUTZT as one string and runs it. The primary key
    ''' spans KAISYA, S_DATE, TENPO, REGNO, SEQ, KUBN, GYO and BGYO, all declared NOT NULL, with the
    ''' index placed in tablespace MATE_INDX and the data in MATE_DATA; both tablespaces must exist
    ''' for the statement to succeed.
    ''' </summary>
    Private Function FncCreateTableJUTZT() As Boolean
        Dim strSQL As String = "CREATE TABLE JUTZT"
        strSQL = strSQL & "("
        strSQL = strSQL & "    KAISYA                   NUMBER(3,0)  NOT NULL,"
        strSQL = strSQL & "    S_DATE                   NUMBER(8,0)  NOT NULL,"
        strSQL = strSQL & "    TENPO                    NUMBER(5,0)  NOT NULL,"
        strSQL = strSQL & "    REGNO                    NUMBER(4,0)  NOT NULL,"
        strSQL = strSQL & "    SEQ                      NUMBER(8,0)  NOT NULL,"
        strSQL = strSQL & "    KUBN                     NUMBER(2,0)  NOT NULL,"
        strSQL = strSQL & "    MKUBN                    NUMBER(1,0)  ,"
        strSQL = strSQL & "    KYAKU                    NUMBER(13,0) ,"
        strSQL = strSQL & "    CCD                      NUMBER(13,0) ,"
        strSQL = strSQL & "    DDATE                    NUMBER(8,0)  ,"
        strSQL = strSQL & "    DENP                     NUMBER(12,0) ,"
        strSQL = strSQL & "    GYO                      NUMBER(4,0)  NOT NULL,"
        strSQL = strSQL & "    BGYO                     NUMBER(3,0)  NOT NULL,"
        strSQL = strSQL & "    SNM                      VARCHAR2(60) ,"
        strSQL = strSQL & "    KEI                      NUMBER(11,2) ,"
        strSQL = strSQL & "    ZEI                      NUMBER(7,0)  ,"
        strSQL = strSQL & "    DIKUBN                   NUMBER(1,0)  ,"
        strSQL = strSQL & "    HSKUBN                   NUMBER(1,0)  ,"
        strSQL = strSQL & "    KTANTO                   VARCHAR2(20) ,"
        strSQL = strSQL & "    MEMO1                    VARCHAR2(60) ,"
        strSQL = strSQL & "    MEMO2                    VARCHAR2(60) ,"
        strSQL = strSQL & "    MEMO3                    VARCHAR2(60) ,"
        strSQL = strSQL & "    MEMO4                    VARCHAR2(60) ,"
        strSQL = strSQL & "    NH_KYAKU                 NUMBER(13,0) ,"
        strSQL = strSQL & "    NH_NM                    VARCHAR2(30) ,"
        strSQL = strSQL & "    NH_TEL                   VARCHAR2(15) ,"
        strSQL = strSQL & "    NH_ZIPCD                 VARCHAR2(8)  ,"
        strSQL = strSQL & "    NH_ADDR1                 VARCHAR2(50) ,"
        strSQL = strSQL & "    NH_ADDR2                 VARCHAR2(50) ,"
        strSQL = strSQL & "    NH_ADDR3                 VARCHAR2(50) ,"
        strSQL = strSQL & "    IR_KYAKU                 NUMBER(13,0) ,"
        strSQL = strSQL & "    IR_NM                    VARCHAR2(30) ,"
        strSQL = strSQL & "    IR_TEL                   VARCHAR2(15) ,"
        strSQL = strSQL & "    IR_ZIPCD                 VARCHAR2(8)  ,"
        strSQL = strSQL & "    IR_ADDR1                 VARCHAR2(50) ,"
        strSQL = strSQL & "    IR_ADDR2                 VARCHAR2(50) ,"
        strSQL = strSQL & "    IR_ADDR3                 VARCHAR2(50) ,"
        strSQL = strSQL & "    SETDATE                  NUMBER(8,0)  ,"
        strSQL = strSQL & "    HENDATE                  NUMBER(8,0)  ,"
        strSQL = strSQL & "    DELDATE                  NUMBER(8,0)  ,"
        strSQL = strSQL & "    KOSDATE                  NUMBER(8,0)  ,"
        strSQL = strSQL & "    KOSTIME                  NUMBER(6,0)  ,"
        strSQL = strSQL & "    TNMTNO                   NUMBER(4,0)  ,"
        strSQL = strSQL & "    PGMID                    VARCHAR2(10) ,"
        ' This key column list must match the one in FncJUTZTResetPkey so that newly created and
        ' upgraded tables end with the same key.
        strSQL = strSQL & "  CONSTRAINT PK_JUTZT "
        strSQL = strSQL & "   PRIMARY KEY (KAISYA,S_DATE,TENPO,REGNO,SEQ,KUBN,GYO,BGYO)"
        strSQL = strSQL & "    USING INDEX TABLESPACE MATE_INDX"
        strSQL = strSQL & "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0)"
        strSQL = strSQL & ")"
        strSQL = strSQL & "TABLESPACE MATE_DATA "
        strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "
        Return FncSQL_write_Exec(strSQL)
    End Function
#End Region

#Region "JUTZT追加項目()"
    ''' <summary>
    ''' Generic ALTER TABLE JUTZT ADD for one full column definition, used both for list entries and
    ''' for REGNO.
    ''' </summary>
    Private Function FncJUTZT_Alter(column As String) As Boolean
        Dim blnRetValue As Boolean = True
        Dim strSQL As String = ""
        strSQL = "ALTER TABLE JUTZT ADD  ( " & column & " ) " & vbCrLf
        If FncSQL_write_Exec(strSQL) Then
        Else
            blnRetValue = False
        End If
        Return blnRetValue
    End Function
#End Region

#Region "JUTZTAddKey"
    ''' <summary>
    ''' Replaces PK_JUTZT with a key that includes REGNO. The statements run in order: when the drop
    ''' fails nothing else is tried, and when the add fails the function returns False with the old
    ''' constraint already dropped.
    ''' </summary>
    Private Function FncJUTZTResetPkey() As Boolean
        ''キーの作成は必ず全て消してから<--Oracleの仕様
        Dim strSQL As String
        Dim blnRetValue As Boolean = True
        strSQL = "ALTER TABLE JUTZT DROP CONSTRAINT PK_JUTZT" & vbCrLf
        If Not (FncSQL_write_Exec(strSQL)) Then Return False

        strSQL = "ALTER TABLE JUTZT ADD  CONSTRAINT PK_JUTZT PRIMARY KEY (KAISYA,S_DATE,TENPO,REGNO,SEQ,KUBN,GYO,BGYO) " & vbCrLf
        If Not (FncSQL_write_Exec(strSQL)) Then Return False

        Return True
    End Function
#End Region
#Region "顧客_売掛関係追加()"
    ''' <summary>
    ''' Adds six columns to KMF using TableUpData slots 1 to 6, following the same fill-probe-alter
    ''' pattern as Fnc顧客_消費税関係, so TableUpData must provide at least index 6. As there, the return
    ''' value is always True and the outcome is shown only on lblKMF_Urikake.
    ''' </summary>
    Private Function Fnc顧客_売掛関係追加() As Boolean
        Dim blnRetValue As Boolean = True
        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "KMF"
        TableUpData(1).strCULUNM = "UKAICD"
        ' The DEFAULT ' ' gives rows already in KMF a single space instead of NULL when the column
        ' is added.
        TableUpData(1).strteigi = "VARCHAR(10) DEFAULT ' '"

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "KMF"
        TableUpData(2).strCULUNM = "UTENCD"
        TableUpData(2).strteigi = "VARCHAR(10) DEFAULT ' '"

        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "KMF"
        TableUpData(3).strCULUNM = "UTORICD"
        TableUpData(3).strteigi = "VARCHAR(10) DEFAULT ' '"

        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "KMF"
        TableUpData(4).strCULUNM = "UKAINM"
        TableUpData(4).strteigi = "VARCHAR(36) DEFAULT ' '"

        TableUpData(5).intFlag = 0
        TableUpData(5).strTable = "KMF"
        TableUpData(5).strCULUNM = "UTENNM"
        TableUpData(5).strteigi = "VARCHAR(36) DEFAULT ' '"

        TableUpData(6).intFlag = 0
        TableUpData(6).strTable = "KMF"
        TableUpData(6).strCULUNM = "ULASTDATE"
        TableUpData(6).strteigi = "NUMBER(08,0) DEFAULT 0"

        ' Fnc53Table_Check sets the six intFlag values that Fnc53Table_UpDate relies on, so this
        ' order is required.
        If Fnc53Table_Check() Then
            lblKMF_Urikake.Text = "Pass"
        Else
            If Fnc53Table_UpDate() Then
                lblKMF_Urikake.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " ,顧客MF　項目追加OK")
            Else
                lblKMF_Urikake.Text = "ＮＧ"
            End If
        End If
        lblKMF_Urikake.Refresh()
        Return blnRetValue
    End Function
    ''' <summary>
    ''' Same probe as Fnc50Table_Check extended to slots 1 to 6; the nested conditions return True
    ''' only when all six flags are 1, so flags 1,1,0,1,1,1 give False and send the caller to the
    ''' update.
    ''' </summary>
    Private Function Fnc53Table_Check() As Boolean
        Dim blnRetValue As Boolean = True
        Dim ii As Integer = 0
        For ii = 1 To 6
            Dim strSQL As String = " SELECT " & TableUpData(ii).strCULUNM & " FROM " & _
                                    TableUpData(ii).strTable & " WHERE ROWNUM = 1 "
            Try
                With mcmdMate
                    .CommandText = strSQL
                    .Connection = mcnnMate
                End With
                drdMate = mcmdMate.ExecuteReader()
                drdMate.Close()
                TableUpData(ii).intFlag = 1
            Catch ex As Exception
                TableUpData(ii).intFlag = 0
            End Try
        Next
        If TableUpData(1).intFlag = 1 Then
            If TableUpData(2).intFlag = 1 Then
                If TableUpData(3).intFlag = 1 Then
                    If TableUpData(4).intFlag = 1 Then
                        If TableUpData(5).intFlag = 1 Then
                            If TableUpData(6).intFlag = 1 Then
                            Else
                                blnRetValue = False
                            End If
                        Else
                            blnRetValue = False
                        End If
                    Else
                        blnRetValue = False
                    End If
                Else
                    blnRetValue = False
                End If
            Else
                blnRetValue = False
            End If
        Else
            blnRetValue = False
        End If
        Return blnRetValue
    End Function
    ''' <summary>
    ''' Alters only slots whose flag is 0, in slot order, stopping at the first failure; with flags
    ''' 1,1,0,1,1,0 it adds UTORICD and then ULASTDATE.
    ''' </summary>
    Private Function Fnc53Table_UpDate() As Boolean
        Dim blnRetValue As Boolean = True
        Dim ii As Integer = 0
        Dim strSQL As String = ""
        For ii = 1 To 6
            If TableUpData(ii).intFlag = 0 Then
                strSQL = "ALTER TABLE " & TableUpData(ii).strTable & "  ADD ( " & TableUpData(ii).strCULUNM & " " & TableUpData(ii).strteigi & " ) " & vbCrLf
                If FncSQL_write_Exec(strSQL) Then

                Else
                    blnRetValue = False
                    Exit For
                End If
            End If
        Next
        Return blnRetValue
    End Function
#End Region
#Region "予約商品マスタ_新規作成()"
    ''' <summary>
    ''' Creates YSYO_M when a one-row SELECT of KAISYA from it fails, reading any probe error as
    ''' "table missing". "Working" is shown and repainted before the CREATE so the step is visible
    ''' while it runs. Returns False only when the CREATE fails; an existing table gives "Pass" and
    ''' True.
    ''' </summary>
    Private Function Fnc予約商品マスタ_新規作成() As Boolean
        Dim blnRetValue As Boolean = True
        Dim strSQL As String = " SELECT KAISYA FROM YSYO_M WHERE ROWNUM = 1 "
        Try
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader()
            drdMate.Close()
            lblYSYO_M.Text = "Pass"
        Catch ex As Exception
            lblYSYO_M.Text = "Working"
            lblYSYO_M.Refresh()
            If Fnc予約商品マスタ_Create() Then
                lblYSYO_M.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 予約商品マスタ　新規作成OK")
            Else
                lblYSYO_M.Text = "ＮＧ"
                blnRetValue = False
            End If
        End Try
        lblYSYO_M.Refresh()
        Return blnRetValue
    End Function
    ''' <summary>
    ''' CREATE TABLE statement for YSYO_M with the two-column primary key (KAISYA, DENP); every
    ''' column has a default, 0 for numbers and a single space for strings, so inserts that omit
    ''' columns store those values rather than NULL.
    ''' </summary>
    Private Function Fnc予約商品マスタ_Create() As Boolean
        Dim blnRetValue As Boolean = True
        Dim strSQL As String = ""
        strSQL = strSQL & "CREATE TABLE YSYO_M"
        strSQL = strSQL & "( "
        strSQL = strSQL & "   KAISYA       NUMBER(3,0)   DEFAULT 0   NOT NULL,"
        strSQL = strSQL & "   DENP         NUMBER(8,0)   DEFAULT 0   NOT NULL,"
        strSQL = strSQL & "   CD           NUMBER(14,0)  DEFAULT 0           ,"
        strSQL = strSQL & "   NM           VARCHAR2(60)  DEFAULT ' '         ,"
        strSQL = strSQL & "   HINBAN       VARCHAR2(15)  DEFAULT ' '         ,"
        strSQL = strSQL & "   COLOR        VARCHAR2(10)  DEFAULT ' '         ,"
        strSQL = strSQL & "   SDATE        NUMBER(8,0)   DEFAULT 0           ,"
        strSQL = strSQL & "   EDATE        NUMBER(8,0)   DEFAULT 0           ,"
        strSQL = strSQL & "   UKIN         NUMBER(11,2)  DEFAULT 0           ,"
        strSQL = strSQL & "   KOSU         NUMBER(9,0)   DEFAULT 0           ,"
        strSQL = strSQL & "   MEMO         VARCHAR2(30)  DEFAULT ' '         ,"
        strSQL = strSQL & "   SETDATE      NUMBER(8,0)   DEFAULT 0           ,"
        strSQL = strSQL & "   HENDATE      NUMBER(8,0)   DEFAULT 0           ,"
        strSQL = strSQL & "   DELDATE      NUMBER(8,0)   DEFAULT 0           ,"
        strSQL = strSQL & "   KOSDATE      NUMBER(8,0)   DEFAULT 0           ,"
        strSQL = strSQL & "   KOSTIME      NUMBER(6,0)   DEFAULT 0           ,"
        strSQL = strSQL & "   TNMTNO       NUMBER(4,0)   DEFAULT 0           ,"
        strSQL = strSQL & "   PGMID        VARCHAR2(10)  DEFAULT ' '         ,"
        strSQL = strSQL & "CONSTRAINT PK_YSYO_M"
        strSQL = strSQL & "    PRIMARY KEY (KAISYA,DENP) "
        strSQL = strSQL & "    USING INDEX TABLESPACE MATE_INDX "
        strSQL = strSQL & "    STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "
        strSQL = strSQL & ") "
        strSQL = strSQL & "TABLESPACE MATE_DATA "
        strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "
        blnRetValue = FncSQL_write_Exec(strSQL)
        Return blnRetValue
    End Function
#End Region


    ''' <summary>
    ''' Adds nine numeric columns to URTZM one at a time, each guarded by Check so only missing ones
    ''' are added. Precision and scale are passed to FncURTZM_Number_Alter, and several columns take
    ''' their precision from F検索 instead of a literal. Any failure skips the remaining additions and
    ''' sets "ＮＧ".
    ''' </summary>
    Private Function Fnc売上明細歩積() As Boolean
        Dim blnRetValue As Boolean = True
        Dim strOkNg As String = "Pass"
        '↓2017/08/14
        If blnRetValue AndAlso Not (Check("URTZM", "BUDUMI_P")) Then
            ' Precision 5 with scale 2 holds values up to 999.99.
            blnRetValue = FncURTZM_Number_Alter("BUDUMI_P", 5, 2)
            If blnRetValue Then strOkNg = "ＯＫ"
        End If
        '↑2017/08/14
        If blnRetValue AndAlso Not (Check("URTZM", "BUDUMI_PKIN")) Then
            blnRetValue = FncURTZM_Number_Alter("BUDUMI_PKIN", F検索, 2)
            If blnRetValue Then strOkNg = "ＯＫ"
        End If
        If blnRetValue AndAlso Not (Check("URTZM", "BUDUMI_PKEI")) Then
            blnRetValue = FncURTZM_Number_Alter("BUDUMI_PKEI", F検索, 2)
            If blnRetValue Then strOkNg = "ＯＫ"
        End If
        If blnRetValue AndAlso Not (Check("URTZM", "BUDUMI_KIN")) Then
            ' NUMBER(4,0) holds whole numbers up to 9999.
            blnRetValue = FncURTZM_Number_Alter("BUDUMI_KIN", 4, 0)
            If blnRetValue Then strOkNg = "ＯＫ"
        End If
        If blnRetValue AndAlso Not (Check("URTZM", "BUDUMI_KEI")) Then
            ' NUMBER(9,0) holds whole numbers up to 999,999,999.
            blnRetValue = FncURTZM_Number_Alter("BUDUMI_KEI", 9, 0)
            If blnRetValue Then strOkNg = "ＯＫ"
        End If
        If blnRetValue AndAlso Not (Check("URTZM", "SDKIN")) Then
            blnRetValue = FncURTZM_Number_Alter("SDKIN", F検索, 2)
            If blnRetValue Then strOkNg = "ＯＫ"
        End If
        If blnRetValue AndAlso Not (Check("URTZM", "SDKINS")) Then
            blnRetValue = FncURTZM_Number_Alter("SDKINS", F検索, 2)
            If blnRetValue Then strOkNg = "ＯＫ"
        End If
        If blnRetValue AndAlso Not (Check("URTZM", "SDKEI")) Then
            blnRetValue = FncURTZM_Number_Alter("SDKEI", F検索, 2)
            If blnRetValue Then strOkNg = "ＯＫ"
        End If
        If blnRetValue AndAlso Not (Check("URTZM", "SDKEIS")) Then
            blnRetValue = FncURTZM_Number_Alter("SDKEIS", F検索, 2)
            If blnRetValue Then strOkNg = "ＯＫ"
        End If
        If Not blnRetValue Then strOkNg = "ＮＧ"
        If strOkNg = "ＯＫ" Then gobjCommDB.psbログ出力(gstrPGMID & " , 売上明細  歩積対応項目　追加OK")
        lblURMB.Text = strOkNg
        lblURMB.Refresh()
        Return blnRetValue
    End Function
    ''' <summary>
    ''' Builds a numeric column with DEFAULT 0 from its name, precision (Sei) and scale (Syo);
    ''' ("BUDUMI_P", 5, 2) gives "ALTER TABLE URTZM ADD  ( BUDUMI_P NUMBER( 5,2 ) DEFAULT 0  ) ".
    ''' Returns FncSQL_write_Exec's result.
    ''' </summary>
    Private Function FncURTZM_Number_Alter(columnName As String, Sei As Integer, Syo As Integer) As Boolean
        Dim blnRetValue As Boolean = True
        Dim strSQL As String = "ALTER TABLE URTZM ADD  ( " & columnName & " NUMBER( " & Sei.ToString & "," & Syo.ToString & " ) DEFAULT 0  ) " & vbCrLf
        If FncSQL_write_Exec(strSQL) Then
        Else
            blnRetValue = False
        End If
        Return blnRetValue
    End Function
End Class
