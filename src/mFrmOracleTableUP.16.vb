' Adds the 歩積 columns to several Oracle tables and makes two related schema changes, checking each
' change first so it runs only when needed. Each top-level routine calls a probe first (Check,
' GetNumberLength or a trial SELECT) and sends DDL through FncSQL_write_Exec only when the probe
' shows the change is still missing. A local found flag gates every later step, so the first
' failing statement stops the rest of that routine. Each routine ends by writing "Pass" (nothing
' to do), "ＯＫ" (something changed) or "ＮＧ" (a step failed) to its label. It logs through
' gobjCommDB.psbログ出力 only on "ＯＫ" and returns found to the caller.
Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form


#Region "2013/ 7/31 歩積対応"

    '----- ADD START 2013/ 7/31 歩積対応 ==========
    '----- ADD E N D 2013/ 7/31 歩積対応 ==========

    '====================================================
    '　仕入伝票(SITZM SIPRM SITZT)　歩積対応  PG1
    '====================================================

    Private Function Fnc仕入伝票歩積() As Boolean

        ' found is both the result and the gate: once an ALTER fails it turns False, and every
        ' later If found block is skipped, including those of the SIPRM and SITZT sections below.
        Dim found As Boolean = True    '対象DBあるか(成功／失敗)
        ' Status stays "Pass" when Check skips every column. The first successful ALTER makes it
        ' "ＯＫ", and the failure check at the end can still replace it with "ＮＧ".
        Dim Status As String = "Pass"
        '---------------------------------------------
        '  仕入伝票(SITZM)
        '---------------------------------------------
        If found Then
            ' When Check returns True the column is left alone. Otherwise it is added, here as
            ' NUMBER(5,2) with three integer and two decimal digits, so values up to 999.99.
            If Check("SITZM", "BUDUMI_P") Then
            Else
                ' The helper's Boolean replaces found directly, so a failed ALTER here also
                ' cancels all the columns after it.
                found = FncSITZM_Number_Alter("BUDUMI_P", 5, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SITZM", "BUDUMI_PKIN") Then
            Else
                found = FncSITZM_Number_Alter("BUDUMI_PKIN", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SITZM", "BUDUMI_PKEI") Then
            Else
                found = FncSITZM_Number_Alter("BUDUMI_PKEI", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SITZM", "BUDUMI_KIN") Then
            Else
                ' Two SITZM columns are integers: BUDUMI_KIN is NUMBER(4,0), so at most 9999, and
                ' BUDUMI_KEI below is NUMBER(9,0). The IDOTZ routine gives the same names
                ' NUMBER(11,2).
                found = FncSITZM_Number_Alter("BUDUMI_KIN", 4, 0)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SITZM", "BUDUMI_KEI") Then
            Else
                found = FncSITZM_Number_Alter("BUDUMI_KEI", 9, 0)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If

        If found Then
            If Check("SITZM", "SDKIN") Then
            Else
                ' The SD and SK amount columns are all NUMBER(11,2): nine integer digits and two
                ' decimals, so values up to 999999999.99.
                found = FncSITZM_Number_Alter("SDKIN", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SITZM", "SDKINS") Then
            Else
                found = FncSITZM_Number_Alter("SDKINS", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SITZM", "SDKINN") Then
            Else
                found = FncSITZM_Number_Alter("SDKINN", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If

        If found Then
            If Check("SITZM", "SDKEI") Then
            Else
                found = FncSITZM_Number_Alter("SDKEI", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SITZM", "SDKEIS") Then
            Else
                found = FncSITZM_Number_Alter("SDKEIS", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SITZM", "SDKEIN") Then
            Else
                found = FncSITZM_Number_Alter("SDKEIN", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If

        If found Then
            If Check("SITZM", "SKKEI") Then
            Else
                found = FncSITZM_Number_Alter("SKKEI", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SITZM", "SKKEIS") Then
            Else
                found = FncSITZM_Number_Alter("SKKEIS", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SITZM", "SKKEIN") Then
            Else
                found = FncSITZM_Number_Alter("SKKEIN", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        '---------------------------------------------
        '  請求確定データ(SIPRM)
        '---------------------------------------------
        If found Then
            ' SIPRM receives the same fourteen columns as SITZM, with the same precisions, through
            ' its own helper that differs only in the table name.
            If Check("SIPRM", "BUDUMI_P") Then
            Else
                found = FncSIPRM_Number_Alter("BUDUMI_P", 5, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SIPRM", "BUDUMI_PKIN") Then
            Else
                found = FncSIPRM_Number_Alter("BUDUMI_PKIN", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SIPRM", "BUDUMI_PKEI") Then
            Else
                found = FncSIPRM_Number_Alter("BUDUMI_PKEI", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SIPRM", "BUDUMI_KIN") Then
            Else
                found = FncSIPRM_Number_Alter("BUDUMI_KIN", 4, 0)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SIPRM", "BUDUMI_KEI") Then
            Else
                found = FncSIPRM_Number_Alter("BUDUMI_KEI", 9, 0)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If

        If found Then
            If Check("SIPRM", "SDKIN") Then
            Else
                found = FncSIPRM_Number_Alter("SDKIN", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SIPRM", "SDKINS") Then
            Else
                found = FncSIPRM_Number_Alter("SDKINS", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SIPRM", "SDKINN") Then
            Else
                found = FncSIPRM_Number_Alter("SDKINN", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If

        If found Then
            If Check("SIPRM", "SDKEI") Then
            Else
                found = FncSIPRM_Number_Alter("SDKEI", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SIPRM", "SDKEIS") Then
            Else
                found = FncSIPRM_Number_Alter("SDKEIS", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SIPRM", "SDKEIN") Then
            Else
                found = FncSIPRM_Number_Alter("SDKEIN", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If

        If found Then
            If Check("SIPRM", "SKKEI") Then
            Else
                found = FncSIPRM_Number_Alter("SKKEI", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SIPRM", "SKKEIS") Then
            Else
                found = FncSIPRM_Number_Alter("SKKEIS", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SIPRM", "SKKEIN") Then
            Else
                found = FncSIPRM_Number_Alter("SKKEIN", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        '---------------------------------------------
        '  仕入伝票（明細、税抜）(SITZT)
        '---------------------------------------------
        If found Then
            ' SITZT gets a different set of ten columns, all NUMBER(11,2): the T-prefixed totals
            ' plus TAXSKKIN and SZEI_TAISYO_SK.
            If Check("SITZT", "TBUDUMI_PKEI") Then
            Else
                found = FncSITZT_Number_Alter("TBUDUMI_PKEI", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SITZT", "TBUDUMI_KEI") Then
            Else
                found = FncSITZT_Number_Alter("TBUDUMI_KEI", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SITZT", "TSDKEI") Then
            Else
                found = FncSITZT_Number_Alter("TSDKEI", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SITZT", "TSDKEIS") Then
            Else
                found = FncSITZT_Number_Alter("TSDKEIS", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SITZT", "TSDKEIN") Then
            Else
                found = FncSITZT_Number_Alter("TSDKEIN", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If

        If found Then
            If Check("SITZT", "TSKKEI") Then
            Else
                found = FncSITZT_Number_Alter("TSKKEI", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SITZT", "TSKKEIS") Then
            Else
                found = FncSITZT_Number_Alter("TSKKEIS", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SITZT", "TSKKEIN") Then
            Else
                found = FncSITZT_Number_Alter("TSKKEIN", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If

        If found Then
            If Check("SITZT", "TAXSKKIN") Then
            Else
                found = FncSITZT_Number_Alter("TAXSKKIN", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("SITZT", "SZEI_TAISYO_SK") Then
            Else
                found = FncSITZT_Number_Alter("SZEI_TAISYO_SK", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        '------------------------------------------
        If Not found Then
            ' "ＮＧ" overrides an earlier "ＯＫ", so a run that added some columns and then failed
            ' shows "ＮＧ" and writes no success log, even though the earlier columns stay added.
            Status = "ＮＧ"
        End If
        ' The log line is written only when at least one column was added and nothing failed; a
        ' run where everything existed stays silent.
        If Status = "ＯＫ" Then
            gobjCommDB.psbログ出力(gstrPGMID & " , 仕入伝票  歩積対応項目　追加OK")
        End If
        ' One label, lblSITZB, reports the combined outcome of all three tables.
        lblSITZB.Text = Status
        ' Refresh repaints the label immediately, so the result shows before the next routine's
        ' DDL starts on the same thread.
        lblSITZB.Refresh()
        Return found
    End Function
    '
    '　Number型　項目追加
    Private Function FncSITZM_Number_Alter(ByVal columnName As String, ByVal Sei As Integer, ByVal Syo As Integer) As Boolean

        Dim found As Boolean = True    '対象DBあるか(成功／失敗)
        ' For example, ("BUDUMI_P", 5, 2) builds "ALTER TABLE SITZM ADD  ( BUDUMI_P NUMBER( 5,2 )
        ' DEFAULT 0  ) " followed by CRLF. With DEFAULT 0, Oracle fills rows that already exist
        ' with 0 instead of null.
        Dim inSQL As String = "ALTER TABLE SITZM ADD  ( " & columnName & " NUMBER( " & Sei.ToString & "," & Syo.ToString & " ) DEFAULT 0  ) " & vbCrLf
        ' Any failure reported by FncSQL_write_Exec becomes False; nothing is retried, and the
        ' error is not examined here.
        If FncSQL_write_Exec(inSQL) Then
        Else
            found = False
        End If

        Return found
    End Function
    Private Function FncSIPRM_Number_Alter(ByVal columnName As String, ByVal Sei As Integer, ByVal Syo As Integer) As Boolean

        Dim found As Boolean = True    '対象DBあるか(成功／失敗)
        ' Identical to the SITZM helper except for the target table SIPRM.
        Dim inSQL As String = "ALTER TABLE SIPRM ADD  ( " & columnName & " NUMBER( " & Sei.ToString & "," & Syo.ToString & " ) DEFAULT 0  ) " & vbCrLf
        If FncSQL_write_Exec(inSQL) Then
        Else
            found = False
        End If

        Return found
    End Function
    Private Function FncSITZT_Number_Alter(ByVal columnName As String, ByVal Sei As Integer, ByVal Syo As Integer) As Boolean

        Dim found As Boolean = True    '対象DBあるか(成功／失敗)
        ' Identical to the SITZM helper except for the target table SITZT.
        Dim inSQL As String = "ALTER TABLE SITZT ADD  ( " & columnName & " NUMBER( " & Sei.ToString & "," & Syo.ToString & " ) DEFAULT 0  ) " & vbCrLf
        If FncSQL_write_Exec(inSQL) Then
        Else
            found = False
        End If

        Return found
    End Function

    '====================================================
    '　移動明細履歴(IDOTZ/IDOPR)　歩積対応   PG2
    '====================================================
    Private Function Fnc移動明細歩積() As Boolean

        ' The same gate as in Fnc仕入伝票歩積: a failure in IDOTZ also prevents every IDOPR step further
        ' down.
        Dim found As Boolean = True    '対象DBあるか(成功／失敗)
        Dim Status As String = "Pass"

        '--------------------------------------------
        '  移動明細(IDOTZ)
        '--------------------------------------------
        '
        If found Then
            ' IDOTZ receives nine columns. Unlike SITZM, it gets no SDKINN, SDKEIN or SK group.
            If Check("IDOTZ", "BUDUMI_P") Then
            Else
                found = FncIDOTZ_Number_Alter("BUDUMI_P", 5, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("IDOTZ", "BUDUMI_PKIN") Then
            Else
                found = FncIDOTZ_Number_Alter("BUDUMI_PKIN", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("IDOTZ", "BUDUMI_PKEI") Then
            Else
                found = FncIDOTZ_Number_Alter("BUDUMI_PKEI", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If

        If found Then
            If Check("IDOTZ", "BUDUMI_KIN") Then
            Else
                ' Here BUDUMI_KIN and BUDUMI_KEI are NUMBER(11,2), not the integer sizes used for
                ' SITZM and SIPRM.
                found = FncIDOTZ_Number_Alter("BUDUMI_KIN", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("IDOTZ", "BUDUMI_KEI") Then
            Else
                found = FncIDOTZ_Number_Alter("BUDUMI_KEI", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        '
        If found Then
            If Check("IDOTZ", "SDKIN") Then
            Else
                found = FncIDOTZ_Number_Alter("SDKIN", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("IDOTZ", "SDKINS") Then
            Else
                found = FncIDOTZ_Number_Alter("SDKINS", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        '
        If found Then
            If Check("IDOTZ", "SDKEI") Then
            Else
                found = FncIDOTZ_Number_Alter("SDKEI", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("IDOTZ", "SDKEIS") Then
            Else
                found = FncIDOTZ_Number_Alter("SDKEIS", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If Not found Then
            ' This "ＮＧ" covers only the IDOTZ part. The IDOPR part below repeats the check, and
            ' because found carries over, the result stays "ＮＧ" there too.
            Status = "ＮＧ"
        End If
        If Status = "ＯＫ" Then
            ' This log line is written only when IDOTZ itself gained a column; IDOPR has its own
            ' log line further down.
            gobjCommDB.psbログ出力(gstrPGMID & " , 移動明細  歩積対応項目　追加OK")
        End If
        ' The label shows the IDOTZ result for now; the IDOPR part may overwrite it.
        lblIDOB.Text = Status
        lblIDOB.Refresh()
        '
        '--------------------------------------------
        '  移動明細履歴(IDOPR)
        '
        Status = "Pass"
        If found Then
            ' Status is reset after the IDOTZ block, so the IDOPR log line is written only when
            ' IDOPR needed a new column.
            ' If IDOTZ failed, found is already False and none of the IDOPR steps run.
            If Check("IDOPR", "BUDUMI_PKIN") Then
            Else
                ' IDOPR receives eight columns: the IDOTZ set without BUDUMI_P.
                found = FncIDOPR_Number_Alter("BUDUMI_PKIN", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("IDOPR", "BUDUMI_PKEI") Then
            Else
                found = FncIDOPR_Number_Alter("BUDUMI_PKEI", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If

        If found Then
            If Check("IDOPR", "BUDUMI_KIN") Then
            Else
                found = FncIDOPR_Number_Alter("BUDUMI_KIN", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("IDOPR", "BUDUMI_KEI") Then
            Else
                found = FncIDOPR_Number_Alter("BUDUMI_KEI", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        '
        If found Then
            If Check("IDOPR", "SDKIN") Then
            Else
                found = FncIDOPR_Number_Alter("SDKIN", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("IDOPR", "SDKINS") Then
            Else
                found = FncIDOPR_Number_Alter("SDKINS", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        '
        If found Then
            If Check("IDOPR", "SDKEI") Then
            Else
                found = FncIDOPR_Number_Alter("SDKEI", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If found Then
            If Check("IDOPR", "SDKEIS") Then
            Else
                found = FncIDOPR_Number_Alter("SDKEIS", 11, 2)
                If found Then
                    Status = "ＯＫ"
                End If
            End If
        End If
        If Not found Then
            ' Because found is shared, this is "ＮＧ" whenever either IDOTZ or IDOPR failed.
            Status = "ＮＧ"
        End If
        If Status = "ＯＫ" Then
            ' The IDOPR log line depends only on the reset Status, so one or both of the two log
            ' lines can appear in a single run.
            gobjCommDB.psbログ出力(gstrPGMID & " , 移動明細履歴  歩積対応項目　追加OK")
        End If
        ' The IDOTZ result stays on the same label unless IDOPR added a column or failed, so the
        ' screen shows the combined outcome of both tables.
        If Status <> "Pass" Then
            lblIDOB.Text = Status
        End If
        ' This refresh repaints the label whether or not IDOPR changed its text.
        lblIDOB.Refresh()

        ' The return value is False if any ALTER on either table failed.
        Return found
    End Function
    '
    '　Number型　項目追加
    '
    Private Function FncIDOTZ_Number_Alter(ByVal columnName As String, ByVal Sei As Integer, ByVal Syo As Integer) As Boolean

        Dim found As Boolean = True    '対象DBあるか(成功／失敗)
        Dim inSQL As String = "ALTER TABLE IDOTZ ADD  ( " & columnName & " NUMBER( " & Sei.ToString & "," & Syo.ToString & " ) DEFAULT 0  ) " & vbCrLf
        If FncSQL_write_Exec(inSQL) Then
        Else
            found = False
        End If

        Return found
    End Function

    Private Function FncIDOPR_Number_Alter(ByVal columnName As String, ByVal Sei As Integer, ByVal Syo As Integer) As Boolean

        Dim found As Boolean = True    '対象DBあるか(成功／失敗)
        Dim inSQL As String = "ALTER TABLE IDOPR ADD  ( " & columnName & " NUMBER( " & Sei.ToString & "," & Syo.ToString & " ) DEFAULT 0  ) " & vbCrLf
        If FncSQL_write_Exec(inSQL) Then
        Else
            found = False
        End If

        Return found
    End Function


    '====================================================
    '　シフト月間TR / 依頼主マスタ  　歩積対応   PG3
    '====================================================
    Private Function Fncシフト月間TR_Modify() As Boolean
        ' Seisu is an Integer and starts at 0, so when GetNumberLength has no value the comparison
        ' below fails and the modify is attempted.
        Dim Seisu As Integer
        Dim found As Boolean = True    '対象DBあるか(成功／失敗)
        Try
            ' The nullable result is read only through HasValue, so an empty result takes the same
            ' path as a column whose precision is not 4.
            Dim numberLength As Integer? = GetNumberLength("SIFTMR", "H_OVE_TIME")
            If numberLength.HasValue Then
                Seisu = numberLength.Value
            End If
            ' Only H_OVE_TIME is examined. A precision of 4 counts as done for both columns, so
            ' J_OVE_TIME_S is never checked on its own. For example, a precision of 3 goes on to
            ' the modify path.
            If Seisu = 4 Then
                lblShiftMR_Modify.Text = "Pass"
                ' Exit Try leaves the block without entering Catch, so the routine returns True
                ' with the label showing "Pass".
                Exit Try
            End If

            ' "Working" is painted before the DDL runs, so the label shows progress while the
            ' statements execute.
            lblShiftMR_Modify.Text = "Working"
            lblShiftMR_Modify.Refresh()
            If Fncシフト月間TR_Modify_Go() Then
                lblShiftMR_Modify.Text = "ＯＫ"
                ' The log is written only after both MODIFY statements succeed.
                gobjCommDB.psbログ出力(gstrPGMID & " ,シフト月間TR　MODIFY(H_OVE_TIME J_OVE_TIME_S )　変更OK")
            Else
                lblShiftMR_Modify.Text = "ＮＧ"
                found = False
            End If

        Catch ex As Exception
            ' Any exception in this Try, including one from GetNumberLength, marks the label "ＮＧ"
            ' and makes the routine return False.
            lblShiftMR_Modify.Text = "ＮＧ"
            found = False
        End Try

        Return found
    End Function

    Private Function Fncシフト月間TR_Modify_Go() As Boolean
        '  5. シフト月間TR
        '   H_OVE_TIME   NUMBER(04,1)    | 平日OT
        '   J_OVE_TIME_S NUMBER(04,1)    | 休日OT
        Dim found As Boolean = True    '対象DBあるか(成功／失敗)
        '--------------------------------------------
        '　H_OVE_TIME   NUMBER(04,1)
        Dim inSQL As String = " ALTER TABLE SIFTMR MODIFY ( H_OVE_TIME NUMBER(04,1)) "
        ' J_OVE_TIME_S is changed only if the H_OVE_TIME change succeeds. Oracle DDL commits on
        ' its own, so if the second statement fails, the first change stays in place. NUMBER(04,1)
        ' holds values up to 999.9.
        If FncSQL_write_Exec(inSQL) Then
            '　J_OVE_TIME_S NUMBER(04,1)
            inSQL = " ALTER TABLE SIFTMR MODIFY ( J_OVE_TIME_S NUMBER(04,1)) "
            If FncSQL_write_Exec(inSQL) Then
            Else
                ' Either failure gives the same False; the caller cannot tell which column failed.
                found = False
            End If
        Else
            found = False
        End If
        Return found
    End Function
    '
    '     依頼主マスタ
    Private Function Fnc依頼主マスタ_新規作成() As Boolean

        Dim rtn As Boolean = True
        ' The query only tests that IRKMF can be read. ROWNUM = 1 limits it to at most one row,
        ' and it succeeds even on an empty table.
        Dim inSQL As String = " SELECT KAISYA FROM IRKMF WHERE ROWNUM = 1 "
        Try
            With mcmdMate
                .CommandText = inSQL
                ' The shared command mcmdMate is pointed at mcnnMate here, so its earlier text and
                ' connection are replaced.
                .Connection = mcnnMate
            End With
            ' The reader is opened only to prove the statement runs and is closed at once. No row
            ' is read.
            drdMate = mcmdMate.ExecuteReader()
            ' Closing here frees the shared drdMate for later use of the same connection.
            drdMate.Close()
            ' A successful probe means the table already exists, so nothing is created and the
            ' result stays True.
            lblIRKMF.Text = "Pass"

        Catch ex As Exception
            ' Any exception from the probe leads to the create path, not only a missing table. A
            ' failed CREATE then shows "ＮＧ".
            lblIRKMF.Text = "Working"
            lblIRKMF.Refresh()
            If Fnc依頼主マスタ_Create() Then
                lblIRKMF.Text = "ＯＫ"
                ' The log is written only when the CREATE succeeds.
                gobjCommDB.psbログ出力(gstrPGMID & " , 依頼主マスタ　新規作成OK")
            Else
                lblIRKMF.Text = "ＮＧ"
                rtn = False
            End If
        End Try

        ' The label is repainted on both paths, whether the probe succeeded or the create path
        ' ran.
        lblIRKMF.Refresh()
        Return rtn

    End Function

    Private Function Fnc依頼主マスタ_Create() As Boolean
        ' 表作成        ver10
        Dim found As Boolean = True    '成功／失敗
        Dim inSQL As String = ""
        ' The table is keyed on KAISYA plus CD, and both are NOT NULL. Text columns default to a
        ' single space and numeric columns to 0, so an insert that gives only the key still fills
        ' every column.
        inSQL = inSQL & "CREATE TABLE IRKMF "
        inSQL = inSQL & "( "
        inSQL = inSQL & "   KAISYA       NUMBER(03,0)  NOT NULL,"
        inSQL = inSQL & "   CD           NUMBER(13,0)  NOT NULL,"
        inSQL = inSQL & "   NM           VARCHAR2(30)  DEFAULT ' ' ,"
        inSQL = inSQL & "   NM2          VARCHAR2(30)  DEFAULT ' ' ,"
        inSQL = inSQL & "   TEL          VARCHAR2(15)  DEFAULT ' ' ,"
        inSQL = inSQL & "   ZIPCD        VARCHAR2(08)  DEFAULT ' ' ,"
        inSQL = inSQL & "   ADDR1        VARCHAR2(50)  DEFAULT ' ' ,"
        inSQL = inSQL & "   ADDR2        VARCHAR2(50)  DEFAULT ' ' ,"
        inSQL = inSQL & "   ADDR3        VARCHAR2(50)  DEFAULT ' ' ,"
        ' The date columns are eight-digit integers, NUMBER(8,0), and KOSTIME is a six-digit
        ' integer.
        inSQL = inSQL & "   SETDATE      NUMBER(8,0)   DEFAULT 0   ,"
        inSQL = inSQL & "   HENDATE      NUMBER(8,0)   DEFAULT 0   ,"
        inSQL = inSQL & "   DELDATE      NUMBER(8,0)   DEFAULT 0   ,"
        inSQL = inSQL & "   KOSDATE      NUMBER(8,0)   DEFAULT 0   ,"
        inSQL = inSQL & "   KOSTIME      NUMBER(6,0)   DEFAULT 0   ,"
        inSQL = inSQL & "   TNMTNO       NUMBER(4,0)   DEFAULT 0   ,"
        ' The trailing comma after PGMID is needed because the primary key constraint follows
        ' inside the same column list.
        inSQL = inSQL & "   PGMID        VARCHAR2(10)  DEFAULT ' ' ,"
        inSQL = inSQL & "CONSTRAINT PK_IRKMF"
        inSQL = inSQL & "    PRIMARY KEY (KAISYA,CD) "
        ' The primary key index goes to the MATE_INDX tablespace and the table data to MATE_DATA.
        ' Both tablespaces must exist, or the CREATE fails and the routine returns False.
        inSQL = inSQL & "    USING INDEX TABLESPACE MATE_INDX "
        inSQL = inSQL & "    STORAGE (INITIAL 10M NEXT 10K PCTINCREASE 0) "
        inSQL = inSQL & ") "
        inSQL = inSQL & "TABLESPACE MATE_DATA "
        inSQL = inSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "
        ' The Boolean from FncSQL_write_Exec is passed straight back to Fnc依頼主マスタ_新規作成, which
        ' turns it into "ＯＫ" or "ＮＧ".
        found = FncSQL_write_Exec(inSQL)
        Return found

    End Function


#End Region

End Class
