' Checks an Oracle schema for the 歩積 items and brings it up to date. It adds missing numeric
' columns to the SYOHN, SYOHNPR, SSYOHN, BUMON, SBUMON and KAKUDOUP tables, and it creates the
' ZAIRI_SYOHN, ZAIRI, BUDUMIH and KMF_POINT_HIST tables and the BUDUMIH_999 sequence when a probe
' query on them fails. Column work calls Check first and then a per-table *_Number_Alter helper,
' which builds an ALTER TABLE ... ADD statement and runs it through FncSQL_write_Exec. Table work
' uses probe-then-create functions that share mcmdMate, mcnnMate and drdMate. Each step writes
' Pass, Working, ＯＫ or ＮＧ to a form label and refreshes it at once, and it logs successful changes
' through gobjCommDB.psbログ出力.
Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

#Region "定数定義"
#End Region

#Region "商品マスタ、歩積対応項目　存在チェック＆追加"
    '-------------------------------------------------------------------------------
    '   商品マスタ、歩積対応項目　存在チェック＆追加
    '-------------------------------------------------------------------------------
    Private Function Fnc商品マスタ歩積() As Boolean

        ' The function's own return value is also the run flag. Once any ALTER fails it turns
        ' False, and every later block is skipped, including the whole SYOHNPR and SSYOHN
        ' sections. The first failure therefore stops all further column additions in this
        ' function.
        Fnc商品マスタ歩積 = True

        ' strMSG ends as Pass when no column needed adding, and as ＯＫ when at least one was added
        ' and none failed. It ends as ＮＧ when an ALTER failed, and the check at the end of the
        ' section lets ＮＧ override an earlier ＯＫ.
        Dim strMSG As String = "Pass"

        '--------SYOHN--------
        If Fnc商品マスタ歩積 = True Then
            ' A column is added only when Check returns False for it. Running the function again
            ' after a successful pass therefore issues no ALTER and leaves strMSG at Pass.
            If Check("SYOHN", "BUDUMI_P") = False Then
                ' Precision 5 and scale 2 become NUMBER( 5,2 ), which in Oracle holds values up to
                ' 999.99 with two decimal places. The DEFAULT 0 in the helper fills the new column
                ' with 0 for rows that already exist.
                Fnc商品マスタ歩積 = FncSYOHN_Number_Alter("BUDUMI_P", 5, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If



        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHN", "BUDUMI_PKIN") = False Then
                ' The precision comes from F検索 and the scale stays 2. The same pair is used for
                ' every amount column in the three product tables and for the amount columns of
                ' KAKUDOUP.
                Fnc商品マスタ歩積 = FncSYOHN_Number_Alter("BUDUMI_PKIN", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHN", "BUDUMI_PKIN1") = False Then
                Fnc商品マスタ歩積 = FncSYOHN_Number_Alter("BUDUMI_PKIN1", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHN", "BUDUMI_PKIN2") = False Then
                Fnc商品マスタ歩積 = FncSYOHN_Number_Alter("BUDUMI_PKIN2", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHN", "BUDUMI_TPKIN") = False Then
                Fnc商品マスタ歩積 = FncSYOHN_Number_Alter("BUDUMI_TPKIN", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHN", "BUDUMI_KIN") = False Then
                ' NUMBER( 4,0 ) holds whole numbers of up to four digits, for example 9999 but not
                ' 10000, unlike the two-decimal columns around it.
                Fnc商品マスタ歩積 = FncSYOHN_Number_Alter("BUDUMI_KIN", 4, 0)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If




        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHN", "SDKIN") = False Then
                Fnc商品マスタ歩積 = FncSYOHN_Number_Alter("SDKIN", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHN", "SDKINS") = False Then
                Fnc商品マスタ歩積 = FncSYOHN_Number_Alter("SDKINS", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHN", "SDKIN1") = False Then
                Fnc商品マスタ歩積 = FncSYOHN_Number_Alter("SDKIN1", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHN", "SDKINS1") = False Then
                Fnc商品マスタ歩積 = FncSYOHN_Number_Alter("SDKINS1", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHN", "SDKIN2") = False Then
                Fnc商品マスタ歩積 = FncSYOHN_Number_Alter("SDKIN2", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHN", "SDKINS2") = False Then
                Fnc商品マスタ歩積 = FncSYOHN_Number_Alter("SDKINS2", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHN", "TSDKIN") = False Then
                Fnc商品マスタ歩積 = FncSYOHN_Number_Alter("TSDKIN", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHN", "TSDKINS") = False Then
                Fnc商品マスタ歩積 = FncSYOHN_Number_Alter("TSDKINS", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If



        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHN", "BUDUMI_FLG") = False Then
                ' NUMBER( 1,0 ) allows a single digit, for example 0 or 1, and existing rows again
                ' get the default 0.
                Fnc商品マスタ歩積 = FncSYOHN_Number_Alter("BUDUMI_FLG", 1, 0)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        ' This runs with False in two cases: the first failed ALTER of this section, or a failure
        ' in an earlier section that made every block here skip.
        If Fnc商品マスタ歩積 = False Then
            strMSG = "ＮＧ"
        End If


        ' Only a section that actually added a column writes a log line. A section that found
        ' every column present logs nothing.
        If strMSG = "ＯＫ" Then
            gobjCommDB.psbログ出力(gstrPGMID + " , 商品マスタ  歩積対応項目　追加OK")
        End If

        ' lblSYOHNB is shared by the SYOHN, SYOHNPR and SSYOHN sections. A later section that
        ' found nothing to add leaves the earlier result on it.
        lblSYOHNB.Text = strMSG
        ' Refresh repaints the label at once, so the result shows before the next, possibly slow,
        ' DDL statement runs.
        lblSYOHNB.Refresh()


        '--------SYOHNPR--------
        strMSG = "Pass"

        ' If any SYOHN ALTER failed, this and every later condition is False. SYOHNPR and SSYOHN
        ' are then left untouched, and each reports ＮＧ below.
        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHNPR", "BUDUMI_P") = False Then
                Fnc商品マスタ歩積 = FncSYOHNPR_Number_Alter("BUDUMI_P", 5, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If



        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHNPR", "BUDUMI_PKIN") = False Then
                Fnc商品マスタ歩積 = FncSYOHNPR_Number_Alter("BUDUMI_PKIN", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHNPR", "BUDUMI_PKIN1") = False Then
                Fnc商品マスタ歩積 = FncSYOHNPR_Number_Alter("BUDUMI_PKIN1", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHNPR", "BUDUMI_PKIN2") = False Then
                Fnc商品マスタ歩積 = FncSYOHNPR_Number_Alter("BUDUMI_PKIN2", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHNPR", "BUDUMI_TPKIN") = False Then
                Fnc商品マスタ歩積 = FncSYOHNPR_Number_Alter("BUDUMI_TPKIN", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHNPR", "BUDUMI_KIN") = False Then
                Fnc商品マスタ歩積 = FncSYOHNPR_Number_Alter("BUDUMI_KIN", 4, 0)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If




        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHNPR", "SDKIN") = False Then
                Fnc商品マスタ歩積 = FncSYOHNPR_Number_Alter("SDKIN", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHNPR", "SDKINS") = False Then
                Fnc商品マスタ歩積 = FncSYOHNPR_Number_Alter("SDKINS", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHNPR", "SDKIN1") = False Then
                Fnc商品マスタ歩積 = FncSYOHNPR_Number_Alter("SDKIN1", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHNPR", "SDKINS1") = False Then
                Fnc商品マスタ歩積 = FncSYOHNPR_Number_Alter("SDKINS1", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHNPR", "SDKIN2") = False Then
                Fnc商品マスタ歩積 = FncSYOHNPR_Number_Alter("SDKIN2", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHNPR", "SDKINS2") = False Then
                Fnc商品マスタ歩積 = FncSYOHNPR_Number_Alter("SDKINS2", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHNPR", "TSDKIN") = False Then
                Fnc商品マスタ歩積 = FncSYOHNPR_Number_Alter("TSDKIN", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHNPR", "TSDKINS") = False Then
                Fnc商品マスタ歩積 = FncSYOHNPR_Number_Alter("TSDKINS", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If



        If Fnc商品マスタ歩積 = True Then
            If Check("SYOHNPR", "BUDUMI_FLG") = False Then
                Fnc商品マスタ歩積 = FncSYOHNPR_Number_Alter("BUDUMI_FLG", 1, 0)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        ' As in the SYOHN section, ＮＧ here can come from an earlier section's failure, even though
        ' no SYOHNPR statement was run.
        If Fnc商品マスタ歩積 = False Then
            strMSG = "ＮＧ"
        End If


        If strMSG = "ＯＫ" Then
            ' The log text names the history variant of the product master, which tells it apart
            ' from the SYOHN and SSYOHN lines in the log.
            gobjCommDB.psbログ出力(gstrPGMID + " , 商品マスタ履歴  歩積対応項目　追加OK")
        End If

        If strMSG <> "Pass" Then
            lblSYOHNB.Text = strMSG
        End If
        lblSYOHNB.Refresh()



        '--------SSYOHN--------
        strMSG = "Pass"

        ' This column list and its sizes match the SYOHN and SYOHNPR sections column for column,
        ' so a column added to one section has no counterpart in the others unless it is added
        ' there too.
        If Fnc商品マスタ歩積 = True Then
            If Check("SSYOHN", "BUDUMI_P") = False Then
                Fnc商品マスタ歩積 = FncSSYOHN_Number_Alter("BUDUMI_P", 5, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If



        If Fnc商品マスタ歩積 = True Then
            If Check("SSYOHN", "BUDUMI_PKIN") = False Then
                Fnc商品マスタ歩積 = FncSSYOHN_Number_Alter("BUDUMI_PKIN", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SSYOHN", "BUDUMI_PKIN1") = False Then
                Fnc商品マスタ歩積 = FncSSYOHN_Number_Alter("BUDUMI_PKIN1", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SSYOHN", "BUDUMI_PKIN2") = False Then
                Fnc商品マスタ歩積 = FncSSYOHN_Number_Alter("BUDUMI_PKIN2", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SSYOHN", "BUDUMI_TPKIN") = False Then
                Fnc商品マスタ歩積 = FncSSYOHN_Number_Alter("BUDUMI_TPKIN", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SSYOHN", "BUDUMI_KIN") = False Then
                Fnc商品マスタ歩積 = FncSSYOHN_Number_Alter("BUDUMI_KIN", 4, 0)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If




        If Fnc商品マスタ歩積 = True Then
            If Check("SSYOHN", "SDKIN") = False Then
                Fnc商品マスタ歩積 = FncSSYOHN_Number_Alter("SDKIN", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SSYOHN", "SDKINS") = False Then
                Fnc商品マスタ歩積 = FncSSYOHN_Number_Alter("SDKINS", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SSYOHN", "SDKIN1") = False Then
                Fnc商品マスタ歩積 = FncSSYOHN_Number_Alter("SDKIN1", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SSYOHN", "SDKINS1") = False Then
                Fnc商品マスタ歩積 = FncSSYOHN_Number_Alter("SDKINS1", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SSYOHN", "SDKIN2") = False Then
                Fnc商品マスタ歩積 = FncSSYOHN_Number_Alter("SDKIN2", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SSYOHN", "SDKINS2") = False Then
                Fnc商品マスタ歩積 = FncSSYOHN_Number_Alter("SDKINS2", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SSYOHN", "TSDKIN") = False Then
                Fnc商品マスタ歩積 = FncSSYOHN_Number_Alter("TSDKIN", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc商品マスタ歩積 = True Then
            If Check("SSYOHN", "TSDKINS") = False Then
                Fnc商品マスタ歩積 = FncSSYOHN_Number_Alter("TSDKINS", F検索, 2)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If



        If Fnc商品マスタ歩積 = True Then
            If Check("SSYOHN", "BUDUMI_FLG") = False Then
                Fnc商品マスタ歩積 = FncSSYOHN_Number_Alter("BUDUMI_FLG", 1, 0)
                If Fnc商品マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        ' This is the last section, so this flag is also the function's return value. False means
        ' that some ALTER in any of the three tables failed.
        If Fnc商品マスタ歩積 = False Then
            strMSG = "ＮＧ"
        End If


        If strMSG = "ＯＫ" Then
            ' This log line is written only when SSYOHN itself gained a column, independent of
            ' what the two earlier sections did.
            gobjCommDB.psbログ出力(gstrPGMID + " , 商品マスタ送信  歩積対応項目　追加OK")
        End If

        If strMSG <> "Pass" Then
            lblSYOHNB.Text = strMSG
        End If
        lblSYOHNB.Refresh()

    End Function
#End Region

#Region "内部サブルーチン"

    ''' <summary>
    ''' Builds and runs ALTER TABLE SYOHN ADD for one NUMBER column with DEFAULT 0. For
    ''' ("BUDUMI_KIN", 4, 0) the text is "ALTER TABLE SYOHN ADD  ( BUDUMI_KIN NUMBER( 4,0 ) DEFAULT
    ''' 0  ) " followed by CRLF. The helper does not look for an existing column; callers do that
    ''' with Check first.
    ''' </summary>
    Private Function FncSYOHN_Number_Alter(columnName As String, Sei As Integer, Syo As Integer) As Boolean

        ' The result starts as True and only a failed execution changes it. The empty Then branch
        ' below leaves it True on success.
        FncSYOHN_Number_Alter = True
        Dim StrSQL As String
        StrSQL = "ALTER TABLE SYOHN ADD  ( " + columnName + " NUMBER( " + Sei.ToString + "," + Syo.ToString + " ) DEFAULT 0  ) " + vbCrLf


        If FncSQL_write_Exec(StrSQL) = True Then
        Else
            'SQL失敗
            FncSYOHN_Number_Alter = False
        End If

    End Function

    ''' <summary>
    ''' Same statement shape and return rule as FncSYOHN_Number_Alter, applied to SYOHNPR.
    ''' </summary>
    Private Function FncSYOHNPR_Number_Alter(columnName As String, Sei As Integer, Syo As Integer) As Boolean

        FncSYOHNPR_Number_Alter = True
        Dim StrSQL As String
        StrSQL = "ALTER TABLE SYOHNPR ADD  ( " + columnName + " NUMBER( " + Sei.ToString + "," + Syo.ToString + " ) DEFAULT 0  ) " + vbCrLf


        If FncSQL_write_Exec(StrSQL) = True Then
        Else
            'SQL失敗
            FncSYOHNPR_Number_Alter = False
        End If

    End Function
    ''' <summary>
    ''' Same statement shape and return rule as FncSYOHN_Number_Alter, applied to SSYOHN.
    ''' </summary>
    Private Function FncSSYOHN_Number_Alter(columnName As String, Sei As Integer, Syo As Integer) As Boolean

        FncSSYOHN_Number_Alter = True
        Dim StrSQL As String
        StrSQL = "ALTER TABLE SSYOHN ADD  ( " + columnName + " NUMBER( " + Sei.ToString + "," + Syo.ToString + " ) DEFAULT 0  ) " + vbCrLf


        If FncSQL_write_Exec(StrSQL) = True Then
        Else
            'SQL失敗
            FncSSYOHN_Number_Alter = False
        End If

    End Function


#End Region

#Region "部門マスタ｜追加"

    ''' <summary>
    ''' Adds BUDUMI_P NUMBER(5,2) and BUDUMI_KIN NUMBER(4,0) to BUMON and then to SBUMON, each only
    ''' when Check returns False. It uses the same flag and Pass/ＯＫ/ＮＧ scheme as the product
    ''' function. lblBUMONB shows BUMON's result, and SBUMON overwrites it only when SBUMON added
    ''' something or failed.
    ''' </summary>
    Private Function Fnc部門マスタ歩積() As Boolean

        Fnc部門マスタ歩積 = True

        Dim strMSG As String = "Pass"

        '--------BUMON--------

        If Fnc部門マスタ歩積 = True Then
            If Check("BUMON", "BUDUMI_P") = False Then
                Fnc部門マスタ歩積 = FncBUMON_Number_Alter("BUDUMI_P", 5, 2)
                If Fnc部門マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If



        If Fnc部門マスタ歩積 = True Then
            If Check("BUMON", "BUDUMI_KIN") = False Then
                Fnc部門マスタ歩積 = FncBUMON_Number_Alter("BUDUMI_KIN", 4, 0)
                If Fnc部門マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If


        If Fnc部門マスタ歩積 = False Then
            strMSG = "ＮＧ"
        End If


        If strMSG = "ＯＫ" Then
            gobjCommDB.psbログ出力(gstrPGMID + " , 部門マスタ  歩積対応項目　追加OK")
        End If

        ' The label is set unconditionally here, so it shows Pass when BUMON needed nothing. This
        ' gives the SBUMON section a baseline to keep.
        lblBUMONB.Text = strMSG
        lblBUMONB.Refresh()


        '--------SBUMON--------
        strMSG = "Pass"

        ' False here means a BUMON ALTER failed. SBUMON is then skipped entirely and reports ＮＧ.
        If Fnc部門マスタ歩積 = True Then
            If Check("SBUMON", "BUDUMI_P") = False Then
                Fnc部門マスタ歩積 = FncSBUMON_Number_Alter("BUDUMI_P", 5, 2)
                If Fnc部門マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If


        If Fnc部門マスタ歩積 = True Then
            If Check("SBUMON", "BUDUMI_KIN") = False Then
                Fnc部門マスタ歩積 = FncSBUMON_Number_Alter("BUDUMI_KIN", 4, 0)
                If Fnc部門マスタ歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc部門マスタ歩積 = False Then
            strMSG = "ＮＧ"
        End If


        If strMSG = "ＯＫ" Then
            gobjCommDB.psbログ出力(gstrPGMID + " , 部門マスタ送信  歩積対応項目　追加OK")
        End If

        If strMSG <> "Pass" Then
            lblBUMONB.Text = strMSG
        End If
        lblBUMONB.Refresh()

    End Function

    ''' <summary>
    ''' Same ALTER TABLE ... ADD shape as the product helpers, applied to BUMON. It returns False
    ''' only when FncSQL_write_Exec does.
    ''' </summary>
    Private Function FncBUMON_Number_Alter(columnName As String, Sei As Integer, Syo As Integer) As Boolean

        FncBUMON_Number_Alter = True
        Dim StrSQL As String
        StrSQL = "ALTER TABLE BUMON ADD  ( " + columnName + " NUMBER( " + Sei.ToString + "," + Syo.ToString + " ) DEFAULT 0  ) " + vbCrLf


        If FncSQL_write_Exec(StrSQL) = True Then
        Else
            'SQL失敗
            FncBUMON_Number_Alter = False
        End If

    End Function
    ''' <summary>
    ''' Same ALTER TABLE ... ADD shape, applied to SBUMON.
    ''' </summary>
    Private Function FncSBUMON_Number_Alter(columnName As String, Sei As Integer, Syo As Integer) As Boolean

        FncSBUMON_Number_Alter = True
        Dim StrSQL As String
        StrSQL = "ALTER TABLE SBUMON ADD  ( " + columnName + " NUMBER( " + Sei.ToString + "," + Syo.ToString + " ) DEFAULT 0  ) " + vbCrLf


        If FncSQL_write_Exec(StrSQL) = True Then
        Else
            'SQL失敗
            FncSBUMON_Number_Alter = False
        End If

    End Function

#End Region

#Region "会計用在庫商品、会計用在庫部門｜追加"

    ''' <summary>
    ''' Probes ZAIRI_SYOHN and then ZAIRI with a one-row SELECT and creates whichever table fails
    ''' its probe. The second probe runs even when the first creation failed, so both tables are
    ''' always attempted. The function returns False if either creation failed.
    ''' </summary>
    Private Function Fnc会計用歩積() As Boolean

        Fnc会計用歩積 = True

        'ZAIRI_SYOHN
        Dim strSQL As String = " SELECT KAISYA FROM ZAIRI_SYOHN WHERE ROWNUM = 1 "

        ' Any exception from the probe is treated as the table being absent and leads to CREATE
        ' TABLE, not only the error for a missing table.
        Try

            With mcmdMate
                .CommandText = strSQL
                ' mcmdMate is reused by every probe in this form, so CommandText and Connection
                ' are set again before each execution.
                .Connection = mcnnMate
            End With

            'SELECTの実行
            drdMate = mcmdMate.ExecuteReader
            ' Only whether the query runs matters here. The reader is closed without reading, and
            ' ROWNUM = 1 limits the probe to a single row even on a large table.
            drdMate.Close()

            lblZAIRI.Text = "Pass"

        Catch ex As Exception

            ' Working is shown and refreshed before CREATE TABLE, so the user sees progress while
            ' the statement runs.
            lblZAIRI.Text = "Working"
            lblZAIRI.Refresh()


            If FncZAIRI_SYOHN_Create() = True Then

                lblZAIRI.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID + " , 会計用在庫商品テーブル　新規作成OK")

            Else

                lblZAIRI.Text = "ＮＧ"

                ' A failed create makes the function return False but does not stop the ZAIRI
                ' probe below.
                Fnc会計用歩積 = False

            End If

        End Try

        ' lblZAIRI is shared by both tables. The ZAIRI result below overwrites whatever
        ' ZAIRI_SYOHN left here, so a ZAIRI_SYOHN ＮＧ can end up displayed as Pass.
        lblZAIRI.Refresh()

        'ZAIRI
        strSQL = " SELECT KAISYA FROM ZAIRI WHERE ROWNUM = 1 "

        ' Same probe-and-create pattern, this time for the table ZAIRI.
        Try

            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With

            'SELECTの実行
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()

            lblZAIRI.Text = "Pass"

        Catch ex As Exception

            lblZAIRI.Text = "Working"
            lblZAIRI.Refresh()


            ' Despite its name, FncZAIRI_BUMON_Create creates the table called ZAIRI, which is the
            ' table probed above.
            If FncZAIRI_BUMON_Create() = True Then

                lblZAIRI.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID + " , 会計用在庫部門テーブル　新規作成OK")

            Else

                lblZAIRI.Text = "ＮＧ"

                Fnc会計用歩積 = False

            End If

        End Try

        lblZAIRI.Refresh()

    End Function


    ''' <summary>
    ''' Builds a single CREATE TABLE statement for ZAIRI_SYOHN and returns FncSQL_write_Exec's
    ''' result, which replaces the initial True.
    ''' </summary>
    Private Function FncZAIRI_SYOHN_Create() As Boolean

        FncZAIRI_SYOHN_Create = True

        Dim strSQL As String = ""
        strSQL += "CREATE TABLE ZAIRI_SYOHN "
        strSQL += "( "
        ' The five NOT NULL columns form the composite primary key below, so there is one row per
        ' KAISYA, S_DATE, TENPO, BUMON and JAN.
        strSQL += "   KAISYA                         NUMBER(3,0) NOT NULL,"
        strSQL += "   S_DATE                         NUMBER(8,0) NOT NULL,"
        strSQL += "   TENPO                          NUMBER(5,0) NOT NULL,"
        strSQL += "   BUMON                          NUMBER(4,0) NOT NULL,"
        strSQL += "   JAN                            NUMBER(14,0) NOT NULL,"
        ' NUMBER(11,2) keeps nine integer digits and two decimals, for example up to 999999999.99.
        strSQL += "   ZAI_KOSU                       NUMBER(11,2) DEFAULT 0,"
        strSQL += "   SETDATE                        NUMBER(8,0) DEFAULT 0,"
        strSQL += "   HENDATE                        NUMBER(8,0) DEFAULT 0,"
        strSQL += "   DELDATE                        NUMBER(8,0) DEFAULT 0,"
        strSQL += "   KOSDATE                        NUMBER(8,0) DEFAULT 0,"
        strSQL += "   KOSTIME                        NUMBER(6,0) DEFAULT 0,"
        strSQL += "   TNMTNO                         NUMBER(4,0) DEFAULT 0,"
        ' Each fragment ends with a comma or a space, which keeps the concatenated text valid SQL.
        ' Removing one would run two tokens together.
        strSQL += "   PGMID                          VARCHAR(10),"
        strSQL += "   CONSTRAINT PK_ZAIRI_SYOHN "
        strSQL += "     PRIMARY KEY (KAISYA, S_DATE, TENPO, BUMON, JAN) "
        ' The key's index goes into tablespace MATE_INDX and the table data into MATE_DATA. Both
        ' tablespaces must exist in the database for the statement to succeed.
        strSQL += "     USING INDEX TABLESPACE MATE_INDX "
        ' The index gets a 10M first extent and 10K further extents, and PCTINCREASE 0 keeps every
        ' later extent at that same size. The table itself starts at 1M.
        strSQL += "     STORAGE (INITIAL 10M NEXT 10K PCTINCREASE 0) "
        strSQL += ") "
        strSQL += "TABLESPACE MATE_DATA "
        strSQL += "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        FncZAIRI_SYOHN_Create = FncSQL_write_Exec(strSQL)

    End Function

    ''' <summary>
    ''' Builds the CREATE TABLE for ZAIRI with the same audit columns and storage clauses as
    ''' ZAIRI_SYOHN. It is keyed by KAISYA, S_DATE, TENPO and BUMON without JAN, and it carries five
    ''' NUMBER(11,2) amount columns in place of ZAI_KOSU.
    ''' </summary>
    Private Function FncZAIRI_BUMON_Create() As Boolean

        FncZAIRI_BUMON_Create = True

        Dim strSQL As String = ""
        strSQL += "CREATE TABLE ZAIRI "
        strSQL += "( "
        strSQL += "   KAISYA                         NUMBER(3,0) NOT NULL,"
        strSQL += "   S_DATE                         NUMBER(8,0) NOT NULL,"
        strSQL += "   TENPO                          NUMBER(5,0) NOT NULL,"
        ' BUMON is declared DEFAULT 0 rather than NOT NULL. As a primary key column, Oracle still
        ' rejects nulls in it.
        strSQL += "   BUMON                          NUMBER(4,0) DEFAULT 0,"
        strSQL += "   ZAI_SDKIN                      NUMBER(11,2) DEFAULT 0,"
        strSQL += "   ZAI_DUMIPKIN                   NUMBER(11,2) DEFAULT 0,"
        strSQL += "   ZAI_DUMIKIN                    NUMBER(11,2) DEFAULT 0,"
        strSQL += "   RIEKI_DUMIPKIN                 NUMBER(11,2) DEFAULT 0,"
        strSQL += "   RIEKI_DUMIKIN                  NUMBER(11,2) DEFAULT 0,"
        strSQL += "   SETDATE                        NUMBER(8,0) DEFAULT 0,"
        strSQL += "   HENDATE                        NUMBER(8,0) DEFAULT 0,"
        strSQL += "   DELDATE                        NUMBER(8,0) DEFAULT 0,"
        strSQL += "   KOSDATE                        NUMBER(8,0) DEFAULT 0,"
        strSQL += "   KOSTIME                        NUMBER(6,0) DEFAULT 0,"
        strSQL += "   TNMTNO                         NUMBER(4,0) DEFAULT 0,"
        strSQL += "   PGMID                          VARCHAR(10),"
        strSQL += "   CONSTRAINT PK_ZAIRI "
        strSQL += "     PRIMARY KEY (KAISYA, S_DATE, TENPO, BUMON) "
        strSQL += "     USING INDEX TABLESPACE MATE_INDX "
        strSQL += "     STORAGE (INITIAL 10M NEXT 10K PCTINCREASE 0) "
        strSQL += ") "
        strSQL += "TABLESPACE MATE_DATA "
        strSQL += "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        FncZAIRI_BUMON_Create = FncSQL_write_Exec(strSQL)

    End Function

#End Region

#Region "歩積変更｜追加"

    ''' <summary>
    ''' Probes BUDUMIH and, when the probe throws, creates the table and then the BUDUMIH_999
    ''' sequence. It returns False if either DDL statement fails.
    ''' </summary>
    Private Function Fnc歩積変更() As Boolean

        Fnc歩積変更 = True

        'BUDUMIH
        Dim strSQL As String = " SELECT KAISYA FROM BUDUMIH WHERE ROWNUM = 1 "

        Try

            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With

            'SELECTの実行
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()

            lblBUDUMIH.Text = "Pass"

        Catch ex As Exception

            lblBUDUMIH.Text = "Working"
            lblBUDUMIH.Refresh()


            ' The sequence is attempted only after the table was created. If the table fails, no
            ' sequence statement is sent.
            If FncBUDUMIH_Create() = True Then

                ' If the sequence fails after the table was created, the table stays and the label
                ' shows ＮＧ. On the next run the probe succeeds and reports Pass without reaching
                ' this call.
                If FncBUDUMIH_SEQ_Create() = True Then
                    ' The sequence log line is written before the table log line, although the
                    ' table was created first.
                    gobjCommDB.psbログ出力(gstrPGMID + " , 歩積変更テーブルシーケンス　新規作成OK")
                    lblBUDUMIH.Text = "ＯＫ"
                    gobjCommDB.psbログ出力(gstrPGMID + " , 歩積変更テーブル　新規作成OK")
                Else
                    lblBUDUMIH.Text = "ＮＧ"

                    Fnc歩積変更 = False
                End If

            Else

                lblBUDUMIH.Text = "ＮＧ"

                Fnc歩積変更 = False

            End If

        End Try

        lblBUDUMIH.Refresh()

    End Function


    ''' <summary>
    ''' Builds the CREATE TABLE for BUDUMIH, keyed by KAISYA, S_DATE, TENPO, DENP and GYO, with the
    ''' same tablespaces and storage as the ZAIRI tables. It returns FncSQL_write_Exec's result.
    ''' </summary>
    Private Function FncBUDUMIH_Create() As Boolean

        FncBUDUMIH_Create = True

        Dim strSQL As String = ""
        strSQL += "CREATE TABLE BUDUMIH "
        strSQL += "( "
        strSQL += "     KAISYA                         NUMBER(3,0) NOT NULL,"
        strSQL += "     S_DATE                         NUMBER(8,0) NOT NULL,"
        strSQL += "     TENPO                          NUMBER(5,0) NOT NULL,"
        strSQL += "     DENP                           NUMBER(8,0) NOT NULL,"
        strSQL += "     GYO                            NUMBER(4,0) NOT NULL,"
        strSQL += "     KUBN                           NUMBER(1,0) DEFAULT 0,"
        strSQL += "     BUMON                          NUMBER(4,0) DEFAULT 0,"
        strSQL += "     JAN                            NUMBER(14,0) DEFAULT 0,"
        strSQL += "     TANTO                          NUMBER(13,0) DEFAULT 0,"
        strSQL += "     TDATES                         NUMBER(8,0) DEFAULT 0,"
        strSQL += "     TDATEE                         NUMBER(8,0) DEFAULT 0,"
        ' Each NUMBER(11,2) column defaults to 0 and holds nine integer digits and two decimals,
        ' for example 123456789.12.
        strSQL += "     BUDUMIP_O                      NUMBER(11,2) DEFAULT 0,"
        strSQL += "     BUDUMIP_N                      NUMBER(11,2) DEFAULT 0,"
        strSQL += "     BUDUMIPKIN_O                   NUMBER(11,2) DEFAULT 0,"
        strSQL += "     BUDUMIPKIN_N                   NUMBER(11,2) DEFAULT 0,"
        strSQL += "     BUDUMIE_O                      NUMBER(11,2) DEFAULT 0,"
        strSQL += "     BUDUMIE_N                      NUMBER(11,2) DEFAULT 0,"
        strSQL += "     JIKKOU                         NUMBER(1,0) DEFAULT 0,"
        ' Oracle accepts VARCHAR as VARCHAR2, and the limit of 40 counts bytes or characters
        ' depending on the database's length semantics.
        strSQL += "     MEMO                           VARCHAR(40),"
        strSQL += "     SETDATE                        NUMBER(8,0) DEFAULT 0,"
        strSQL += "     HENDATE                        NUMBER(8,0) DEFAULT 0,"
        strSQL += "     DELDATE                        NUMBER(8,0) DEFAULT 0,"
        strSQL += "     KOSDATE                        NUMBER(8,0) DEFAULT 0,"
        strSQL += "     KOSTIME                        NUMBER(6,0) DEFAULT 0,"
        strSQL += "     TNMTNO                         NUMBER(4,0) DEFAULT 0,"
        strSQL += "     PGMID                          VARCHAR(10),"
        strSQL += "     CONSTRAINT PK_BUDUMIH "
        strSQL += "     PRIMARY KEY (KAISYA, S_DATE, TENPO, DENP, GYO) "
        strSQL += "     USING INDEX TABLESPACE MATE_INDX "
        strSQL += "     STORAGE (INITIAL 10M NEXT 10K PCTINCREASE 0) "
        strSQL += ") "
        strSQL += "TABLESPACE MATE_DATA "
        strSQL += "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        FncBUDUMIH_Create = FncSQL_write_Exec(strSQL)

    End Function

    ''' <summary>
    ''' BUDUMIH_999 starts at 1 and steps by 1. With CYCLE it wraps back to 1 after 99999999 instead
    ''' of raising an error, because NOMINVALUE on an ascending sequence makes 1 the restart value.
    ''' CACHE 20 preallocates twenty values, so unused cached numbers can be lost and leave gaps,
    ''' and NOORDER does not guarantee request order across instances.
    ''' </summary>
    Private Function FncBUDUMIH_SEQ_Create() As Boolean

        FncBUDUMIH_SEQ_Create = True

        Dim strSQL As String = " CREATE SEQUENCE BUDUMIH_999 INCREMENT BY 1 START WITH 1 MAXVALUE 99999999 NOMINVALUE CYCLE  CACHE 20 NOORDER "

        FncBUDUMIH_SEQ_Create = FncSQL_write_Exec(strSQL)

    End Function

#End Region

#Region "格上格下歩積｜対応項目追加"

    '-------------------------------------------------------------------------------
    '   格上格下歩積｜追加
    '-------------------------------------------------------------------------------
    Private Function Fnc格上格下歩積() As Boolean

        ' Adds SDKIN_O, SDKINS_O, SDKIN_N and SDKINS_N, sized by F検索 with scale 2, plus BUDUMI_KIN
        ' NUMBER(4,0) to KAKUDOUP. Each column is added only when Check returns False, and the
        ' function stops at the first failed ALTER, as the product function does.
        Fnc格上格下歩積 = True

        Dim strMSG As String = "Pass"

        If Fnc格上格下歩積 = True Then
            If Check("KAKUDOUP", "SDKIN_O") = False Then
                Fnc格上格下歩積 = FncKAKUDOUP_Number_Alter("SDKIN_O", F検索, 2)
                If Fnc格上格下歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc格上格下歩積 = True Then
            If Check("KAKUDOUP", "SDKINS_O") = False Then
                Fnc格上格下歩積 = FncKAKUDOUP_Number_Alter("SDKINS_O", F検索, 2)
                If Fnc格上格下歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc格上格下歩積 = True Then
            If Check("KAKUDOUP", "SDKIN_N") = False Then
                Fnc格上格下歩積 = FncKAKUDOUP_Number_Alter("SDKIN_N", F検索, 2)
                If Fnc格上格下歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc格上格下歩積 = True Then
            If Check("KAKUDOUP", "SDKINS_N") = False Then
                Fnc格上格下歩積 = FncKAKUDOUP_Number_Alter("SDKINS_N", F検索, 2)
                If Fnc格上格下歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc格上格下歩積 = True Then
            If Check("KAKUDOUP", "BUDUMI_KIN") = False Then
                Fnc格上格下歩積 = FncKAKUDOUP_Number_Alter("BUDUMI_KIN", 4, 0)
                If Fnc格上格下歩積 = True Then
                    strMSG = "ＯＫ"
                End If
            End If
        End If

        If Fnc格上格下歩積 = False Then
            strMSG = "ＮＧ"
        End If

        ' A log line is written only when at least one KAKUDOUP column was added and none failed.
        If strMSG = "ＯＫ" Then
            gobjCommDB.psbログ出力(gstrPGMID + " , 格上格下  歩積対応項目　追加OK")
        End If

        ' There is only one table here, so the label is set unconditionally and shows Pass when
        ' nothing was needed.
        lblKAKUDOUPB.Text = strMSG
        lblKAKUDOUPB.Refresh()

    End Function

    ''' <summary>
    ''' Same ALTER TABLE ... ADD shape as the other helpers, applied to KAKUDOUP. It returns False
    ''' only when FncSQL_write_Exec does.
    ''' </summary>
    Private Function FncKAKUDOUP_Number_Alter(columnName As String, Sei As Integer, Syo As Integer) As Boolean

        FncKAKUDOUP_Number_Alter = True
        Dim StrSQL As String
        StrSQL = "ALTER TABLE KAKUDOUP ADD  ( " + columnName + " NUMBER( " + Sei.ToString + "," + Syo.ToString + " ) DEFAULT 0  ) " + vbCrLf


        If FncSQL_write_Exec(StrSQL) = True Then
        Else
            'SQL失敗
            FncKAKUDOUP_Number_Alter = False
        End If

    End Function

#End Region


#Region "顧客ポイントし失効履歴｜ 追加"

    '-------------------------------------------------------------------------------
    '   顧客ポイントし失効履歴｜ 追加
    '-------------------------------------------------------------------------------
    Private Function Fnc顧客ポイント失効履歴追加() As Boolean


        ' Same probe-and-create pattern for KMF_POINT_HIST. The table definition comes from
        ' FncKMF_POINT_HIST_Create, and False is returned only when that creation fails.
        Fnc顧客ポイント失効履歴追加 = True

        Dim strSQL As String = " SELECT KAISYA FROM KMF_POINT_HIST WHERE ROWNUM = 1 "

        ' As with the other probes, any exception here counts as the table being absent and
        ' triggers the create.
        Try

            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With

            'SELECTの実行
            drdMate = mcmdMate.ExecuteReader
            ' The reader is closed straight away because success of the SELECT is the only signal
            ' needed.
            drdMate.Close()

            lbl顧客ポイントし失効履歴.Text = "Pass"

        Catch ex As Exception

            lbl顧客ポイントし失効履歴.Text = "Working"
            lbl顧客ポイントし失効履歴.Refresh()


            ' The label already shows Working and has been repainted, so the user sees progress
            ' during the create. It then changes to ＯＫ or ＮＧ according to the result.
            If FncKMF_POINT_HIST_Create() = True Then

                lbl顧客ポイントし失効履歴.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID + " , 顧客ポイント失効履歴テーブル　新規作成OK")

            Else

                lbl顧客ポイントし失効履歴.Text = "ＮＧ"

                Fnc顧客ポイント失効履歴追加 = False

            End If

        End Try

        lbl顧客ポイントし失効履歴.Refresh()

    End Function

#End Region

End Class
