' Makes sure each reservation table (TEHAI, ANNAI, TENJYO, RYOURI, HOTEL, BUS, YOYAMAIN, YOYASUB)
' exists in the Oracle schema, and creates any that cannot be read. Each table has a pair of
' functions. The 新規作成 function probes the table with a one-row SELECT through the shared command
' mcmdMate on mcnnMate and the shared reader drdMate. Only when that probe throws does it call the
' matching Create function, which builds CREATE TABLE text and passes it to FncSQL_write_Exec. A
' per-table label moves through Pass, Working, then ＯＫ or ＮＧ, and each successful creation is
' logged through gobjCommDB. Because the command and reader are form-wide fields, these calls must
' not overlap.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports Microsoft.VisualBasic.Compatibility
Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess.Types
Imports System.IO             'Stream
Imports System.Reflection     'MethodInfo
Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

#Region "予約\\新規作成"

    '-------------------------
    '   新規作成:予約 手配会社
    '-------------------------
    Private Function Fnc予約_手配会社_新規作成() As Boolean
        ' Starts as True, so both the Pass path and a successful creation report success; only a
        ' failed Create turns it to False.
        Fnc予約_手配会社_新規作成 = True
        '### 予約 手配会社 CHECK レイアウト関数 ###
        Const CstrSQL As String = " SELECT KAISYA FROM TEHAI WHERE ROWNUM = 1 "
        '***************************************
        'テーブル存在ＣＨＥＣＫ
        '***************************************
        Try
            ' Reuses the form-wide command object and overwrites its CommandText and Connection,
            ' so whatever an earlier caller left in them is discarded.
            With mcmdMate
                .CommandText = CstrSQL
                .Connection = mcnnMate
            End With
            ' Any exception here sends control to Catch and triggers a CREATE attempt, not only a
            ' missing table. A closed connection or a TEHAI table without a KAISYA column does the
            ' same. If the table does exist, that CREATE then fails and the label ends as ＮＧ.
            drdMate = mcmdMate.ExecuteReader
            ' Only the success of ExecuteReader matters, so the reader is closed at once. ROWNUM =
            ' 1 fetches at most one row, and an empty table still counts as present because it
            ' raises no error.
            drdMate.Close()
            ' Pass means the table was already readable and nothing was changed.
            lblTEHAI.Text = "Pass"
        Catch ex As Exception
            ' Working is shown before the DDL runs, so the user sees which table is being built.
            lblTEHAI.Text = "Working"
            ' Refresh repaints the label immediately; the DDL call below blocks this thread, and
            ' without it the label would not redraw until the whole routine returns.
            lblTEHAI.Refresh()
            ' Creation is reached only from the Catch branch, so an existing table is never
            ' dropped or altered here.
            If Fnc予約_手配会社_Create() = True Then
                lblTEHAI.Text = "ＯＫ"
                '### 20200303 ADD START 処理履歴 ###
                gobjCommDB.psbログ出力(gstrPGMID + " , 予約　手配会社　新規作成OK")
                '### 20200303 ADD E N D 処理履歴 ###
            Else
                ' ＮＧ marks a table that was neither readable nor creatable.
                lblTEHAI.Text = "ＮＧ"
                ' False tells the caller that this table is still missing; the probe's exception
                ' itself is not reported anywhere.
                Fnc予約_手配会社_新規作成 = False
            End If
        End Try


        ' Final repaint after either branch, so the last status (Pass, ＯＫ or ＮＧ) stays visible.
        lblTEHAI.Refresh()

    End Function

    '----------------------------
    '　 Create:予約 手配会社
    '----------------------------
    Private Function Fnc予約_手配会社_Create() As Boolean

        Dim strSQL As String

        ' This True is always replaced by the result of FncSQL_write_Exec at the end.
        Fnc予約_手配会社_Create = True

        ' The statement is built by plain concatenation. Each fragment here ends with a space so
        ' tokens from adjacent fragments do not run together, e.g. "TEHAI " & "( " gives "TEHAI (
        ' ".
        strSQL = ""
        strSQL = strSQL & "CREATE TABLE TEHAI "
        strSQL = strSQL & "( "
        ' KAISYA NUMBER(3,0) holds whole numbers up to 999. It must be NOT NULL because it is part
        ' of the primary key.
        strSQL = strSQL & "   KAISYA       NUMBER(3,0)   DEFAULT 0   NOT NULL, "
        ' CD NUMBER(16,0) has the same width as YOYAMAIN.TEHAI, so any code stored there fits
        ' here; no foreign key ties the two.
        strSQL = strSQL & "   CD           NUMBER(16,0)  DEFAULT 0   NOT NULL, "
        ' VARCHAR2 columns default to a single space because Oracle stores '' as NULL; a space
        ' keeps an omitted column non-null.
        strSQL = strSQL & "   NM           VARCHAR2(40)  DEFAULT ' '         , "
        strSQL = strSQL & "   SITEN        VARCHAR2(40)  DEFAULT ' '         , "
        strSQL = strSQL & "   TEL          VARCHAR2(18)  DEFAULT ' '         , "
        strSQL = strSQL & "   FAX          VARCHAR2(18)  DEFAULT ' '         , "
        strSQL = strSQL & "   TANTO        VARCHAR2(20)  DEFAULT ' '         , "
        ' NUMBER(p,0) columns round fractional input to whole numbers and reject values with more
        ' than p integer digits; storing 100 in SO_URI_R, for example, raises an Oracle error.
        strSQL = strSQL & "   SO_URI_R     NUMBER(2,0)   DEFAULT 0           , "
        strSQL = strSQL & "   SO_KYA_KIN   NUMBER(8,0)   DEFAULT 0           , "
        ' SETDATE, HENDATE and KOSDATE hold at most 8 digits and KOSTIME at most 6; all default to
        ' 0 rather than NULL.
        strSQL = strSQL & "   SETDATE      NUMBER(8,0)   DEFAULT 0           , "
        strSQL = strSQL & "   HENDATE      NUMBER(8,0)   DEFAULT 0           , "
        strSQL = strSQL & "   KOSDATE      NUMBER(8,0)   DEFAULT 0           , "
        strSQL = strSQL & "   KOSTIME      NUMBER(6,0)   DEFAULT 0           , "
        ' TNMTNO NUMBER(4,0) allows up to 9999; the same audit columns close every table in this
        ' file.
        strSQL = strSQL & "   TNMTNO       NUMBER(4,0)   DEFAULT 0           , "
        '### 20130304 STR ADD FOR 追 #####################################################################
        '****************************************
        '　ＰＧＭＩＤの追加
        '****************************************
        strSQL = strSQL & "   PGMID        VARCHAR2(10)  DEFAULT ' '         , "
        '### 20130304 END ADD FOR 追 #####################################################################
        strSQL = strSQL & "CONSTRAINT PK_TEHAI "
        ' The comma after PGMID is required because CONSTRAINT is an out-of-line table constraint
        ' in the same column list. Key (KAISYA, CD) makes CD unique only within one KAISYA, so (1,
        ' 5) and (2, 5) can both exist.
        strSQL = strSQL & "    PRIMARY KEY (KAISYA,CD) "
        ' The primary-key index goes into MATE_INDX, apart from the data in MATE_DATA. Both
        ' tablespaces must already exist or the whole CREATE fails.
        strSQL = strSQL & "    USING INDEX TABLESPACE MATE_INDX "
        ' A 1 MB first extent, then 10 KB extents whose size never grows because PCTINCREASE is 0.
        strSQL = strSQL & "    STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "
        ' Closes the column list; the clauses that follow apply to the table as a whole.
        strSQL = strSQL & ") "
        strSQL = strSQL & "TABLESPACE MATE_DATA "
        ' The trailing space is harmless; it is the last fragment.
        strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0 ) "

        ' The result is exactly what FncSQL_write_Exec returns, and the caller uses it to choose
        ' between ＯＫ and ＮＧ.
        Fnc予約_手配会社_Create = FncSQL_write_Exec(strSQL)

    End Function


    '-------------------------
    '   新規作成:予約 案内所
    '-------------------------
    Private Function Fnc予約_案内所_新規作成() As Boolean

        ' Same probe-then-create sequence as the TEHAI function, reported on lblANNAI; True unless
        ' creation fails.
        Fnc予約_案内所_新規作成 = True
        '### 予約 案内所 CHECK レイアウト関数 ###
        Const CstrSQL As String = " SELECT KAISYA FROM ANNAI WHERE ROWNUM = 1 "
        '***************************************
        'テーブル存在ＣＨＥＣＫ
        '***************************************
        Try
            ' Shares mcmdMate with every other probe, so its previous CommandText is overwritten
            ' here.
            With mcmdMate
                .CommandText = CstrSQL
                .Connection = mcnnMate
            End With
            ' A failure of any kind, including a wrong column name or a lost connection, is
            ' treated as "table missing".
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            ' The table was readable, so Fnc予約_案内所_Create is never called.
            lblANNAI.Text = "Pass"
        Catch ex As Exception
            lblANNAI.Text = "Working"
            lblANNAI.Refresh()
            ' A CREATE against a table that exists but failed the probe fails too, which ends in
            ' ＮＧ.
            If Fnc予約_案内所_Create() = True Then
                lblANNAI.Text = "ＯＫ"
                '### 20200303 ADD START 処理履歴 ###
                gobjCommDB.psbログ出力(gstrPGMID + " , 予約　案内所　新規作成OK")
                '### 20200303 ADD E N D 処理履歴 ###
            Else
                lblANNAI.Text = "ＮＧ"
                ' Only this path returns False.
                Fnc予約_案内所_新規作成 = False
            End If
        End Try


        ' Repaint once more so the final status shows while later tables are processed.
        lblANNAI.Refresh()
    End Function


    '----------------------------
    '　 Create:予約 案内所
    '----------------------------
    Private Function Fnc予約_案内所_Create() As Boolean

        Dim strSQL As String

        Fnc予約_案内所_Create = True

        ' Here fragments end with a comma and no space. The leading spaces of the next fragment
        ' keep the tokens apart, e.g. "," & "   CD" gives ",   CD".
        strSQL = ""

        strSQL = strSQL & "CREATE TABLE ANNAI "
        strSQL = strSQL & "( "
        strSQL = strSQL & "   KAISYA       NUMBER(3,0)   DEFAULT 0   NOT NULL,"
        ' CD NUMBER(8,0) is narrower than TEHAI.CD but matches the width of YOYAMAIN.ANNAI.
        strSQL = strSQL & "   CD           NUMBER(8,0)   DEFAULT 0   NOT NULL,"
        strSQL = strSQL & "   NM           VARCHAR2(40)  DEFAULT ' '         ,"
        strSQL = strSQL & "   SITEN        VARCHAR2(40)  DEFAULT ' '         ,"
        strSQL = strSQL & "   TEL          VARCHAR2(18)  DEFAULT ' '         ,"
        strSQL = strSQL & "   FAX          VARCHAR2(18)  DEFAULT ' '         ,"
        strSQL = strSQL & "   TANTO        VARCHAR2(20)  DEFAULT ' '         ,"
        strSQL = strSQL & "   SETDATE      NUMBER(8,0)   DEFAULT 0           ,"
        strSQL = strSQL & "   HENDATE      NUMBER(8,0)   DEFAULT 0           ,"
        strSQL = strSQL & "   KOSDATE      NUMBER(8,0)   DEFAULT 0           ,"
        strSQL = strSQL & "   KOSTIME      NUMBER(6,0)   DEFAULT 0           ,"
        strSQL = strSQL & "   TNMTNO       NUMBER(4,0)   DEFAULT 0           ,"
        '****************************************
        '　ＰＧＭＩＤの追加
        '****************************************
        strSQL = strSQL & "   PGMID        VARCHAR2(10)  DEFAULT ' '         ,"

        ' No space is needed before CONSTRAINT because it follows a comma, which Oracle accepts as
        ' a separator.
        strSQL = strSQL & "CONSTRAINT PK_ANNAI "
        strSQL = strSQL & "    PRIMARY KEY (KAISYA,CD) "
        strSQL = strSQL & "    USING INDEX TABLESPACE MATE_INDX "
        strSQL = strSQL & "    STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "
        ' The leading spaces of the next fragment separate ")" from TABLESPACE.
        strSQL = strSQL & ") "

        strSQL = strSQL & "TABLESPACE MATE_DATA "
        strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "


        ' True only if FncSQL_write_Exec reports the CREATE as done.
        Fnc予約_案内所_Create = FncSQL_write_Exec(strSQL)

    End Function

    '----------------------------
    '　
    '　作成：予約 添乗員
    '　
    '----------------------------
    Private Function Fnc予約_添乗員_新規作成() As Boolean

        ' Same sequence again, reported on lblTENJYO for the TENJYO table.
        Fnc予約_添乗員_新規作成 = True
        '### 予約 添乗員 CHECK レイアウト関数 ###
        Const CstrSQL As String = " SELECT KAISYA FROM TENJYO WHERE ROWNUM = 1 "
        '***************************************
        'テーブル存在ＣＨＥＣＫ
        '***************************************
        Try
            With mcmdMate
                .CommandText = CstrSQL
                .Connection = mcnnMate
            End With
            ' An empty TENJYO table passes; only an error leads to creation.
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            lblTENJYO.Text = "Pass"
        Catch ex As Exception
            lblTENJYO.Text = "Working"
            lblTENJYO.Refresh()
            ' Creation is attempted once; there is no retry if it fails.
            If Fnc予約_添乗員_Create() = True Then
                lblTENJYO.Text = "ＯＫ"
                '### 20200303 ADD START 処理履歴 ###
                gobjCommDB.psbログ出力(gstrPGMID + " , 予約　添乗員　新規作成OK")
                '### 20200303 ADD E N D 処理履歴 ###
            Else
                lblTENJYO.Text = "ＮＧ"
                ' False leaves the caller to decide what to do with a missing TENJYO.
                Fnc予約_添乗員_新規作成 = False
            End If
        End Try


        ' Final repaint of lblTENJYO after either branch.
        lblTENJYO.Refresh()
    End Function

    '----------------------------
    '　
    '　作成：予約 添乗員
    '　
    '----------------------------
    Private Function Fnc予約_添乗員_Create() As Boolean

        Dim strSQL As String

        Fnc予約_添乗員_Create = True

        strSQL = ""
        ' In this function fragments start with a space instead of ending with one: " CREATE TABLE
        ' TENJYO" & " (" gives " CREATE TABLE TENJYO (".
        strSQL = strSQL & " CREATE TABLE TENJYO"
        strSQL = strSQL & " ("
        strSQL = strSQL & "    KAISYA       NUMBER(3,0)  DEFAULT 0   NOT NULL,"
        ' CD NUMBER(12,0) has the same width as YOYASUB.TEN_CD.
        strSQL = strSQL & "    CD           NUMBER(12,0) DEFAULT 0   NOT NULL,"
        strSQL = strSQL & "    NM           VARCHAR2(40) DEFAULT ' '         ,"
        strSQL = strSQL & "    TEL          VARCHAR2(18) DEFAULT ' '         ,"
        ' Unlike TEHAI and ANNAI, this table has no SITEN, FAX or TANTO columns, only NM and TEL
        ' besides the audit fields.
        strSQL = strSQL & "    SETDATE      NUMBER(8,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    HENDATE      NUMBER(8,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    KOSDATE      NUMBER(8,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    KOSTIME      NUMBER(6,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    TNMTNO       NUMBER(4,0)  DEFAULT 0           ,"
        '****************************************
        '　ＰＧＭＩＤの追加
        '****************************************
        strSQL = strSQL & "    PGMID        VARCHAR2(10) DEFAULT ' '         ,"
        strSQL = strSQL & " CONSTRAINT PK_TENJYO "
        ' Key (KAISYA, CD), the same shape as the other code tables.
        strSQL = strSQL & "     PRIMARY KEY (KAISYA,CD)"
        strSQL = strSQL & "     USING INDEX TABLESPACE MATE_INDX"
        strSQL = strSQL & "     STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0)"
        strSQL = strSQL & " )"

        strSQL = strSQL & " TABLESPACE MATE_DATA"
        ' No space is needed after TABLESPACE MATE_DATA because this fragment begins with one.
        strSQL = strSQL & " STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        ' The return value is passed through unchanged.
        Fnc予約_添乗員_Create = FncSQL_write_Exec(strSQL)

    End Function
    '----------------------------
    '　
    '　作成：予約 料理
    '　
    '----------------------------
    Private Function Fnc予約_料理_新規作成() As Boolean

        ' Probe-then-create for RYOURI, reported on lblRYOURI.
        Fnc予約_料理_新規作成 = True
        '### 予約 料理 CHECK レイアウト関数 ###
        Const CstrSQL As String = " SELECT KAISYA FROM RYOURI WHERE ROWNUM = 1 "
        '***************************************
        'テーブル存在ＣＨＥＣＫ
        '***************************************
        Try
            With mcmdMate
                .CommandText = CstrSQL
                .Connection = mcnnMate
            End With
            ' The SELECT names KAISYA, so a RYOURI table without that column is treated like a
            ' missing one.
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            lblRYOURI.Text = "Pass"
        Catch ex As Exception
            lblRYOURI.Text = "Working"
            lblRYOURI.Refresh()
            ' Fnc予約_料理_Create builds the DDL; this function only handles status and logging.
            If Fnc予約_料理_Create() = True Then
                lblRYOURI.Text = "ＯＫ"
                '### 20200303 ADD START 処理履歴 ###
                gobjCommDB.psbログ出力(gstrPGMID + " , 予約　料理　新規作成OK")
                '### 20200303 ADD E N D 処理履歴 ###
            Else
                lblRYOURI.Text = "ＮＧ"
                ' Only a failed creation clears the True set at entry.
                Fnc予約_料理_新規作成 = False
            End If
        End Try


        ' Repaint so ＯＫ, ＮＧ or Pass is shown.
        lblRYOURI.Refresh()
    End Function

    '----------------------------
    '　
    '　作成：予約 料理
    '　
    '----------------------------
    Private Function Fnc予約_料理_Create() As Boolean

        Dim strSQL As String

        Fnc予約_料理_Create = True

        strSQL = ""
        strSQL = strSQL & " CREATE TABLE RYOURI"
        strSQL = strSQL & " ("
        strSQL = strSQL & "    KAISYA       NUMBER(3,0)  DEFAULT 0   NOT NULL,"
        ' CD NUMBER(4,0) allows codes up to 9999 per KAISYA; the ..._SYO_CD columns of YOYASUB
        ' have the same width.
        strSQL = strSQL & "    CD           NUMBER(4,0)  DEFAULT 0   NOT NULL,"
        strSQL = strSQL & "    NM           VARCHAR2(40) DEFAULT ' '         ,"
        strSQL = strSQL & "    GRUP         NUMBER(2,0)  DEFAULT 0           ,"
        ' SYO_KIN and NAI_KIN are whole numbers of up to 8 digits (at most 99,999,999).
        strSQL = strSQL & "    SYO_KIN      NUMBER(8,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    NAI_KIN      NUMBER(8,0)  DEFAULT 0           ,"
        ' TENPO NUMBER(5,0) matches the width of TENPO in YOYAMAIN and YOYASUB.
        strSQL = strSQL & "    TENPO        NUMBER(5,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    SETDATE      NUMBER(8,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    HENDATE      NUMBER(8,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    KOSDATE      NUMBER(8,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    KOSTIME      NUMBER(6,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    TNMTNO       NUMBER(4,0)  DEFAULT 0           ,"
        '****************************************
        '　ＰＧＭＩＤの追加
        '****************************************
        strSQL = strSQL & "    PGMID        VARCHAR2(10) DEFAULT ' '         ,"
        strSQL = strSQL & " CONSTRAINT PK_RYOURI "
        ' Key (KAISYA, CD); GRUP and TENPO are not part of it, so they may repeat freely.
        strSQL = strSQL & "     PRIMARY KEY (KAISYA,CD)"
        strSQL = strSQL & "     USING INDEX TABLESPACE MATE_INDX"
        strSQL = strSQL & "     STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0)"
        strSQL = strSQL & " )"

        strSQL = strSQL & " TABLESPACE MATE_DATA"
        strSQL = strSQL & " STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        ' The result of the single DDL call decides ＯＫ or ＮＧ in the caller.
        Fnc予約_料理_Create = FncSQL_write_Exec(strSQL)

    End Function
    '----------------------------
    '　
    '　作成：予約 ホテル
    '　
    '----------------------------
    Private Function Fnc予約_ホテル_新規作成() As Boolean

        ' Probe-then-create for HOTEL, reported on lblHOTEL.
        Fnc予約_ホテル_新規作成 = True
        '### 予約 ホテル CHECK レイアウト関数 ###
        Const CstrSQL As String = " SELECT KAISYA FROM HOTEL WHERE ROWNUM = 1 "
        '***************************************
        'テーブル存在ＣＨＥＣＫ
        '***************************************
        Try
            With mcmdMate
                .CommandText = CstrSQL
                .Connection = mcnnMate
            End With
            ' Existence is judged only by whether this query runs without an exception.
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            lblHOTEL.Text = "Pass"
        Catch ex As Exception
            lblHOTEL.Text = "Working"
            lblHOTEL.Refresh()
            ' Reached only when the probe threw.
            If Fnc予約_ホテル_Create() = True Then
                lblHOTEL.Text = "ＯＫ"
                '### 20200303 ADD START 処理履歴 ###
                gobjCommDB.psbログ出力(gstrPGMID + " , 予約　ホテル　新規作成OK")
                '### 20200303 ADD E N D 処理履歴 ###
            Else
                lblHOTEL.Text = "ＮＧ"
                ' False means HOTEL was neither readable nor created.
                Fnc予約_ホテル_新規作成 = False
            End If
        End Try


        ' Final repaint of lblHOTEL.
        lblHOTEL.Refresh()

    End Function

    '----------------------------
    '　
    '　作成：予約 ホテル
    '　
    '----------------------------
    Private Function Fnc予約_ホテル_Create() As Boolean

        Dim strSQL As String

        Fnc予約_ホテル_Create = True

        strSQL = ""
        strSQL = strSQL & " CREATE TABLE HOTEL"
        strSQL = strSQL & " ("
        strSQL = strSQL & "    KAISYA       NUMBER(3,0)  DEFAULT 0   NOT NULL,"
        ' CD NUMBER(6,0) matches the width of YOYAMAIN.ZEN_HOTEL and TOU_HOTEL.
        strSQL = strSQL & "    CD           NUMBER(6,0)  DEFAULT 0   NOT NULL,"
        strSQL = strSQL & "    NM           VARCHAR2(40) DEFAULT ' '         ,"
        ' HOTEL and BUS have the same column list apart from the table and constraint names.
        strSQL = strSQL & "    SETDATE      NUMBER(8,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    HENDATE      NUMBER(8,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    KOSDATE      NUMBER(8,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    KOSTIME      NUMBER(6,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    TNMTNO       NUMBER(4,0)  DEFAULT 0           ,"
        '****************************************
        '　ＰＧＭＩＤの追加
        '****************************************
        strSQL = strSQL & "    PGMID        VARCHAR2(10) DEFAULT ' '         ,"
        strSQL = strSQL & " CONSTRAINT PK_HOTEL "
        ' Key (KAISYA, CD) keeps hotel codes unique per KAISYA.
        strSQL = strSQL & "     PRIMARY KEY (KAISYA,CD)"
        strSQL = strSQL & "     USING INDEX TABLESPACE MATE_INDX"
        strSQL = strSQL & "     STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0)"
        strSQL = strSQL & " )"

        strSQL = strSQL & " TABLESPACE MATE_DATA"
        strSQL = strSQL & " STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        ' The result is whatever FncSQL_write_Exec returns for this DDL.
        Fnc予約_ホテル_Create = FncSQL_write_Exec(strSQL)

    End Function
    '----------------------------
    '　
    '　作成：予約 バス会社
    '　
    '----------------------------
    Private Function Fnc予約_バス会社_新規作成() As Boolean

        ' Probe-then-create for BUS, reported on lblBUS.
        Fnc予約_バス会社_新規作成 = True
        '### 予約 バス会社 CHECK レイアウト関数 ###
        Const CstrSQL As String = " SELECT KAISYA FROM BUS WHERE ROWNUM = 1 "
        '***************************************
        'テーブル存在ＣＨＥＣＫ
        '***************************************
        Try
            With mcmdMate
                .CommandText = CstrSQL
                .Connection = mcnnMate
            End With
            ' Any error from this call, not only a missing table, leads to a CREATE attempt.
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            lblBUS.Text = "Pass"
        Catch ex As Exception
            lblBUS.Text = "Working"
            lblBUS.Refresh()
            ' Logging happens only after a successful creation, never on Pass.
            If Fnc予約_バス会社_Create() = True Then
                lblBUS.Text = "ＯＫ"
                '### 20200303 ADD START 処理履歴 ###
                gobjCommDB.psbログ出力(gstrPGMID + " , 予約　バス会社　新規作成OK")
                '### 20200303 ADD E N D 処理履歴 ###
            Else
                lblBUS.Text = "ＮＧ"
                ' Only the failed-creation path returns False.
                Fnc予約_バス会社_新規作成 = False
            End If
        End Try


        ' Final repaint of lblBUS.
        lblBUS.Refresh()
    End Function
    '----------------------------
    '　
    '　作成：予約 バス会社
    '　
    '----------------------------
    Private Function Fnc予約_バス会社_Create() As Boolean

        Dim strSQL As String

        Fnc予約_バス会社_Create = True

        strSQL = ""
        strSQL = strSQL & " CREATE TABLE BUS"
        strSQL = strSQL & " ("
        strSQL = strSQL & "    KAISYA       NUMBER(3,0)  DEFAULT 0   NOT NULL,"
        ' CD NUMBER(6,0) matches the width of YOYASUB.BUS_CD.
        strSQL = strSQL & "    CD           NUMBER(6,0)  DEFAULT 0   NOT NULL,"
        strSQL = strSQL & "    NM           VARCHAR2(40) DEFAULT ' '         ,"
        strSQL = strSQL & "    SETDATE      NUMBER(8,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    HENDATE      NUMBER(8,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    KOSDATE      NUMBER(8,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    KOSTIME      NUMBER(6,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    TNMTNO       NUMBER(4,0)  DEFAULT 0           ,"
        '****************************************
        '　ＰＧＭＩＤの追加
        '****************************************
        strSQL = strSQL & "    PGMID        VARCHAR2(10) DEFAULT ' '         ,"
        strSQL = strSQL & " CONSTRAINT PK_BUS "
        ' Key (KAISYA, CD), as in the other code tables.
        strSQL = strSQL & "     PRIMARY KEY (KAISYA,CD)"
        strSQL = strSQL & "     USING INDEX TABLESPACE MATE_INDX"
        strSQL = strSQL & "     STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0)"
        strSQL = strSQL & " )"

        strSQL = strSQL & " TABLESPACE MATE_DATA"
        strSQL = strSQL & " STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        ' Returns the DDL result directly.
        Fnc予約_バス会社_Create = FncSQL_write_Exec(strSQL)
    End Function
    '----------------------------
    '　
    '　作成：予約  予約
    '　
    '----------------------------
    Private Function Fnc予約_予約基本_新規作成() As Boolean

        ' Probe-then-create for YOYAMAIN, reported on lblYOYAMAIN.
        Fnc予約_予約基本_新規作成 = True

        '### 予約 予約 CHECK レイアウト関数 ###
        Const CstrSQL As String = " SELECT KAISYA FROM YOYAMAIN WHERE ROWNUM = 1 "
        '***************************************
        'テーブル存在ＣＨＥＣＫ
        '***************************************
        Try
            With mcmdMate
                .CommandText = CstrSQL
                .Connection = mcnnMate
            End With
            ' An empty YOYAMAIN still passes; only a failing query leads to creation.
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            lblYOYAMAIN.Text = "Pass"
        Catch ex As Exception
            lblYOYAMAIN.Text = "Working"
            lblYOYAMAIN.Refresh()
            ' Fnc予約_予約基本_Create sends one CREATE; no indexes beyond the primary key are made.
            If Fnc予約_予約基本_Create() = True Then
                lblYOYAMAIN.Text = "ＯＫ"
                '### 20200303 ADD START 処理履歴 ###
                gobjCommDB.psbログ出力(gstrPGMID + " , 予約　予約基本　新規作成OK")
                '### 20200303 ADD E N D 処理履歴 ###
            Else
                lblYOYAMAIN.Text = "ＮＧ"
                ' False leaves YOYAMAIN missing for the caller to handle.
                Fnc予約_予約基本_新規作成 = False
            End If
        End Try


        ' Final repaint of lblYOYAMAIN.
        lblYOYAMAIN.Refresh()
    End Function
    '----------------------------
    '　
    '　作成：予約 予約
    '　
    '----------------------------
    Private Function Fnc予約_予約基本_Create() As Boolean

        Dim strSQL As String

        Fnc予約_予約基本_Create = True

        strSQL = ""
        strSQL = strSQL & " CREATE TABLE YOYAMAIN"
        strSQL = strSQL & " ("
        strSQL = strSQL & "    KAISYA       NUMBER(3,0)  DEFAULT 0   NOT NULL,"
        ' TENPO is not in the key and has no NOT NULL, so it may hold NULL.
        strSQL = strSQL & "    TENPO        NUMBER(5,0)  DEFAULT 0           ,"
        ' SEQ and SUBNO are NOT NULL because, with KAISYA, they form the three-column primary key.
        strSQL = strSQL & "    SEQ          NUMBER(12,0) DEFAULT 0   NOT NULL,"
        strSQL = strSQL & "    SUBNO        NUMBER(3,0)  DEFAULT 0   NOT NULL,"
        ' KUBN, KAKUTEI and the flag columns are NUMBER(1,0), single digits from -9 to 9.
        strSQL = strSQL & "    KUBN         NUMBER(1,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    KAKUTEI      NUMBER(1,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    R_DATE       NUMBER(8,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    RS_TIME      NUMBER(6,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    BANGO        NUMBER(4,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    KYAKU        NUMBER(4,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    RYOKOU       NUMBER(16,0) DEFAULT 0           ,"
        strSQL = strSQL & "    KEN          NUMBER(4,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    R_TANTO      VARCHAR2(20) DEFAULT ' '         ,"
        ' TEHAI NUMBER(16,0) and ANNAI NUMBER(8,0) have the widths of TEHAI.CD and ANNAI.CD, but
        ' nothing in this DDL checks that a stored code exists there.
        strSQL = strSQL & "    TEHAI        NUMBER(16,0) DEFAULT 0           ,"
        strSQL = strSQL & "    T_TANTO      VARCHAR2(20) DEFAULT ' '         ,"
        strSQL = strSQL & "    ANNAI        NUMBER(8,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    SER_CODE     NUMBER(16,0) DEFAULT 0           ,"
        strSQL = strSQL & "    SERS_DATE    NUMBER(8,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    SERE_DATE    NUMBER(8,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    DANNAME1     VARCHAR2(40) DEFAULT ' '         ,"
        strSQL = strSQL & "    DANNAME2     VARCHAR2(40) DEFAULT ' '         ,"
        strSQL = strSQL & "    DANNAME3     VARCHAR2(40) DEFAULT ' '         ,"
        strSQL = strSQL & "    TEKI1_CD     NUMBER(2,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    TEKI1_NM     VARCHAR2(40) DEFAULT ' '         ,"
        strSQL = strSQL & "    TYPE_CD      NUMBER(4,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    PAT_CD       NUMBER(4,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    SYOKU_CD     NUMBER(4,0)  DEFAULT 0           ,"
        ' ZEN_HOTEL and TOU_HOTEL have the width of HOTEL.CD, again without a foreign key.
        strSQL = strSQL & "    ZEN_HOTEL    NUMBER(6,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    TOU_HOTEL    NUMBER(6,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    TEKI2_NM1    VARCHAR2(40) DEFAULT ' '         ,"
        strSQL = strSQL & "    TEKI2_NM2    VARCHAR2(40) DEFAULT ' '         ,"
        strSQL = strSQL & "    KAIKEI_CD    NUMBER(4,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    STATUS       NUMBER(4,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    KAIKEI       NUMBER(1,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    USE_FLAG     NUMBER(1,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    PRINT_FLAG   NUMBER(1,0)  DEFAULT 0           ,"
        ' MEMO1 here is VARCHAR2(50), wider than the 40 used for MEMO1 in YOYASUB.
        strSQL = strSQL & "    MEMO1        VARCHAR2(50) DEFAULT ' '         ,"
        strSQL = strSQL & "    SETDATE      NUMBER(8,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    HENDATE      NUMBER(8,0)  DEFAULT 0           ,"
        ' DELDATE is in YOYAMAIN and YOYASUB only, not in the code tables.
        strSQL = strSQL & "    DELDATE      NUMBER(8,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    KOSDATE      NUMBER(8,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    KOSTIME      NUMBER(6,0)  DEFAULT 0           ,"
        strSQL = strSQL & "    TNMTNO       NUMBER(4,0)  DEFAULT 0           ,"
        '****************************************
        '　ＰＧＭＩＤの追加
        '****************************************
        strSQL = strSQL & "    PGMID        VARCHAR2(10) DEFAULT ' '         ,"
        strSQL = strSQL & " CONSTRAINT PK_YOYAMAIN "
        ' Key (KAISYA, SEQ, SUBNO) lets several SUBNO rows share one SEQ; (1, 100, 1) and (1, 100,
        ' 2) are distinct rows.
        strSQL = strSQL & "     PRIMARY KEY (KAISYA,SEQ,SUBNO)"
        strSQL = strSQL & "     USING INDEX TABLESPACE MATE_INDX"
        ' A 10 MB first extent and 1 MB next extents, larger than the 1 MB and 10 KB used for the
        ' code tables.
        strSQL = strSQL & "     STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0)"
        strSQL = strSQL & " )"

        strSQL = strSQL & " TABLESPACE MATE_DATA"
        strSQL = strSQL & " STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "

        ' The caller shows ＯＫ or ＮＧ from this result.
        Fnc予約_予約基本_Create = FncSQL_write_Exec(strSQL)

    End Function
    '----------------------------
    '　
    '　作成：予約  明細
    '　
    '----------------------------
    Private Function Fnc予約_予約明細_新規作成() As Boolean

        ' Probe-then-create for YOYASUB, the last table in this region, reported on lblYOYASUB.
        Fnc予約_予約明細_新規作成 = True
        '### 予約 明細 CHECK レイアウト関数 ###
        Const CstrSQL As String = " SELECT KAISYA FROM YOYASUB WHERE ROWNUM = 1 "
        '***************************************
        'テーブル存在ＣＨＥＣＫ
        '***************************************
        Try
            With mcmdMate
                .CommandText = CstrSQL
                .Connection = mcnnMate
            End With
            ' As with the other tables, any exception here is taken to mean the table is missing.
            drdMate = mcmdMate.ExecuteReader
            drdMate.Close()
            lblYOYASUB.Text = "Pass"
        Catch ex As Exception
            lblYOYASUB.Text = "Working"
            lblYOYASUB.Refresh()
            ' The CREATE is attempted only after a failed probe.
            If Fnc予約_予約明細_Create() = True Then
                lblYOYASUB.Text = "ＯＫ"
                '### 20200303 ADD START 処理履歴 ###
                gobjCommDB.psbログ出力(gstrPGMID + " , 予約　予約明細　新規作成OK")
                '### 20200303 ADD E N D 処理履歴 ###
            Else
                lblYOYASUB.Text = "ＮＧ"
                ' Only a failed creation returns False.
                Fnc予約_予約明細_新規作成 = False
            End If
        End Try


        ' Final repaint of lblYOYASUB.
        lblYOYASUB.Refresh()
    End Function
    '----------------------------
    '　
    '　作成：予約 予約 明細
    '　
    '----------------------------
#Disable Warning IDE0068 ' Use Recommended Dispose Pattern
    ''' <summary>
    ''' The #Disable and #Enable pair only silences analyzer rule IDE0068 for this declaration; it
    ''' has no effect at run time.
    ''' </summary>
    Private Function Fnc予約_予約明細_Create() As Boolean
#Enable Warning IDE0068 ' Use Recommended Dispose Pattern
        Dim strSQL As String

        Fnc予約_予約明細_Create = True

        strSQL = ""
        ' The extra spaces in "CREATE TABLE   YOYASUB" are ordinary whitespace to Oracle.
        strSQL = strSQL & " CREATE TABLE   YOYASUB"
        strSQL = strSQL & " ("
        strSQL = strSQL & "    KAISYA       NUMBER(3,0)  DEFAULT 0  NOT NULL,"
        strSQL = strSQL & "    TENPO        NUMBER(5,0)  DEFAULT 0          ,"
        strSQL = strSQL & "    SEQ          NUMBER(12,0) DEFAULT 0  NOT NULL,"
        strSQL = strSQL & "    SUBNO        NUMBER(3,0)  DEFAULT 0  NOT NULL,"
        strSQL = strSQL & "    R_DATE       NUMBER(8,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    RS_TIME      NUMBER(6,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    RE_TIME      NUMBER(6,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    BIKOU        VARCHAR2(40) DEFAULT ' '       ,"
        ' Six groups follow with the same five-column shape (NIN, SYO_CD, SYO_NIN, SYO_KIN,
        ' MAI_KIN): KYA1, KYA2, KYA3, TEN, JYO and TA, 30 columns in all.
        strSQL = strSQL & "    KYA1_NIN     NUMBER(4,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    KYA1_SYO_CD  NUMBER(4,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    KYA1_SYO_NIN NUMBER(4,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    KYA1_SYO_KIN NUMBER(8,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    KYA1_MAI_KIN NUMBER(8,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    KYA2_NIN     NUMBER(4,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    KYA2_SYO_CD  NUMBER(4,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    KYA2_SYO_NIN NUMBER(4,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    KYA2_SYO_KIN NUMBER(8,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    KYA2_MAI_KIN NUMBER(8,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    KYA3_NIN     NUMBER(4,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    KYA3_SYO_CD  NUMBER(4,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    KYA3_SYO_NIN NUMBER(4,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    KYA3_SYO_KIN NUMBER(8,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    KYA3_MAI_KIN NUMBER(8,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    TEN_NIN      NUMBER(4,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    TEN_SYO_CD   NUMBER(4,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    TEN_SYO_NIN  NUMBER(4,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    TEN_SYO_KIN  NUMBER(8,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    TEN_MAI_KIN  NUMBER(8,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    JYO_NIN      NUMBER(4,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    JYO_SYO_CD   NUMBER(4,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    JYO_SYO_NIN  NUMBER(4,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    JYO_SYO_KIN  NUMBER(8,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    JYO_MAI_KIN  NUMBER(8,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    TA_NIN       NUMBER(4,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    TA_SYO_CD    NUMBER(4,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    TA_SYO_NIN   NUMBER(4,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    TA_SYO_KIN   NUMBER(8,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    TA_MAI_KIN   NUMBER(8,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    MEMO1        VARCHAR2(40) DEFAULT ' '       ,"
        strSQL = strSQL & "    MEMO2        VARCHAR2(40) DEFAULT ' '       ,"
        strSQL = strSQL & "    MEMO3        VARCHAR2(40) DEFAULT ' '       ,"
        ' BUS_CD has the width of BUS.CD, and TEN_CD below has that of TENJYO.CD; neither is
        ' declared as a foreign key.
        strSQL = strSQL & "    BUS_CD       NUMBER(6,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    BUS_DAI      NUMBER(2,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    TEN_CD       NUMBER(12,0) DEFAULT 0         ,"
        strSQL = strSQL & "    RENRAKU      VARCHAR2(20) DEFAULT ' '       ,"
        strSQL = strSQL & "    REN_TEL      VARCHAR2(18) DEFAULT ' '       ,"
        ' TANTO here is NUMBER(5,0), while the TANTO columns of TEHAI and ANNAI are VARCHAR2(20).
        strSQL = strSQL & "    TANTO        NUMBER(5,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    SYUDAN       NUMBER(2,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    HENKOU_D     NUMBER(8,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    HENKOU_T     NUMBER(6,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    YOYA_NIN     NUMBER(4,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    SETDATE      NUMBER(8,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    HENDATE      NUMBER(8,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    DELDATE      NUMBER(8,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    KOSDATE      NUMBER(8,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    KOSTIME      NUMBER(6,0)  DEFAULT 0         ,"
        strSQL = strSQL & "    TNMTNO       NUMBER(4,0)  DEFAULT 0         ,"
        '****************************************
        '　ＰＧＭＩＤの追加
        '****************************************
        strSQL = strSQL & "    PGMID        VARCHAR2(10) DEFAULT ' '       ,"
        strSQL = strSQL & " CONSTRAINT PK_YOYASUB "
        ' Same three-column key as YOYAMAIN, so a row here can carry the same key values as a
        ' YOYAMAIN row; no constraint links the two tables.
        strSQL = strSQL & "     PRIMARY KEY (KAISYA,SEQ,SUBNO)"
        strSQL = strSQL & "     USING INDEX TABLESPACE MATE_INDX"
        ' The same 10 MB and 1 MB extent sizes as YOYAMAIN.
        strSQL = strSQL & "     STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0)"
        strSQL = strSQL & " )"

        strSQL = strSQL & " TABLESPACE MATE_DATA"
        strSQL = strSQL & " STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "

        ' Returns the result of the final DDL in this region directly to Fnc予約_予約明細_新規作成.
        Fnc予約_予約明細_Create = FncSQL_write_Exec(strSQL)
    End Function

#End Region
End Class
