' Brings an Oracle schema up to the layout the rest of the program expects. Each step first checks
' whether a table, column or sequence exists, and only if it is absent issues CREATE TABLE, CREATE
' SEQUENCE or ALTER TABLE ADD through FncSQL_write_Exec. Checks either run a one-row SELECT on the
' shared mcmdMate and mcnnMate, where any exception counts as absence, or call CheckTable,
' CheckSequence or Check. Most steps show their result on their own form label as Pass, ＯＫ or ＮＧ,
' log changes that succeed, and return False on failure. Fnc25Table_Check must run before
' Fnc25Table_UpDate, which acts only on the intFlag values the check leaves in TableUpData.
Imports System.Data.OleDb
Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess.Types
Imports OracleTableUP.ModOracleTableUP_Main

Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Marks each of TableUpData entries 1 to 6 as present (intFlag 1) or absent (intFlag 0) by
    ''' trying to read its column, so that Fnc25Table_UpDate knows which columns to add.
    ''' </summary>
    Private Function Fnc25Table_Check() As Boolean
        Fnc25Table_Check = True
        Dim strWork As String

        ' TableUpData is used from index 1, so entries 1 through 6 must be filled in before this
        ' runs.
        For intI As Integer = 1 To 6
            ' Selecting the named column fails both when the table is missing and when only the
            ' column is missing. ROWNUM = 1 keeps the read to at most one row, and an empty table
            ' still succeeds, so it counts as present.
            strWork = " SELECT " & TableUpData(intI).strCULUNM & " FROM " & TableUpData(intI).strTable & " WHERE ROWNUM = 1 "
            Try
                With mcmdMate
                    .CommandText = strWork
                    .Connection = mcnnMate
                End With
                ' Only whether ExecuteReader throws matters; no row is ever read from the reader.
                drdMate = mcmdMate.ExecuteReader()

                TableUpData(intI).intFlag = 1
                drdMate.Close()
            Catch ex As Exception
                ' Any exception sets the flag to 0, not only a missing column, and
                ' Fnc25Table_UpDate will then try to add that column.
                TableUpData(intI).intFlag = 0
            End Try
        Next

        ' Only entry 1 decides the return value. For example, flags 1,0,1,0,1,1 still return True,
        ' while a 0 in entry 1 returns False even if all the other entries passed.
        If TableUpData(1).intFlag <> 1 Then
            Fnc25Table_Check = False
        End If

    End Function

    ''' <summary>
    ''' Adds the column of every TableUpData entry that Fnc25Table_Check flagged 0, in index order.
    ''' It returns False at the first failed ALTER, and no later entry is then attempted.
    ''' </summary>
    Private Function Fnc25Table_UpDate() As Boolean

        Fnc25Table_UpDate = True

        For intI As Integer = 1 To 6
            Dim strSQL As String


            ' Entries still flagged 1 are skipped. Flags are not reset here, so a second call
            ' repeats the same ALTERs unless the check is run again.
            If TableUpData(intI).intFlag = 0 Then
                strSQL = "ALTER TABLE " & TableUpData(intI).strTable
                ' strteigi supplies the column type and any default. For table X, column Y and
                ' definition NUMBER(4,0) DEFAULT 0, this builds "ALTER TABLE X  ADD ( Y
                ' NUMBER(4,0) DEFAULT 0 ) ".
                strSQL &= "  ADD ( " & TableUpData(intI).strCULUNM & " " & TableUpData(intI).strteigi & " ) " & vbCrLf


                If FncSQL_write_Exec(strSQL) = False Then
                    Fnc25Table_UpDate = False
                    ' With flags 1,0,1,0,1,1, entry 2 is altered first; if that fails, entry 4 is
                    ' never tried.
                    Exit For
                End If

            End If
        Next

    End Function

    ''' <summary>
    ''' Creates table SIFTMR only when a one-row SELECT on it fails. It returns True when the table
    ''' already exists or was created, and False only when creation fails.
    ''' </summary>
    Private Function Fncシフト月間ＴＲ_新規作成() As Boolean
        Fncシフト月間ＴＲ_新規作成 = True
        Dim strWork As String

        strWork = " SELECT KAISYA FROM SIFTMR　 WHERE ROWNUM = 1 "

        Try
            With mcmdMate
                .CommandText = strWork
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader()
            drdMate.Close()

            ' On the success path the return value stays True from the initial assignment.
            lblSIFTMR.Text = "Pass"
        Catch ex As Exception
            lblSIFTMR.Text = "Working"
            ' Refresh repaints the label immediately, so "Working" is visible while the DDL runs
            ' on the UI thread.
            lblSIFTMR.Refresh()

            If Fncシフト月間TR_Create() = True Then
                lblSIFTMR.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , シフト月間TRファイル　新規作成OK")
            Else
                lblSIFTMR.Text = "ＮＧ"
                ' Returning here leaves the label showing ＮＧ.
                Return False
            End If

        End Try

    End Function

    ''' <summary>
    ''' Builds the SIFTMR definition as one string and returns FncSQL_write_Exec's result unchanged.
    ''' </summary>
    Private Function Fncシフト月間TR_Create() As Boolean
        Fncシフト月間TR_Create = True

        Dim strSQL As String = ""


        strSQL &= "CREATE TABLE SIFTMR　"
        strSQL &= "　("
        ' The three key columns are NOT NULL with DEFAULT 0; the primary key below needs all three
        ' to be non-null.
        strSQL &= "    KAISYA                   NUMBER(03,0)  DEFAULT  0  NOT NULL,"
        strSQL &= "    S_YYMM                   NUMBER(06,0)  DEFAULT  0  NOT NULL,"
        strSQL &= "    TANTO                    NUMBER(13,0)  DEFAULT  0  NOT NULL,"
        strSQL &= "    TENPO                    NUMBER(05,0)  DEFAULT  0,"
        strSQL &= "    NAI_DAY                  NUMBER(02,0)  DEFAULT  0,"
        strSQL &= "    NAI_HOURS                NUMBER(03,0)  DEFAULT  0,"
        ' NUMBER(05,2) has five significant digits with two after the point, so values range up to
        ' 999.99.
        strSQL &= "    NAI_HOURS_S              NUMBER(05,2)  DEFAULT  0,"
        strSQL &= "    GAY_YOTEI                NUMBER(03,0)  DEFAULT  0,"
        strSQL &= "    GAI_KEKKA                NUMBER(03,0)  DEFAULT  0,"
        strSQL &= "    NAI_YOTEI                NUMBER(03,0)  DEFAULT  0,"
        strSQL &= "    NAI_KEKKA                NUMBER(03,0)  DEFAULT  0,"
        strSQL &= "    KYU_YOTEI                NUMBER(02,0)  DEFAULT  0,"
        strSQL &= "    KYU_KEKKA                NUMBER(02,0)  DEFAULT  0,"
        strSQL &= "    ABS_DAY                  NUMBER(02,0)  DEFAULT  0,"
        strSQL &= "    ABS_TIME                 NUMBER(03,0)  DEFAULT  0,"
        strSQL &= "    LAT_CNT                  NUMBER(02,0)  DEFAULT  0,"
        strSQL &= "    LAT_TIME                 NUMBER(05,2)  DEFAULT  0,"
        strSQL &= "    K_OVE_CNT                NUMBER(02,0)  DEFAULT  0,"
        strSQL &= "    K_OVE_TIME               NUMBER(03,0)  DEFAULT  0,"
        strSQL &= "    ABS_TIME_S               NUMBER(06,2)  DEFAULT  0,"
        strSQL &= "    WARI_DAY                 NUMBER(02,0)  DEFAULT  0,"
        strSQL &= "    WARI_CNT                 NUMBER(02,0)  DEFAULT  0,"
        strSQL &= "    H_OVE_TIME               NUMBER(03,0)  DEFAULT  0,"
        strSQL &= "    KOJYO_TIME               NUMBER(03.0)  DEFAULT  0,"
        strSQL &= "    G1_CNT                   NUMBER(02,0)  DEFAULT  0,"
        strSQL &= "    G2_CNT                   NUMBER(02,0)  DEFAULT  0,"
        strSQL &= "    YUKYU_DAY                NUMBER(02,0)  DEFAULT  0,"
        strSQL &= "    TYUKYU_DAY               NUMBER(02,0)  DEFAULT  0,"
        strSQL &= "    SOUSAI_TIME              NUMBER(03,0)  DEFAULT  0,"
        ' NUMBER(04,1) holds up to 999.9, one decimal place, unlike the two-decimal time columns.
        strSQL &= "    H_OVE_TIME_S             NUMBER(04,1)  DEFAULT  0,"
        strSQL &= "    J_OVE_TIME_S             NUMBER(03,0)  DEFAULT  0,"
        strSQL &= "    SEIKIN_CNT               NUMBER(02,0)  DEFAULT  0,"
        strSQL &= "    KOJYO_B_TIME             NUMBER(03,0)  DEFAULT  0,"
        strSQL &= "    G_B_TIME                 NUMBER(03,0)  DEFAULT  0,"
        strSQL &= "    G_N_TIME                 NUMBER(03,0)  DEFAULT  0,"
        strSQL &= "    SETDATE                  NUMBER(08,0)  DEFAULT  0,"
        strSQL &= "    HENDATE                  NUMBER(08,0)  DEFAULT  0,"
        strSQL &= "    DELDATE                  NUMBER(08,0)  DEFAULT  0,"
        strSQL &= "    KOSDATE                  NUMBER(08,0)  DEFAULT  0,"
        strSQL &= "    KOSTIME                  NUMBER(06,0)  DEFAULT  0,"
        strSQL &= "    TNMTNO                   NUMBER(04,0)  DEFAULT  0,"
        strSQL &= "    PGMID                    VARCHAR2(10)  DEFAULT  ' ',"
        ' The key KAISYA, S_YYMM, TANTO allows one row per combination, so a second insert with
        ' the same three values is rejected.
        strSQL &= " Constraint PK_SIFTMR"
        strSQL &= "    PRIMARY KEY(KAISYA, S_YYMM, TANTO)"
        ' The key's index goes into tablespace MATE_INDX while the rows go into MATE_DATA, so both
        ' tablespaces must exist for the CREATE to succeed.
        strSQL &= "    USING INDEX TABLESPACE MATE_INDX"
        strSQL &= "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0)"
        strSQL &= " )"
        strSQL &= " TABLESPACE MATE_DATA "
        strSQL &= " STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0)"


        Return FncSQL_write_Exec(strSQL)

    End Function

    ''' <summary>
    ''' Adds columns KANA and UBUMON to CLASS, each only if a SELECT of that column fails. The two
    ''' parts are independent: a failed KANA add does not stop the UBUMON check, and the result is
    ''' False if either ALTER fails.
    ''' </summary>
    Private Function Fncクラス項目追加() As Boolean
        Fncクラス項目追加 = True
        Dim strWork As String = ""

        strWork = " SELECT KANA FROM CLASS WHERE ROWNUM = 1 "

        Try

            With mcmdMate
                .CommandText = strWork
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader()

            lblClassAdd.Text = "Pass"
            ' Unlike the other steps, this one also logs when the column already exists and
            ' nothing is added.
            gobjCommDB.psbログ出力(gstrPGMID & " , クラスマスター カナ　追加スキップ")


        Catch ex As Exception
            lblClassAdd.Text = "Work"
            lblClassAdd.Refresh()

            ' Existing rows receive the default ' ' for the new KANA column.
            strWork = "ALTER TABLE CLASS ADD  (KANA  VARCHAR2(30) DEFAULT ' ' ) " & vbCrLf

            If FncSQL_write_Exec(strWork) = True Then
                gobjCommDB.psbログ出力(gstrPGMID & " , クラスマスター カナ 追加OK")
                lblClassAdd.Text = "ＯＫ"
            Else
                lblClassAdd.Text = "ＮＧ"
                ' Only the return value is set here; the method goes on to the UBUMON check.
                Fncクラス項目追加 = False
            End If
        End Try
        lblClassAdd.Refresh()

        ' The shared reader is closed before mcmdMate is reused for the next SELECT.
        If drdMate IsNot Nothing Then drdMate.Close()

        strWork = " SELECT UBUMON FROM CLASS WHERE ROWNUM = 1 "

        Try

            With mcmdMate
                .CommandText = strWork
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader()

            lblClassAdd.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " , クラスマスター 売上部門　追加スキップ")


        Catch ex As Exception
            lblClassAdd.Text = "Work"
            lblClassAdd.Refresh()

            ' Existing rows receive 0 for UBUMON; NUMBER(4, 0) holds whole numbers up to 9999.
            strWork = "ALTER TABLE CLASS  ADD  (UBUMON  NUMBER(4, 0)  DEFAULT 0 ) " & vbCrLf

            If FncSQL_write_Exec(strWork) = True Then
                gobjCommDB.psbログ出力(gstrPGMID & " , クラスマスター 売上部門 追加OK")
                lblClassAdd.Text = "ＯＫ"
            Else
                lblClassAdd.Text = "ＮＧ"
                Fncクラス項目追加 = False
            End If
        End Try

        lblClassAdd.Refresh()
        If drdMate IsNot Nothing Then drdMate.Close()

    End Function

    ''' <summary>
    ''' Works the same way as the SIFTMR step, but for table FOLLOW and label lblFOLLOW.
    ''' </summary>
    Private Function Fncフォロー_新規作成() As Boolean
        Fncフォロー_新規作成 = True
        Dim strWork As String

        strWork = " SELECT KAISYA FROM FOLLOW　 WHERE ROWNUM = 1 "

        Try
            With mcmdMate
                .CommandText = strWork
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader()
            drdMate.Close()

            lblFOLLOW.Text = "Pass"
        Catch ex As Exception
            lblFOLLOW.Text = "Working"
            lblFOLLOW.Refresh()

            If FncフォローTable_Create() = True Then
                lblFOLLOW.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , フォローＴａｂｌｅ　新規作成OK")
            Else
                lblFOLLOW.Text = "ＮＧ"
                Return False
            End If

        End Try

    End Function

    ''' <summary>
    ''' Builds the FOLLOW definition. Its primary key spans eight columns, so two rows conflict only
    ''' when all eight values match.
    ''' </summary>
    Private Function FncフォローTable_Create() As Boolean
        FncフォローTable_Create = True

        Dim strSQL As String = ""


        strSQL &= "CREATE TABLE FOLLOW　"
        strSQL &= "　("
        strSQL &= "    KAISYA                   NUMBER(03,0)  DEFAULT  0  NOT NULL,"
        strSQL &= "    S_DATE                   NUMBER(08,0)  DEFAULT  0  NOT NULL,"
        strSQL &= "    TENPO                    NUMBER(05,0)  DEFAULT  0  NOT NULL,"
        strSQL &= "    MAKER                    NUMBER(09,0)  DEFAULT  0  NOT NULL,"
        strSQL &= "    BUMON                    NUMBER(04,0)  DEFAULT  0  NOT NULL,"
        ' The text key columns default to a single space and are NOT NULL, so an insert that omits
        ' them stores ' ' instead of failing the key.
        strSQL &= "    HINBAN                   VARCHAR2(15)  DEFAULT  ' 'NOT NULL,"
        strSQL &= "    COLOR                    VARCHAR2(10)  DEFAULT  ' 'NOT NULL,"
        strSQL &= "    SSIZE                    VARCHAR2(10)  DEFAULT  ' 'NOT NULL,"
        strSQL &= "    KISETU                   NUMBER(04,0)  DEFAULT  0,"
        strSQL &= "    UKIN                     NUMBER(11,2)  DEFAULT  0,"
        strSQL &= "    KOSU                     NUMBER(04,0)  DEFAULT  0,"
        strSQL &= "    FFLAG                    NUMBER(01,0)  DEFAULT  0,"
        strSQL &= "    SETDATE                  NUMBER(08,0)  DEFAULT  0,"
        strSQL &= "    HENDATE                  NUMBER(08,0)  DEFAULT  0,"
        strSQL &= "    KOSDATE                  NUMBER(08,0)  DEFAULT  0,"
        strSQL &= "    KOSTIME                  NUMBER(06,0)  DEFAULT  0,"
        strSQL &= "    TNMTNO                   NUMBER(04,0)  DEFAULT  0,"
        strSQL &= "    PGMID                    VARCHAR2(10)  DEFAULT  ' ',"
        strSQL &= " Constraint PK_FOLLOW "
        strSQL &= "    PRIMARY KEY(KAISYA, S_DATE, TENPO, MAKER, BUMON, HINBAN, COLOR, SSIZE) "
        strSQL &= "    USING INDEX TABLESPACE MATE_INDX"
        strSQL &= "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0)"
        strSQL &= " )"
        strSQL &= " TABLESPACE MATE_DATA "
        strSQL &= " STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0)"


        Return FncSQL_write_Exec(strSQL)

    End Function

    ''' <summary>
    ''' Adds IMPORT_FILE to HACYU, TAGTR and HAIBN_M2 in that order. The label ends as Pass when
    ''' nothing was needed, ＯＫ when at least one column was added, and ＮＧ when any ALTER failed.
    ''' </summary>
    Private Function Fnc取込ファイル名項目追加() As Boolean
        Fnc取込ファイル名項目追加 = True
        Dim strWork As String = "Pass"

        ' AndAlso tests the running result first, so once an ALTER fails, Check is not even called
        ' for the remaining tables.
        If Fnc取込ファイル名項目追加 = True AndAlso Check("HACYU", "IMPORT_FILE") = False Then
            Fnc取込ファイル名項目追加 = FncIMPORT_FILE_Alter("HACYU")
            If Fnc取込ファイル名項目追加 = True Then strWork = "ＯＫ"
        End If

        If Fnc取込ファイル名項目追加 = True AndAlso Check("TAGTR", "IMPORT_FILE") = False Then
            Fnc取込ファイル名項目追加 = FncIMPORT_FILE_Alter("TAGTR")
            If Fnc取込ファイル名項目追加 = True Then strWork = "ＯＫ"
        End If

        If Fnc取込ファイル名項目追加 = True AndAlso Check("HAIBN_M2", "IMPORT_FILE") = False Then
            Fnc取込ファイル名項目追加 = FncIMPORT_FILE_Alter("HAIBN_M2")
            If Fnc取込ファイル名項目追加 = True Then strWork = "ＯＫ"
        End If


        ' ＮＧ overrides an earlier ＯＫ, so a run that added HACYU's column and then failed on TAGTR
        ' shows ＮＧ and logs nothing.
        If Fnc取込ファイル名項目追加 = False Then
            strWork = "ＮＧ"
        End If

        ' One log line covers however many tables were altered.
        If strWork = "ＯＫ" Then gobjCommDB.psbログ出力(gstrPGMID & " , 取込ファイル名　追加OK")
        lblIMPORT_FILE.Text = strWork
        lblIMPORT_FILE.Refresh()

    End Function

    ''' <summary>
    ''' Adds IMPORT_FILE to the named table, with the table name concatenated directly into the DDL.
    ''' </summary>
    Private Function FncIMPORT_FILE_Alter(ByVal table As String) As Boolean
        FncIMPORT_FILE_Alter = True

        ' No DEFAULT is given, so existing rows get NULL in the new column.
        Dim strSQL As String = "ALTER TABLE " & table & " ADD  ( IMPORT_FILE VARCHAR2(256) ) " & vbCrLf

        ' The empty Then branch leaves the True set above as the result.
        If FncSQL_write_Exec(strSQL) = True Then
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Creates, in this order, sequence STCNMSEQ_999, tables STCNM and STCTZ, and column SUMI on
    ''' STCNM, skipping whatever already exists. Labels and logging follow the same Pass, ＯＫ and ＮＧ
    ''' pattern as Fnc取込ファイル名項目追加.
    ''' </summary>
    Private Function Fnc棚卸ストック作成() As Boolean
        Fnc棚卸ストック作成 = True
        Dim strWork As String = "Pass"

        ' CheckSequence and CheckTable return False when their query throws, so a failed check
        ' also leads to a create attempt.
        If Fnc棚卸ストック作成 = True AndAlso CheckSequence("STCNMSEQ_999") = False Then
            Fnc棚卸ストック作成 = FncCreateSequenceSTCNMSEQ_999()
            If Fnc棚卸ストック作成 = True Then strWork = "ＯＫ"
        End If

        If Fnc棚卸ストック作成 = True AndAlso CheckTable("STCNM") = False Then
            Fnc棚卸ストック作成 = FncCreateTableSTCNM()
            If Fnc棚卸ストック作成 = True Then strWork = "ＯＫ"
        End If

        If Fnc棚卸ストック作成 = True AndAlso CheckTable("STCTZ") = False Then
            Fnc棚卸ストック作成 = FncCreateTableSTCTZ()
            If Fnc棚卸ストック作成 = True Then strWork = "ＯＫ"
        End If

        ' The SUMI check must come after the STCNM creation: FncCreateTableSTCNM defines no SUMI
        ' column, so on a fresh schema the table is created here and then altered in the same run.
        If Fnc棚卸ストック作成 = True AndAlso Check("STCNM", "SUMI") = False Then
            Fnc棚卸ストック作成 = FncSTCNM_SUMI_Alter()
            If Fnc棚卸ストック作成 = True Then strWork = "ＯＫ"
        End If


        If Fnc棚卸ストック作成 = False Then
            strWork = "ＮＧ"
        End If

        If strWork = "ＯＫ" Then gobjCommDB.psbログ出力(gstrPGMID & " , 棚卸ストック 作成OK")
        lblSTCNM.Text = strWork
        lblSTCNM.Refresh()

    End Function

    Private Function FncSTCNM_SUMI_Alter() As Boolean

        ' Rows that already exist get SUMI = 0 from the default.
        Return FncSQL_write_Exec("ALTER TABLE STCNM  ADD   (SUMI NUMBER(1,0)  DEFAULT 0 ) ")

    End Function

    ''' <summary>
    ''' Builds STCNM with a (KAISYA, TENPO, CD) key and no defaults, so every column outside the key
    ''' accepts NULL.
    ''' </summary>
    Private Function FncCreateTableSTCNM() As Boolean

        Dim strSQL As String = "CREATE TABLE STCNM"
        strSQL &= "("
        strSQL &= "    KAISYA                   NUMBER(3,0)  NOT NULL,"
        strSQL &= "    TENPO                    NUMBER(5,0)  NOT NULL,"
        strSQL &= "    CD                       NUMBER(8,0)  NOT NULL,"
        strSQL &= "    NM                       VARCHAR2(50)         ,"
        strSQL &= "    SETDATE                  NUMBER(8,0)          ,"
        strSQL &= "    HENDATE                  NUMBER(8,0)          ,"
        strSQL &= "    KOSDATE                  NUMBER(8,0)          ,"
        strSQL &= "    KOSTIME                  NUMBER(6,0)          ,"
        strSQL &= "    TNMTNO                   NUMBER(4,0)          ,"
        strSQL &= "    PGMID                    VARCHAR2(10)         ,"
        strSQL &= " CONSTRAINT PK_STCNM"
        strSQL &= "    PRIMARY KEY (KAISYA,TENPO,CD)"
        strSQL &= "    USING INDEX TABLESPACE MATE_INDX"
        strSQL &= "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0)"
        strSQL &= ")"
        strSQL &= "TABLESPACE MATE_DATA "
        strSQL &= "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        Return FncSQL_write_Exec(strSQL)

    End Function

    ''' <summary>
    ''' Builds STCTZ with key (KAISYA, TENPO, CD, GYO), so it allows several GYO rows for one
    ''' (KAISYA, TENPO, CD) key of STCNM.
    ''' </summary>
    Private Function FncCreateTableSTCTZ() As Boolean

        Dim strSQL As String = "CREATE TABLE STCTZ"
        strSQL &= "("
        strSQL &= "    KAISYA                   NUMBER(3,0)  NOT NULL,"
        strSQL &= "    TENPO                    NUMBER(5,0)  NOT NULL,"
        strSQL &= "    CD                       NUMBER(8,0)  NOT NULL,"
        strSQL &= "    GYO                      NUMBER(3,0)  NOT NULL,"
        strSQL &= "    TANA                     NUMBER(8,0)         ,"
        strSQL &= "    SIIRE                    NUMBER(6,0)         ,"
        strSQL &= "    MAKER                    NUMBER(9,0)         ,"
        strSQL &= "    BUMON                    NUMBER(4,0)         ,"
        strSQL &= "    JAN                      NUMBER(14,0)        ,"
        strSQL &= "    TAXKUBN                  NUMBER(1,0)         ,"
        ' NUMBER(9,2) holds up to 9999999.99.
        strSQL &= "    KOSU                     NUMBER(9,2)         ,"
        strSQL &= "    DKIN                     NUMBER(11,2)        ,"
        strSQL &= "    DKINS                    NUMBER(11,2)        ,"
        strSQL &= "    UKIN                     NUMBER(11,2)        ,"
        strSQL &= "    UKINS                    NUMBER(11,2)        ,"
        strSQL &= "    DKEI                     NUMBER(9,0)         ,"
        strSQL &= "    DKEIS                    NUMBER(9,0)         ,"
        strSQL &= "    UKEI                     NUMBER(9,0)         ,"
        strSQL &= "    UKEIS                    NUMBER(9,0)         ,"
        strSQL &= "    HINBAN                   VARCHAR2(15)        ,"
        strSQL &= "    COLONO                   NUMBER(04,0)        ,"
        strSQL &= "    SIZENO                   NUMBER(04,0)        ,"
        strSQL &= "    KISETU                   NUMBER(04,0)        ,"
        strSQL &= "    COLOR                    VARCHAR2(10)        ,"
        strSQL &= "    SSIZE                    VARCHAR2(10)        ,"
        strSQL &= "    CLASS                    NUMBER(04.0)        ,"
        strSQL &= "    HINBAN_N                 NUMBER(05.0)        ,"
        strSQL &= "    COLOR_N                  NUMBER(02.0)        ,"
        strSQL &= "    SETDATE                  NUMBER(8,0)         ,"
        strSQL &= "    HENDATE                  NUMBER(8,0)         ,"
        strSQL &= "    DELDATE                  NUMBER(8,0)         ,"
        strSQL &= "    KOSDATE                  NUMBER(8,0)         ,"
        strSQL &= "    KOSTIME                  NUMBER(6,0)         ,"
        strSQL &= "    TNMTNO                   NUMBER(4,0)         ,"
        strSQL &= "    PGMID                    VARCHAR2(10)        ,"
        strSQL &= "CONSTRAINT PK_STCTZ"
        strSQL &= "    PRIMARY KEY (KAISYA,TENPO,CD,GYO)"
        strSQL &= "    USING INDEX TABLESPACE MATE_INDX"
        strSQL &= "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0)"
        strSQL &= ")"
        strSQL &= "TABLESPACE MATE_DATA "
        strSQL &= "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        Return FncSQL_write_Exec(strSQL)

    End Function

    ''' <summary>
    ''' The sequence runs from 1 to 99999999; CYCLE makes the value after 99999999 start again at 1
    ''' instead of raising an error.
    ''' </summary>
    Private Function FncCreateSequenceSTCNMSEQ_999() As Boolean

        Return FncSQL_write_Exec(" CREATE SEQUENCE  STCNMSEQ_999 MINVALUE 1 MAXVALUE 99999999 CYCLE ")

    End Function

    ''' <summary>
    ''' ユーザーテーブルのチェック
    ''' </summary>
    ''' <param name="tableName">チェック対象テーブル</param>
    Public Function CheckTable(ByVal tableName As String) As Boolean

        ' String.Format inserts tableName into the USER_TABLES_SQL text, so the query depends
        ' entirely on that constant's placeholders.
        Dim strSqlText As String = String.Format(Me.USER_TABLES_SQL, tableName)

        Try
            ' Using disposes the command and the reader even when ExecuteReader throws.
            Using command = mcnnMate.CreateCommand
                command.CommandText = strSqlText
                Using reader = command.ExecuteReader

                    ' Only the presence of a row is tested; no column is read.
                    If reader.HasRows = True Then
                        CheckTable = True
                    Else
                        CheckTable = False
                    End If

                    reader.Close()
                End Using
            End Using
        Catch ex As System.Exception
            ' After logging the SQL text, the function returns the Boolean default False, which
            ' callers read as "does not exist".
            gobjCommDB.psbログ出力ERR(gstrPGMID, strSqlText, Nothing)
        End Try
    End Function

    ''' <summary>
    ''' シーケンスの存在チェック
    ''' </summary>
    ''' <param name="sequenceName">チェック対象のシーケンス名</param>
    Public Function CheckSequence(ByVal sequenceName As String) As Boolean
        ' Same pattern as CheckTable, with USER_SEQUENCES_SQL; a query error also yields False.
        Dim strSqlText As String = String.Format(Me.USER_SEQUENCES_SQL, sequenceName)

        Try
            Using command = mcnnMate.CreateCommand
                command.CommandText = strSqlText

                Using reader = command.ExecuteReader
                    If reader.HasRows = True Then
                        CheckSequence = True
                    Else
                        CheckSequence = False
                    End If
                    reader.Close()
                End Using
            End Using
        Catch ex As System.Exception
            gobjCommDB.psbログ出力ERR(gstrPGMID, strSqlText, Nothing)
        End Try
    End Function

    ''' <summary>
    ''' Adds column NM2 to KMF, then SKMF, using the same short-circuit chain and label pattern as
    ''' the import-file step.
    ''' </summary>
    Private Function Fnc顧客MF顧客名2() As Boolean
        Fnc顧客MF顧客名2 = True
        Dim strWork As String = "Pass"

        If Fnc顧客MF顧客名2 = True AndAlso Check("KMF", "NM2") = False Then
            Fnc顧客MF顧客名2 = FncKMF_NM2_Alter("KMF")
            If Fnc顧客MF顧客名2 = True Then strWork = "ＯＫ"
        End If

        If Fnc顧客MF顧客名2 = True AndAlso Check("SKMF", "NM2") = False Then
            Fnc顧客MF顧客名2 = FncKMF_NM2_Alter("SKMF")
            If Fnc顧客MF顧客名2 = True Then strWork = "ＯＫ"
        End If

        If Fnc顧客MF顧客名2 = False Then
            strWork = "ＮＧ"
        End If

        If strWork = "ＯＫ" Then gobjCommDB.psbログ出力(gstrPGMID & " , 顧客MF顧客名2　追加OK")
        lblKMF_NM2.Text = strWork
        lblKMF_NM2.Refresh()
    End Function

    ''' <summary>
    ''' Adds NM2 VARCHAR2(30) with no default, so existing rows hold NULL; returns False only when
    ''' FncSQL_write_Exec does.
    ''' </summary>
    Private Function FncKMF_NM2_Alter(ByVal table As String) As Boolean

        FncKMF_NM2_Alter = True

        Dim strSQL As String = "ALTER TABLE " & table & " ADD  ( NM2 VARCHAR2(30) ) " & vbCrLf

        If FncSQL_write_Exec(strSQL) = True Then
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' 予約シーケンス　新規
    ''' </summary>
    Private Function Fnc予約シーケンス_新規() As Boolean
        ' Returns exactly the result of FncYoyaku_SEQ.
        Fnc予約シーケンス_新規 = True

        If FncYoyaku_SEQ() = True Then
        Else
            Fnc予約シーケンス_新規 = False
        End If

    End Function

    ''' <summary>
    ''' 予約シーケンス
    ''' </summary>
    Private Function FncYoyaku_SEQ() As Boolean
        ' Tests for sequence YOYAKUSEQ_999 by asking DUAL for its next value and creates the
        ' sequence when that SELECT throws.
        FncYoyaku_SEQ = True
        Dim strSQL As String = ""

        ' When the sequence exists, this check still uses up one value each time it runs, because
        ' nextval advances the sequence.
        strSQL = " select YOYAKUSEQ_999.nextval from dual "

        Try
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader()
            drdMate.Close()

            lblYoyakuSeq.Text = "Pass"

        Catch ex As Exception
            ' The transaction is opened on mcnnMate and kept in mtrnOracle, then committed on
            ' success or rolled back on failure below.
            mtrnOracle = mcnnMate.BeginTransaction

            If FncYoyaku_SEQ_Create() = True Then
                lblYoyakuSeq.Text = "ＯＫ"
                mtrnOracle.Commit()
                gobjCommDB.psbログ出力(gstrPGMID & " , 予約(YOYAKUSEQ_999)をSEQUENCEにOK")

            Else
                lblYoyakuSeq.Text = "ＮＧ"
                mtrnOracle.Rollback()
                FncYoyaku_SEQ = False
            End If
        End Try
        ' The label is repainted on every path, including Pass.
        lblYoyakuSeq.Refresh()

    End Function

    ''' <summary>
    ''' 予約シーケンス
    ''' </summary>
    Private Function FncYoyaku_SEQ_Create() As Boolean
        FncYoyaku_SEQ_Create = True
        Dim strSQL As String = ""

        ' Values run from 1 to 9999; after 9999 CYCLE returns to 1, so numbers repeat once the
        ' range is used up.
        strSQL = " CREATE SEQUENCE YOYAKUSEQ_999 MINVALUE 1 MAXVALUE 9999 CYCLE "

        FncYoyaku_SEQ_Create = FncSQL_write_Exec(strSQL)

    End Function

    ''' <summary>
    ''' 予約　旅行会社　新規作成
    ''' </summary>
    Private Function Fnc予約_旅行会社_新規作成() As Boolean
        ' Same check-then-create pattern as the SIFTMR step, for table RYOKOU.
        Fnc予約_旅行会社_新規作成 = True
        Dim strWork As String

        strWork = " SELECT KAISYA FROM RYOKOU　 WHERE ROWNUM = 1 "

        Try
            With mcmdMate
                .CommandText = strWork
                .Connection = mcnnMate
            End With
            drdMate = mcmdMate.ExecuteReader()
            drdMate.Close()

            lblRYOKOU.Text = "Pass"
        Catch ex As Exception
            lblRYOKOU.Text = "Working"
            lblRYOKOU.Refresh()

            If Fnc予約_旅行会社_Create() = True Then
                lblRYOKOU.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 予約　旅行会社　新規作成OK")
            Else
                lblRYOKOU.Text = "ＮＧ"
                ' Unlike the SIFTMR and FOLLOW steps, this path does not return early, so the
                ' final Refresh still runs after ＮＧ.
                Fnc予約_旅行会社_新規作成 = False
            End If

        End Try

        lblRYOKOU.Refresh()
    End Function

    ''' <summary>
    ''' 予約　旅行会社TABLE CREATE
    ''' </summary>
    Private Function Fnc予約_旅行会社_Create() As Boolean
        ' Builds RYOKOU keyed on (KAISYA, CD). Its table STORAGE clause uses 10M and 1M extents,
        ' larger than the 1M and 10K used by the other tables here.
        Fnc予約_旅行会社_Create = True

        Dim strSQL As String = ""
        strSQL &= "CREATE TABLE　RYOKOU"
        strSQL &= "("
        strSQL &= "   KAISYA       NUMBER(3,0)   DEFAULT 0   NOT NULL,"
        ' NUMBER(16,0) allows key values of up to sixteen digits.
        strSQL &= "   CD           NUMBER(16,0)  DEFAULT 0   NOT NULL,"
        strSQL &= "   NM           VARCHAR2(40)  DEFAULT ' '         ,"
        strSQL &= "   SITEN        VARCHAR2(40)  DEFAULT ' '         ,"
        strSQL &= "   TEL          VARCHAR2(18)  DEFAULT ' '         ,"
        strSQL &= "   FAX          VARCHAR2(18)  DEFAULT ' '         ,"
        strSQL &= "   KENCD        NUMBER(4,0)   DEFAULT 0           ,"
        strSQL &= "   TANTO        VARCHAR2(20)  DEFAULT ' '         ,"
        strSQL &= "   SO_URI_R     NUMBER(2,0)   DEFAULT 0           ,"
        strSQL &= "   SO_MAN_KIN   NUMBER(8,0)   DEFAULT 0           ,"
        strSQL &= "   SO_BUS_KIN   NUMBER(8,0)   DEFAULT 0           ,"
        strSQL &= "   SYO_SYO_R    NUMBER(2,0)   DEFAULT 0           ,"
        strSQL &= "   SYO_INN_R    NUMBER(2,0)   DEFAULT 0           ,"
        strSQL &= "   SYO_TUI_R    NUMBER(2,0)   DEFAULT 0           ,"
        strSQL &= "   SYO_MAN_KIN  NUMBER(8,0)   DEFAULT 0           ,"
        strSQL &= "   TA_URI1_R    NUMBER(2,0)   DEFAULT 0           ,"
        strSQL &= "   TA_URI2_R    NUMBER(2,0)   DEFAULT 0           ,"
        strSQL &= "   TA_URI3_R    NUMBER(2,0)   DEFAULT 0           ,"
        strSQL &= "   SETDATE      NUMBER(8,0)   DEFAULT 0           ,"
        strSQL &= "   HENDATE      NUMBER(8,0)   DEFAULT 0           ,"
        strSQL &= "   KOSDATE      NUMBER(8,0)   DEFAULT 0           ,"
        strSQL &= "   KOSTIME      NUMBER(6,0)   DEFAULT 0           ,"
        strSQL &= "   TNMTNO       NUMBER(4,0)   DEFAULT 0           ,"
        strSQL &= "   PGMID        VARCHAR2(10)  DEFAULT ' '         ,"
        strSQL &= "CONSTRAINT PK_RYOKOU "
        strSQL &= "    PRIMARY KEY (KAISYA,CD) "
        strSQL &= "    USING INDEX TABLESPACE MATE_INDX "
        strSQL &= "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
        strSQL &= ") "
        strSQL &= "TABLESPACE MATE_DATA "
        strSQL &= "STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "

        Return FncSQL_write_Exec(strSQL)

    End Function

End Class
