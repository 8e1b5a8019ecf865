' Checks an Oracle schema for columns, a table and a sequence that later code relies on, and adds
' or widens them when they are missing. Most checks follow one pattern. A probe SELECT with ROWNUM
' = 1 runs on mcnnMate through the shared mcmdMate command and drdMate reader. An exception from
' the probe selects the repair path, where a matching _Alter helper issues ALTER TABLE statements
' through FncSQL_write_Exec. Each check writes Pass, Work or Working, then ＯＫ or ＮＧ, to its own
' label and returns False when a repair fails. Multi-step helpers chain their statements so that
' the first failure stops the rest, and they use Check, CheckTable or CheckSequence to skip
' objects already present; because every probe reuses the same command and reader fields, two
' probes cannot overlap without sharing that state.
Option Strict Off
Option Explicit On

Imports System.Data.Common
Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess.Types

Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

#Region "ファンクションキー定数"
#End Region

    ''' <summary>
    ''' Checks SIIRE.SANCHI and then SHINMF.HINNM. The second check runs only when the first step
    ''' returns True.
    ''' </summary>
    Private Function Fnc産直追加() As Boolean

        ' The result starts True and is set False only when a step fails; a probe that finds its
        ' column leaves it True.
        Fnc産直追加 = True

        ' Passed ByRef to both steps, so each adds to this one counter, which ends at 0, 1 or 2.
        Dim lngtestPASS As Integer = 0

        '仕入
        lbl産直追加.Text = "　"
        ' A full-width space clears the previous status, and Refresh repaints the label now rather
        ' than after the method returns.
        lbl産直追加.Refresh()

        ' The SHINMF step runs only after the SIIRE step succeeds, so a failed SIIRE ALTER leaves
        ' SHINMF untouched and the counter at 0.
        If Fnc産直追加_仕入(lngtestPASS) Then
            '生産品目
            If Fnc産直追加_生産品目(lngtestPASS) Then
            Else
                Fnc産直追加 = False
            End If
        Else
            Fnc産直追加 = False
        End If

        ' lngtestPASS counts the probes that found their column. 2 means SIIRE.SANCHI and
        ' SHINMF.HINNM both exist and nothing was altered. With one present and one added, the
        ' count is 1 and the label shows OK or NG.
        If lngtestPASS = 2 Then
            lbl産直追加.Text = "pass"
            Fnc産直追加 = True

        ElseIf Fnc産直追加 Then
            ' Logged only when at least one column was added and neither ALTER failed; for
            ' example, SANCHI present (count 1) and HINNM added gives ＯＫ and one log line.
            gobjCommDB.psbログ出力(gstrPGMID & " ,産直追加OK")
            lbl産直追加.Text = "ＯＫ"
        Else
            lbl産直追加.Text = "ＮＧ"
        End If

    End Function

    ''' <summary>
    ''' Increments intPass only when the column already exists. Returns False only when the ALTER
    ''' fails.
    ''' </summary>
    Private Function Fnc産直追加_仕入(ByRef intPass As Integer) As Boolean

        Fnc産直追加_仕入 = True
        Dim strSQL As String
        ' The probe fails when the column or table is missing, and that exception is what selects
        ' the ALTER path. An empty table still succeeds, because ROWNUM = 1 only limits the rows
        ' returned.
        strSQL = " SELECT SANCHI FROM SIIRE WHERE ROWNUM = 1 "

        Try
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            ' The reader is opened only to validate the column and is closed at once without
            ' reading, which frees drdMate for the next probe.
            drdMate.Close()
            ' Reached only when the probe succeeded, so the counter counts columns found, not
            ' columns added.
            intPass = intPass + 1

        Catch ex As Exception
            ' The label shows the table being altered while the ALTER runs.
            lbl産直追加.Text = "SIIRE"
            lbl産直追加.Refresh()
            strSQL = "ALTER TABLE SIIRE ADD " & _
                                       " ( SANCHI　NUMBER(04,0) DEFAULT 0 " & _
                                       " ) " & vbCrLf

            ' The ALTER's outcome becomes this step's result, and the counter is left unchanged on
            ' this path.
            If FncSQL_write_Exec(strSQL) Then
                Fnc産直追加_仕入 = True
            Else
                Fnc産直追加_仕入 = False
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same probe-then-ALTER step as the SIIRE one, for SHINMF.HINNM as VARCHAR2(40) with a
    ''' single-space default; it runs only after the SIIRE step returned True and adds to the same
    ''' counter.
    ''' </summary>
    Private Function Fnc産直追加_生産品目(ByRef intPass As Integer) As Boolean

        Fnc産直追加_生産品目 = True
        Dim strSQL As String
        strSQL = " SELECT HINNM FROM SHINMF WHERE ROWNUM = 1 "

        Try
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            ' As in the SIIRE step, the count goes up only when the column already existed.
            intPass = intPass + 1

        Catch ex As Exception
            lbl産直追加.Text = "SHINMF"
            lbl産直追加.Refresh()
            strSQL = "ALTER TABLE SHINMF ADD " & _
                                       " ( HINNM　VARCHAR2(40) DEFAULT ' '" & _
                                       " ) " & vbCrLf

            If FncSQL_write_Exec(strSQL) Then
                Fnc産直追加_生産品目 = True
            Else
                Fnc産直追加_生産品目 = False
            End If
        End Try

    End Function

    ''' <summary>
    ''' Probes SIIRE.UBUMON and adds it as NUMBER(4,0) defaulting to 0 when the probe throws.
    ''' Returns False only when that ALTER fails; the label ends at Pass, ＯＫ or ＮＧ, and only a
    ''' successful ALTER is logged.
    ''' </summary>
    Private Function Fnc仕入先_売上部門() As Boolean

        Fnc仕入先_売上部門 = True
        Dim strSQL As String
        strSQL = " SELECT UBUMON FROM SIIRE WHERE ROWNUM = 1 "

        Try
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            ' Pass means the probe succeeded and nothing was changed, so the result stays True.
            lbl売上部門.Text = "Pass"
        Catch ex As Exception
            lbl売上部門.Text = "Work"
            ' Refresh repaints the label at once, so Work shows before the ALTER runs.
            lbl売上部門.Refresh()
            strSQL = "ALTER TABLE SIIRE ADD " & _
                                       " ( UBUMON　NUMBER(04,0) DEFAULT 0 " & _
                                       " ) " & vbCrLf

            If FncSQL_write_Exec(strSQL) Then
                Fnc仕入先_売上部門 = True
                gobjCommDB.psbログ出力(gstrPGMID & " , 仕入先ＭＦ 売上部門　追加OK")
                lbl売上部門.Text = "ＯＫ"
            Else
                Fnc仕入先_売上部門 = False
                lbl売上部門.Text = "ＮＧ"
            End If
        End Try
        ' This Refresh runs on every path, so the last status text is painted before returning.
        lbl売上部門.Refresh()

    End Function

    ''' <summary>
    ''' Same probe-then-ALTER pattern for MAKER.OYACD, added as NUMBER(9,0) with default 0: Pass
    ''' when present, ＯＫ with a log line when added, ＮＧ and False when the ALTER fails.
    ''' </summary>
    Private Function Fncメーカー_親CD() As Boolean

        Fncメーカー_親CD = True
        Dim strSQL As String
        strSQL = " SELECT OYACD FROM MAKER WHERE ROWNUM = 1 "

        Try
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            lblMaker_OyaCD.Text = "Pass"

        Catch ex As Exception
            lblMaker_OyaCD.Text = "Work"
            lblMaker_OyaCD.Refresh()

            '日付処理と衝突　試してみる。

            strSQL = "ALTER TABLE MAKER ADD " & _
                                       " ( OYACD NUMBER(09,0) DEFAULT 0 " & _
                                       " ) " & vbCrLf

            If FncSQL_write_Exec(strSQL) Then
                Fncメーカー_親CD = True
                gobjCommDB.psbログ出力(gstrPGMID & " , メーカーＭＦ 親ＣＤ　追加OK")
                lblMaker_OyaCD.Text = "ＯＫ"
            Else
                Fncメーカー_親CD = False
                lblMaker_OyaCD.Text = "ＮＧ"
            End If
        End Try
        lblMaker_OyaCD.Refresh()
    End Function

    ''' <summary>
    ''' Probes SIIRE.PRNKEY and, when the probe throws, delegates the ALTER to
    ''' FncSiire_Prnkey_Alter; the result is False only when that helper reports failure.
    ''' </summary>
    Private Function Fnc仕入先_印字順() As Boolean

        Fnc仕入先_印字順 = True
        Dim strSQL As String
        strSQL = " SELECT PRNKEY FROM SIIRE WHERE ROWNUM = 1 "

        Try
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            lblSiire_Prnkey.Text = "Pass"

        Catch ex As Exception
            lblSiire_Prnkey.Text = "Work"
            lblSiire_Prnkey.Refresh()
            ' A successful helper logs and shows ＯＫ without setting the result, which is already
            ' True.
            If FncSiire_Prnkey_Alter() Then
                gobjCommDB.psbログ出力(gstrPGMID & " , 仕入ＭＦ 印字順　追加OK")
                lblSiire_Prnkey.Text = "ＯＫ"
            Else
                Fnc仕入先_印字順 = False
                lblSiire_Prnkey.Text = "ＮＧ"
            End If
        End Try
        lbl08_2.Refresh()

    End Function

    ''' <summary>
    ''' Adds SIIRE.PRNKEY as NUMBER(3,0) default 0 in one statement with no existence check, so it
    ''' is reached only after its caller's probe has failed.
    ''' </summary>
    Private Function FncSiire_Prnkey_Alter() As Boolean

        FncSiire_Prnkey_Alter = True
        Dim strSQL As String
        strSQL = "ALTER TABLE SIIRE ADD " & _
                       " ( PRNKEY   NUMBER(03,0) DEFAULT 0 " & _
                       " ) " & vbCrLf

        If FncSQL_write_Exec(strSQL) Then
        Else
            FncSiire_Prnkey_Alter = False
        End If

    End Function

    ''' <summary>
    ''' Probes all three ZAIMU columns in one SELECT, so a single missing column fails the whole
    ''' statement and sends control to FncTenpo_Zaimu_Alter, which adds only the missing ones.
    ''' </summary>
    Private Function Fnc店舗_財務() As Boolean

        Fnc店舗_財務 = True
        Dim strSQL As String
        strSQL = " SELECT ZAIMU_CD1, ZAIMU_CD2, ZAIMU_CD3 FROM TENPO WHERE ROWNUM = 1 "

        Try
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            lblTenpo_ZAIMU.Text = "Pass"

        Catch ex As Exception
            lblTenpo_ZAIMU.Text = "Work"
            lblTenpo_ZAIMU.Refresh()

            ' The log line is written only after the helper has found or added all three columns.
            If FncTenpo_Zaimu_Alter() Then
                gobjCommDB.psbログ出力(gstrPGMID & " , 店舗ＭＦ 財務１，２，３　追加OK")
                lblTenpo_ZAIMU.Text = "ＯＫ"
            Else
                Fnc店舗_財務 = False
                lblTenpo_ZAIMU.Text = "ＮＧ"
            End If
        End Try
        lblTenpo_ZAIMU.Refresh()

    End Function

    ''' <summary>
    ''' Adds ZAIMU_CD1 to ZAIMU_CD3 to TENPO, each NUMBER(3,0) default 0, and returns True only when
    ''' every column is either found by Check or added.
    ''' </summary>
    Private Function FncTenpo_Zaimu_Alter() As Boolean

        FncTenpo_Zaimu_Alter = True
        Dim strSQL As String
        strSQL = "ALTER TABLE TENPO ADD " & _
                       " ( ZAIMU_CD1   NUMBER(03,0) DEFAULT 0 " & _
                       " ) " & vbCrLf

        ' The three ALTERs run in order and stop at the first failure. Oracle commits each DDL
        ' statement on its own, so columns already added stay. A column already present is
        ' skipped, and the caller probes all three.
        If Check("TENPO", "ZAIMU_CD1") OrElse FncSQL_write_Exec(strSQL) Then
            strSQL = "ALTER TABLE TENPO ADD " & _
                           " ( ZAIMU_CD2   NUMBER(03,0) DEFAULT 0 " & _
                           " ) " & vbCrLf

            If Check("TENPO", "ZAIMU_CD2") OrElse FncSQL_write_Exec(strSQL) Then
                strSQL = "ALTER TABLE TENPO ADD " & _
                     " ( ZAIMU_CD3   NUMBER(03,0) DEFAULT 0 " & _
                     " ) " & vbCrLf

                If Check("TENPO", "ZAIMU_CD3") OrElse FncSQL_write_Exec(strSQL) Then
                Else
                    FncTenpo_Zaimu_Alter = False
                End If
            Else
                FncTenpo_Zaimu_Alter = False
            End If
        Else
            FncTenpo_Zaimu_Alter = False
        End If

    End Function

    ''' <summary>
    ''' Probes TAISYOKU and SALARY on both TANTO and STANTO in one SELECT. The comma join with
    ''' ROWNUM = 1 still succeeds on empty tables, because Oracle rejects a missing column when it
    ''' parses the statement, not when it fetches rows.
    ''' </summary>
    Private Function Fnc担当者_退職日() As Boolean

        Fnc担当者_退職日 = True
        Dim strSQL As String
        strSQL = " SELECT A.TAISYOKU, A.SALARY, B.TAISYOKU, B.SALARY FROM TANTO A, STANTO B WHERE ROWNUM = 1 "

        Try
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            lblTanto_Taisyoku.Text = "Pass"

        Catch ex As Exception
            lblTanto_Taisyoku.Text = "Work"
            lblTanto_Taisyoku.Refresh()

            ' The helper adds only the columns that Check reports missing, so a partly upgraded
            ' pair of tables is completed instead of failing on a column that already exists.
            If FncTanto_Taisyoku_Alter() Then
                gobjCommDB.psbログ出力(gstrPGMID & " , 店舗ＭＦ 財務１，２，３　追加OK")
                lblTanto_Taisyoku.Text = "ＯＫ"
            Else
                Fnc担当者_退職日 = False
                lblTanto_Taisyoku.Text = "ＮＧ"
            End If
        End Try
        lblTanto_Taisyoku.Refresh()

    End Function

    ''' <summary>
    ''' TAISYOKU is NUMBER(8,0) and SALARY is NUMBER(1,0), both default 0, with identical
    ''' definitions on TANTO and STANTO. Returns True only when all four columns are found or added.
    ''' </summary>
    Private Function FncTanto_Taisyoku_Alter() As Boolean

        FncTanto_Taisyoku_Alter = True
        Dim strSQL As String

        strSQL = "ALTER TABLE TANTO ADD " & _
                       " ( TAISYOKU   NUMBER(08,0) DEFAULT 0 " & _
                       " ) " & vbCrLf

        ' Adds TAISYOKU and SALARY to TANTO and then to STANTO, stopping at the first failure.
        ' A column already present is skipped, and the caller probes all four columns.
        If Check("TANTO", "TAISYOKU") OrElse FncSQL_write_Exec(strSQL) Then
            strSQL = "ALTER TABLE TANTO ADD " & _
                           " ( SALARY   NUMBER(01,0) DEFAULT 0 " & _
                           " ) " & vbCrLf

            If Check("TANTO", "SALARY") OrElse FncSQL_write_Exec(strSQL) Then
                strSQL = "ALTER TABLE STANTO ADD " & _
                       " ( TAISYOKU   NUMBER(08,0) DEFAULT 0 " & _
                       " ) " & vbCrLf

                If Check("STANTO", "TAISYOKU") OrElse FncSQL_write_Exec(strSQL) Then
                    strSQL = "ALTER TABLE STANTO ADD " & _
                           " ( SALARY   NUMBER(01,0) DEFAULT 0 " & _
                           " ) " & vbCrLf
                    If Check("STANTO", "SALARY") OrElse FncSQL_write_Exec(strSQL) Then
                    Else
                        FncTanto_Taisyoku_Alter = False
                    End If
                Else
                    FncTanto_Taisyoku_Alter = False
                End If
            Else
                FncTanto_Taisyoku_Alter = False
            End If
        Else
            FncTanto_Taisyoku_Alter = False
        End If

    End Function

    ''' <summary>
    ''' Probes MKUBN on SYOHN, SSYOHN and SYOHNPR in one three-table SELECT; any missing column
    ''' fails the probe and hands the repair to FncSyohn_MKubn_Alter.
    ''' </summary>
    Private Function Fnc商品_ﾏｲﾅｽ区分() As Boolean

        Fnc商品_ﾏｲﾅｽ区分 = True
        Dim strSQL As String
        strSQL = " SELECT A.MKUBN, B.MKUBN, C.MKUBN FROM SYOHN A, SSYOHN B, SYOHNPR C WHERE ROWNUM = 1 "

        Try
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            lblSyohn_Mkubn.Text = "Pass"

        Catch ex As Exception
            lblSyohn_Mkubn.Text = "Work"
            lblSyohn_Mkubn.Refresh()

            If FncSyohn_MKubn_Alter() Then
                gobjCommDB.psbログ出力(gstrPGMID & " , 商品ＭＦ マイナス区分　追加OK")
                lblSyohn_Mkubn.Text = "ＯＫ"
            Else
                Fnc商品_ﾏｲﾅｽ区分 = False
                lblSyohn_Mkubn.Text = "ＮＧ"
            End If
        End Try
        lblSyohn_Mkubn.Refresh()

    End Function

    ''' <summary>
    ''' Each table gets MKUBN as NUMBER(1,0) default 0; returns False at the first table where the
    ''' column is neither present nor added.
    ''' </summary>
    Private Function FncSyohn_MKubn_Alter() As Boolean

        FncSyohn_MKubn_Alter = True
        Dim strSQL As String
        strSQL = "ALTER  TABLE  SYOHN  ADD " & _
                       " ( MKUBN  NUMBER(01,0) DEFAULT 0 " & _
                       " ) " & vbCrLf

        ' Adds MKUBN to SYOHN, SSYOHN and SYOHNPR in that order, stopping at the first failure.
        ' A table that already has MKUBN is skipped, and the caller probes all three tables.
        If Check("SYOHN", "MKUBN") OrElse FncSQL_write_Exec(strSQL) Then
            strSQL = "ALTER  TABLE  SSYOHN  ADD " & _
                       " ( MKUBN  NUMBER(01,0) DEFAULT 0 " & _
                       " ) " & vbCrLf
            If Check("SSYOHN", "MKUBN") OrElse FncSQL_write_Exec(strSQL) Then
                strSQL = "ALTER  TABLE SYOHNPR  ADD " & _
                       " ( MKUBN  NUMBER(01,0) DEFAULT 0 " & _
                       " ) " & vbCrLf
                If Check("SYOHNPR", "MKUBN") OrElse FncSQL_write_Exec(strSQL) Then
                Else
                    FncSyohn_MKubn_Alter = False
                End If
            Else
                FncSyohn_MKubn_Alter = False
            End If
        Else
            FncSyohn_MKubn_Alter = False
        End If

    End Function

    ''' <summary>
    ''' Probes SOSIIRE, URI_THIS_URKEI and URI_THIS on IDX003_M2 together; the helper adds whichever
    ''' are missing, and the status is logged only on success.
    ''' </summary>
    Private Function FncIDX003_M2_今週() As Boolean

        FncIDX003_M2_今週 = True
        Dim strSQL As String
        strSQL = " SELECT SOSIIRE, URI_THIS_URKEI, URI_THIS  FROM IDX003_M2 WHERE ROWNUM = 1 "

        Try
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            lbl結果_IDX003.Text = "Pass"

        Catch ex As Exception
            lbl結果_IDX003.Text = "Work"
            lbl結果_IDX003.Refresh()

            ' The log line names all three columns even when only some were added, since the
            ' helper returns only a Boolean.
            If FncIDX003_M2_今週_Alter() Then
                gobjCommDB.psbログ出力(gstrPGMID & " , IDX003_M2 今週売数, 今週売額, 総仕入数　追加OK")
                lbl結果_IDX003.Text = "ＯＫ"
            Else
                FncIDX003_M2_今週 = False
                lbl結果_IDX003.Text = "ＮＧ"
            End If
        End Try
        lbl結果_IDX003.Refresh()

    End Function

    ''' <summary>
    ''' Column sizes: SOSIIRE and URI_THIS are NUMBER(6,0) and URI_THIS_URKEI is NUMBER(11,0), all
    ''' default 0.
    ''' </summary>
    Private Function FncIDX003_M2_今週_Alter() As Boolean

        FncIDX003_M2_今週_Alter = True
        Dim strSQL As String
        strSQL = "ALTER  TABLE  IDX003_M2 ADD " & _
                       " ( SOSIIRE   NUMBER(06,0) DEFAULT 0 " & _
                       " ) " & vbCrLf

        ' SOSIIRE is added first. A column already present is skipped, and the caller probes
        ' all three columns.
        If Check("IDX003_M2", "SOSIIRE") OrElse FncSQL_write_Exec(strSQL) Then
            strSQL = "ALTER  TABLE  IDX003_M2  ADD " & _
                           " ( URI_THIS_URKEI  NUMBER(11,0) DEFAULT 0 " & _
                           " ) " & vbCrLf

            If Check("IDX003_M2", "URI_THIS_URKEI") OrElse FncSQL_write_Exec(strSQL) Then
                strSQL = "ALTER  TABLE IDX003_M2  ADD " & _
                           " ( URI_THIS NUMBER(06,0) DEFAULT 0 " & _
                           " ) " & vbCrLf
                If Check("IDX003_M2", "URI_THIS") OrElse FncSQL_write_Exec(strSQL) Then
                Else
                    FncIDX003_M2_今週_Alter = False
                End If
            Else
                FncIDX003_M2_今週_Alter = False
            End If
        Else
            FncIDX003_M2_今週_Alter = False
        End If

    End Function

    ''' <summary>
    ''' Probes only URI_THIS on IDX004_M2, so URI_THIS_URKEI on its own never triggers or skips the
    ''' repair.
    ''' </summary>
    Private Function FncIDX004_M2_今週() As Boolean

        FncIDX004_M2_今週 = True
        Dim strSQL As String
        strSQL = " SELECT URI_THIS FROM IDX004_M2 WHERE ROWNUM = 1 "

        Try
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            lbl結果_IDX004.Text = "Pass"

        Catch ex As Exception
            lbl結果_IDX004.Text = "Work"
            lbl結果_IDX004.Refresh()

            ' A failure of either ALTER in the helper gives ＮＧ and False.
            If FncIDX004_M2_今週_Alter() Then
                gobjCommDB.psbログ出力(gstrPGMID & " , IDX004_M2 今週売数, 今週売額　追加OK")
                lbl結果_IDX004.Text = "ＯＫ"
            Else
                FncIDX004_M2_今週 = False
                lbl結果_IDX004.Text = "ＮＧ"
            End If
        End Try
        lbl結果_IDX004.Refresh()

    End Function

    ''' <summary>
    ''' Both ALTERs run without a Check guard: URI_THIS (NUMBER(6,0)) first, then URI_THIS_URKEI
    ''' (NUMBER(11,0)) only after the first succeeds. The result is True only when both statements
    ''' succeed.
    ''' </summary>
    Private Function FncIDX004_M2_今週_Alter() As Boolean

        FncIDX004_M2_今週_Alter = True
        Dim strSQL As String
        strSQL = "ALTER  TABLE  IDX004_M2 ADD " & _
                       " ( URI_THIS  NUMBER(06,0) DEFAULT 0 " & _
                       " ) " & vbCrLf

        ' URI_THIS is the probed column. URI_THIS_URKEI is taken as present whenever it exists.
        If FncSQL_write_Exec(strSQL) Then
            strSQL = "ALTER  TABLE  IDX004_M2  ADD " & _
                           " ( URI_THIS_URKEI  NUMBER(11,0) DEFAULT 0 " & _
                           " ) " & vbCrLf

            If FncSQL_write_Exec(strSQL) Then
            Else
                FncIDX004_M2_今週_Alter = False
            End If
        Else
            FncIDX004_M2_今週_Alter = False
        End If

    End Function

#Region "エラーの時NULL"
    ''' <summary>
    ''' Returns the length of a NUMBER column. Returns Nothing when no row comes back or the query
    ''' throws, and callers treat Nothing as 0.
    ''' </summary>
    Public Function GetNumberLength(tableName As String, columnName As String) As Integer?
        ' sql is built before the Try so that the Catch can log the exact statement that was run.
        Dim sql As String = String.Format(USER_TAB_COLUMNS_NUMBER_LENGTH_SQL, tableName, columnName)

        Try

            ' A fresh command from CreateCommand is used here, so the shared mcmdMate and drdMate
            ' of the probes are left untouched.
            With mcnnMate.CreateCommand
                .CommandText = sql

                ' Using closes the reader on every exit, including the early Return inside it.
                Using reader As System.Data.Common.DbDataReader = .ExecuteReader()
                    If reader.Read Then
                        ' Only the first row is read. CInt throws on a DBNull LENG, and the Catch
                        ' turns that into Nothing.
                        Return CInt(reader("LENG"))
                    End If
                End Using
            End With

        Catch ex As Exception
            ' Only the SQL text is logged. The exception goes no further and Nothing is returned.
            gobjCommDB.psbログ出力ERR(gstrPGMID, sql, Nothing)
        End Try

        ' Reached when the query returns no row or the Catch ran; for Integer? this Nothing is
        ' null, so HasValue is False rather than the value being 0.
        Return Nothing

    End Function
#End Region

    ''' <summary>
    ''' Decides whether the special-sale code columns must be widened to NUMBER(4) and the UKINS and
    ''' DKINS columns added, by comparing lengths from GetNumberLength with 4 and F検索. Everything,
    ''' including the repair, sits in one Try, so any exception ends in ＮＧ and False.
    ''' </summary>
    Private Function Fnc特売CD4税込み() As Boolean

        ' Stays 0 when the TOKNM lookup returns Nothing.
        Dim intCDLength As Integer
        Fnc特売CD4税込み = True
        Try
            ' In the condition below, comparing an Integer? with 4 or F検索 yields Nothing when the
            ' lookup returned Nothing, and If treats that as False; for example, a missing
            ' URPRM.TOKUBAI fails the whole condition and the repair runs.
            Dim len = GetNumberLength("TOKNM", "CD")
            If len.HasValue Then
                intCDLength = len.Value
            End If
            ' A missing TOKNM.CD or a failed lookup leaves the length at 0, so the widening runs.
            If intCDLength = 4 AndAlso GetNumberLength("TOKBI", "CD") = 4 AndAlso GetNumberLength("STOKBI", "CD") = 4 _
                AndAlso GetNumberLength("URTZM", "TOKUBAI") = 4 AndAlso GetNumberLength("URPRM", "TOKUBAI") = 4 _
                AndAlso GetNumberLength("TRTZM", "TOKUBAI") = 4 _
                AndAlso GetNumberLength("TOKBI", "UKINS") = F検索 AndAlso GetNumberLength("TOKBI", "DKINS").HasValue _
                AndAlso GetNumberLength("STOKBI", "UKINS") = F検索 AndAlso GetNumberLength("STOKBI", "DKINS").HasValue Then
                ' Reached only when all ten checks hold: nothing is altered and the result stays
                ' True.
                lblTOKBI_CD4.Text = "Pass"
                Exit Function
            End If

            lblTOKBI_CD4.Text = "Working"
            lblTOKBI_CD4.Refresh()
            ' The helper reruns the whole chain, including steps whose columns already match, and
            ' reports False if any statement fails.
            If Fnc特売ＣＤ４税込み_処理() Then
                lblTOKBI_CD4.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 特売関係　ＣＤ＞４　税込み　変更追加OK")
            Else
                lblTOKBI_CD4.Text = "ＮＧ"
                Fnc特売CD4税込み = False
            End If

        Catch ex As Exception
            ' Any exception, whether from a lookup, the helper or a label update, ends here with
            ' ＮＧ and False and without a log line.
            lblTOKBI_CD4.Text = "ＮＧ"
            Fnc特売CD4税込み = False
        End Try

    End Function

    ''' <summary>
    ''' Widens TOKNM.CD, TOKBI.CD, STOKBI.CD and the TOKUBAI columns of URTZM, URPRM and TRTZM to
    ''' NUMBER(4,0) in that order, each only after the previous one succeeds. It then adds UKINS
    ''' NUMBER(11,2) and DKINS NUMBER(9,2) to TOKBI and STOKBI, and returns True only when no
    ''' statement fails.
    ''' </summary>
    Private Function Fnc特売ＣＤ４税込み_処理() As Boolean

        Fnc特売ＣＤ４税込み_処理 = True
        Dim strSQL As String

        ' The caller checks every column changed here, so a run that stops part way is tried
        ' again from this first statement. A MODIFY to the type a column already has succeeds,
        ' so the steps already done run again without harm.
        strSQL = " ALTER TABLE TOKNM MODIFY ( CD NUMBER(04,0)) "

        If FncSQL_write_Exec(strSQL) Then

            strSQL = " ALTER TABLE TOKBI MODIFY ( CD NUMBER(04,0)) "
            If FncSQL_write_Exec(strSQL) Then

                strSQL = " ALTER TABLE STOKBI MODIFY ( CD NUMBER(04,0)) "
                If FncSQL_write_Exec(strSQL) Then

                    strSQL = " ALTER TABLE URTZM MODIFY ( TOKUBAI NUMBER(04,0)) "
                    If FncSQL_write_Exec(strSQL) Then

                        strSQL = " ALTER TABLE URPRM MODIFY ( TOKUBAI NUMBER(04,0)) "
                        If FncSQL_write_Exec(strSQL) Then

                            strSQL = " ALTER TABLE TRTZM MODIFY ( TOKUBAI NUMBER(04,0)) "
                            If FncSQL_write_Exec(strSQL) Then
                                ' Holds the UKINS length looked up for TOKBI and, after the reset
                                ' below, for STOKBI.
                                Dim intLenginTOKBI As Integer = 0


                                Dim len = GetNumberLength("TOKBI", "UKINS")
                                If len.HasValue Then
                                    intLenginTOKBI = len.Value
                                End If

                                ' F検索 is 11, the precision UKINS gets below (NUMBER(11,2)). Any
                                ' other length, including 0 when the column is absent, leads to
                                ' adding UKINS and DKINS. A missing DKINS is added on its own.
                                If intLenginTOKBI <> F検索 OrElse Not GetNumberLength("TOKBI", "DKINS").HasValue Then
                                    strSQL = " ALTER TABLE TOKBI ADD ( UKINS   NUMBER(11,2) DEFAULT 0 " & _
                                                                         " ) "

                                    ' When UKINS already has the length F検索, its ADD is skipped
                                    ' and only DKINS is added; for example, TOKBI.UKINS at F検索
                                    ' with DKINS missing issues one ALTER.
                                    If intLenginTOKBI = F検索 OrElse FncSQL_write_Exec(strSQL) Then

                                        strSQL = " ALTER TABLE TOKBI ADD ( DKINS   NUMBER(09,2) DEFAULT 0 " & _
                                                                                 " ) "

                                        ' DKINS is added with no separate length check, and its
                                        ' result decides this step.
                                        If FncSQL_write_Exec(strSQL) Then
                                        Else
                                            Fnc特売ＣＤ４税込み_処理 = False
                                        End If
                                    Else
                                        Fnc特売ＣＤ４税込み_処理 = False
                                    End If
                                End If

                                ' Reset before the STOKBI lookup. If STOKBI.UKINS is absent,
                                ' GetNumberLength returns Nothing, and without the reset the value
                                ' would stay at TOKBI's result. For example, a TOKBI value of 11
                                ' would then skip adding the STOKBI columns.
                                intLenginTOKBI = 0

                                ' The STOKBI check runs whatever happened to the TOKBI columns
                                ' above. A TOKBI failure only sets the result to False.
                                len = GetNumberLength("STOKBI", "UKINS")
                                If len.HasValue Then
                                    intLenginTOKBI = len.Value
                                End If

                                ' Same decision as for TOKBI, now on STOKBI's own UKINS length and
                                ' DKINS presence.
                                If intLenginTOKBI <> F検索 OrElse Not GetNumberLength("STOKBI", "DKINS").HasValue Then
                                    strSQL = " ALTER TABLE STOKBI ADD ( UKINS   NUMBER(11,2) DEFAULT 0 " & _
                                                                         " ) "

                                    ' Same skip of the UKINS ADD as for TOKBI when the length
                                    ' already equals F検索.
                                    If intLenginTOKBI = F検索 OrElse FncSQL_write_Exec(strSQL) Then

                                        strSQL = " ALTER TABLE STOKBI ADD ( DKINS   NUMBER(09,2) DEFAULT 0 " & _
                                                                                 " ) "

                                        If FncSQL_write_Exec(strSQL) Then
                                        Else
                                            Fnc特売ＣＤ４税込み_処理 = False
                                        End If
                                    Else
                                        Fnc特売ＣＤ４税込み_処理 = False
                                    End If
                                End If
                            Else
                                ' A failed TRTZM widening ends the chain here, so no UKINS or
                                ' DKINS column is touched.
                                Fnc特売ＣＤ４税込み_処理 = False
                            End If
                        Else
                            Fnc特売ＣＤ４税込み_処理 = False
                        End If
                    Else
                        Fnc特売ＣＤ４税込み_処理 = False
                    End If
                Else
                    Fnc特売ＣＤ４税込み_処理 = False
                End If
            Else
                Fnc特売ＣＤ４税込み_処理 = False
            End If
        Else
            Fnc特売ＣＤ４税込み_処理 = False
        End If

    End Function

    ''' <summary>
    ''' Probes SIIRE.DKEI_COMP and hands a missing column to FncSiire_DKEI_COMP_Alter, which adds it
    ''' as NUMBER(1,0) default 0.
    ''' </summary>
    Private Function Fnc仕入先_DEKI_COMP() As Boolean

        Fnc仕入先_DEKI_COMP = True
        Dim strSQL As String
        strSQL = " SELECT DKEI_COMP FROM SIIRE WHERE ROWNUM = 1 "

        Try
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            lblDKEI_COMP.Text = "Pass"

        Catch ex As Exception
            lblDKEI_COMP.Text = "Work"
            lblDKEI_COMP.Refresh()

            If FncSiire_DKEI_COMP_Alter() Then
                gobjCommDB.psbログ出力(gstrPGMID & " , 仕入ＭＦ 原価 端数処理　追加OK")
                lblDKEI_COMP.Text = "ＯＫ"
            Else
                Fnc仕入先_DEKI_COMP = False
                lblDKEI_COMP.Text = "ＮＧ"
            End If
        End Try
        lblDKEI_COMP.Refresh()

    End Function

    ''' <summary>
    ''' Single unguarded ALTER; True unless FncSQL_write_Exec reports failure.
    ''' </summary>
    Private Function FncSiire_DKEI_COMP_Alter() As Boolean

        FncSiire_DKEI_COMP_Alter = True
        Dim strSQL As String
        strSQL = "ALTER TABLE SIIRE ADD " & _
                       " ( DKEI_COMP  NUMBER(1,0) DEFAULT 0 " & _
                       " ) " & vbCrLf

        If FncSQL_write_Exec(strSQL) Then
        Else
            FncSiire_DKEI_COMP_Alter = False
        End If

    End Function

    ''' <summary>
    ''' Same pattern as the DKEI_COMP check, for SIIRE.UKEI_COMP.
    ''' </summary>
    Private Function Fnc仕入先_UEKI_COMP() As Boolean

        Fnc仕入先_UEKI_COMP = True
        Dim strSQL As String
        strSQL = " SELECT UKEI_COMP FROM SIIRE WHERE ROWNUM = 1 "

        Try
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            lblUKEI_COMP.Text = "Pass"

        Catch ex As Exception
            lblUKEI_COMP.Text = "Work"
            lblUKEI_COMP.Refresh()

            If FncSiire_UKEI_COMP_Alter() Then
                gobjCommDB.psbログ出力(gstrPGMID & " , 仕入ＭＦ 売価 端数処理　追加OK")
                lblUKEI_COMP.Text = "ＯＫ"
            Else
                Fnc仕入先_UEKI_COMP = False
                lblUKEI_COMP.Text = "ＮＧ"
            End If
        End Try
        lblUKEI_COMP.Refresh()

    End Function

    ''' <summary>
    ''' Counterpart of FncSiire_DKEI_COMP_Alter for UKEI_COMP, also NUMBER(1,0) default 0.
    ''' </summary>
    Private Function FncSiire_UKEI_COMP_Alter() As Boolean

        FncSiire_UKEI_COMP_Alter = True
        Dim strSQL As String
        strSQL = "ALTER TABLE SIIRE ADD " & _
                       " ( UKEI_COMP  NUMBER(1,0) DEFAULT 0 " & _
                       " ) " & vbCrLf

        If FncSQL_write_Exec(strSQL) Then
        Else
            FncSiire_UKEI_COMP_Alter = False
        End If

    End Function

    ''' <summary>
    ''' Makes sure the KYATYU table and the KYATYUSEQ_999 sequence both exist, creating whichever is
    ''' missing; the label ends at Pass, ＯＫ or ＮＧ.
    ''' </summary>
    Private Function Fnc客注ファイル_新規作成() As Boolean

        Fnc客注ファイル_新規作成 = True
        Dim strSQL As String
        strSQL = " SELECT KAISYA FROM KYATYU WHERE ROWNUM = 1 "

        Try
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            ' The sequence is checked only after the table probe succeeded; a missing table jumps
            ' straight to the Catch without this check.
            If Not CheckSequence("KYATYUSEQ_999") Then
                ' Throwing sends a present table with a missing sequence into the same repair
                ' path, where CheckTable returns True, table creation is skipped and only the
                ' sequence is created.
                Throw New Exception("KYATYUSEQ_999")
            End If
            lblKYATYU.Text = "Pass"
        Catch ex As Exception
            lblKYATYU.Text = "Working"
            lblKYATYU.Refresh()

            ' The table and then the sequence are each created when missing. The probe passes
            ' only when both exist.
            If CheckTable("KYATYU") OrElse Fnc客注ファイル_Create() Then
                If CheckSequence("KYATYUSEQ_999") OrElse Fnc客注SEQ_Create() Then
                    lblKYATYU.Text = "ＯＫ"
                    gobjCommDB.psbログ出力(gstrPGMID & " , 客注ファイル　新規作成OK")
                Else
                    lblKYATYU.Text = "ＮＧ"
                    Fnc客注ファイル_新規作成 = False
                End If
            Else
                lblKYATYU.Text = "ＮＧ"
                Fnc客注ファイル_新規作成 = False
            End If
        End Try

    End Function

    ''' <summary>
    ''' Builds and runs one CREATE TABLE for KYATYU with a composite primary key on KAISYA, SDATE
    ''' and SEQ; the result is whatever FncSQL_write_Exec returns.
    ''' </summary>
    Private Function Fnc客注ファイル_Create() As Boolean

        Fnc客注ファイル_Create = True

        Dim strSQL As String = ""

        strSQL &= "        CREATE TABLE KYATYU"                                 '2014.1.20   0615
        ' Fragments are joined without line breaks, so each keeps its own leading spaces and
        ' trailing comma to stay valid SQL.
        strSQL = strSQL & "("
        strSQL = strSQL & "    KAISYA                   NUMBER(3,0)   NOT NULL,"
        strSQL = strSQL & "    SDATE                    NUMBER(8,0)   NOT NULL,"
        strSQL = strSQL & "    SEQ                      NUMBER(8,0)   NOT NULL,"
        strSQL = strSQL & "    TENPO                    NUMBER(5,0)         ,"
        strSQL = strSQL & "    JAN                      NUMBER(14,0)        ,"
        strSQL = strSQL & "    TANTO                    NUMBER(13,0)        ,"
        strSQL = strSQL & "    KYAKU                    NUMBER(13,0)        ,"
        strSQL = strSQL & "    UKIN                     NUMBER(11,2)        ,"
        strSQL = strSQL & "    UKINS                    NUMBER(11,2)        ,"
        strSQL = strSQL & "    KOSU                     NUMBER(6,2)         ,"
        strSQL = strSQL & "    MEMO                     VARCHAR2(50)        ,"
        '2013.10.04 0700 10C消費税 Start
        strSQL = strSQL & "    KOSI                     NUMBER(1,0)         ,"
        '2013.10.04 0700 10C消費税 End
        strSQL = strSQL & "    DELFLAG                  NUMBER(1,0)         ,"
        strSQL = strSQL & "    SETDATE                  NUMBER(8,0)         ,"
        strSQL = strSQL & "    HENDATE                  NUMBER(8,0)         ,"
        strSQL = strSQL & "    DELDATE                  NUMBER(8,0)         ,"
        strSQL = strSQL & "    KOSDATE                  NUMBER(8,0)         ,"
        strSQL = strSQL & "    KOSTIME                  NUMBER(6,0)         ,"
        strSQL = strSQL & "    TNMTNO                   NUMBER(4,0)         ,"
        strSQL = strSQL & "    PGMID                    VARCHAR2(10)        ,"
        ' The primary key index goes to MATE_INDX and the table to MATE_DATA. Both tablespaces
        ' must exist for CREATE TABLE to succeed.
        strSQL = strSQL & "Constraint PK_KYATYU "
        ' The key columns are exactly the three declared NOT NULL.
        strSQL = strSQL & "        PRIMARY KEY(KAISYA, SDATE, SEQ) "
        strSQL = strSQL & "USING INDEX TABLESPACE MATE_INDX "
        strSQL = strSQL & "STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
        strSQL = strSQL & ")"
        strSQL = strSQL & "TABLESPACE MATE_DATA "
        strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "
        ' Replaces the True set at the start with the statement's own outcome.
        Fnc客注ファイル_Create = FncSQL_write_Exec(strSQL)
    End Function

    ''' <summary>
    ''' Creates the sequence in one statement, and its result is FncSQL_write_Exec's.
    ''' </summary>
    Private Function Fnc客注SEQ_Create() As Boolean

        Fnc客注SEQ_Create = True

        ' The sequence holds 8 digits to fit KYATYU.SEQ NUMBER(8,0). With CYCLE it restarts at 1
        ' after 99999999 instead of failing. A reused value only clashes with the primary key when
        ' KAISYA and SDATE are also the same.
        Dim strSQL As String = " CREATE SEQUENCE  KYATYUSEQ_999 MINVALUE 1 MAXVALUE 99999999 CYCLE "

        Fnc客注SEQ_Create = FncSQL_write_Exec(strSQL)
    End Function


End Class
