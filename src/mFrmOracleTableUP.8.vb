' Brings the Oracle schema up to the layout this form expects, one table at a time, and shows
' progress on status labels. Each step probes a table with a one-row SELECT of a chosen column
' through the shared command mcmdMate on mcnnMate. If the probe succeeds the step passes. If it
' throws, the step rebuilds the table: it either creates it directly, or first drops any copy
' listed in user_tables and then creates it. Each CREATE TABLE is built as a fixed string and run
' through FncSQL_write_Exec. Fncタッチパネルメンテ_変更メイン and Fncタッチパネルメンテ_追加メイン chain their steps and stop
' at the first one that returns False, and POSACTION is also truncated and refilled on every run.
Imports Oracle.DataAccess.Client

Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

    '─────────────────────────────────────
    '　機能：ポイント設定　新規作成
    '　引数：
    '　戻値：
    '─────────────────────────────────────
    Private Function Fncポイント設定_新規作成() As Boolean

        ' Holds the probe SELECT; the column chosen decides what counts as an existing table.
        Dim strSQL As String


        ' Starts as True, so every path that does not set False reports success, including the
        ' Pass path.
        Fncポイント設定_新規作成 = True

        'SQLの作成
        strSQL = " SELECT KAISYA FROM POINTMF WHERE ROWNUM = 1 "

        ' Any exception from the probe counts as "table not usable", whether the table is missing
        ' or some other error occurred; there is no drop step here, so an existing table that
        ' still fails the probe makes the CREATE fail and ends as ＮＧ.
        Try
            'SQL実行
            With mcmdMate
                ' The shared command is re-pointed at each call, so the text and connection set
                ' here replace whatever an earlier step left on mcmdMate.
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            ' ROWNUM = 1 keeps the probe to at most one row; an empty POINTMF still runs without
            ' error and so still counts as present.
            drdMate = mcmdMate.ExecuteReader()
            ' No row is read; only whether ExecuteReader raised matters, so the reader is closed
            ' at once.
            drdMate.Close()
            lblPOINTMF.Text = "Pass"

        Catch

            ' Refresh repaints the label right away, because the CREATE runs on the UI thread and
            ' the form would otherwise not redraw until it ends.
            lblPOINTMF.Text = "Working"
            lblPOINTMF.Refresh()
            ' On success a line tagged with gstrPGMID goes to gobjCommDB.psbログ出力; on failure the
            ' label shows ＮＧ and the function returns False.
            If Fncポイント設定_Create() = True Then
                lblPOINTMF.Text = "ＯＫ"
                gobjCommDB.psbログ出力((gstrPGMID + " , ポイント設定　新規作成OK"))
            Else
                lblPOINTMF.Text = "ＮＧ"
                Fncポイント設定_新規作成 = False
                Exit Function
            End If

        Finally

        End Try

    End Function

    '─────────────────────────────────────
    '　機能：ポイント設定　新規作成
    '　引数：
    '　戻値：
    '─────────────────────────────────────
    Private Function Fncポイント設定_Create() As Boolean

        Dim strSQL As String


        ' Immediately replaced by the result of FncSQL_write_Exec, so this function reports
        ' exactly what that call returns.
        Fncポイント設定_Create = True

        ' The DDL is assembled piece by piece; each fragment carries its own leading or trailing
        ' spaces and commas, so a fragment edited without them fuses two tokens.
        strSQL = ""
        strSQL = strSQL & "        CREATE TABLE POINTMF "
        strSQL = strSQL & "("
        ' KAISYA, KUBN and TENPO are NOT NULL and form the primary key below; NUMBER(3,0) holds
        ' whole numbers up to 999 and NUMBER(5,0) up to 99999.
        strSQL = strSQL & "    KAISYA                   NUMBER(3,0)   NOT NULL,"
        strSQL = strSQL & "    KUBN                     NUMBER(3,0)   NOT NULL,"
        strSQL = strSQL & "    TENPO                    NUMBER(5,0)   NOT NULL,"
        strSQL = strSQL & "    PDATE1S                  NUMBER(3,0)         ,"
        strSQL = strSQL & "    PDATE1E                  NUMBER(3,0)         ,"
        strSQL = strSQL & "    PDATE2S                  NUMBER(3,0)         ,"
        strSQL = strSQL & "    PDATE2E                  NUMBER(3,0)         ,"
        strSQL = strSQL & "    PDATE3S                  NUMBER(3,0)         ,"
        strSQL = strSQL & "    PDATE3E                  NUMBER(3,0)         ,"
        strSQL = strSQL & "    PTENSUK                  NUMBER(5,0)         ,"
        strSQL = strSQL & "    PTENSUP                  NUMBER(3,0)         ,"
        strSQL = strSQL & "    PBAISU                   NUMBER(3,0)         ,"
        strSQL = strSQL & "    PKASANK                  NUMBER(5,0)         ,"
        strSQL = strSQL & "    PKASANP                  NUMBER(3,0)         ,"
        strSQL = strSQL & "    TBAISUFLG                NUMBER(3,0)         ,"
        strSQL = strSQL & "    BAISUGEND                NUMBER(3,0)         ,"
        strSQL = strSQL & "    KPOINTS                  NUMBER(5,0)         ,"
        strSQL = strSQL & "    KPOINTP                  NUMBER(5,0)         ,"
        ' NUMBER(8,0) columns hold integers of up to eight digits, at most 99999999; a larger
        ' value is rejected by Oracle on insert.
        strSQL = strSQL & "    HDATE                    NUMBER(8,0)         ,"
        strSQL = strSQL & "    POINTK                   NUMBER(5,0)         ,"
        strSQL = strSQL & "    POINTP                   NUMBER(3,0)         ,"
        strSQL = strSQL & "    TBAISU                   NUMBER(3,0)         ,"
        strSQL = strSQL & "    EDATES                   NUMBER(8,0)         ,"
        strSQL = strSQL & "    EDATEE                   NUMBER(8,0)         ,"
        strSQL = strSQL & "    SETDATE                  NUMBER(8,0)         ,"
        strSQL = strSQL & "    HENDATE                  NUMBER(8,0)         ,"
        strSQL = strSQL & "    DELDATE                  NUMBER(8,0)         ,"
        strSQL = strSQL & "    KOSDATE                  NUMBER(8,0)         ,"
        strSQL = strSQL & "    KOSTIME                  NUMBER(6,0)         ,"
        strSQL = strSQL & "    TNMTNO                   NUMBER(4,0)         ,"
        strSQL = strSQL & "    PGMID                    VARCHAR2(10)        ,"
        ' The primary key constraint is named inline, so a second CREATE with the same constraint
        ' name fails while the table exists.
        strSQL = strSQL & "Constraint PK_POINTMF"
        strSQL = strSQL & "        PRIMARY KEY(KAISYA, KUBN, TENPO) "
        ' The key's index goes in tablespace MATE_INDX and the table in MATE_DATA; both must exist
        ' for the CREATE to succeed.
        strSQL = strSQL & "USING INDEX TABLESPACE MATE_INDX "
        ' PCTINCREASE 0 keeps every extent after the first at the NEXT size, here 1M each, instead
        ' of growing.
        strSQL = strSQL & "STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
        strSQL = strSQL & ")"
        strSQL = strSQL & "TABLESPACE MATE_DATA "
        strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        'SQL実行
        Fncポイント設定_Create = FncSQL_write_Exec(strSQL)

    End Function


    '─────────────────────────────────────
    '　機能：タッチパネルメンテ　変更
    '　引数：
    '　戻値：
    '─────────────────────────────────────
    Private Function Fncタッチパネルメンテ_変更メイン() As Boolean

        ' True unless one of the two sub-steps fails; the second step runs only after the first
        ' returns True.
        Fncタッチパネルメンテ_変更メイン = True

        If Fncタッチパネルメンテ_変更_1() = True Then
            ' Repaints the whole form between steps so label changes from the finished step are
            ' shown before the next one starts.
            Me.Refresh()
            If Fncタッチパネルメンテ_変更_2() = True Then
                Me.Refresh()
            Else
                ' Failure of either step returns False straight away; nothing already dropped or
                ' created is undone.
                Fncタッチパネルメンテ_変更メイン = False
                Exit Function
            End If
        Else
            Fncタッチパネルメンテ_変更メイン = False
            Exit Function
        End If

    End Function

    '─────────────────────────────────────
    '　機能：タッチパネルメンテ　変更
    '　引数：
    '　戻値：
    '─────────────────────────────────────
    Private Function Fncタッチパネルメンテ_変更_1() As Boolean

        Dim strSQL As String


        ' Handles P_FSCKEY: passes if GRUP_R can be selected, otherwise drops and recreates the
        ' table.
        Fncタッチパネルメンテ_変更_1 = True

        'SQLの作成
        strSQL = " SELECT GRUP_R FROM P_FSCKEY WHERE ROWNUM = 1 "

        Try
            'SQL実行
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            ' A P_FSCKEY without a GRUP_R column fails this SELECT just as a missing table does,
            ' so both cases lead to the rebuild below.
            drdMate = mcmdMate.ExecuteReader()
            drdMate.Close()
            lblTOUCH_PANEL.Text = "Pass"

        Catch

            ' The label walks through Working, then Droping and Creating set inside the helpers,
            ' and ends at ＯＫ or ＮＧ.
            lblTOUCH_PANEL.Text = "Working"
            lblTOUCH_PANEL.Refresh()
            ' Drop runs before Create so that an older P_FSCKEY is removed first; dropping
            ' discards all its rows, so the rebuilt table starts empty.
            If Fncタッチパネルメンテ_Drop_1() = True Then

                ' Create is attempted only when the drop step returned True, which also covers the
                ' case where there was nothing to drop.
                If Fncタッチパネルメンテ_Create_1() = True Then
                    lblTOUCH_PANEL.Text = "ＯＫ"
                    lblTOUCH_PANEL.Refresh()
                    gobjCommDB.psbログ出力((gstrPGMID + " , タッチパネルメンテ[P_FSCKEY]　新規作成OK"))
                Else
                    lblTOUCH_PANEL.Text = "ＮＧ"
                    Fncタッチパネルメンテ_変更_1 = False
                    Exit Function
                End If

            Else
                ' Reached when the drop step failed; Create is not attempted, so the table is left
                ' as the drop step left it.
                lblTOUCH_PANEL.Text = "ＮＧ"
                Fncタッチパネルメンテ_変更_1 = False
                Exit Function
            End If

        Finally

        End Try

    End Function

    '─────────────────────────────────────
    '　機能：タッチパネルメンテ　変更(テーブル削除)
    '　引数：
    '　戻値：
    '─────────────────────────────────────
    Private Function Fncタッチパネルメンテ_Drop_1() As Boolean

        Dim strSQL As String

        Dim drDR As OracleDataReader


        ' Stays True when the table is absent, so the caller goes on to Create; only a failed
        ' query or a failed DROP makes it False.
        Fncタッチパネルメンテ_Drop_1 = True

        lblTOUCH_PANEL.Text = "Droping"
        lblTOUCH_PANEL.Refresh()

        'SQLの作成
        strSQL = " SELECT COUNT(*) AS CNT FROM user_tables WHERE table_name = 'P_FSCKEY'"

        Try
            'SQL実行
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            ' The count query reuses the same shared command and reader field as the probe.
            drdMate = mcmdMate.ExecuteReader()

            ' drDR refers to the same reader object as drdMate; it is a second name, not a copy.
            drDR = drdMate
            ' COUNT(*) yields one row; CNT = 1 means the table exists and is dropped, while CNT =
            ' 0 skips the drop and leaves the result True, e.g. missing table, CNT 0, True, then
            ' Create runs.
            If drDR.Read() Then
                '存在する場合
                If CInt(drDR("CNT")) = 1 Then
                    'SQLの作成
                    strSQL = " DROP TABLE P_FSCKEY "

                    'SQL実行
                    Fncタッチパネルメンテ_Drop_1 = FncSQL_write_Exec(strSQL)

                End If
            End If
            ' Closes the reader on the normal path after the count has been used.
            drDR.Close()

        Catch

            ' Any exception from the count query or the conversion of CNT ends the step with ＮＧ
            ' and False.
            lblTOUCH_PANEL.Text = "ＮＧ"
            Fncタッチパネルメンテ_Drop_1 = False
            Exit Function

        End Try

    End Function

    '─────────────────────────────────────
    '　機能：タッチパネルメンテ　変更(テーブル作成　P_FSCKEY)
    '　引数：
    '　戻値：
    '─────────────────────────────────────
    Private Function Fncタッチパネルメンテ_Create_1() As Boolean

        Dim strSQL As String

        ' Returns the result of FncSQL_write_Exec; the label is set to Creating before the DDL is
        ' sent.
        Fncタッチパネルメンテ_Create_1 = True

        lblTOUCH_PANEL.Text = "Creating"
        lblTOUCH_PANEL.Refresh()

        strSQL = ""
        strSQL = strSQL & "        CREATE TABLE P_FSCKEY "
        strSQL = strSQL & "("
        strSQL = strSQL & "    KAISYA                   NUMBER(3,0)    NOT NULL,"
        ' GRUP, GRUP_R, PATTERN, PAGE and KEY_NO are NOT NULL because they are all part of the
        ' six-column primary key with KAISYA.
        strSQL = strSQL & "    GRUP                     NUMBER(3,0)    NOT NULL,"
        strSQL = strSQL & "    GRUP_R                   NUMBER(6,0)    NOT NULL,"
        ' DEFAULT 0 fills the column with 0 when an INSERT leaves it out; an explicit NULL is
        ' still stored as NULL.
        strSQL = strSQL & "    GRUP_TYPE                NUMBER(1,0)    DEFAULT 0,"
        strSQL = strSQL & "    PATTERN                  NUMBER(10,0)   NOT NULL,"
        strSQL = strSQL & "    PAGE                     NUMBER(5,0)    NOT NULL,"
        strSQL = strSQL & "    KEY_NO                   NUMBER(5,0)    NOT NULL,"
        strSQL = strSQL & "    KEY_TYPE                 NUMBER(5,0)    DEFAULT 0,"
        ' NUMBER(13,0) holds whole numbers of up to 13 digits.
        strSQL = strSQL & "    KEY_CD                   NUMBER(13,0)   DEFAULT 0,"
        strSQL = strSQL & "    KEY_VALUE                NUMBER(10,0)   DEFAULT 0,"
        strSQL = strSQL & "    BACKCOLOR                VARCHAR2(8)             ,"
        strSQL = strSQL & "    FORECOLOR                VARCHAR2(8)             ,"
        strSQL = strSQL & "    PRISET1                  VARCHAR2(10)            ,"
        strSQL = strSQL & "    PRISET2                  VARCHAR2(10)            ,"
        strSQL = strSQL & "    SENDDATE                 NUMBER(8,0)    DEFAULT 0,"
        strSQL = strSQL & "    SETDATE                  NUMBER(8,0)    DEFAULT 0,"
        strSQL = strSQL & "    HENDATE                  NUMBER(8,0)    DEFAULT 0,"
        strSQL = strSQL & "    KOSDATE                  NUMBER(8,0)    DEFAULT 0,"
        strSQL = strSQL & "    KOSTIME                  NUMBER(6,0)    DEFAULT 0,"
        strSQL = strSQL & "    TNMTNO                   NUMBER(4,0)    DEFAULT 0,"
        strSQL = strSQL & "    PGMID                    VARCHAR2(10)            ,"
        strSQL = strSQL & "Constraint PK_P_FSCKEY"
        ' A row is unique per KAISYA, GRUP, GRUP_R, PATTERN, PAGE and KEY_NO; two rows that differ
        ' only in PAGE are both allowed.
        strSQL = strSQL & "        PRIMARY KEY(KAISYA, GRUP, GRUP_R, PATTERN, PAGE, KEY_NO ) "
        strSQL = strSQL & "USING INDEX TABLESPACE MATE_INDX "
        strSQL = strSQL & "STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
        strSQL = strSQL & ")"
        strSQL = strSQL & "TABLESPACE MATE_DATA "
        strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        'SQL実行
        Fncタッチパネルメンテ_Create_1 = FncSQL_write_Exec(strSQL)

    End Function

    '─────────────────────────────────────
    '　機能：タッチパネルメンテ　変更
    '　引数：
    '　戻値：
    '─────────────────────────────────────
    Private Function Fncタッチパネルメンテ_変更_2() As Boolean

        Dim strSQL As String


        ' Same probe-then-rebuild flow as the P_FSCKEY step, applied to P_PKEY and reported on the
        ' same label.
        Fncタッチパネルメンテ_変更_2 = True

        'SQLの作成
        strSQL = " SELECT GRUP_R FROM P_PKEY WHERE ROWNUM = 1 "

        Try
            'SQL実行
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            ' As with P_FSCKEY, a missing GRUP_R column in P_PKEY sends the step to the rebuild.
            drdMate = mcmdMate.ExecuteReader()
            drdMate.Close()
            lblTOUCH_PANEL.Text = "Pass"

        Catch

            lblTOUCH_PANEL.Text = "Working"
            lblTOUCH_PANEL.Refresh()
            ' Drop first, then create; a failure at either point sets ＮＧ and returns False.
            If Fncタッチパネルメンテ_Drop_2() = True Then

                If Fncタッチパネルメンテ_Create_2() = True Then
                    lblTOUCH_PANEL.Text = "ＯＫ"
                    lblTOUCH_PANEL.Refresh()
                    gobjCommDB.psbログ出力((gstrPGMID + " , タッチパネルメンテ[P_PKEY]　新規作成OK"))
                Else
                    lblTOUCH_PANEL.Text = "ＮＧ"
                    Fncタッチパネルメンテ_変更_2 = False
                    Exit Function
                End If

            Else
                lblTOUCH_PANEL.Text = "ＮＧ"
                Fncタッチパネルメンテ_変更_2 = False
                Exit Function
            End If

        Finally

        End Try

    End Function

    '─────────────────────────────────────
    '　機能：タッチパネルメンテ　変更(テーブル削除)
    '　引数：
    '　戻値：
    '─────────────────────────────────────
    Private Function Fncタッチパネルメンテ_Drop_2() As Boolean

        Dim strSQL As String

        Dim drDR As OracleDataReader


        ' True when P_PKEY is absent or its drop succeeded; False only on a query error or a
        ' failed DROP.
        Fncタッチパネルメンテ_Drop_2 = True

        lblTOUCH_PANEL.Text = "Droping"
        lblTOUCH_PANEL.Refresh()

        'SQLの作成
        strSQL = " SELECT COUNT(*) AS CNT FROM user_tables WHERE table_name = 'P_PKEY'"

        Try
            'SQL実行
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            ' Counts P_PKEY in user_tables using the shared command and reader.
            drdMate = mcmdMate.ExecuteReader()

            drDR = drdMate
            ' CNT = 1 triggers DROP TABLE P_PKEY; any other count leaves the result True without a
            ' drop.
            If drDR.Read() Then
                '存在する場合
                If CInt(drDR("CNT")) = 1 Then
                    'SQLの作成
                    strSQL = " DROP TABLE P_PKEY "

                    'SQL実行
                    Fncタッチパネルメンテ_Drop_2 = FncSQL_write_Exec(strSQL)

                End If
            End If
            ' Closes the reader after the count check on the normal path.
            drDR.Close()

        Catch

            lblTOUCH_PANEL.Text = "ＮＧ"
            Fncタッチパネルメンテ_Drop_2 = False
            Exit Function

        End Try

    End Function

    '─────────────────────────────────────
    '　機能：タッチパネルメンテ　変更(テーブル作成　P_PKEY)
    '　引数：
    '　戻値：
    '─────────────────────────────────────
    Private Function Fncタッチパネルメンテ_Create_2() As Boolean

        Dim strSQL As String

        ' Result is whatever FncSQL_write_Exec returns for the DDL below.
        Fncタッチパネルメンテ_Create_2 = True

        lblTOUCH_PANEL.Text = "Creating"
        lblTOUCH_PANEL.Refresh()

        strSQL = ""
        strSQL = strSQL & "        CREATE TABLE P_PKEY "
        strSQL = strSQL & "("
        strSQL = strSQL & "    KAISYA                   NUMBER(3,0)    NOT NULL,"
        strSQL = strSQL & "    GRUP                     NUMBER(3,0)    NOT NULL,"
        strSQL = strSQL & "    GRUP_R                   NUMBER(6,0)    NOT NULL,"
        strSQL = strSQL & "    GRUP_TYPE                NUMBER(1,0)    DEFAULT 0,"
        strSQL = strSQL & "    PATTERN                  NUMBER(10,0)   NOT NULL,"
        ' Unlike P_FSCKEY there is no PAGE column, so KEY_NO identifies a key within a pattern
        ' directly.
        strSQL = strSQL & "    KEY_NO                   NUMBER(5,0)    NOT NULL,"
        strSQL = strSQL & "    KEY_TYPE                 NUMBER(5,0)    DEFAULT 0,"
        strSQL = strSQL & "    KEY_CD                   NUMBER(13,0)   DEFAULT 0,"
        strSQL = strSQL & "    KEY_VALUE                NUMBER(10,0)   DEFAULT 0,"
        ' KEY_LABEL takes the place of the BACKCOLOR, FORECOLOR and PRISET columns used in
        ' P_FSCKEY.
        strSQL = strSQL & "    KEY_LABEL                VARCHAR2(10)            ,"
        strSQL = strSQL & "    SENDDATE                 NUMBER(8,0)    DEFAULT 0,"
        strSQL = strSQL & "    SETDATE                  NUMBER(8,0)    DEFAULT 0,"
        strSQL = strSQL & "    HENDATE                  NUMBER(8,0)    DEFAULT 0,"
        strSQL = strSQL & "    KOSDATE                  NUMBER(8,0)    DEFAULT 0,"
        strSQL = strSQL & "    KOSTIME                  NUMBER(6,0)    DEFAULT 0,"
        strSQL = strSQL & "    TNMTNO                   NUMBER(4,0)    DEFAULT 0,"
        strSQL = strSQL & "    PGMID                    VARCHAR2(10)             ,"
        strSQL = strSQL & "Constraint PK_P_PKEY"
        ' Five-column key: KAISYA, GRUP, GRUP_R, PATTERN, KEY_NO.
        strSQL = strSQL & "        PRIMARY KEY(KAISYA, GRUP, GRUP_R, PATTERN, KEY_NO ) "
        strSQL = strSQL & "USING INDEX TABLESPACE MATE_INDX "
        strSQL = strSQL & "STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
        strSQL = strSQL & ")"
        strSQL = strSQL & "TABLESPACE MATE_DATA "
        strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        'SQL実行
        Fncタッチパネルメンテ_Create_2 = FncSQL_write_Exec(strSQL)

    End Function

    '─────────────────────────────────────
    '　機能：タッチパネルメンテ　追加
    '　引数：
    '　戻値：
    '─────────────────────────────────────
    Private Function Fncタッチパネルメンテ_追加メイン() As Boolean

        ' True only if all five steps return True; they run in the fixed order 1 to 5.
        Fncタッチパネルメンテ_追加メイン = True

        ' Each step runs only after the previous one succeeded; the first False returns False
        ' without running the rest.
        If Fncタッチパネルメンテ_追加_1() = True Then
            Me.Refresh()
            If Fncタッチパネルメンテ_追加_2() = True Then
                Me.Refresh()
                ' Step 3 always truncates and refills POSACTION, so every run of this chain
                ' replaces that table's rows.
                If Fncタッチパネルメンテ_追加_3() = True Then
                    Me.Refresh()
                    If Fncタッチパネルメンテ_追加_4() = True Then
                        Me.Refresh()
                        If Fncタッチパネルメンテ_追加_5() = True Then
                            Me.Refresh()
                        Else
                            Fncタッチパネルメンテ_追加メイン = False
                            Exit Function
                        End If
                    Else
                        Fncタッチパネルメンテ_追加メイン = False
                        Exit Function
                    End If
                Else
                    Fncタッチパネルメンテ_追加メイン = False
                    Exit Function
                End If
            Else
                Fncタッチパネルメンテ_追加メイン = False
                Exit Function
            End If
        Else
            Fncタッチパネルメンテ_追加メイン = False
            Exit Function
        End If

    End Function

    '─────────────────────────────────────
    '　機能：タッチパネルメンテ
    '　引数：
    '　戻値：
    '─────────────────────────────────────
    Private Function Fncタッチパネルメンテ_追加_1() As Boolean

        Dim strSQL As String


        ' Handles SFSCKEY: passes if REGNO can be selected, otherwise drops and recreates it,
        ' reporting on lblTOUCH_PANEL2.
        Fncタッチパネルメンテ_追加_1 = True

        'SQLの作成
        strSQL = " SELECT REGNO FROM SFSCKEY WHERE ROWNUM = 1 "

        Try
            'SQL実行
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            ' A missing table or a missing REGNO column both raise here and lead to the rebuild.
            drdMate = mcmdMate.ExecuteReader()
            drdMate.Close()
            lblTOUCH_PANEL2.Text = "Pass"

        Catch

            lblTOUCH_PANEL2.Text = "Working"
            lblTOUCH_PANEL2.Refresh()
            ' Create runs only after a successful drop step; unlike the P_FSCKEY step the label is
            ' not refreshed after ＯＫ, so it shows at the next repaint.
            If Fncタッチパネルメンテ_Drop_SFSCKEY() = True Then
                If Fncタッチパネルメンテ_Create_SFSCKEY() = True Then
                    lblTOUCH_PANEL2.Text = "ＯＫ"
                    gobjCommDB.psbログ出力((gstrPGMID + " , タッチパネルメンテ[SFSCKEY]　新規作成OK"))
                Else
                    lblTOUCH_PANEL2.Text = "ＮＧ"
                    Fncタッチパネルメンテ_追加_1 = False
                    Exit Function
                End If
            Else
                lblTOUCH_PANEL2.Text = "ＮＧ"
                Fncタッチパネルメンテ_追加_1 = False
                Exit Function
            End If

        Finally

        End Try

    End Function

    '─────────────────────────────────────
    '　機能：タッチパネルメンテ(テーブル削除)
    '　引数：
    '　戻値：
    '─────────────────────────────────────
    Private Function Fncタッチパネルメンテ_Drop_SFSCKEY() As Boolean

        Dim strSQL As String

        Dim drDR As OracleDataReader


        ' True when SFSCKEY is absent or dropped without error; False on any exception in the
        ' count or the DROP.
        Fncタッチパネルメンテ_Drop_SFSCKEY = True

        lblTOUCH_PANEL2.Text = "Droping"
        lblTOUCH_PANEL2.Refresh()

        'SQLの作成
        strSQL = " SELECT COUNT(*) AS CNT FROM user_tables WHERE table_name = 'SFSCKEY'"

        Try
            'SQL実行
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            ' Counts SFSCKEY in user_tables through the shared command and reader.
            drdMate = mcmdMate.ExecuteReader()

            drDR = drdMate
            If drDR.Read() Then
                '存在する場合
                If CInt(drDR("CNT")) = 1 Then
                    'SQLの作成
                    strSQL = " DROP TABLE SFSCKEY "

                    'SQL実行
                    Fncタッチパネルメンテ_Drop_SFSCKEY = FncSQL_write_Exec(strSQL)

                End If
            End If
            ' Closes the reader after the count check on the normal path.
            drDR.Close()

        Catch

            lblTOUCH_PANEL2.Text = "ＮＧ"
            Fncタッチパネルメンテ_Drop_SFSCKEY = False
            Exit Function

        End Try

    End Function

    '─────────────────────────────────────
    '　機能：タッチパネルメンテ(テーブル作成　SFSCKEY)
    '　引数：
    '　戻値：
    '─────────────────────────────────────
    Private Function Fncタッチパネルメンテ_Create_SFSCKEY() As Boolean

        Dim strSQL As String


        ' Returns the result of running the CREATE below.
        Fncタッチパネルメンテ_Create_SFSCKEY = True

        lblTOUCH_PANEL2.Text = "Creating"
        lblTOUCH_PANEL2.Refresh()

        strSQL = ""
        strSQL = strSQL & "        CREATE TABLE SFSCKEY "
        strSQL = strSQL & "("
        strSQL = strSQL & "    KAISYA                   NUMBER(3,0)    NOT NULL,"
        strSQL = strSQL & "    TENPO                    NUMBER(5,0)    NOT NULL,"
        ' NUMBER(2,0) limits REGNO to whole numbers up to 99.
        strSQL = strSQL & "    REGNO                    NUMBER(2,0)    NOT NULL,"
        strSQL = strSQL & "    PATTERN                  NUMBER(10,0)   NOT NULL,"
        strSQL = strSQL & "    PAGE                     NUMBER(5,0)    NOT NULL,"
        strSQL = strSQL & "    KEY_NO                   NUMBER(5,0)    NOT NULL,"
        strSQL = strSQL & "    KEY_TYPE                 NUMBER(5,0)    DEFAULT 0,"
        strSQL = strSQL & "    KEY_CD                   NUMBER(13,0)   DEFAULT 0,"
        strSQL = strSQL & "    KEY_VALUE                NUMBER(10,0)   DEFAULT 0,"
        strSQL = strSQL & "    BACKCOLOR                VARCHAR2(8)             ,"
        strSQL = strSQL & "    FORECOLOR                VARCHAR2(8)             ,"
        strSQL = strSQL & "    PRISET1                  VARCHAR2(10)            ,"
        strSQL = strSQL & "    PRISET2                  VARCHAR2(10)            ,"
        strSQL = strSQL & "    SETDATE                  NUMBER(8,0)    DEFAULT 0,"
        strSQL = strSQL & "    HENDATE                  NUMBER(8,0)    DEFAULT 0,"
        strSQL = strSQL & "    KOSDATE                  NUMBER(8,0)    DEFAULT 0,"
        strSQL = strSQL & "    KOSTIME                  NUMBER(6,0)    DEFAULT 0,"
        strSQL = strSQL & "    TNMTNO                   NUMBER(4,0)    DEFAULT 0,"
        strSQL = strSQL & "    PGMID                    VARCHAR2(10)             ,"
        strSQL = strSQL & "Constraint PK_SFSCKEY"
        ' Six-column key: KAISYA, TENPO, REGNO, PATTERN, PAGE, KEY_NO.
        strSQL = strSQL & "        PRIMARY KEY(KAISYA, TENPO, REGNO, PATTERN, PAGE, KEY_NO ) "
        strSQL = strSQL & "USING INDEX TABLESPACE MATE_INDX "
        strSQL = strSQL & "STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
        strSQL = strSQL & ")"
        strSQL = strSQL & "TABLESPACE MATE_DATA "
        strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        'SQL実行
        Fncタッチパネルメンテ_Create_SFSCKEY = FncSQL_write_Exec(strSQL)

    End Function

    ''' <summary>
    ''' Handles SPKEY with the same probe, drop and create sequence as the SFSCKEY step.
    ''' </summary>
    Private Function Fncタッチパネルメンテ_追加_2() As Boolean

        Dim strSQL As String


        Fncタッチパネルメンテ_追加_2 = True

        'SQLの作成
        strSQL = " SELECT REGNO FROM SPKEY WHERE ROWNUM = 1 "

        Try
            'SQL実行
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            ' Probes REGNO; its absence or a missing SPKEY both lead to the rebuild.
            drdMate = mcmdMate.ExecuteReader()
            drdMate.Close()
            lblTOUCH_PANEL2.Text = "Pass"

        Catch

            lblTOUCH_PANEL2.Text = "Working"
            lblTOUCH_PANEL2.Refresh()
            ' A failed drop or a failed create both end with ＮＧ and False.
            If Fncタッチパネルメンテ_Drop_SPKEY() = True Then
                If Fncタッチパネルメンテ_Create_SPKEY() = True Then
                    lblTOUCH_PANEL2.Text = "ＯＫ"
                    gobjCommDB.psbログ出力((gstrPGMID + " , タッチパネルメンテ[SPKEY]　新規作成OK"))
                Else
                    lblTOUCH_PANEL2.Text = "ＮＧ"
                    Fncタッチパネルメンテ_追加_2 = False
                    Exit Function
                End If
            Else
                lblTOUCH_PANEL2.Text = "ＮＧ"
                Fncタッチパネルメンテ_追加_2 = False
                Exit Function
            End If

        Finally

        End Try

    End Function

    '─────────────────────────────────────
    '　機能：問キー(テーブル削除)
    '　引数：
    '　戻値：
    '─────────────────────────────────────
    Private Function Fncタッチパネルメンテ_Drop_SPKEY() As Boolean

        Dim strSQL As String

        Dim drDR As OracleDataReader


        ' True when SPKEY is absent or dropped without error; False on any exception.
        Fncタッチパネルメンテ_Drop_SPKEY = True

        lblTOUCH_PANEL2.Text = "Droping"
        lblTOUCH_PANEL2.Refresh()

        'SQLの作成
        strSQL = " SELECT COUNT(*) AS CNT FROM user_tables WHERE table_name = 'SPKEY'"

        Try
            'SQL実行
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            ' Counts SPKEY in user_tables through the shared command and reader.
            drdMate = mcmdMate.ExecuteReader()

            drDR = drdMate
            If drDR.Read() Then
                '存在する場合
                If CInt(drDR("CNT")) = 1 Then
                    'SQLの作成
                    strSQL = " DROP TABLE SPKEY "

                    'SQL実行
                    Fncタッチパネルメンテ_Drop_SPKEY = FncSQL_write_Exec(strSQL)

                End If
            End If
            ' Closes the reader after the count check on the normal path.
            drDR.Close()

        Catch

            lblTOUCH_PANEL2.Text = "ＮＧ"
            Fncタッチパネルメンテ_Drop_SPKEY = False
            Exit Function

        End Try

    End Function

    '─────────────────────────────────────
    '　機能：問キー(テーブル作成)
    '　引数：
    '　戻値：
    '─────────────────────────────────────
    Private Function Fncタッチパネルメンテ_Create_SPKEY() As Boolean

        Dim strSQL As String


        ' Returns the result of running the CREATE below.
        Fncタッチパネルメンテ_Create_SPKEY = True

        lblTOUCH_PANEL2.Text = "Creating"
        lblTOUCH_PANEL2.Refresh()

        strSQL = ""
        strSQL = strSQL & "        CREATE TABLE SPKEY "
        strSQL = strSQL & "("
        strSQL = strSQL & "    KAISYA                   NUMBER(3,0)    NOT NULL,"
        ' TENPO and REGNO have DEFAULT 0 rather than NOT NULL, but being in the primary key still
        ' makes them non-null; an INSERT that omits them stores 0.
        strSQL = strSQL & "    TENPO                    NUMBER(5,0)    DEFAULT 0,"
        strSQL = strSQL & "    REGNO                    NUMBER(2,0)    DEFAULT 0,"
        strSQL = strSQL & "    PATTERN                  NUMBER(10,0)   NOT NULL,"
        strSQL = strSQL & "    KEY_NO                   NUMBER(5,0)    NOT NULL,"
        strSQL = strSQL & "    KEY_TYPE                 NUMBER(5,0)    DEFAULT 0,"
        strSQL = strSQL & "    KEY_CD                   NUMBER(13,0)   DEFAULT 0,"
        strSQL = strSQL & "    KEY_VALUE                NUMBER(10,0)   DEFAULT 0,"
        strSQL = strSQL & "    KEY_LABEL                VARCHAR2(10)            ,"
        strSQL = strSQL & "    SETDATE                  NUMBER(8,0)    DEFAULT 0,"
        strSQL = strSQL & "    HENDATE                  NUMBER(8,0)    DEFAULT 0,"
        strSQL = strSQL & "    KOSDATE                  NUMBER(8,0)    DEFAULT 0,"
        strSQL = strSQL & "    KOSTIME                  NUMBER(6,0)    DEFAULT 0,"
        strSQL = strSQL & "    TNMTNO                   NUMBER(4,0)    DEFAULT 0,"
        strSQL = strSQL & "    PGMID                    VARCHAR2(10)             ,"
        ' The constraint is named PK_PKEY, not PK_SPKEY.
        strSQL = strSQL & "Constraint PK_PKEY"
        ' Five-column key: KAISYA, TENPO, REGNO, PATTERN, KEY_NO.
        strSQL = strSQL & "        PRIMARY KEY(KAISYA, TENPO, REGNO, PATTERN, KEY_NO ) "
        strSQL = strSQL & "USING INDEX TABLESPACE MATE_INDX "
        strSQL = strSQL & "STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
        strSQL = strSQL & ")"
        strSQL = strSQL & "TABLESPACE MATE_DATA "
        strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        'SQL実行
        Fncタッチパネルメンテ_Create_SPKEY = FncSQL_write_Exec(strSQL)

    End Function

    '─────────────────────────────────────
    '　機能：タッチパネルメンテ　追加
    '　引数：
    '　戻値：
    '─────────────────────────────────────
    Private Function Fncタッチパネルメンテ_追加_3() As Boolean

        Dim strSQL As String


        ' Ensures POSACTION exists, then empties it and refills it; unlike the other steps a
        ' successful probe does not set Pass.
        Fncタッチパネルメンテ_追加_3 = True

        'SQLの作成
        strSQL = " SELECT KAISYA FROM POSACTION WHERE ROWNUM = 1 "

        Try
            'SQL実行
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            ' Probes only that POSACTION can be selected from; no drop step is used, so a missing
            ' table is created directly.
            drdMate = mcmdMate.ExecuteReader()
            drdMate.Close()

        Catch

            ' On a probe error the table is created; the flow then continues to the truncate
            ' whether or not the create succeeded.
            lblTOUCH_PANEL2.Text = "Working"
            lblTOUCH_PANEL2.Refresh()
            If Fncタッチパネルメンテ_Create_5() = True Then
                lblTOUCH_PANEL2.Text = "ＯＫ"
                gobjCommDB.psbログ出力((gstrPGMID + " , タッチパネルメンテ[POSACTION]　新規作成OK"))
            Else
                lblTOUCH_PANEL2.Text = "ＮＧ"
                Fncタッチパネルメンテ_追加_3 = False
            End If

        Finally

        End Try

        'TRUNCATE
        strSQL = " TRUNCATE TABLE POSACTION "

        'SQL実行
        Fncタッチパネルメンテ_追加_3 = FncSQL_write_Exec(strSQL)
        ' The function result is replaced by the TRUNCATE result, and the insert runs only when
        ' the truncate succeeded.
        If Fncタッチパネルメンテ_追加_3 = True Then
            lblTOUCH_PANEL2.Text = "Working"
            lblTOUCH_PANEL2.Refresh()
            ' Fncタッチパネルメンテ_INSERT runs after the truncate, so it fills an empty table and existing
            ' rows never collide with its keys.
            If Fncタッチパネルメンテ_INSERT() = True Then
                lblTOUCH_PANEL2.Text = "ＯＫ"
                gobjCommDB.psbログ出力((gstrPGMID + " , タッチパネルメンテ[POSACTION]　レコード追加OK"))
            Else
                lblTOUCH_PANEL2.Text = "ＮＧ"
                Fncタッチパネルメンテ_追加_3 = False
                Exit Function
            End If
        Else
            ' A failed truncate skips the insert and ends the step with ＮＧ and False.
            lblTOUCH_PANEL2.Text = "ＮＧ"
            Fncタッチパネルメンテ_追加_3 = False
            Exit Function
        End If

    End Function

    '─────────────────────────────────────
    '　機能：タッチパネルメンテ(テーブル作成　POSACTION)
    '　引数：
    '　戻値：
    '─────────────────────────────────────
    Private Function Fncタッチパネルメンテ_Create_5() As Boolean

        Dim strSQL As String


        ' Returns the result of running the CREATE below.
        Fncタッチパネルメンテ_Create_5 = True

        lblTOUCH_PANEL2.Text = "Creating"
        lblTOUCH_PANEL2.Refresh()

        strSQL = ""
        strSQL = strSQL & "        CREATE TABLE POSACTION "
        strSQL = strSQL & "("
        ' KAISYA, MAIN and SUB are NOT NULL and form the primary key; SUB is NUMBER(10,0), up to
        ' ten digits.
        strSQL = strSQL & "    KAISYA   NUMBER(3,0)     NOT NULL , "
        strSQL = strSQL & "    MAIN     NUMBER(4,0)     NOT NULL , "
        strSQL = strSQL & "    SUB      NUMBER(10,0)    NOT NULL , "
        strSQL = strSQL & "    NM       VARCHAR2(20)             , "
        strSQL = strSQL & "    NM2      VARCHAR2(80)             , "
        strSQL = strSQL & "    NM3      VARCHAR2(80)             , "
        ' NUMBER(16,2) keeps two decimals and up to 14 digits before the point; Oracle rounds
        ' extra decimals, e.g. 12345.678 is stored as 12345.68.
        strSQL = strSQL & "    VALUE1   NUMBER(16,2)    DEFAULT 0, "
        strSQL = strSQL & "    VALUE2   NUMBER(16,2)    DEFAULT 0, "
        strSQL = strSQL & "    VALUE3   NUMBER(16,2)    DEFAULT 0, "
        strSQL = strSQL & "    KANA     VARCHAR2(20)             , "
        strSQL = strSQL & "    SETDATE  NUMBER(8,0)     DEFAULT 0, "
        strSQL = strSQL & "    HENDATE  NUMBER(8,0)     DEFAULT 0, "
        strSQL = strSQL & "    KOSDATE  NUMBER(8,0)     DEFAULT 0, "
        strSQL = strSQL & "    KOSTIME  NUMBER(6,0)     DEFAULT 0, "
        strSQL = strSQL & "    TNMTNO   NUMBER(4,0)     DEFAULT 0, "
        strSQL = strSQL & "    PGMID    VARCHAR2(10)             , "
        strSQL = strSQL & "CONSTRAINT PK_POSACTION "
        ' Each KAISYA, MAIN, SUB combination may appear once, so the rows inserted after a
        ' truncate must be unique on these three.
        strSQL = strSQL & "        PRIMARY KEY(KAISYA, MAIN, SUB) "
        strSQL = strSQL & "USING INDEX TABLESPACE MATE_INDX "
        strSQL = strSQL & "STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
        strSQL = strSQL & ")"
        strSQL = strSQL & "TABLESPACE MATE_DATA "
        strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        'SQL実行
        Fncタッチパネルメンテ_Create_5 = FncSQL_write_Exec(strSQL)

    End Function

    '─────────────────────────────────────
    '　機能：タッチパネルメンテ
    '　引数：
    '　戻値：
    '─────────────────────────────────────
    Private Function Fncタッチパネルメンテ_追加_4() As Boolean

        Dim strSQL As String


        ' Ensures P_ADVERT exists: if KAISYA can be selected nothing is done and no Pass is shown,
        ' otherwise the table is created without a drop step.
        Fncタッチパネルメンテ_追加_4 = True

        'SQLの作成
        strSQL = " SELECT KAISYA FROM P_ADVERT WHERE ROWNUM = 1 "

        Try
            'SQL実行
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            ' An empty P_ADVERT still passes, since the probe only needs the SELECT to run.
            drdMate = mcmdMate.ExecuteReader()
            drdMate.Close()

        Catch

            lblTOUCH_PANEL2.Text = "Working"
            lblTOUCH_PANEL2.Refresh()
            ' Creation is done by Fncタッチパネルメンテ_Create_6; on success a line tagged with gstrPGMID
            ' goes to gobjCommDB.psbログ出力.
            If Fncタッチパネルメンテ_Create_6() = True Then
                lblTOUCH_PANEL2.Text = "ＯＫ"
                gobjCommDB.psbログ出力((gstrPGMID + " , タッチパネルメンテ[P_ADVERT]　新規作成OK"))
            Else
                ' A failed create shows ＮＧ and returns False, which stops Fncタッチパネルメンテ_追加メイン
                ' before step 5.
                lblTOUCH_PANEL2.Text = "ＮＧ"
                Fncタッチパネルメンテ_追加_4 = False
                Exit Function
            End If

        Finally

        End Try

    End Function

End Class
