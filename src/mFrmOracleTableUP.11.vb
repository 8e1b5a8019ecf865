' Checks an Oracle schema for columns that later code needs and adds any that are missing,
' reporting each step on its own form label and in the program log. Each top-level step probes for
' the columns, either by running "SELECT column FROM table WHERE ROWNUM = 1" and treating an
' exception as absence, or by calling Check, then issues ALTER TABLE ... ADD through
' FncSQL_write_Exec only for what is absent. The label ends as "Pass" when nothing was added, "ＯＫ"
' when something was added, and "ＮＧ" when an add failed. The probes share the form's mcmdMate
' command, mcnnMate connection and drdMate reader. Some steps also share the TableUpData array: a
' step fills its slots, then its Check routine sets each intFlag, then its UpDate routine alters
' only the slots still flagged 0, so Check must run before UpDate.
Partial Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

    '' <summary>
    '' レジマスタ 追加
    '' </summary>
    Private Function Fncレジマスタ_追加メイン() As Boolean
        ' The result starts as True and is set to False only when the column add fails, so an
        ' existing GRUP column counts as success.
        Fncレジマスタ_追加メイン = True
        Dim strSql As String
        ' The SELECT is a column probe: Oracle rejects it when GRUP does not exist, and it still
        ' succeeds on an empty table. ROWNUM = 1 keeps the cost to at most one row.
        strSql = " SELECT GRUP FROM REGMF WHERE ROWNUM = 1 "

        ' Control flow decides the outcome: reaching the Pass line means the column exists, and
        ' any exception, whatever its cause, leads to the add attempt.
        Try
            With mcmdMate
                .CommandText = strSql
                .Connection = mcnnMate
            End With
            '　SQL実行
            drdMate = mcmdMate.ExecuteReader
            ' The reader is closed at once so that the shared drdMate is not left open when the
            ' next step reuses mcmdMate.
            drdMate.Close()
            'マスタに項目が存在した場合は追加処理を行わない
            lblREGMF.Text = "Pass"
        Catch ex As Exception
            ' Refresh repaints the label immediately, so "Working" is visible while the ALTER runs
            ' on the same thread.
            lblREGMF.Text = "Working"
            lblREGMF.Refresh()
            'レジＭにグループナンバー項目追加処理
            If Fncレジマスタ_追加() = True Then
                lblREGMF.Text = "ＯＫ"
                ' Only a successful add is logged; "Pass" and "ＮＧ" produce no log line in this
                ' routine.
                Call gobjCommDB.psbログ出力(gstrPGMID & " , タッチパネルメンテ[REGMF]　項目追加OK")
            Else
                lblREGMF.Text = "ＮＧ"
                Fncレジマスタ_追加メイン = False
            End If
        End Try
    End Function

    '' <summary>
    '' レジマスタ 追加処理
    '' </summary>
    Private Function Fncレジマスタ_追加() As Boolean
        ' Returns True unless FncSQL_write_Exec reports failure. It does not check whether GRUP
        ' already exists, so the caller must call it only after its probe failed.
        Fncレジマスタ_追加 = True
        ' This label is overwritten by the caller with "ＯＫ" or "ＮＧ" as soon as this function
        ' returns.
        lblREGMF.Text = "Creating"
        lblREGMF.Refresh()
        Dim strSql As String = ""

        'レジＭ グループナンバー項目追加
        strSql &= "ALTER TABLE REGMF ADD ( GRUP　NUMBER(6,0) DEFAULT 0  )"
        '　「ALTER」SQL（Table変更）実行
        If FncSQL_write_Exec(strSql) = True Then
            'OK時パス
        Else
            ' NUMBER(6,0) holds whole numbers of up to six digits, and existing rows receive 0
            ' from the DEFAULT clause.
            Fncレジマスタ_追加 = False
        End If
    End Function
    ''' <summary>
    ''' Returns True when the query formatted from USER_TAB_COLUMNS_SQL, with tableName and
    ''' columnName filled in, yields at least one row. If the query throws, the SQL is logged and
    ''' the function returns the Boolean default False, so callers treat a failed lookup the same as
    ''' a missing column.
    ''' </summary>
    Public Function Check(ByVal tableName As String, ByVal columnName As String) As Boolean
        ' tableName fills placeholder {0} and columnName fills {1} of the format string; both are
        ' inserted as text, and callers here pass fixed uppercase names.
        Dim strSQL As String = String.Format(USER_TAB_COLUMNS_SQL, tableName, columnName)
        Try
            ' A separate command is created from mcnnMate, so this check does not disturb mcmdMate
            ' or drdMate, which the other probes share.
            Using cmd As Common.DbCommand = mcnnMate.CreateCommand()

                cmd.CommandText = strSQL
                Using dr As Common.DbDataReader = cmd.ExecuteReader()
                    ' Only the presence of a row matters; no column values are read.
                    If dr.HasRows Then
                        Check = True
                    Else
                        Check = False
                    End If

                    dr.Close()
                End Using
            End Using
        Catch ex As Exception
            ' The exception itself is not logged, only the SQL text. Execution then falls out of
            ' the function with Check still at its default of False.
            gobjCommDB.psbログ出力ERR(gstrPGMID, strSQL, Nothing)
        End Try
    End Function

    '' <summary>
    '' 商品付与ポイント 追加処理(1)
    '' </summary>
    Private Function Fnc商品付与ポイント() As Boolean
        ' The three tables are handled in a fixed order: SYOHN, then SYOHNPR, then SSYOHN. After
        ' the first failure the remaining tables are skipped, because every block first tests that
        ' the result is still True.
        Fnc商品付与ポイント = True
        ' strログ stays "Pass" unless a column is added ("ＯＫ") or an add fails ("ＮＧ"). For example,
        ' if SYOHN already has FPOINT and SYOHNPR does not, a successful add on SYOHNPR turns it
        ' to "ＯＫ".
        Dim strログ As String = "Pass"
        ' This test always succeeds, since the value was set to True on the line above. It keeps
        ' the same pattern as the later blocks.
        If Fnc商品付与ポイント = True Then
            If Check("SYOHN", "FPOINT") = False Then
                Fnc商品付与ポイント = FncSYOHN_FPOINT_Alter("SYOHN")
                If Fnc商品付与ポイント = True Then
                    strログ = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品付与ポイント = True Then
            If Check("SYOHNPR", "FPOINT") = False Then
                Fnc商品付与ポイント = FncSYOHN_FPOINT_Alter("SYOHNPR")
                If Fnc商品付与ポイント = True Then
                    strログ = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品付与ポイント = True Then
            If Check("SSYOHN", "FPOINT") = False Then
                Fnc商品付与ポイント = FncSYOHN_FPOINT_Alter("SSYOHN")
                If Fnc商品付与ポイント = True Then
                    strログ = "ＯＫ"
                End If
            End If
        End If

        ' A failure overrides an earlier "ＯＫ". For example, adding to SYOHNPR succeeds but adding
        ' to SSYOHN fails, and the label shows "ＮＧ" with no success log.
        If Fnc商品付与ポイント = False Then
            strログ = "ＮＧ"
        End If

        ' The success log is written only when at least one column was actually added, and not
        ' when every table was already up to date.
        If strログ = "ＯＫ" Then
            Call gobjCommDB.psbログ出力(gstrPGMID & " , 商品ＭＦ 付与ポイント　追加OK")
        End If
        ' The label shows Pass, ＯＫ or ＮＧ. The function's return value carries the same success or
        ' failure to the caller.
        lblFPOINT.Text = strログ
        lblFPOINT.Refresh()
    End Function

    '' <summary>
    '' 商品MF 項目追加処理
    '' </summary>
    Private Function FncSYOHN_FPOINT_Alter(tableName As String) As Boolean
        ' The table name is concatenated directly into the DDL. NUMBER(3,0) DEFAULT 0 allows whole
        ' values up to 999 and fills 0 into existing rows.
        FncSYOHN_FPOINT_Alter = True
        Dim strSql As String = ""
        '商品Ｍ 付与ポイント項目追加
        strSql = "ALTER TABLE " & tableName & " ADD  ( FPOINT  NUMBER(3,0) DEFAULT 0  ) " & vbCrLf
        If FncSQL_write_Exec(strSql) = True Then
            'OK時パス
        Else
            FncSYOHN_FPOINT_Alter = False
        End If
    End Function

    '' <summary>
    '' レジ広告文 追加処理(1)
    '' </summary>
    Private Function Fncレジ広告文() As Boolean
        ' For each pair the KUBN column is handled before its MONGON column, and BAIP comes after
        ' all ten pairs. Once any add fails, every later column is skipped but the loop still runs
        ' to the end.
        Fncレジ広告文 = True
        Dim strログ As String = "Pass"

        'レジＭに広告文関連項目追加処理
        Dim lstCm As New List(Of Cm) From {
                                            New Cm With {.Kubn = "CM1_KUBN", .Mongon = "CM1_MONGON"},
                                            New Cm With {.Kubn = "CM2_KUBN", .Mongon = "CM2_MONGON"},
                                            New Cm With {.Kubn = "CM3_KUBN", .Mongon = "CM3_MONGON"},
                                            New Cm With {.Kubn = "CM4_KUBN", .Mongon = "CM4_MONGON"},
                                            New Cm With {.Kubn = "CM5_KUBN", .Mongon = "CM5_MONGON"},
                                            New Cm With {.Kubn = "CM6_KUBN", .Mongon = "CM6_MONGON"},
                                            New Cm With {.Kubn = "CM7_KUBN", .Mongon = "CM7_MONGON"},
                                            New Cm With {.Kubn = "CM8_KUBN", .Mongon = "CM8_MONGON"},
                                            New Cm With {.Kubn = "CM9_KUBN", .Mongon = "CM9_MONGON"},
                                            New Cm With {.Kubn = "CM10_KUBN", .Mongon = "CM10_MONGON"}
                                          }

        ' Each pair is checked and added column by column with Check, so a table that already has
        ' some of the twenty columns only gets the missing ones.
        For Each cmItem As Cm In lstCm
            If Fncレジ広告文 = True Then
                ' Each column requires one Check query, so a fully upgraded table still costs
                ' twenty-one lookups, one for BAIP included.
                If Check("REGMF", cmItem.Kubn) = False Then
                    Fncレジ広告文 = FncREGMF_KUBN_Alter(cmItem.Kubn)
                    If Fncレジ広告文 = True Then
                        strログ = "ＯＫ"
                    End If
                End If
            End If

            If Fncレジ広告文 = True Then
                If Check("REGMF", cmItem.Mongon) = False Then
                    Fncレジ広告文 = FncREGMF_MONGON_Alter(cmItem.Mongon)
                    If Fncレジ広告文 = True Then
                        strログ = "ＯＫ"
                    End If
                End If
            End If
        Next

        ' BAIP is added to REGMF as NUMBER(2,0), so it holds whole values up to 99.
        Dim columnName As String = "BAIP"
        If Fncレジ広告文 = True Then
            If Check("REGMF", columnName) = False Then
                Fncレジ広告文 = FncREGMF_BAIP_Alter(columnName)
                If Fncレジ広告文 = True Then
                    strログ = "ＯＫ"
                End If
            End If
        End If

        ' Any failure, including a failure after other columns were added, makes the label "ＮＧ"
        ' and suppresses the success log.
        If Fncレジ広告文 = False Then
            strログ = "ＮＧ"
        End If
        If strログ = "ＯＫ" Then
            Call gobjCommDB.psbログ出力(gstrPGMID & " , レジＭＦ  広告文・ポイント倍セール　追加OK")
        End If
        ' One label covers all twenty-one REGMF columns, so a "Pass" here means every one of them
        ' already existed.
        lblREGMF_CM_BAIP.Text = strログ
        lblREGMF_CM_BAIP.Refresh()
    End Function

    '' <summary>
    '' レジMF CM区分項目追加処理
    '' </summary>
    Private Function FncREGMF_KUBN_Alter(columnName As String) As Boolean
        ' NUMBER(1,0) DEFAULT 0 gives a single-digit column, and existing rows are set to 0.
        FncREGMF_KUBN_Alter = True
        Dim strSql As String = ""
        'レジＭ区分項目追加
        strSql = "ALTER TABLE REGMF ADD  ( " & columnName & " NUMBER(1,0) DEFAULT 0  ) " & vbCrLf
        If FncSQL_write_Exec(strSql) = True Then
            'OK時パス
        Else
            FncREGMF_KUBN_Alter = False
        End If
    End Function

    '' <summary>
    '' レジMF CM文言項目追加処理
    '' </summary>
    Private Function FncREGMF_MONGON_Alter(columnName As String) As Boolean
        ' The column is VARCHAR2(30) with no DEFAULT, so existing rows hold NULL in it after the
        ' add.
        FncREGMF_MONGON_Alter = True
        Dim strSql As String = ""
        'レジＭ文言項目追加
        strSql = "ALTER TABLE REGMF ADD  ( " & columnName & " VARCHAR2(30) ) " & vbCrLf
        If FncSQL_write_Exec(strSql) = True Then
            'OK時パス
        Else
            FncREGMF_MONGON_Alter = False
        End If
    End Function

    '' <summary>
    '' レジMF BAIP項目追加処理
    '' </summary>
    Private Function FncREGMF_BAIP_Alter(columnName As String) As Boolean
        ' NUMBER(2,0) DEFAULT 0 allows whole values up to 99, and existing rows start at 0.
        FncREGMF_BAIP_Alter = True
        Dim strSql As String = ""
        'レジＭ ポイント倍率項目追加
        strSql = "ALTER TABLE REGMF ADD  ( " & columnName & " NUMBER(2,0) DEFAULT 0  ) " & vbCrLf
        If FncSQL_write_Exec(strSql) = True Then
            'OK時パス
        Else
            FncREGMF_BAIP_Alter = False
        End If
    End Function

    '' <summary>
    '' 受注TRコメント 追加処理(1)
    '' </summary>
    Private Function Fnc受注TRコメント() As Boolean
        ' Adds COMMENT1 through COMMENT6 to JYTZM in order, skipping columns that Check finds.
        ' After the first failed add, the remaining columns are not attempted.
        Fnc受注TRコメント = True
        Dim strログ As String = "Pass"
        ' An array literal is used as the IEnumerable, so the six names are processed in exactly
        ' the order they are written.
        Dim lstColumnName As IEnumerable(Of String) = {"COMMENT1",
                                                       "COMMENT2",
                                                       "COMMENT3",
                                                       "COMMENT4",
                                                       "COMMENT5",
                                                       "COMMENT6"}

        For Each columnName As String In lstColumnName
            '受注明細TRにコメント項目追加処理
            If Fnc受注TRコメント = True Then
                If Check("JYTZM", columnName) = False Then
                    Fnc受注TRコメント = FncJYTZM_COMMENT_Alter(columnName)
                    If Fnc受注TRコメント = True Then
                        strログ = "ＯＫ"
                    End If
                End If
            End If
        Next
        ' Failure wins over success, so the label shows "ＮＧ" even if some comment columns were
        ' added before the failure.
        If Fnc受注TRコメント = False Then
            strログ = "ＮＧ"
        End If

        If strログ = "ＯＫ" Then
            Call gobjCommDB.psbログ出力(gstrPGMID & " , 受注明細TR  コメント　追加OK")
        End If
        lblJYTZM_COMMENT.Text = strログ
        lblJYTZM_COMMENT.Refresh()
    End Function

    '' <summary>
    '' 受注TRコメント項目追加処理
    '' </summary>
    Private Function FncJYTZM_COMMENT_Alter(columnName As String) As Boolean
        FncJYTZM_COMMENT_Alter = True
        Dim strSql As String = ""
        '受注明細TR 項目追加
        strSql = "ALTER TABLE JYTZM ADD  ( " & columnName & " VARCHAR2(60) DEFAULT ' ' ) " & vbCrLf
        If FncSQL_write_Exec(strSql) = True Then
            'OK時パス
        Else
            FncJYTZM_COMMENT_Alter = False
        End If
    End Function

    '' <summary>
    '' 商品手数料 追加処理(1)
    '' </summary>
    Private Function Fnc商品手数料() As Boolean
        ' The return value stays True on every path; success or failure is reported only through
        ' lblBUBIK and the log. The four TableUpData slots written here are reused by other steps,
        ' so they must be refilled before every check.
        Fnc商品手数料 = True

        ' Resetting intFlag is not strictly needed, since Fnc19Table_Check sets every flag from 1
        ' to 4, but it keeps the slot consistent before the probe.
        TableUpData(1).intFlag = 0                           'チェックフラグクリア
        TableUpData(1).strTable = "SYOHN"                    'Table名
        TableUpData(1).strCULUNM = "BUBIK"                   '項目名
        ' NUMBER(04,2) holds values up to 99.99, that is two integer digits and two decimals.
        TableUpData(1).strteigi = "NUMBER(04,2) DEFAULT 0"    '項目定義

        TableUpData(2).intFlag = 0                           'チェックフラグクリア
        TableUpData(2).strTable = "SSYOHN"                    'Table名
        TableUpData(2).strCULUNM = "BUBIK"                   '項目名
        TableUpData(2).strteigi = "NUMBER(04,2) DEFAULT 0"    '項目定義

        TableUpData(3).intFlag = 0                           'チェックフラグクリア
        TableUpData(3).strTable = "SYOHNPR"                    'Table名
        TableUpData(3).strCULUNM = "BUBIK"                   '項目名
        TableUpData(3).strteigi = "NUMBER(04,2) DEFAULT 0"    '項目定義

        TableUpData(4).intFlag = 0                           'チェックフラグクリア
        TableUpData(4).strTable = "SIIRE"                    'Table名
        TableUpData(4).strCULUNM = "TESUKUBN"                   '項目名
        ' Slot 4 targets a different table (SIIRE) and a different column (TESUKUBN) than slots 1
        ' to 3, but it shares the same label and log line.
        TableUpData(4).strteigi = "NUMBER(01) DEFAULT 0"    '項目定義

        'Table定義存在チェック
        If Fnc19Table_Check() = True Then
            lblBUBIK.Text = "Pass"
        Else
            'Ｔaｂｌｅ定義　追加処理(1)
            If Fnc19Table_UpDate() = True Then
                lblBUBIK.Text = "ＯＫ"
                Call gobjCommDB.psbログ出力(gstrPGMID &
                " ,商品手数料　追加OK")
            Else
                lblBUBIK.Text = "ＮＧ"
            End If
        End If
        lblBUBIK.Refresh()
    End Function

    '==================================================================================
    '   機能：　Table定義　存在チェック処理(1)
    '   戦闘：　Fnc商品手数料()
    '　 戻値：　True  ：存在する　False ： 1つでも存在しない
    '==================================================================================
    Private Function Fnc19Table_Check() As Boolean
        ' The probe loop never exits early, so every slot's intFlag is set before the result is
        ' computed. Fnc19Table_UpDate relies on those flags.
        Fnc19Table_Check = True

        Dim strSql As String
        For ii As Integer = 1 To 4
            ' Each slot is probed with "SELECT column FROM table WHERE ROWNUM = 1". A missing
            ' column makes Oracle raise an error, which sets intFlag to 0.
            strSql = " SELECT " & TableUpData(ii).strCULUNM & " FROM " & TableUpData(ii).strTable & " WHERE ROWNUM = 1 "
            Try
                With mcmdMate
                    .CommandText = strSql
                    .Connection = mcnnMate
                End With
                '　SQL実行
                drdMate = mcmdMate.ExecuteReader
                drdMate.Close()
                ' A successful probe marks the slot as present (1), and Fnc19Table_UpDate then
                ' skips it.
                TableUpData(ii).intFlag = 1
            Catch ex As Exception
                TableUpData(ii).intFlag = 0
            End Try
        Next

        ' The nested Ifs return False as soon as any of the four flags is 0. When all four are 1,
        ' control falls through and the function returns its initial True.
        If TableUpData(1).intFlag = 1 Then
            If TableUpData(2).intFlag = 1 Then
                If TableUpData(3).intFlag = 1 Then
                    If TableUpData(4).intFlag = 1 Then
                        'すべて存在する
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    '==================================================================================
    '   機能：　Table定義　項目追加処理
    '   戦闘：　Fnc商品手数料()
    '==================================================================================
    Private Function Fnc19Table_UpDate() As Boolean
        ' Walks slots 1 to 4 in order and alters each slot whose intFlag is 0, building the DDL
        ' from the slot's table, column and definition. It returns False at the first failed ALTER
        ' and leaves later slots untouched.
        Fnc19Table_UpDate = True
        Dim strSql As String
        For ii As Integer = 1 To 4
            If TableUpData(ii).intFlag = 0 Then
                ' For example, slot 1 gives "ALTER TABLE SYOHN  ADD ( BUBIK NUMBER(04,2) DEFAULT 0
                ' )".
                strSql = "ALTER TABLE " & TableUpData(ii).strTable & "  ADD ( " & TableUpData(ii).strCULUNM & " " & TableUpData(ii).strteigi & " ) " & vbCrLf
                If FncSQL_write_Exec(strSql) = True Then
                    'OK時パス
                Else
                    Return False
                End If
            End If
        Next
    End Function

    '' <summary>
    '' 予約注文_バーコード 追加処理(1)
    '' </summary>
    Private Function FncREQODR_BARCODE() As Boolean
        ' This probe-and-add step has no "Working" label and no Refresh before the add. Unlike the
        ' others, it also writes a log line when the add fails.
        FncREQODR_BARCODE = True
        Dim strSql As String
        strSql = " SELECT BARCODE FROM REQODR WHERE ROWNUM = 1 "

        Try
            With mcmdMate
                .CommandText = strSql
                .Connection = mcnnMate
            End With
            '　SQL実行
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            'マスタに項目が存在した場合は追加処理を行わない
            lblREQODR_BARCODE.Text = "Pass"
        Catch ex As Exception
            If FncAddREQODR_BARCODE() = True Then
                lblREQODR_BARCODE.Text = "ＯＫ"
                Call gobjCommDB.psbログ出力(gstrPGMID & " , 予約注文_バーコードOK")
            Else
                lblREQODR_BARCODE.Text = "ＮＧ"
                Call gobjCommDB.psbログ出力(gstrPGMID & " , 予約注文 バーコードの追加に失敗しました。")
                FncREQODR_BARCODE = False
            End If
        End Try
    End Function

    '' <summary>
    '' 予約注文 バーコード追加処理
    '' </summary>
    Private Function FncAddREQODR_BARCODE() As Boolean
        FncAddREQODR_BARCODE = True
        Dim strSql As String = ""

        ' BARCODE is VARCHAR2(18) with no DEFAULT, so rows that already exist get NULL in the new
        ' column.
        strSql = "ALTER TABLE REQODR ADD (BARCODE VARCHAR2(18))" & vbCrLf

        '　SQL実　行
        If FncSQL_write_Exec(strSql) = True Then
            FncAddREQODR_BARCODE = True
        Else
            FncAddREQODR_BARCODE = False
        End If
    End Function

    '' <summary>
    '' 売上明細 売変フラグ追加
    '' </summary>
    Private Function Fnc売上明細_売変フラグ() As Boolean
        ' Both URTZM and URPRM are probed in one statement. The reader is not closed inside the
        ' Try but in the cleanup at the end, which runs on both the success and the failure path.
        Fnc売上明細_売変フラグ = True
        Dim strSql As String = ""
        ' URTZM and URPRM are probed together. BAIHENFLAG must exist in both for Pass.
        strSql = " SELECT A.BAIHENFLAG, B.BAIHENFLAG FROM URTZM A, URPRM B WHERE ROWNUM = 1 "

        Try
            With mcmdMate
                .CommandText = strSql
                .Connection = mcnnMate
            End With
            '　SQL実行
            drdMate = mcmdMate.ExecuteReader
            'マスタに項目が存在した場合は追加処理を行わない
            lbl売上明細売変フラグ.Text = "Pass"
            ' Unlike the earlier steps, this one also logs the skip when the column already
            ' exists.
            Call gobjCommDB.psbログ出力(gstrPGMID & " , 売上明細 売変フラグ　追加スキップ")
        Catch ex As Exception
            lbl売上明細売変フラグ.Text = "Work"
            lbl売上明細売変フラグ.Refresh()
            ' The create routine checks each table separately, so if only one of the two tables is
            ' missing the column, only that table is altered.
            If Fnc売上明細_売変フラグ_Create() = True Then
                Call gobjCommDB.psbログ出力(gstrPGMID & " , 売上明細 売変フラグ　追加OK")
                lbl売上明細売変フラグ.Text = "ＯＫ"
            Else
                lbl売上明細売変フラグ.Text = "ＮＧ"
                Fnc売上明細_売変フラグ = False
            End If
        End Try
        lbl売上明細売変フラグ.Refresh()
        ' drdMate is shared across the form, so it may still hold the reader from an earlier step
        ' when the probe threw. IsClosed guards against closing it twice.
        If drdMate IsNot Nothing Then
            If drdMate.IsClosed = False Then
                drdMate.Close()
            End If
        End If
    End Function

    '' <summary>
    '' 売上明細 売変フラグ作成
    '' </summary>
    Private Function Fnc売上明細_売変フラグ_Create() As Boolean
        ' URTZM is handled first, and URPRM only after URTZM succeeds. In each condition OrElse
        ' skips the ALTER when Check already finds BAIHENFLAG. For example, if URTZM has the
        ' column and URPRM does not, only the URPRM ALTER runs.
        Fnc売上明細_売変フラグ_Create = True
        Dim strSql As String = ""
        '売上TRMに売変フラグ追加
        strSql = "ALTER TABLE URTZM  ADD   (BAIHENFLAG NUMBER(1,0)  DEFAULT 0 ) " & vbCrLf
        If Check("URTZM", "BAIHENFLAG") = True OrElse FncSQL_write_Exec(strSql) = True Then
            strSql = "ALTER TABLE URPRM  ADD   (BAIHENFLAG NUMBER(1,0)  DEFAULT 0 ) " & vbCrLf
            If Check("URPRM", "BAIHENFLAG") = True OrElse FncSQL_write_Exec(strSql) = True Then
                'OK時パス
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    '' <summary>
    '' 売上明細 バーコード追加
    '' </summary>
    Private Function Fnc売上明細_バーコード() As Boolean
        ' All four barcode columns are probed with one query, so a single missing column sends the
        ' whole step into Fnc売上明細_バーコード_Create.
        Fnc売上明細_バーコード = True
        Dim strSql As String = ""
        ' BARCD1 and BARCD2 in both URTZM and URPRM are probed together. All four barcode
        ' columns must exist for Pass.
        strSql = " SELECT A.BARCD1, A.BARCD2, B.BARCD1, B.BARCD2 FROM URTZM A, URPRM B WHERE ROWNUM = 1 "

        Try
            With mcmdMate
                .CommandText = strSql
                .Connection = mcnnMate
                ' CommandTimeout is set on the shared mcmdMate and remains 120 seconds for every
                ' later command that uses it.
                .CommandTimeout = 120
            End With
            '　SQL実行
            drdMate = mcmdMate.ExecuteReader
            'マスタに項目が存在した場合は追加処理を行わない
            lbl売上明細バーコード.Text = "Pass"
            Call gobjCommDB.psbログ出力(gstrPGMID & " , 売上明細 バーコード　追加スキップ")
        Catch ex As Exception
            lbl売上明細バーコード.Text = "Working"
            lbl売上明細バーコード.Refresh()
            If Fnc売上明細_バーコード_Create() = True Then
                lbl売上明細バーコード.Text = "ＯＫ"
                Call gobjCommDB.psbログ出力(gstrPGMID & " , 売上明細 バーコード　追加OK")
            Else
                lbl売上明細バーコード.Text = "ＮＧ"
                Fnc売上明細_バーコード = False
            End If
        End Try
        ' As in the sale-flag step, the reader left open after a successful probe is closed here,
        ' and IsClosed prevents a second close.
        If drdMate IsNot Nothing Then
            If drdMate.IsClosed = False Then
                drdMate.Close()
            End If
        End If
    End Function

    '' <summary>
    '' 売上明細 バーコード作成
    '' </summary>
    Private Function Fnc売上明細_バーコード_Create() As Boolean
        ' The four columns are added in the order URTZM.BARCD1, URTZM.BARCD2, URPRM.BARCD1,
        ' URPRM.BARCD2. Check is consulted before each ALTER, and the first failure returns False,
        ' leaving the later columns unadded.
        Fnc売上明細_バーコード_Create = True
        Dim strSql As String
        '売上TRMにバーコード追加
        strSql = "ALTER TABLE URTZM  ADD    ( BARCD1 VARCHAR2(18) ) " & vbCrLf
        If Check("URTZM", "BARCD1") = True OrElse FncSQL_write_Exec(strSql) = True Then
            strSql = "ALTER TABLE URTZM  ADD    ( BARCD2 VARCHAR2(18) ) " & vbCrLf
            If Check("URTZM", "BARCD2") = True OrElse FncSQL_write_Exec(strSql) = True Then
                strSql = "ALTER TABLE URPRM  ADD    ( BARCD1 VARCHAR2(18) ) " & vbCrLf
                If Check("URPRM", "BARCD1") = True OrElse FncSQL_write_Exec(strSql) = True Then
                    strSql = "ALTER TABLE URPRM  ADD    ( BARCD2 VARCHAR2(18) ) " & vbCrLf
                    If Check("URPRM", "BARCD2") = True OrElse FncSQL_write_Exec(strSql) = True Then
                        'OK時パス
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    '' <summary>
    '' レジマスタポイント倍数関連項目追加処理(1)
    '' </summary>
    Private Function Fncレジマスタポイント倍数関連() As Boolean
        ' Columns are taken in the order the iterator yields them. Each missing column is added
        ' through the delegate paired with it, so each column keeps its own type definition.
        Fncレジマスタポイント倍数関連 = True
        Dim strログ As String = "Pass"

        ' The iterator runs lazily, so each ColumnAndAlterFunc is created only when the loop
        ' reaches it.
        For Each col As ColumnAndAlterFunc In レジマスタポイント倍数関連リスト()
            'レジＭにポイント倍数項目追加処理
            If Fncレジマスタポイント倍数関連 = True Then
                If Check("REGMF", col.ColumnName) = False Then
                    ' The delegate receives the column name and builds the ALTER itself. The loop
                    ' only decides whether to call it and records its Boolean result.
                    Fncレジマスタポイント倍数関連 = col.AlterFunc.Invoke(col.ColumnName)
                    If Fncレジマスタポイント倍数関連 = True Then
                        strログ = "ＯＫ"
                    End If
                End If
            End If
        Next

        If Fncレジマスタポイント倍数関連 = False Then
            strログ = "ＮＧ"
        End If

        ' As in the other steps, the log is written only when a column was actually added and no
        ' add failed.
        If strログ = "ＯＫ" Then
            Call gobjCommDB.psbログ出力(gstrPGMID & " , レジＭＦ  ポイント倍数関連　追加OK")
        End If
        lblレジマスタポイント倍数関連.Text = strログ
        lblレジマスタポイント倍数関連.Refresh()
    End Function

    '' <summary>
    '' レジマスタポイント倍数関連項目と、その追加処理
    '' </summary>
    Private Iterator Function レジマスタポイント倍数関連リスト() As IEnumerable(Of ColumnAndAlterFunc)
        ' PBAISU is yielded before PBAISUKIN, so a failure adding PBAISU means PBAISUKIN is never
        ' attempted.
        Yield New ColumnAndAlterFunc() With {.ColumnName = "PBAISU", .AlterFunc = AddressOf FncREGMF_PBAISU_Alter}
        Yield New ColumnAndAlterFunc() With {.ColumnName = "PBAISUKIN", .AlterFunc = AddressOf FncREGMF_PBAISUKIN_Alter}
    End Function

    '' <summary>
    '' レジMF ポイント倍数金額対象項目追加処理
    '' </summary>
    Private Function FncREGMF_PBAISUKIN_Alter(columnName As String) As Boolean
        ' NUMBER(11,2) DEFAULT 0 holds up to nine integer digits and two decimals, for example
        ' 999999999.99, and existing rows start at 0.
        FncREGMF_PBAISUKIN_Alter = True
        Dim strSql As String = ""
        'レジＭ 項目追加
        strSql = "ALTER TABLE REGMF ADD  ( " & columnName & " NUMBER(11,2) DEFAULT 0  ) " & vbCrLf
        If FncSQL_write_Exec(strSql) = True Then
            'OK時パス
        Else
            FncREGMF_PBAISUKIN_Alter = False
        End If
    End Function

    '' <summary>
    '' レジMF ポイント倍数対象項目追加処理
    '' </summary>
    Private Function FncREGMF_PBAISU_Alter(columnName As String) As Boolean
        ' NUMBER(2,0) DEFAULT 0 caps the multiplier at 99, and existing rows start at 0.
        FncREGMF_PBAISU_Alter = True
        Dim strSql As String = ""
        'レジＭ 項目追加
        strSql = "ALTER TABLE REGMF ADD  ( " & columnName & " NUMBER(2,0) DEFAULT 0  ) " & vbCrLf
        If FncSQL_write_Exec(strSql) = True Then
            'OK時パス
        Else
            FncREGMF_PBAISU_Alter = False
        End If
    End Function

    '' <summary>
    '' シフト文字　追加処理(2)
    '' </summary>
    Private Function Fncシフト文字() As Boolean
        ' Only slot 1 of TableUpData is set. Slots 2 to 4 may still hold values from Fnc商品手数料, but
        ' Fnc24Table_Check and Fnc24Table_UpDate read slot 1 only. The return value stays True on
        ' every path.
        Fncシフト文字 = True

        TableUpData(1).intFlag = 0                           'チェックフラグクリア
        TableUpData(1).strTable = "SIFTMF"                    'Table名
        TableUpData(1).strCULUNM = "CD_TEXT"                   '項目名
        ' VARCHAR2(04) DEFAULT ' ' fills existing rows with a single space.
        TableUpData(1).strteigi = "VARCHAR2(04) DEFAULT ' '"    '項目定義

        'Table定義存在チェック
        If Fnc24Table_Check() = True Then
            lblCD_TEXT.Text = "Pass"
        Else
            'Ｔaｂｌｅ定義　追加処理(1)
            If Fnc24Table_UpDate() = True Then
                lblCD_TEXT.Text = "ＯＫ"
                Call gobjCommDB.psbログ出力(gstrPGMID &
                " ,シフトMF　シフト文字　追加OK")
            Else
                lblCD_TEXT.Text = "ＮＧ"
            End If
        End If
        lblCD_TEXT.Refresh()
    End Function

    '==================================================================================
    '   機能：　Table定義　存在チェック処理(2)
    '   戦闘：　Fncシフト文字()
    '　 戻値：　True  ：存在する　False ： 1つでも存在しない
    '==================================================================================
    Private Function Fnc24Table_Check() As Boolean
        Fnc24Table_Check = True

        Dim strSql As String
        ' The loop covers exactly one slot, matching the single column this step manages.
        For ii As Integer = 1 To 1
            strSql = " SELECT " & TableUpData(ii).strCULUNM & " FROM " & TableUpData(ii).strTable & " WHERE ROWNUM = 1 "
            Try
                With mcmdMate
                    .CommandText = strSql
                    .Connection = mcnnMate
                End With
                '　SQL実行
                drdMate = mcmdMate.ExecuteReader
                drdMate.Close()
                TableUpData(ii).intFlag = 1
            Catch ex As Exception
                TableUpData(ii).intFlag = 0
            End Try
        Next

        ' With one slot, the result is simply whether CD_TEXT was found in SIFTMF.
        If TableUpData(1).intFlag = 1 Then
            'すべて存在する
        Else
            Return False
        End If
    End Function


    '=====================================================================================
    '   機能：　Table定義　項目追加処理(2)
    '   戦闘：　Fncシフト文字()
    '=====================================================================================
    Private Function Fnc24Table_UpDate() As Boolean
        ' Relies on the intFlag that Fnc24Table_Check just set, so calling it without that check
        ' could alter using a stale flag left by an earlier step.
        Fnc24Table_UpDate = True
        Dim strSql As String
        For ii As Integer = 1 To 1
            If TableUpData(ii).intFlag = 0 Then
                ' This gives "ALTER TABLE SIFTMF  ADD ( CD_TEXT VARCHAR2(04) DEFAULT ' ' )".
                strSql = "ALTER TABLE " & TableUpData(ii).strTable & "  ADD ( " & TableUpData(ii).strCULUNM & " " & TableUpData(ii).strteigi & " ) " & vbCrLf
                If FncSQL_write_Exec(strSql) = True Then
                    'OK時パス
                Else
                    Return False
                End If
            End If
        Next
    End Function

    '' <summary>
    '' シフトＴＲ　項目追加(1)
    '' </summary>
    Private Function FncシフトＴＲ＿ダケシタ() As Boolean
        ' Fills TableUpData slots 1 to 6, all targeting SIFTTR, and overwrites whatever earlier
        ' steps left in slots 1 to 4. The Fnc25Table routines then work from these six slots, and
        ' lblSIFTTR_D reports Pass, ＯＫ or ＮＧ. The return value stays True on every path.
        FncシフトＴＲ＿ダケシタ = True

        TableUpData(1).intFlag = 0                           'チェックフラグクリア
        TableUpData(1).strTable = "SIFTTR"                    'Table名
        TableUpData(1).strCULUNM = "CD_TEXT"                   '項目名
        TableUpData(1).strteigi = "VARCHAR2(04) DEFAULT ' '"    '項目定義

        TableUpData(2).intFlag = 0                           'チェックフラグクリア
        TableUpData(2).strTable = "SIFTTR"                    'Table名
        TableUpData(2).strCULUNM = "CD_TEXT_J"                   '項目名
        TableUpData(2).strteigi = "VARCHAR2(04) DEFAULT ' '"    '項目定義

        TableUpData(3).intFlag = 0                           'チェックフラグクリア
        TableUpData(3).strTable = "SIFTTR"                    'Table名
        TableUpData(3).strCULUNM = "OVE_HOURS_S"                   '項目名
        ' NUMBER(06,2) holds values up to 9999.99, and it is shared by all four hour columns in
        ' slots 3 to 6.
        TableUpData(3).strteigi = "NUMBER(06,2) DEFAULT 0"    '項目定義

        TableUpData(4).intFlag = 0                           'チェックフラグクリア
        TableUpData(4).strTable = "SIFTTR"                    'Table名
        TableUpData(4).strCULUNM = "SOU_HOURS"                   '項目名
        TableUpData(4).strteigi = "NUMBER(06,2) DEFAULT 0"    '項目定義

        TableUpData(5).intFlag = 0                           'チェックフラグクリア
        TableUpData(5).strTable = "SIFTTR"                    'Table名
        TableUpData(5).strCULUNM = "SOU_HOURS_S"                   '項目名
        TableUpData(5).strteigi = "NUMBER(06,2) DEFAULT 0"    '項目定義

        TableUpData(6).intFlag = 0                           'チェックフラグクリア
        TableUpData(6).strTable = "SIFTTR"                    'Table名
        TableUpData(6).strCULUNM = "K_OVE_HOURS"                   '項目名
        TableUpData(6).strteigi = "NUMBER(06,2) DEFAULT 0"    '項目定義

        'Table定義存在チェック
        If Fnc25Table_Check() = True Then
            lblSIFTTR_D.Text = "Pass"
        Else
            'Ｔaｂｌｅ定義　追加処理(1)
            If Fnc25Table_UpDate() = True Then
                lblSIFTTR_D.Text = "ＯＫ"
                Call gobjCommDB.psbログ出力(gstrPGMID &
                " ,シフトTR　項目追加OK")
            Else
                lblSIFTTR_D.Text = "ＮＧ"
            End If
        End If
        lblSIFTTR_D.Refresh()
    End Function

End Class
