' Applies one-off schema upgrades to the Oracle database over a shared connection, and each step
' checks whether its change is already in place before issuing DDL. A typical step loads table,
' column and definition into the shared TableUpData array. A Check function then probes the schema
' and records per-entry results in intFlag. Only if that check fails does the matching UpDate
' function run, reading those flags to decide which ALTER statements to send through
' FncSQL_write_Exec, so Check must run first on the same TableUpData contents. Each step shows its
' outcome on a form label as Pass, Work, ＯＫ or ＮＧ, refreshing it at once, and logs a line on
' success.
Option Explicit On

Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the CREATE TABLE text by concatenating fragments that each begin with a space so
    ''' tokens stay separated, and returns whatever FncSQL_write_Exec reports. It does not test
    ''' whether KMF_POINT_HIST already exists; in that case Oracle rejects the statement, and the
    ''' result depends on how FncSQL_write_Exec reports the error.
    ''' </summary>
    Private Function FncKMF_POINT_HIST_Create() As Boolean
        Dim blnRev As Boolean = True
        Dim strWork As String = ""

        strWork += " CREATE TABLE KMF_POINT_HIST"
        strWork += " ("
        strWork += "     KAISYA                         NUMBER(3,0) NOT NULL,"
        strWork += "    S_DATE                         NUMBER(8,0) NOT NULL,"
        strWork += "    KUBN                           NUMBER(1,0) NOT NULL,"
        strWork += "    KMF                            NUMBER(13,0)NOT NULL,"
        strWork += "    POINT_LOSE                     NUMBER(9,0) DEFAULT 0,"
        strWork += "    POINT_VALID                    NUMBER(15,0)DEFAULT 0,"
        strWork += "    UDATE                          NUMBER(8,0) DEFAULT 0,"
        strWork += "    PDATE                          NUMBER(8,0) DEFAULT 0,"
        strWork += "    YUKODATE                       NUMBER(8,0) DEFAULT 0,"
        strWork += "    SETDATE                        NUMBER(8,0) DEFAULT 0,"
        strWork += "    HENDATE                        NUMBER(8,0) DEFAULT 0,"
        strWork += "    DELDATE                        NUMBER(8,0) DEFAULT 0,"
        strWork += "    KOSDATE                        NUMBER(8,0) DEFAULT 0,"
        strWork += "    KOSTIME                        NUMBER(6,0) DEFAULT 0,"
        strWork += "    TNMTNO                         NUMBER(4,0) DEFAULT 0,"
        strWork += "    PGMID                          VARCHAR(10),"
        ' The primary key spans the four NOT NULL columns, so there is one row per combination of
        ' KAISYA, S_DATE, KUBN and KMF, and its index is placed in the index tablespace with its
        ' own storage clause.
        strWork += "     CONSTRAINT PK_KMF_HIST PRIMARY KEY (KAISYA, S_DATE, KUBN, KMF)"
        strWork += "     USING INDEX TABLESPACE MATE_INDX "
        strWork += "     STORAGE (INITIAL 10M NEXT 10K PCTINCREASE 0) "
        strWork += " )"
        strWork += " TABLESPACE MATE_DATA "
        strWork += " STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        blnRev = FncSQL_write_Exec(strWork)

        Return blnRev
    End Function

    ''' <summary>
    ''' Yields (table, column) pairs whose character length Fnc顧客名40Byte aligns to 40; the iterator
    ''' is lazy, so each pair is produced only when the loop asks for it.
    ''' </summary>
    Private Iterator Function 顧客名40Byteリスト() As IEnumerable(Of Tuple(Of String, String))

        Yield Tuple.Create("KMF", "KANA")
        Yield Tuple.Create("KMF_1", "NAME")

    End Function

    ''' <summary>
    ''' Alters any listed column whose character length is not exactly 40, shrinking as well as
    ''' widening it, since the test is inequality. strRev stays Pass when nothing was altered,
    ''' becomes ＯＫ after a successful alter, and is forced to ＮＧ on a failure, which also ends the
    ''' loop through the check at its top. Example: KMF.KANA reported as 30 is modified to
    ''' VARCHAR2(40) and the label shows ＯＫ; if both columns report 40, no DDL runs and the label
    ''' shows Pass.
    ''' </summary>
    Private Function Fnc顧客名40Byte() As Boolean

        Dim blnRev As Boolean = True
        Dim strRev As String = "Pass"

        For Each tu As Tuple(Of String, String) In 顧客名40Byteリスト()
            If Not blnRev Then
                Exit For
            End If

            Dim objCharLength = GetCharLength(tu.Item1, tu.Item2)
            ' A length that cannot be read, because there is no matching row or the query threw,
            ' skips the pair instead of failing the step.
            If Not objCharLength.HasValue Then
                Continue For
            End If

            If objCharLength <> 40 Then
                blnRev = FncKmfModifyNm40(tu.Item1, tu.Item2)
                If blnRev Then
                    strRev = "ＯＫ"
                End If
            End If

        Next

        If Not blnRev Then
            strRev = "ＮＧ"
        End If

        If strRev = "ＯＫ" Then
            gobjCommDB.psbログ出力(gstrPGMID & " , 顧客名40Byte　変更OK")
        End If

        lbl顧客名40Byte.Text = strRev
        lbl顧客名40Byte.Refresh()

        Return blnRev

    End Function

    Private Function FncKmfModifyNm40(tableName As String, columnName As String) As Boolean
        ' The table and column names are placed directly into the DDL text, so they must be plain
        ' identifiers; Oracle rejects the change if existing values are longer than the new
        ' length.
        Return FncSQL_write_Exec(String.Format("ALTER TABLE {0} MODIFY ({1} VARCHAR2(40))", tableName, columnName))
    End Function

    ''' <summary>
    ''' Formats USER_TAB_COLUMNS_CHAR_LENGTH_SQL with the table and column names, runs it on its own
    ''' command over mcnnMate, and returns LENGTH from the first row. It returns Nothing both when
    ''' no row comes back and when the query throws. The exception case is logged with the query
    ''' text and not rethrown, so callers cannot tell the two apart.
    ''' </summary>
    Public Function GetCharLength(tableName As String, columnName As String) As Integer?
        Dim query = String.Format(USER_TAB_COLUMNS_CHAR_LENGTH_SQL, tableName, columnName)
        Dim result As Integer? = Nothing
        Try
            Using cmd = mcnnMate.CreateCommand()
                cmd.CommandText = query
                Using drd = cmd.ExecuteReader()
                    If (drd.Read()) Then
                        ' A NULL LENGTH makes CInt throw, which lands in the Catch and also yields
                        ' Nothing.
                        result = CInt(drd("LENGTH"))
                    End If
                End Using
            End Using
        Catch ex As Exception
            gobjCommDB.psbログ出力ERR(gstrPGMID, query, Nothing)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Detects the DIRECT column by selecting it from IDOSJ_M2. Any exception from that probe, not
    ''' only a missing column, is taken as absence and triggers the ALTER; only a failed ALTER makes
    ''' the function return False.
    ''' </summary>
    Private Function Fnc移動指示直送追加() As Boolean

        Dim blnRev As Boolean = True
        Dim strWork As String = " SELECT DIRECT FROM IDOSJ_M2 WHERE ROWNUM = 1 "

        Try
            With mcmdMate
                .CommandText = strWork
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader()
            ' The reader is closed at once because the shared command and reader are reused by
            ' later probes; all that matters is whether ExecuteReader succeeded.
            drdMate.Close()

            lbl移動指示.Text = "Pass"
        Catch ex As Exception
            If FncIDOSJ_M2_DIRECT_Add() Then
                lbl移動指示.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 移動指示直送追加OK")
            Else
                lbl移動指示.Text = "ＮＧ"
                blnRev = False
            End If
        End Try

        Return blnRev
    End Function

    Private Function FncIDOSJ_M2_DIRECT_Add() As Boolean

        Dim blnRev As Boolean = True
        Dim strWork As String

        ' Adds DIRECT as a one-digit number defaulting to 0, so existing rows read 0 after the
        ' change.
        strWork = "ALTER TABLE IDOSJ_M2  ADD    ( DIRECT　NUMBER(1, 0) DEFAULT 0  ) " & vbCrLf

        blnRev = FncSQL_write_Exec(strWork)

        Return blnRev

    End Function

    ''' <summary>
    ''' Uses TableUpData entries 1 and 2 for the SYOHN memo columns; the Fnc73 pair reads only these
    ''' two entries. The function returns True in every path, so the outcome of the ALTER is visible
    ''' only on the label and in the log.
    ''' </summary>
    Private Function Fnc商品_メモ項目追加() As Boolean

        Dim blnRev As Boolean = True

        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "SYOHN"
        TableUpData(1).strCULUNM = "MEMO2"
        TableUpData(1).strteigi = "VARCHAR2(50)"

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "SYOHN"
        TableUpData(2).strCULUNM = "MEMO3"
        TableUpData(2).strteigi = "VARCHAR2(50)"

        ' A True check means both columns already exist, so no DDL is sent.
        If Fnc73Table_Check() Then
            lblSyohn_Memo.Text = "Pass"
        Else
            lblSyohn_Memo.Text = "Work"
            lblSyohn_Memo.Refresh()
            If Fnc73Table_UpDate() Then
                lblSyohn_Memo.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " ,商品MF　項目追加OK")
            Else
                lblSyohn_Memo.Text = "ＮＧ"
            End If

        End If
        lblSyohn_Memo.Refresh()
        Return blnRev

    End Function

    ''' <summary>
    ''' Probes each entry with a one-row SELECT of the column, recording 1 in intFlag when it
    ''' succeeds and 0 when it throws. The result is True only when both flags are 1, and the flags
    ''' are left for Fnc73Table_UpDate, which adds only entries still at 0. Example: MEMO2 present
    ''' and MEMO3 missing give flags 1 and 0, a False result, and a single ALTER for MEMO3.
    ''' </summary>
    Private Function Fnc73Table_Check() As Boolean
        Dim blnRev As Boolean = True
        Dim strWork As String

        For i As Integer = 1 To 2
            strWork = " SELECT " & TableUpData(i).strCULUNM & " FROM " & TableUpData(i).strTable & " WHERE ROWNUM = 1 "
            Try
                With mcmdMate
                    .CommandText = strWork
                    .Connection = mcnnMate
                End With
                drdMate = mcmdMate.ExecuteReader()
                drdMate.Close()
                TableUpData(i).intFlag = 1
            Catch ex As Exception
                TableUpData(i).intFlag = 0
            End Try

        Next

        If TableUpData(1).intFlag = 1 Then
            If TableUpData(2).intFlag <> 1 Then
                blnRev = False
            End If
        Else
            blnRev = False
        End If

        Return blnRev
    End Function

    ''' <summary>
    ''' Stops at the first failed ALTER, so later entries are not attempted; columns already added
    ''' stay added, and on a rerun the check finds them and skips them.
    ''' </summary>
    Private Function Fnc73Table_UpDate() As Boolean
        Dim blnRev As Boolean = True
        Dim strWork As String

        For i As Integer = 1 To 2
            If TableUpData(i).intFlag = 0 Then
                strWork = "ALTER TABLE " & TableUpData(i).strTable
                strWork += "  ADD ( " & TableUpData(i).strCULUNM & " "
                strWork += TableUpData(i).strteigi & " ) " & vbCrLf
                If Not FncSQL_write_Exec(strWork) Then
                    blnRev = False
                    Exit For
                End If
            End If
        Next

        Return blnRev

    End Function

    ''' <summary>
    ''' Same flow as the SYOHN memo step but for SIIRE MEMO1 and MEMO2, both VARCHAR2(100)
    ''' defaulting to a single space, so existing rows get a space rather than NULL.
    ''' </summary>
    Private Function Fnc仕入_メモ項目追加() As Boolean

        Dim blnRev As Boolean = True

        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "SIIRE"
        TableUpData(1).strCULUNM = "MEMO1"
        TableUpData(1).strteigi = "VARCHAR2(100)  DEFAULT ' '"

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "SIIRE"
        TableUpData(2).strCULUNM = "MEMO2"
        TableUpData(2).strteigi = "VARCHAR2(100)  DEFAULT ' '"


        If Fnc74Table_Check() Then
            lblSiire_Memo.Text = "Pass"
        Else
            lblSiire_Memo.Text = "Work"
            lblSiire_Memo.Refresh()
            If Fnc74Table_UpDate() Then
                lblSiire_Memo.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " ,仕入先MF　項目追加OK")
            Else
                lblSiire_Memo.Text = "ＮＧ"
            End If
        End If
        lblSiire_Memo.Refresh()
        Return blnRev

    End Function

    ''' <summary>
    ''' Same logic as Fnc73Table_Check; it reads whatever TableUpData holds, so Fnc仕入_メモ項目追加 must
    ''' load entries 1 and 2 first.
    ''' </summary>
    Private Function Fnc74Table_Check() As Boolean
        Dim blnRev As Boolean = True
        Dim strWork As String

        For i As Integer = 1 To 2
            strWork = " SELECT " & TableUpData(i).strCULUNM & " FROM " & TableUpData(i).strTable & " WHERE ROWNUM = 1 "
            Try
                With mcmdMate
                    .CommandText = strWork
                    .Connection = mcnnMate
                End With
                drdMate = mcmdMate.ExecuteReader()
                drdMate.Close()
                TableUpData(i).intFlag = 1
            Catch ex As Exception
                TableUpData(i).intFlag = 0
            End Try

        Next

        If TableUpData(1).intFlag = 1 Then
            If TableUpData(2).intFlag <> 1 Then
                blnRev = False
            End If
        Else
            blnRev = False
        End If

        Return blnRev
    End Function

    ''' <summary>
    ''' Adds each SIIRE entry whose flag is still 0 and stops at the first failed ALTER.
    ''' </summary>
    Private Function Fnc74Table_UpDate() As Boolean
        Dim blnRev As Boolean = True
        Dim strWork As String

        For i As Integer = 1 To 2
            If TableUpData(i).intFlag = 0 Then
                strWork = "ALTER TABLE " & TableUpData(i).strTable
                strWork += "  ADD ( " & TableUpData(i).strCULUNM & " "
                strWork += TableUpData(i).strteigi & " ) " & vbCrLf
                If Not FncSQL_write_Exec(strWork) Then
                    blnRev = False
                    Exit For
                End If
            End If
        Next

        Return blnRev

    End Function


    ''' <summary>
    ''' Each pair holds the column name to look for and the full column clause handed to ALTER TABLE
    ''' ADD, so another SIIRE column is added by yielding another pair.
    ''' </summary>
    Private Iterator Function 仕入MF_追加リスト() As IEnumerable(Of Tuple(Of String, String))

        Yield Tuple.Create("BTN1", "BTN1　VARCHAR2(35) DEFAULT ' '")

    End Function

    ''' <summary>
    ''' Adds only the columns that Check reports missing. Once an add fails, blnRev stays False, so
    ''' the remaining columns are neither checked nor added, and the label shows ＮＧ even if earlier
    ''' adds succeeded.
    ''' </summary>
    Private Function Fnc仕入MF_追加() As Boolean

        Dim blnRev As Boolean = True
        Dim strRev As String = "Pass"

        For Each tu As Tuple(Of String, String) In 仕入MF_追加リスト()

            If blnRev AndAlso Not Check("SIIRE", tu.Item1) Then
                blnRev = FncSIIRE_Alter(tu.Item2)
                If blnRev Then
                    strRev = "ＯＫ"
                End If
            End If
        Next

        If Not blnRev Then
            strRev = "ＮＧ"
        End If

        If strRev = "ＯＫ" Then
            gobjCommDB.psbログ出力(gstrPGMID & " , 仕入MF　項目追加OK")
        End If

        lbl仕入MF_追加.Text = strRev
        lbl仕入MF_追加.Refresh()

        Return blnRev

    End Function

    Private Function FncSIIRE_Alter(column As String) As Boolean

        Dim blnRev As Boolean = True
        Dim strWork As String

        ' The clause is placed as-is between the parentheses, so it must be a complete column
        ' definition.
        strWork = "ALTER TABLE SIIRE ADD  ( " & column & " ) " & vbCrLf
        If FncSQL_write_Exec(strWork) = True Then
        Else
            blnRev = False
        End If

        Return blnRev

    End Function

    ''' <summary>
    ''' Single-entry variant that uses only TableUpData entry 1, adding KANA to IRKMF; like the
    ''' other add steps, it returns True even when the ALTER fails.
    ''' </summary>
    Private Function Fnc依頼主_カナ項目追加() As Boolean

        Dim blnRev As Boolean = True

        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "IRKMF"
        TableUpData(1).strCULUNM = "KANA"
        TableUpData(1).strteigi = "VARCHAR2(20)  DEFAULT ' '"

        If Fnc75Table_Check() Then
            lblIRKMF_KANA.Text = "Pass"
        Else
            lblIRKMF_KANA.Text = "Work"
            lblIRKMF_KANA.Refresh()
            If Fnc75Table_UpDate() Then
                lblIRKMF_KANA.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " ,依頼主MF　項目追加OK")
            Else
                lblIRKMF_KANA.Text = "ＮＧ"
            End If
        End If
        lblIRKMF_KANA.Refresh()
        Return blnRev

    End Function

    ''' <summary>
    ''' The loop runs once, for entry 1 only, so the result is True exactly when that probe
    ''' succeeded.
    ''' </summary>
    Private Function Fnc75Table_Check() As Boolean
        Dim blnRev As Boolean = True
        Dim strWork As String

        For i As Integer = 1 To 1
            strWork = " SELECT " & TableUpData(i).strCULUNM & " FROM " & TableUpData(i).strTable & " WHERE ROWNUM = 1 "
            Try
                With mcmdMate
                    .CommandText = strWork
                    .Connection = mcnnMate
                End With
                drdMate = mcmdMate.ExecuteReader()
                drdMate.Close()
                TableUpData(i).intFlag = 1
            Catch ex As Exception
                TableUpData(i).intFlag = 0
            End Try

        Next

        If TableUpData(1).intFlag <> 1 Then
            blnRev = False
        End If

        Return blnRev
    End Function

    Private Function Fnc75Table_UpDate() As Boolean
        Dim blnRev As Boolean = True
        Dim strWork As String

        For i As Integer = 1 To 1
            If TableUpData(i).intFlag = 0 Then
                strWork = "ALTER TABLE " & TableUpData(i).strTable
                strWork += "  ADD ( " & TableUpData(i).strCULUNM & " "
                strWork += TableUpData(i).strteigi & " ) " & vbCrLf
                If Not FncSQL_write_Exec(strWork) Then
                    blnRev = False
                    Exit For
                End If
            End If
        Next

        Return blnRev

    End Function

    ''' <summary>
    ''' Loads SIFTMR columns into TableUpData at indices 1 to 10 and F検索, each targeted as
    ''' NUMBER(04,1). Unlike the add steps, the check reads each column's current numeric length,
    ''' and the update changes existing columns with MODIFY instead of adding them.
    ''' </summary>
    Private Function Fncシフト月間TR_Modify_76() As Boolean

        Dim blnRet As Boolean
        Dim blnRev As Boolean = True

        blnRet = True

        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "SIFTMR"
        TableUpData(1).strCULUNM = "NAI_HOURS"
        TableUpData(1).strteigi = "NUMBER(04,1)"

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "SIFTMR"
        TableUpData(2).strCULUNM = "GAY_YOTEI"
        TableUpData(2).strteigi = "NUMBER(04,1)"

        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "SIFTMR"
        TableUpData(3).strCULUNM = "GAI_KEKKA"
        TableUpData(3).strteigi = "NUMBER(04,1)"

        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "SIFTMR"
        TableUpData(4).strCULUNM = "NAI_YOTEI"
        TableUpData(4).strteigi = "NUMBER(04,1)"

        TableUpData(5).intFlag = 0
        TableUpData(5).strTable = "SIFTMR"
        TableUpData(5).strCULUNM = "NAI_KEKKA"
        TableUpData(5).strteigi = "NUMBER(04,1)"

        TableUpData(6).intFlag = 0
        TableUpData(6).strTable = "SIFTMR"
        TableUpData(6).strCULUNM = "ABS_TIME"
        TableUpData(6).strteigi = "NUMBER(04,1)"

        TableUpData(7).intFlag = 0
        TableUpData(7).strTable = "SIFTMR"
        TableUpData(7).strCULUNM = "KOJYO_TIME"
        TableUpData(7).strteigi = "NUMBER(04,1)"

        TableUpData(8).intFlag = 0
        TableUpData(8).strTable = "SIFTMR"
        TableUpData(8).strCULUNM = "SOUSAI_TIME"
        TableUpData(8).strteigi = "NUMBER(04,1)"

        TableUpData(9).intFlag = 0
        TableUpData(9).strTable = "SIFTMR"
        TableUpData(9).strCULUNM = "KOJYO_B_TIME"
        TableUpData(9).strteigi = "NUMBER(04,1)"

        TableUpData(10).intFlag = 0
        TableUpData(10).strTable = "SIFTMR"
        TableUpData(10).strCULUNM = "G_B_TIME"
        TableUpData(10).strteigi = "NUMBER(04,1)"

        TableUpData(F検索).intFlag = 0
        TableUpData(F検索).strTable = "SIFTMR"
        TableUpData(F検索).strCULUNM = "G_N_TIME"
        TableUpData(F検索).strteigi = "NUMBER(04,1)"


        ' blnRet returns False when a length could not be read, which is shown as ＮＧ with a False
        ' return and no DDL. A True check with every length readable means all columns are already
        ' 4 and is shown as Pass. A False check runs the update, whose failure shows ＮＧ but still
        ' returns True.
        If Fnc76Table_Check(blnRet) Then
            If Not blnRet Then
                lblSiftMR_Modify_76.Text = "ＮＧ"
                blnRev = False
            Else
                lblSiftMR_Modify_76.Text = "Pass"
            End If
        Else
            lblSiftMR_Modify_76.Text = "Work"
            lblSiftMR_Modify_76.Refresh()
            If Fnc76Table_UpDate() Then
                lblSiftMR_Modify_76.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 勤怠シフト月間TR　項目変更OK")
            Else
                lblSiftMR_Modify_76.Text = "ＮＧ"
            End If
        End If
        lblSiftMR_Modify_76.Refresh()
        Return blnRev

    End Function

    ''' <summary>
    ''' Reads each column's numeric length through GetNumberLength into intFlag, reusing that field
    ''' as a length, and at the first unreadable length sets blnRet to False and stops. blnRet is
    ''' only ever set False here, so the caller must pass True, and when it comes back False the
    ''' nested tests are skipped and True is returned. Otherwise the result is True only when every
    ''' entry equals 4; for example, GAI_KEKKA at 3 with the rest at 4 gives False and leaves 3 for
    ''' Fnc76Table_UpDate.
    ''' </summary>
    Private Function Fnc76Table_Check(ByRef blnRet As Boolean) As Boolean
        Dim blnRev As Boolean = True
        Dim objLength As Integer?
        For i As Integer = 1 To F検索
            objLength = GetNumberLength(TableUpData(i).strTable, TableUpData(i).strCULUNM)
            If objLength.HasValue Then
                TableUpData(i).intFlag = objLength.Value
            Else
                blnRet = False
                Exit For
            End If
        Next

        If blnRet Then
            If TableUpData(1).intFlag = 4 Then
                If TableUpData(2).intFlag = 4 Then
                    If TableUpData(3).intFlag = 4 Then
                        If TableUpData(4).intFlag = 4 Then
                            If TableUpData(5).intFlag = 4 Then
                                If TableUpData(6).intFlag = 4 Then
                                    If TableUpData(7).intFlag = 4 Then
                                        If TableUpData(8).intFlag = 4 Then
                                            If TableUpData(9).intFlag = 4 Then
                                                If TableUpData(10).intFlag = 4 Then
                                                    If TableUpData(F検索).intFlag <> 4 Then
                                                        blnRev = False
                                                    End If
                                                Else
                                                    blnRev = False
                                                End If
                                            Else
                                                blnRev = False
                                            End If
                                        Else
                                            blnRev = False
                                        End If
                                    Else
                                        blnRev = False
                                    End If
                                Else
                                    blnRev = False
                                End If
                            Else
                                blnRev = False
                            End If
                        Else
                            blnRev = False
                        End If
                    Else
                        blnRev = False
                    End If
                Else
                    blnRev = False
                End If
            Else
                blnRev = False
            End If
        End If

        Return blnRev
    End Function

    Private Function Fnc76Table_UpDate() As Boolean
        Dim blnRev As Boolean = True
        Dim strWork As String

        For i As Integer = 1 To F検索
            ' Only entries whose recorded length is below 4 are modified; an entry at 4 or above
            ' is left as it is.
            If TableUpData(i).intFlag < 4 Then
                strWork = "ALTER TABLE " & TableUpData(i).strTable
                strWork += " MODIFY ( "
                strWork += TableUpData(i).strCULUNM & " "
                strWork += TableUpData(i).strteigi & " ) " & vbCrLf
                If Not FncSQL_write_Exec(strWork) Then
                    blnRev = False
                    Exit For
                End If
            End If
        Next

        Return blnRev

    End Function

    ''' <summary>
    ''' Adds KEITAI_TYPE to KMF when Check reports it missing, showing Working on the label while
    ''' the ALTER runs. Unlike the other steps, it logs every outcome, including the skip, and
    ''' returns True whatever happened, so the result is visible only in the label and the log.
    ''' </summary>
    Private Function FncExec顧客_携帯区分追加() As Boolean

        '戻り値
        Dim blnRet As Boolean = True
        Dim strRet As String = "Pass"

        Dim strAllError As String = ""
        Dim strWork As String = ""
        Dim strWork2 As String = ""
        Dim strSQL As String = ""

        strWork = ""

        If blnRet AndAlso Not Check("KMF", "KEITAI_TYPE") Then
            lbl携帯区分.Text = "Working"
            lbl携帯区分.Refresh()
            ' KEITAI_TYPE is a one-digit number defaulting to 0, so existing customer rows read 0
            ' afterwards.
            strWork2 = "ALTER TABLE KMF " & " ADD " & "   ( KEITAI_TYPE　NUMBER(1, 0) DEFAULT 0  ) " & vbCrLf
            blnRet = FncSQL_write_Exec(strWork2)
            If blnRet = True Then
                strRet = "ＯＫ"
            End If
        Else
            strRet = "Pass"
        End If

        If Not blnRet Then
            strRet = "ＮＧ"
        End If

        Select Case strRet
            Case "Pass"
                gobjCommDB.psbログ出力(gstrPGMID & " , 顧客マスタ 携帯区分 追加スキップ")
            Case "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 顧客マスタ 携帯区分 追加OK")
            Case "ＮＧ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 顧客マスタ 携帯区分 追加NG")
        End Select
        lbl携帯区分.Text = strRet
        lbl携帯区分.Refresh()
        strAllError = strAllError & "顧客マスタ 携帯区分 追加 " & strRet & vbCrLf

        Return True
    End Function

    ''' <summary>
    ''' Creates URLOAN only when CheckTable reports it absent: Pass means it already existed, ＯＫ
    ''' means FncCreateTableURLOAN succeeded, and ＮＧ, with a False return, means it failed.
    ''' </summary>
    Private Function Fnc売上ローンTR作成() As Boolean
        Dim blnRev As Boolean = True
        Dim strRev As String = "Pass"

        If blnRev AndAlso Not CheckTable("URLOAN") Then
            blnRev = FncCreateTableURLOAN()
            If blnRev Then strRev = "ＯＫ"
        End If

        If Not blnRev Then
            strRev = "ＮＧ"
        End If

        If strRev = "ＯＫ" Then
            gobjCommDB.psbログ出力(gstrPGMID & " , 売上ローンTR 作成OK")
        End If

        lbl売上ローンTR作成.Text = strRev
        lbl売上ローンTR作成.Refresh()

        Return blnRev

    End Function


End Class
