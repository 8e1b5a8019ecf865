' Brings an Oracle schema up to date by adding the columns and the one table that other code
' expects, and shows each step's progress on a form label. Most steps first probe with a one-row
' SELECT naming what they need: if it runs, the label reads Pass; if it throws, the label reads
' Working (or W_ plus a table name), repaints, and ALTER TABLE ... ADD or CREATE TABLE statements
' go through FncSQL_write_Exec, ending in ＯＫ or ＮＧ. All probes share the form's command mcmdMate,
' connection mcnnMate and reader drdMate, so steps must run one after another. The send-flag steps
' also share gblnSendFlagSet, which their driver clears first and reads last to tell an added
' column from a pass.
Option Strict Off
Option Explicit On
Imports Oracle.DataAccess.Client

Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 産直　商品テーブル作成１
    ''' </summary>
    Private Function Fnc産直_商品_Create1() As Boolean
        ' The result starts True and is set False only by a failed statement, so reaching End
        ' Function means FncSQL_write_Exec returned True for all nine SYOHN columns.
        Fnc産直_商品_Create1 = True
        Dim w_sqlstring As String

        ' Each column gets its own ALTER TABLE ... ADD, so a failure points at one column. Oracle
        ' commits DDL as it runs, so columns added before a failure stay in the table. DEFAULT 0
        ' also fills the new column with 0 in rows that already exist.
        w_sqlstring = "ALTER TABLE SYOHN" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "HIRYONO　NUMBER(03,0) DEFAULT 0" & _
                "  ) " & vbCrLf

        ' Only the False branch acts: it marks the function failed and leaves at once, so the
        ' later columns are not tried. No Check call comes before this statement, unlike the
        ' SYOHN_H and customer steps.
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create1 = False
            Exit Function
        End If

        ' NUMBER(01,0) holds a single whole digit, so values run from -9 to 9.
        w_sqlstring = "ALTER TABLE SYOHN" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "GEKIBUTU　NUMBER(01,0) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create1 = False
            Exit Function
        End If

        ' NUMBER(11,2) keeps 11 digits with 2 after the point, so the largest value is
        ' 999999999.99, and a value such as 12.345 is stored rounded to 12.35.
        w_sqlstring = "ALTER TABLE SYOHN" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "YUKIN　NUMBER(11,2) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create1 = False
            Exit Function
        End If

        ' Same type as YUKIN, added as a separate column with its own failure exit.
        w_sqlstring = "ALTER TABLE SYOHN" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "YUKINS　NUMBER(11,2) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create1 = False
            Exit Function
        End If

        ' KIUKIN and KIUKINS follow the same NUMBER(11,2) layout as the YUKIN pair above.
        w_sqlstring = "ALTER TABLE SYOHN" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "KIUKIN　NUMBER(11,2) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create1 = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SYOHN" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "KIUKINS　NUMBER(11,2) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create1 = False
            Exit Function
        End If

        ' NUMBER(08,0) holds whole numbers of up to eight digits, so at most 99999999.
        w_sqlstring = "ALTER TABLE SYOHN" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "TANABAN2　NUMBER(08,0) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create1 = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SYOHN" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "TANABAN3　NUMBER(08,0) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create1 = False
            Exit Function
        End If

        ' NUMBER(14,0) holds whole numbers of up to 14 digits. This is the last column, so success
        ' here falls through with the True set at the start.
        w_sqlstring = "ALTER TABLE SYOHN" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "OYACD   　NUMBER(14,0) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create1 = False
            Exit Function
        End If


    End Function

    ''' <summary>
    ''' 産直　商品テーブル作成２
    ''' </summary>
    Private Function Fnc産直_商品_Create2() As Boolean
        ' The nine columns, types and order match the SYOHN step one for one, but on SYOHNPR. A
        ' column changed in one of the three Create functions needs the same change in the other
        ' two to keep the tables matching.
        Fnc産直_商品_Create2 = True
        Dim w_sqlstring As String

        w_sqlstring = "ALTER TABLE SYOHNPR" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "HIRYONO　NUMBER(03,0) DEFAULT 0" & _
                "  ) " & vbCrLf

        ' A failure stops at this column and returns False, leaving any earlier SYOHNPR columns in
        ' place.
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create2 = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SYOHNPR" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "GEKIBUTU　NUMBER(01,0) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create2 = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SYOHNPR" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "YUKIN　NUMBER(11,2) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create2 = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SYOHNPR" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "YUKINS　NUMBER(11,2) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create2 = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SYOHNPR" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "KIUKIN　NUMBER(11,2) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create2 = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SYOHNPR" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "KIUKINS　NUMBER(11,2) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create2 = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SYOHNPR" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "TANABAN2　NUMBER(08,0) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create2 = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SYOHNPR" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "TANABAN3　NUMBER(08,0) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create2 = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SYOHNPR" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "OYACD   　NUMBER(14,0) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create2 = False
            Exit Function
        End If


    End Function

    ''' <summary>
    ''' 産直　商品テーブル作成３
    ''' </summary>
    Private Function Fnc産直_商品_Create3() As Boolean
        ' Third copy of the same nine-column list, applied to SSYOHN. It follows the same
        ' stop-on-first-failure rule.
        Fnc産直_商品_Create3 = True
        Dim w_sqlstring As String

        w_sqlstring = "ALTER TABLE SSYOHN" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "HIRYONO　NUMBER(03,0) DEFAULT 0" & _
                "  ) " & vbCrLf

        ' Only the False branch acts, leaving at the first failed column.
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create3 = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SSYOHN" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "GEKIBUTU　NUMBER(01,0) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create3 = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SSYOHN" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "YUKIN　NUMBER(11,2) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create3 = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SSYOHN" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "YUKINS　NUMBER(11,2) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create3 = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SSYOHN" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "KIUKIN　NUMBER(11,2) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create3 = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SSYOHN" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "KIUKINS　NUMBER(11,2) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create3 = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SSYOHN" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "TANABAN2　NUMBER(08,0) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create3 = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SSYOHN" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "TANABAN3　NUMBER(08,0) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create3 = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SSYOHN" & _
                " " & _
                " ADD" & _
                "    ( " & _
                "OYACD   　NUMBER(14,0) DEFAULT 0" & _
                "  ) " & vbCrLf
        If FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品_Create3 = False
            Exit Function
        End If


    End Function

    ''' <summary>
    ''' 産直　商品発注関係追加
    ''' </summary>
    Private Function Fnc産直_商品発注関係追加() As Boolean
        ' The result stays True when the columns already exist or the add succeeds. Only a failed
        ' add returns False.
        Fnc産直_商品発注関係追加 = True

        ' ROWNUM = 1 limits the probe to at most one row. An empty table still runs without error,
        ' so only the column list decides the outcome. This list must match the columns added in
        ' Fnc産直_商品発注_Create; otherwise a column missing from the probe would never trigger the
        ' add.
        Dim w_sqlstring As String = " SELECT HGKUBN, HCD1, HIRISUU1, HTANI1, HDKIN1, HDKINS1, HCD2, HIRISUU2, HTANI2, HDKIN2, HDKINS2 FROM SYOHN_H WHERE ROWNUM = 1 "
        Try
            ' mcmdMate and mcnnMate are shared by every probe in this file, so CommandText is
            ' overwritten here and each probe must finish before the next one starts.
            With mcmdMate
                .CommandText = w_sqlstring
                .Connection = mcnnMate
            End With
            ' This SELECT only checks whether every SYOHN_H column exists. If it runs, nothing is
            ' altered. Any exception, not only a missing column, leads into the add path.
            drdMate = mcmdMate.ExecuteReader
            ' Nothing is read from the reader; closing it at once frees drdMate for the next
            ' probe.
            drdMate.Close()
            lbl産直_商品発注.Text = "Pass"
        Catch ex As Exception
            lbl産直_商品発注.Text = "Working"
            ' Refresh repaints the label now, so Working shows while the ALTER statements below
            ' run and before control returns to the message loop.
            lbl産直_商品発注.Refresh()
            ' The create step skips columns that already exist, so a run that stopped part way
            ' is completed here.
            If Fnc産直_商品発注_Create() = True Then
                lbl産直_商品発注.Text = "ＯＫ"
                ' The log line is written only when columns were actually added, not on Pass.
                gobjCommDB.psbログ出力(gstrPGMID & " , 商品発注ＭＦ　産直　追加OK")
            Else
                lbl産直_商品発注.Text = "ＮＧ"
                ' Return False leaves the label at ＮＧ. The Pass and ＯＫ paths fall through with the
                ' True set at the start.
                Return False
            End If
        End Try

    End Function

    ''' <summary>
    ''' 産直　商品発注テーブル、生産者情報追加
    ''' </summary>
    Private Function Fnc産直_商品発注_Create() As Boolean
        '商品発注ＭＦ
        Fnc産直_商品発注_Create = True
        Dim w_sqlstring As String

        ' HGKUBN is a one-digit NUMBER(01,0), so its values run from -9 to 9.
        w_sqlstring = "ALTER TABLE SYOHN_H" & _
                      " " & _
                      " ADD" & _
                      "    ( " & _
                      "HGKUBN 　NUMBER(01,0) DEFAULT 0" & _
                      "  ) " & vbCrLf
        ' OrElse calls FncSQL_write_Exec only when Check returns False. Either a True Check or a
        ' successful ALTER moves on to the next column; only a failed ALTER ends the function with
        ' False.
        If Check("SYOHN_H", "HGKUBN") OrElse FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品発注_Create = False
            Exit Function
        End If

        ' The remaining columns form two matching groups, 1 and 2, each with HCDn NUMBER(06,0),
        ' HIRISUUn NUMBER(11,2), HTANIn NUMBER(02,0), and HDKINn and HDKINSn NUMBER(11,2).
        w_sqlstring = "ALTER TABLE SYOHN_H" & _
                      " " & _
                      " ADD" & _
                      "    ( " & _
                      "HCD1    　NUMBER(06,0) DEFAULT 0" & _
                      "  ) " & vbCrLf
        If Check("SYOHN_H", "HCD1") OrElse FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品発注_Create = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SYOHN_H" & _
                      " " & _
                      " ADD" & _
                      "    ( " & _
                      "HIRISUU1  NUMBER(11,2) DEFAULT 0" & _
                      "  ) " & vbCrLf
        If Check("SYOHN_H", "HIRISUU1") OrElse FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品発注_Create = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SYOHN_H" & _
                      " " & _
                      " ADD" & _
                      "    ( " & _
                      "HTANI1   NUMBER(02,0) DEFAULT 0" & _
                      "  ) " & vbCrLf
        ' NUMBER(02,0) holds whole numbers from -99 to 99.
        If Check("SYOHN_H", "HTANI1") OrElse FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品発注_Create = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SYOHN_H" & _
                      " " & _
                      " ADD" & _
                      "    ( " & _
                      "HDKIN1　NUMBER(11,2) DEFAULT 0" & _
                      "  ) " & vbCrLf
        If Check("SYOHN_H", "HDKIN1") OrElse FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品発注_Create = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SYOHN_H" & _
                      " " & _
                      " ADD" & _
                      "    ( " & _
                      "HDKINS1　NUMBER(11,2) DEFAULT 0" & _
                      "  ) " & vbCrLf
        If Check("SYOHN_H", "HDKINS1") OrElse FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品発注_Create = False
            Exit Function
        End If

        ' Start of the second group; it repeats the first group's types column for column.
        w_sqlstring = "ALTER TABLE SYOHN_H" & _
                      " " & _
                      " ADD" & _
                      "    ( " & _
                      "HCD2    　NUMBER(06,0) DEFAULT 0" & _
                      "  ) " & vbCrLf
        If Check("SYOHN_H", "HCD2") OrElse FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品発注_Create = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SYOHN_H" & _
                      " " & _
                      " ADD" & _
                      "    ( " & _
                      "HIRISUU2  NUMBER(11,2) DEFAULT 0" & _
                      "  ) " & vbCrLf
        If Check("SYOHN_H", "HIRISUU2") OrElse FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品発注_Create = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SYOHN_H" & _
                      " " & _
                      " ADD" & _
                      "    ( " & _
                      "HTANI2   NUMBER(02,0) DEFAULT 0" & _
                      "  ) " & vbCrLf
        If Check("SYOHN_H", "HTANI2") OrElse FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品発注_Create = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SYOHN_H" & _
                      " " & _
                      " ADD" & _
                      "    ( " & _
                      "HDKIN2　NUMBER(11,2) DEFAULT 0" & _
                      "  ) " & vbCrLf
        If Check("SYOHN_H", "HDKIN2") OrElse FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品発注_Create = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SYOHN_H" & _
                      " " & _
                      " ADD" & _
                      "    ( " & _
                      "HDKINS2　NUMBER(11,2) DEFAULT 0" & _
                      "  ) " & vbCrLf
        ' Last column. Success here falls through with the result still True.
        If Check("SYOHN_H", "HDKINS2") OrElse FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_商品発注_Create = False
            Exit Function
        End If
    End Function
    ''' <summary>
    ''' 産直　生産者品目テーブル
    ''' </summary>
    Private Function Fnc産直_生産者品目追加() As Boolean
        ' The result stays True when SHINMF already has KAISYA or the table was created; only a
        ' failed CREATE returns False.
        Fnc産直_生産者品目追加 = True

        ' Only KAISYA is probed, so any SHINMF with that column counts as complete. Any exception,
        ' including a missing table, leads to the CREATE.
        Dim w_sqlstring As String = " SELECT KAISYA FROM SHINMF WHERE ROWNUM = 1 "
        Try
            With mcmdMate
                .CommandText = w_sqlstring
                .Connection = mcnnMate
            End With
            ' The probe uses the same shared command and reader as the other steps, so it depends
            ' on the previous probe having closed drdMate.
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            lbl産直_生産者品目.Text = "Pass"
        Catch ex As Exception
            lbl産直_生産者品目.Text = "Working"
            ' Repaint so Working shows during the CREATE.
            lbl産直_生産者品目.Refresh()
            ' Creation is a single statement, so unlike the ALTER steps there is no partly-added
            ' state to resume from.
            If Fnc産直_生産者品目_Create() = True Then
                lbl産直_生産者品目.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 生産者品目ＭＦ　産直　追加OK")
            Else
                lbl産直_生産者品目.Text = "ＮＧ"
                Return False
            End If
        End Try

    End Function
    ''' <summary>
    ''' 産直　生産者情報テーブル作成
    ''' </summary>
    Private Function Fnc産直_生産者品目_Create() As Boolean

        ' The result is overwritten below by the outcome of the single CREATE statement.
        Fnc産直_生産者品目_Create = True

        ' The statement is built by appending fragments. Each fragment ends in a space so adjacent
        ' pieces do not run together, e.g. "CREATE TABLE SHINMF " & "( ".
        Dim w_sqlstring As String = ""
        w_sqlstring &= "CREATE TABLE SHINMF "
        w_sqlstring &= "( "
        ' KAISYA, SIIRE and HINCD make up the primary key below and are declared NOT NULL; the
        ' other columns may be null.
        w_sqlstring &= "    KAISYA                   NUMBER(03,0) NOT NULL, "
        w_sqlstring &= "    SIIRE                    NUMBER(06,0) NOT NULL, "
        w_sqlstring &= "    HINCD                    NUMBER(14,0) NOT NULL, "
        ' The date-like columns are NUMBER(08,0), so eight whole digits; KOSTIME is NUMBER(06,0),
        ' so six.
        w_sqlstring &= "    SETDATE                  NUMBER(08,0)         , "
        w_sqlstring &= "    HENDATE                  NUMBER(08,0)         , "
        w_sqlstring &= "    KOSDATE                  NUMBER(08,0)         , "
        w_sqlstring &= "    KOSTIME                  NUMBER(06,0)         , "
        w_sqlstring &= "    TNMTNO                   NUMBER(04,0)         , "
        w_sqlstring &= "    PGMID                    VARCHAR2(10)        , "
        ' The primary key builds its index in the MATE_INDX tablespace with its own STORAGE
        ' clause, apart from the table data in MATE_DATA. Both tablespaces must already exist for
        ' the CREATE to succeed.
        w_sqlstring &= "CONSTRAINT SHINMF "
        w_sqlstring &= "    PRIMARY KEY (KAISYA,SIIRE,HINCD) "
        w_sqlstring &= "    USING INDEX TABLESPACE MATE_INDX "
        ' PCTINCREASE 0 keeps every extent after the first at the NEXT size instead of letting it
        ' grow; the index uses 10M then 1M, and the table 1M then 10K.
        w_sqlstring &= "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
        w_sqlstring &= ") "
        w_sqlstring &= "TABLESPACE MATE_DATA "
        w_sqlstring &= "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        ' The function returns exactly what FncSQL_write_Exec returns for this one statement.
        Fnc産直_生産者品目_Create = FncSQL_write_Exec(w_sqlstring)

    End Function

    ''' <summary>
    ''' 産直　顧客テーブル追加
    ''' </summary>
    Private Function Fnc産直_顧客関係追加() As Boolean
        ' The result stays True when every column already exists in both tables or both customer
        ' tables were altered.
        Fnc産直_顧客関係追加 = True

        ' The comma join of KMF and SKMF with ROWNUM = 1 checks the columns of both tables in one
        ' probe. It runs without error even when either table is empty, because only the column
        ' names are resolved.
        Dim w_sqlstring As String = " SELECT K.FBANKCD, K.FSTENCD, K.KKUBN, K.FKOZA, K.FNAME, S.FBANKCD, S.FSTENCD, S.KKUBN, S.FKOZA, S.FNAME FROM KMF K, SKMF S WHERE ROWNUM = 1 "
        Try
            With mcmdMate
                .CommandText = w_sqlstring
                .Connection = mcnnMate
            End With
            ' The customer step reports Pass only when every column exists in both KMF and SKMF.
            drdMate = mcmdMate.ExecuteReader
            ' Closing right away leaves drdMate free for the next probe.
            drdMate.Close()
            lbl産直_顧客.Text = "Pass"
        Catch ex As Exception
            lbl産直_顧客.Text = "Working"
            lbl産直_顧客.Refresh()
            ' SKMF is altered only after KMF succeeds, so a KMF failure returns False without
            ' touching SKMF.
            If Fnc産直_顧客_Create1() = True Then
                If Fnc産直_顧客_Create2() = True Then
                    lbl産直_顧客.Text = "ＯＫ"
                    ' One log line covers both customer tables, written only after both Create
                    ' steps return True.
                    gobjCommDB.psbログ出力(gstrPGMID & " , 顧客ＭＦ　産直　追加OK")
                Else
                    lbl産直_顧客.Text = "ＮＧ"
                    Return False
                End If
            Else
                lbl産直_顧客.Text = "ＮＧ"
                Return False
            End If
        End Try

    End Function

    ''' <summary>
    ''' 産直顧客テーブル追加-1
    ''' </summary>
    Private Function Fnc産直_顧客_Create1() As Boolean

        ' The five KMF columns are added one at a time. Each is skipped when Check reports it, and
        ' the first failed ALTER ends the function with False.
        Fnc産直_顧客_Create1 = True
        Dim w_sqlstring As String
        '顧客ＭＦ
        w_sqlstring = "ALTER TABLE KMF" & _
                    " " & _
                    " ADD" & _
                      "    ( " & _
                      "FBANKCD　NUMBER(05,0) DEFAULT 0" & _
                      "  ) " & vbCrLf

        ' OrElse means the ALTER is sent only when Check returns False for FBANKCD.
        If Check("KMF", "FBANKCD") OrElse FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_顧客_Create1 = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE KMF" & _
                    " " & _
                    " ADD" & _
                      "    ( " & _
                      "FSTENCD　NUMBER(05,0) DEFAULT 0" & _
                      "  ) " & vbCrLf

        If Check("KMF", "FSTENCD") OrElse FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_顧客_Create1 = False
            Exit Function
        End If

        ' KKUBN is a one-digit NUMBER(01,0); FBANKCD and FSTENCD above are NUMBER(05,0), up to
        ' 99999.
        w_sqlstring = "ALTER TABLE KMF" & _
                    " " & _
                    " ADD" & _
                      "    ( " & _
                      "KKUBN　NUMBER(01,0) DEFAULT 0" & _
                      "  ) " & vbCrLf

        If Check("KMF", "KKUBN") OrElse FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_顧客_Create1 = False
            Exit Function
        End If

        ' NUMBER(10,0) holds whole numbers of up to ten digits.
        w_sqlstring = "ALTER TABLE KMF" & _
                    " " & _
                    " ADD" & _
                      "    ( " & _
                      "FKOZA　NUMBER(10,0) DEFAULT 0" & _
                      "  ) " & vbCrLf

        If Check("KMF", "FKOZA") OrElse FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_顧客_Create1 = False
            Exit Function
        End If

        ' FNAME is text, so its default is a single-space string rather than 0, and existing rows
        ' receive that space.
        w_sqlstring = "ALTER TABLE KMF" & _
                    " " & _
                    " ADD" & _
                      "    ( " & _
                      "FNAME　VARCHAR2(30) DEFAULT ' '" & _
                      " ) " & vbCrLf

        If Check("KMF", "FNAME") OrElse FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_顧客_Create1 = False
            Exit Function
        End If
    End Function

    ''' <summary>
    '''  産直　顧客テーブル追加-2
    ''' </summary>
    Private Function Fnc産直_顧客_Create2() As Boolean

        ' SKMF gets the same five columns with the same types and defaults as KMF in
        ' Fnc産直_顧客_Create1, in the same order.
        Fnc産直_顧客_Create2 = True
        Dim w_sqlstring As String
        '顧客ＭＦ
        w_sqlstring = "ALTER TABLE SKMF" & _
                    " " & _
                    " ADD" & _
                      "    ( " & _
                      "FBANKCD　NUMBER(05,0) DEFAULT 0" & _
                      "  ) " & vbCrLf

        ' Each column is skipped when Check reports it, so a rerun after a partial failure only
        ' adds what is still missing.
        If Check("SKMF", "FBANKCD") OrElse FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_顧客_Create2 = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SKMF" & _
                    " " & _
                    " ADD" & _
                      "    ( " & _
                      "FSTENCD　NUMBER(05,0) DEFAULT 0" & _
                      "  ) " & vbCrLf

        If Check("SKMF", "FSTENCD") OrElse FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_顧客_Create2 = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SKMF" & _
                    " " & _
                    " ADD" & _
                      "    ( " & _
                      "KKUBN　NUMBER(01,0) DEFAULT 0" & _
                      "  ) " & vbCrLf

        If Check("SKMF", "KKUBN") OrElse FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_顧客_Create2 = False
            Exit Function
        End If

        w_sqlstring = "ALTER TABLE SKMF" & _
                    " " & _
                    " ADD" & _
                      "    ( " & _
                      "FKOZA　NUMBER(10,0) DEFAULT 0" & _
                      "  ) " & vbCrLf

        If Check("SKMF", "FKOZA") OrElse FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_顧客_Create2 = False
            Exit Function
        End If

        ' Text column with a single-space default, as in KMF.
        w_sqlstring = "ALTER TABLE SKMF" & _
                    " " & _
                    " ADD" & _
                      "    ( " & _
                      "FNAME　VARCHAR2(30) DEFAULT ' '" & _
                      " ) " & vbCrLf

        If Check("SKMF", "FNAME") OrElse FncSQL_write_Exec(w_sqlstring) = True Then
        Else
            Fnc産直_顧客_Create2 = False
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' 明細系送信フラグ　再設定
    ''' </summary>
    Private Function Fnc明細系送信フラグ再設定() As Boolean

        ' The result stays True unless one of the ten sub-steps returns False.
        Fnc明細系送信フラグ再設定 = True
        ' Each sub-step only ever sets gblnSendFlagSet to True, when it adds a column, and never
        ' clears it. So it is cleared here, before the first call, and read at END_PROC to choose
        ' between ＯＫ and Pass.
        gblnSendFlagSet = False

        '売上明細
        If fnc送信フラグ_売上明細() = True Then
        Else
            Fnc明細系送信フラグ再設定 = False
            ' GoTo END_PROC skips the remaining tables, so the first failure ends the run while
            ' columns already added stay. The ten calls cover the five current tables and then
            ' their history counterparts, in the same order.
            GoTo END_PROC
        End If

        '売上合計
        If fnc送信フラグ_売上合計() = True Then
        Else
            Fnc明細系送信フラグ再設定 = False
            GoTo END_PROC
        End If

        '仕入明細
        If fnc送信フラグ_仕入明細() = True Then
        Else
            Fnc明細系送信フラグ再設定 = False
            GoTo END_PROC
        End If

        '仕入合計
        If fnc送信フラグ_仕入合計() = True Then
        Else
            Fnc明細系送信フラグ再設定 = False
            GoTo END_PROC
        End If

        '移動
        If fnc送信フラグ_移動明細() = True Then
        Else
            Fnc明細系送信フラグ再設定 = False
            GoTo END_PROC
        End If

        '売上明細　履歴
        If fnc送信フラグ_履歴_売上明細() = True Then
        Else
            Fnc明細系送信フラグ再設定 = False
            GoTo END_PROC
        End If

        '売上合計　履歴
        If fnc送信フラグ_履歴_売上合計() = True Then
        Else
            Fnc明細系送信フラグ再設定 = False
            GoTo END_PROC
        End If

        '仕入明細　履歴
        If fnc送信フラグ_履歴_仕入明細() = True Then
        Else
            Fnc明細系送信フラグ再設定 = False
            GoTo END_PROC
        End If

        '仕入合計　履歴
        If fnc送信フラグ_履歴_仕入合計() = True Then
        Else
            Fnc明細系送信フラグ再設定 = False
            GoTo END_PROC
        End If

        '移動明細　履歴
        If fnc送信フラグ_履歴_移動明細() = True Then
        Else
            Fnc明細系送信フラグ再設定 = False
            GoTo END_PROC
        End If

END_PROC:
        ' There are three outcomes. ＯＫ plus a log line when at least one SENDFLAG column was
        ' added; Pass when all ten probes ran; ＮＧ when a step failed, even if earlier steps added
        ' columns. For example, if only URTZM lacked SENDFLAG and its ALTER succeeded,
        ' gblnSendFlagSet is True and the label reads ＯＫ.
        If Fnc明細系送信フラグ再設定 = True Then
            If gblnSendFlagSet = True Then
                lbl明細送信フラグ.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " ,明細系送信フラグ　再設定　OK")
            Else
                lbl明細送信フラグ.Text = "Pass"
            End If
        Else
            lbl明細送信フラグ.Text = "ＮＧ"
        End If

    End Function
    ''' <summary>
    ''' Public, so it can also be called outside Fnc明細系送信フラグ再設定. In that case gblnSendFlagSet keeps
    ''' whatever value it already had unless this call adds the column.
    ''' </summary>
    Public Function fnc送信フラグ_売上明細() As Boolean
        fnc送信フラグ_売上明細 = True

        ' The probe names only SENDFLAG. ROWNUM = 1 keeps it cheap, and an empty URTZM still
        ' passes.
        Dim w_sqlstring As String = " SELECT SENDFLAG FROM URTZM WHERE ROWNUM = 1 "
        Try
            With mcmdMate
                .CommandText = w_sqlstring
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()

        Catch ex As Exception
            ' The label shows W_ plus the table name so the table being altered is visible.
            ' Fnc明細系送信フラグ再設定 replaces the label text at END_PROC.
            lbl明細送信フラグ.Text = "W_URTZM"
            lbl明細送信フラグ.Refresh()
            ' Any probe exception, not only a missing SENDFLAG, leads straight to this ALTER; no
            ' Check call comes first. NUMBER(02,0) DEFAULT 0 sets existing rows to 0 and allows
            ' -99 to 99.
            w_sqlstring = "ALTER TABLE URTZM" & _
                        " " & _
                        " ADD" & _
                          "    ( " & _
                          "SENDFLAG　NUMBER(02,0) DEFAULT 0" & _
                          "  ) " & vbCrLf
            If FncSQL_write_Exec(w_sqlstring) = True Then
                ' This is the only place this step sets the shared flag, which turns the caller's
                ' final label from Pass to ＯＫ.
                gblnSendFlagSet = True
            Else
                ' Return False makes the caller stop before the next table.
                Return False
            End If
        End Try

    End Function
    ''' <summary>
    ''' Same probe-then-add pattern as the URTZM step, for URTZT.
    ''' </summary>
    Public Function fnc送信フラグ_売上合計() As Boolean
        fnc送信フラグ_売上合計 = True

        Dim w_sqlstring As String = " SELECT SENDFLAG FROM URTZT WHERE ROWNUM = 1 "
        Try
            With mcmdMate
                .CommandText = w_sqlstring
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()

        Catch ex As Exception
            ' W_URTZT stays on the label while the ALTER runs.
            lbl明細送信フラグ.Text = "W_URTZT"
            lbl明細送信フラグ.Refresh()
            w_sqlstring = "ALTER TABLE URTZT" & _
                        " " & _
                        " ADD" & _
                          "    ( " & _
                          "SENDFLAG　NUMBER(02,0) DEFAULT 0" & _
                          "  ) " & vbCrLf
            If FncSQL_write_Exec(w_sqlstring) = True Then
                ' Marks that a column was added, for the caller's ＯＫ.
                gblnSendFlagSet = True
            Else
                Return False
            End If
        End Try

    End Function
    ''' <summary>
    ''' Same pattern, for SITZM.
    ''' </summary>
    Public Function fnc送信フラグ_仕入明細() As Boolean
        fnc送信フラグ_仕入明細 = True

        Dim w_sqlstring As String = " SELECT SENDFLAG FROM SITZM WHERE ROWNUM = 1 "
        Try
            With mcmdMate
                .CommandText = w_sqlstring
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()

        Catch ex As Exception
            lbl明細送信フラグ.Text = "W_SITZM"
            lbl明細送信フラグ.Refresh()
            w_sqlstring = "ALTER TABLE SITZM" & _
                        " " & _
                        " ADD" & _
                          "    ( " & _
                          "SENDFLAG　NUMBER(02,0) DEFAULT 0" & _
                          "  ) " & vbCrLf
            ' A failed ALTER returns False; success records the add in the shared flag.
            If FncSQL_write_Exec(w_sqlstring) = True Then
                gblnSendFlagSet = True
            Else
                Return False
            End If
        End Try

    End Function
    ''' <summary>
    ''' Same pattern, for SITZT.
    ''' </summary>
    Public Function fnc送信フラグ_仕入合計() As Boolean
        fnc送信フラグ_仕入合計 = True

        Dim w_sqlstring As String = " SELECT SENDFLAG FROM SITZT WHERE ROWNUM = 1 "
        Try
            With mcmdMate
                .CommandText = w_sqlstring
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()

        Catch ex As Exception
            lbl明細送信フラグ.Text = "W_SITZT"
            lbl明細送信フラグ.Refresh()
            w_sqlstring = "ALTER TABLE SITZT" & _
                        " " & _
                        " ADD" & _
                          "    ( " & _
                          "SENDFLAG　NUMBER(02,0) DEFAULT 0" & _
                          "  ) " & vbCrLf
            ' Success sets the shared flag; failure stops the caller's chain.
            If FncSQL_write_Exec(w_sqlstring) = True Then
                gblnSendFlagSet = True
            Else
                Return False
            End If
        End Try

    End Function
    ''' <summary>
    ''' Same pattern, for IDOTZ, the last of the five current tables.
    ''' </summary>
    Public Function fnc送信フラグ_移動明細() As Boolean
        fnc送信フラグ_移動明細 = True

        Dim w_sqlstring As String = " SELECT SENDFLAG FROM IDOTZ WHERE ROWNUM = 1 "
        Try
            With mcmdMate
                .CommandText = w_sqlstring
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()

        Catch ex As Exception
            lbl明細送信フラグ.Text = "W_IDOTZ"
            lbl明細送信フラグ.Refresh()
            w_sqlstring = "ALTER TABLE IDOTZ" & _
                        " " & _
                        " ADD" & _
                          "    ( " & _
                          "SENDFLAG　NUMBER(02,0) DEFAULT 0" & _
                          "  ) " & vbCrLf
            ' Success sets the shared flag; failure returns False.
            If FncSQL_write_Exec(w_sqlstring) = True Then
                gblnSendFlagSet = True
            Else
                Return False
            End If
        End Try

    End Function
    ''' <summary>
    ''' 明細系送信フラグ　再設定
    ''' </summary>
    Public Function fnc送信フラグ_履歴_売上明細() As Boolean
        ' First of the five history tables; same probe-then-add pattern, for URPRM.
        fnc送信フラグ_履歴_売上明細 = True

        Dim w_sqlstring As String = " SELECT SENDFLAG FROM URPRM WHERE ROWNUM = 1 "
        Try
            With mcmdMate
                .CommandText = w_sqlstring
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()

        Catch ex As Exception
            lbl明細送信フラグ.Text = "W_URPRM"
            lbl明細送信フラグ.Refresh()
            w_sqlstring = "ALTER TABLE URPRM" & _
                        " " & _
                        " ADD" & _
                          "    ( " & _
                          "SENDFLAG　NUMBER(02,0) DEFAULT 0" & _
                          "  ) " & vbCrLf
            ' Success sets the shared flag; failure stops the caller before URPRT.
            If FncSQL_write_Exec(w_sqlstring) = True Then
                gblnSendFlagSet = True
            Else
                Return False
            End If
        End Try

    End Function
    ''' <summary>
    ''' Same pattern, for URPRT.
    ''' </summary>
    Public Function fnc送信フラグ_履歴_売上合計() As Boolean
        fnc送信フラグ_履歴_売上合計 = True

        Dim w_sqlstring As String = " SELECT SENDFLAG FROM URPRT WHERE ROWNUM = 1 "
        Try
            With mcmdMate
                .CommandText = w_sqlstring
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()

        Catch ex As Exception
            lbl明細送信フラグ.Text = "W_URPRT"
            lbl明細送信フラグ.Refresh()
            w_sqlstring = "ALTER TABLE URPRT" & _
                        " " & _
                        " ADD" & _
                          "    ( " & _
                          "SENDFLAG　NUMBER(02,0) DEFAULT 0" & _
                          "  ) " & vbCrLf
            ' Success sets the shared flag; failure returns False.
            If FncSQL_write_Exec(w_sqlstring) = True Then
                gblnSendFlagSet = True
            Else
                Return False
            End If
        End Try

    End Function
    ''' <summary>
    ''' Same pattern, for SIPRM.
    ''' </summary>
    Public Function fnc送信フラグ_履歴_仕入明細() As Boolean
        fnc送信フラグ_履歴_仕入明細 = True

        Dim w_sqlstring As String = " SELECT SENDFLAG FROM SIPRM WHERE ROWNUM = 1 "
        Try
            With mcmdMate
                .CommandText = w_sqlstring
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()

        Catch ex As Exception
            lbl明細送信フラグ.Text = "W_SIPRM"
            lbl明細送信フラグ.Refresh()
            w_sqlstring = "ALTER TABLE SIPRM" & _
                        " " & _
                        " ADD" & _
                          "    ( " & _
                          "SENDFLAG　NUMBER(02,0) DEFAULT 0" & _
                          "  ) " & vbCrLf
            ' Success sets the shared flag; failure returns False.
            If FncSQL_write_Exec(w_sqlstring) = True Then
                gblnSendFlagSet = True
            Else
                Return False
            End If
        End Try

    End Function
    ''' <summary>
    ''' Same pattern, for SIPRT.
    ''' </summary>
    Public Function fnc送信フラグ_履歴_仕入合計() As Boolean
        fnc送信フラグ_履歴_仕入合計 = True

        Dim w_sqlstring As String = " SELECT SENDFLAG FROM SIPRT WHERE ROWNUM = 1 "
        Try
            With mcmdMate
                .CommandText = w_sqlstring
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()

        Catch ex As Exception
            lbl明細送信フラグ.Text = "W_SIPRT"
            lbl明細送信フラグ.Refresh()
            w_sqlstring = "ALTER TABLE SIPRT" & _
                        " " & _
                        " ADD" & _
                          "    ( " & _
                          "SENDFLAG　NUMBER(02,0) DEFAULT 0" & _
                          "  ) " & vbCrLf
            ' Success sets the shared flag; failure returns False.
            If FncSQL_write_Exec(w_sqlstring) = True Then
                gblnSendFlagSet = True
            Else
                Return False
            End If
        End Try

    End Function
    ''' <summary>
    ''' Same pattern, for IDOPR, the last table the caller checks before END_PROC.
    ''' </summary>
    Public Function fnc送信フラグ_履歴_移動明細() As Boolean
        fnc送信フラグ_履歴_移動明細 = True

        Dim w_sqlstring As String = " SELECT SENDFLAG FROM IDOPR WHERE ROWNUM = 1 "
        Try
            With mcmdMate
                .CommandText = w_sqlstring
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()

        Catch ex As Exception
            lbl明細送信フラグ.Text = "W_IDOPR"
            lbl明細送信フラグ.Refresh()
            w_sqlstring = "ALTER TABLE IDOPR" & _
                        " " & _
                        " ADD" & _
                          "    ( " & _
                          "SENDFLAG　NUMBER(02,0) DEFAULT 0" & _
                          "  ) " & vbCrLf
            ' Success here is the last chance to set the shared flag before the caller picks its
            ' label.
            If FncSQL_write_Exec(w_sqlstring) = True Then
                gblnSendFlagSet = True
            Else
                Return False
            End If
        End Try

    End Function

End Class
