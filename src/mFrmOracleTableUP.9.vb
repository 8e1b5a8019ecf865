' Ensures the touch panel advertising tables exist in the Oracle database by probing for them and
' creating them when absent. The SADVERT check runs a one-row SELECT through the shared command
' mcmdMate on mcnnMate. If that query throws, it calls the SADVERT create routine, which builds a
' CREATE TABLE statement and passes it to FncSQL_write_Exec. A parallel routine builds P_ADVERT
' the same way. Progress is shown on lblTOUCH_PANEL2, which each step repaints at once so the text
' appears before the database call runs.
Option Explicit On

Imports System.Drawing.Color
Imports Microsoft.VisualBasic.FileIO
Imports system.math

Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

    '********************************************************************************
    '* [機能]
    '*   タッチパネルメンテ追加[SADVERT]
    '* [戻値]
    '*   True = 正常終了 , False = 異常終了
    '* [機能説明]
    '*   SADVERTが読めない場合に新規作成する
    '* [備考]
    '*   
    '********************************************************************************
    Private Function Fncタッチパネルメンテ_追加_5() As Boolean
        ' The result starts True and becomes False only when the probe failed and the create also
        ' failed. An existing table leaves it True and writes no log entry.
        Fncタッチパネルメンテ_追加_5 = True

        Dim strSQL As String

        ' ROWNUM = 1 limits the probe to at most one row, so an empty table and a full one both
        ' succeed. Only a failing query counts as a missing table.
        strSQL = " SELECT KAISYA FROM SADVERT WHERE ROWNUM = 1 "

        Dim myException As System.Exception
        Try
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With

            ' The reader is closed straight away because only whether the query runs matters.
            ' Closing it lets the shared command and connection run further statements.
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()

        Catch myException
            ' Any exception from the probe leads here, not only a missing table, so every probe
            ' failure is followed by a CREATE TABLE attempt.
            lblTOUCH_PANEL2.Text = "Working"
            lblTOUCH_PANEL2.Refresh()

            ' Create_7 first sets the label to Creating; this branch then replaces it with ＯＫ or
            ' ＮＧ. Only success is logged, prefixed with gstrPGMID.
            If Fncタッチパネルメンテ_Create_7() Then
                lblTOUCH_PANEL2.Text = "ＯＫ"

                gobjCommDB.psbログ出力(gstrPGMID & " , タッチパネルメンテ[SADVERT]　新規作成OK")
            Else
                lblTOUCH_PANEL2.Text = "ＮＧ"
                Fncタッチパネルメンテ_追加_5 = False
            End If
        End Try

    End Function
    '********************************************************************************
    '* [機能]
    '*   タッチパネルメンテ追加[P_ADVERT]
    '* [戻値]
    '*   True = 正常終了 , False = 異常終了
    '* [機能説明]
    '*   
    '* [備考]
    '*   
    '********************************************************************************
    Private Function Fncタッチパネルメンテ_Create_6() As Boolean
        ' The initial True is always overwritten by the result of FncSQL_write_Exec, so the return
        ' value reflects only whether the statement ran.
        Fncタッチパネルメンテ_Create_6 = True

        Dim strSQL As String

        lblTOUCH_PANEL2.Text = "Creating"
        lblTOUCH_PANEL2.Refresh()
        strSQL = ""
        ' Each fragment begins with spaces or follows a comma or parenthesis, which keeps the
        ' concatenated text valid SQL. Keep this when adding columns.
        strSQL = strSQL & " CREATE TABLE P_ADVERT "
        strSQL = strSQL & "        ("
        strSQL = strSQL & "        KAISYA               NUMBER(3,0)  NOT NULL           ,"
        strSQL = strSQL & "        GRUP                 NUMBER(5,0)  NOT NULL           ,"
        strSQL = strSQL & "        TENPO                NUMBER(5,0)  NOT NULL           ,"
        ' The date-like columns are plain NUMBER(8,0) values defaulting to 0 rather than DATE
        ' types, so code writing them must supply integers.
        strSQL = strSQL & "        SDATE                NUMBER(8,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        EDATE                NUMBER(8,0)  DEFAULT 0          ,"
        ' There are five fixed pairs of a one-digit kubn value and a 30-character mongon text.
        ' Adding a sixth entry would need new columns in both tables.
        strSQL = strSQL & "        cm1_kubn             NUMBER(1,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        cm1_mongon           VARCHAR2(30)                    ,"
        strSQL = strSQL & "        cm2_kubn             NUMBER(1,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        cm2_mongon           VARCHAR2(30)                    ,"
        strSQL = strSQL & "        cm3_kubn             NUMBER(1,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        cm3_mongon           VARCHAR2(30)                    ,"
        strSQL = strSQL & "        cm4_kubn             NUMBER(1,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        cm4_mongon           VARCHAR2(30)                    ,"
        strSQL = strSQL & "        cm5_kubn             NUMBER(1,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        cm5_mongon           VARCHAR2(30)                    ,"
        strSQL = strSQL & "        DELDATE              NUMBER(8,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        SETDATE              NUMBER(8,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        HENDATE              NUMBER(8,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        KOSDATE              NUMBER(8,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        KOSTIME              NUMBER(6,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        TNMTNO               NUMBER(4,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        PGMID                VARCHAR(32)                     ,"
        ' The key KAISYA, GRUP, TENPO allows one row per combination. The index is placed in
        ' MATE_INDX and the table data in MATE_DATA.
        strSQL = strSQL & " Constraint PK_P_ADVERT"
        strSQL = strSQL & "        PRIMARY KEY(KAISYA, GRUP, TENPO)"
        strSQL = strSQL & "USING INDEX TABLESPACE MATE_INDX "
        strSQL = strSQL & "STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
        strSQL = strSQL & ")"
        strSQL = strSQL & "TABLESPACE MATE_DATA "
        strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        Fncタッチパネルメンテ_Create_6 = FncSQL_write_Exec(strSQL)

    End Function
    '********************************************************************************
    '* [機能]
    '*   タッチパネルメンテ追加[SADVERT]
    '* [戻値]
    '*   True = 正常終了 , False = 異常終了
    '* [機能説明]
    '*   
    '* [備考]
    '*   
    '********************************************************************************
    Private Function Fncタッチパネルメンテ_Create_7() As Boolean
        Fncタッチパネルメンテ_Create_7 = True

        Dim strSQL As String

        lblTOUCH_PANEL2.Text = "Creating"
        lblTOUCH_PANEL2.Refresh()
        strSQL = ""
        strSQL = strSQL & " CREATE TABLE SADVERT "
        strSQL = strSQL & " ("
        strSQL = strSQL & "        KAISYA               NUMBER(3,0)  NOT NULL           ,"
        strSQL = strSQL & "        TENPO                NUMBER(5,0)  NOT NULL           ,"
        ' Including GYO in the key lets SADVERT hold many rows per KAISYA and TENPO, unlike
        ' P_ADVERT. SADVERT also has DELFLAG where P_ADVERT has DELDATE.
        strSQL = strSQL & "        GYO                  NUMBER(6,0)  NOT NULL           ,"
        strSQL = strSQL & "        DELFLAG              NUMBER(1,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        SDATE                NUMBER(8,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        EDATE                NUMBER(8,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        cm1_kubn             NUMBER(1,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        cm1_mongon           VARCHAR2(30)                    ,"
        strSQL = strSQL & "        cm2_kubn             NUMBER(1,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        cm2_mongon           VARCHAR2(30)                    ,"
        strSQL = strSQL & "        cm3_kubn             NUMBER(1,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        cm3_mongon           VARCHAR2(30)                    ,"
        strSQL = strSQL & "        cm4_kubn             NUMBER(1,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        cm4_mongon           VARCHAR2(30)                    ,"
        strSQL = strSQL & "        cm5_kubn             NUMBER(1,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        cm5_mongon           VARCHAR2(30)                    ,"
        strSQL = strSQL & "        SETDATE              NUMBER(8,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        HENDATE              NUMBER(8,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        KOSDATE              NUMBER(8,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        KOSTIME              NUMBER(6,0)  DEFAULT 0          ,"
        strSQL = strSQL & "        TNMTNO               NUMBER(4,0)  DEFAULT 0          ,"
        ' PGMID is VARCHAR(10) here but VARCHAR(32) in P_ADVERT, so values copied between the
        ' tables must fit the shorter width.
        strSQL = strSQL & "        PGMID                VARCHAR(10)                     ,"
        strSQL = strSQL & "CONSTRAINT PK_SADVERT "
        strSQL = strSQL & "        PRIMARY KEY(KAISYA, TENPO, GYO) "
        strSQL = strSQL & "USING INDEX TABLESPACE MATE_INDX "
        strSQL = strSQL & "STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "
        strSQL = strSQL & ")"
        strSQL = strSQL & "TABLESPACE MATE_DATA "
        strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "
        ' No existence check happens here; within this class it is called only after the probe
        ' fails. The result of FncSQL_write_Exec becomes the return value.
        Fncタッチパネルメンテ_Create_7 = FncSQL_write_Exec(strSQL)

    End Function
End Class
