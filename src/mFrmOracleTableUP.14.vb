' Checks an Oracle schema for the tables and columns this form expects and creates whatever is
' absent, showing each step's outcome on a label. YKAIMAIN, YKAISUB and the KMF columns are probed
' with a one-row SELECT through the shared mcmdMate command on mcnnMate: if it runs, the label
' reads "Pass"; if it throws, a CREATE TABLE or ALTER TABLE ADD statement is built and run through
' FncSQL_write_Exec, and the label becomes ＯＫ or ＮＧ. SSYRITU is tested with CheckTable instead.
' For the KMF columns, Fnc顧客_電話携帯連絡 fills TableUpData slots 1 and 2, Fnc48Table_Check sets each
' slot's intFlag, and Fnc48Table_UpDate alters only the slots still flagged 0.
Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 予約会計基本　名前変更　再作成
    ''' </summary>
    ''' <returns></returns>
    Private Function Fnc予約_予約会計基本_新規作成() As Boolean
        ' ROWNUM = 1 keeps the probe to at most one row, so only whether the table and column
        ' exist matters; an empty YKAIMAIN still passes because no row is ever read.
        Dim strSQL As String = " SELECT KAISYA FROM YKAIMAIN WHERE ROWNUM = 1 "

        '************************************************************
        '予約会計基本　名前変更　再作成
        '************************************************************
        Fnc予約_予約会計基本_新規作成 = True
        ' Any exception from the probe, whatever its cause, is taken to mean the table is absent
        ' and leads to creation. The True set above stands on the Pass path and after a successful
        ' create.
        Try
            ' mcmdMate and mcnnMate are shared by every check in this file, so the CommandText set
            ' here replaces whatever the previous check left in it.
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            ' Only whether ExecuteReader throws is used; the reader is closed straight away
            ' without reading, leaving the shared drdMate free for the next check.
            drdMate = mcmdMate.ExecuteReader()
            drdMate.Close()
            '最新の時
            lblYKAIMAIN.Text = "Pass"
        Catch ex As Exception
            '最新では無い時

            lblYKAIMAIN.Text = "Working"
            ' Refresh repaints the label at once, so "Working" is visible while CREATE TABLE runs
            ' on the UI thread.
            lblYKAIMAIN.Refresh()

            'テーブル作成
            If Fnc予約_予約会計基本_Create() Then
                lblYKAIMAIN.Text = "ＯＫ"
                ' A log entry is written only after a successful creation; the Pass path logs
                ' nothing.
                gobjCommDB.psbログ出力(gstrPGMID & " , 予約　予約会計基本　新規作成OK")
            Else
                lblYKAIMAIN.Text = "ＮＧ"
                ' False is returned only when creation was tried and failed.
                Fnc予約_予約会計基本_新規作成 = False
            End If
        End Try

        ' Repaints whichever final text was set: Pass, ＯＫ or ＮＧ.
        lblYKAIMAIN.Refresh()

    End Function

    ''' <summary>
    ''' 予約会計基本を作る
    ''' </summary>
    ''' <returns></returns>
    Private Function Fnc予約_予約会計基本_Create() As Boolean
        ' This True is replaced at the end by the result of FncSQL_write_Exec, so the function
        ' reports exactly what the DDL execution reports.
        Fnc予約_予約会計基本_Create = True
        '項目追加
        Dim strCRECmd As String = ""
        ' The DDL is built by concatenation, and each fragment starts with spaces so tokens stay
        ' apart when joined, e.g. " CREATE TABLE   YKAIMAIN" & " (" gives " CREATE TABLE
        ' YKAIMAIN (".
        strCRECmd &= " CREATE TABLE   YKAIMAIN"
        strCRECmd &= " ("
        ' Only the three key columns KAISYA, SEQ and SUBNO are NOT NULL; every column here has
        ' DEFAULT 0 or ' ', so an INSERT naming just the key still fills the row.
        strCRECmd &= "    KAISYA       NUMBER(3,0)  DEFAULT 0  NOT NULL," '会社                （PK）
        strCRECmd &= "    TENPO        NUMBER(5,0)  DEFAULT 0         ," '店舗
        strCRECmd &= "    SEQ          NUMBER(12,0) DEFAULT 0  NOT NULL," '仮伝票ＳＥＱ         （PK）
        strCRECmd &= "    SUBNO        NUMBER(3,0)  DEFAULT 0  NOT NULL," 'ＳＵＢ－Ｎ０         （PK）
        ' The SYO, INN, TUI and TA groups each repeat slots 1 to 6 with the same four columns: _CD
        ' and _NIN as NUMBER(4,0) (up to 9999) and _TAN and _KIN as NUMBER(8,0), whole numbers up
        ' to 99,999,999. A matching _FLG column for each slot comes further down.
        strCRECmd &= "    SYO1_CD      NUMBER(4,0)  DEFAULT 0         ," '商品１
        strCRECmd &= "    SYO1_NIN     NUMBER(4,0)  DEFAULT 0         ," '　　点数
        strCRECmd &= "    SYO1_TAN     NUMBER(8,0)  DEFAULT 0         ," '　　単価
        strCRECmd &= "    SYO1_KIN     NUMBER(8,0)  DEFAULT 0         ," '　　金額
        strCRECmd &= "    SYO2_CD      NUMBER(4,0)  DEFAULT 0         ," '商品２
        strCRECmd &= "    SYO2_NIN     NUMBER(4,0)  DEFAULT 0         ," '　　点数
        strCRECmd &= "    SYO2_TAN     NUMBER(8,0)  DEFAULT 0         ," '　　単価
        strCRECmd &= "    SYO2_KIN     NUMBER(8,0)  DEFAULT 0         ," '　　金額
        strCRECmd &= "    SYO3_CD      NUMBER(4,0)  DEFAULT 0         ," '商品３
        strCRECmd &= "    SYO3_NIN     NUMBER(4,0)  DEFAULT 0         ," '　　点数
        strCRECmd &= "    SYO3_TAN     NUMBER(8,0)  DEFAULT 0         ," '　　単価
        strCRECmd &= "    SYO3_KIN     NUMBER(8,0)  DEFAULT 0         ," '　　金額
        strCRECmd &= "    SYO4_CD      NUMBER(4,0)  DEFAULT 0         ," '商品４
        strCRECmd &= "    SYO4_NIN     NUMBER(4,0)  DEFAULT 0         ," '　　点数
        strCRECmd &= "    SYO4_TAN     NUMBER(8,0)  DEFAULT 0         ," '　　単価
        strCRECmd &= "    SYO4_KIN     NUMBER(8,0)  DEFAULT 0         ," '　　金額
        strCRECmd &= "    SYO5_CD      NUMBER(4,0)  DEFAULT 0         ," '商品５
        strCRECmd &= "    SYO5_NIN     NUMBER(4,0)  DEFAULT 0         ," '　　点数
        strCRECmd &= "    SYO5_TAN     NUMBER(8,0)  DEFAULT 0         ," '　　単価
        strCRECmd &= "    SYO5_KIN     NUMBER(8,0)  DEFAULT 0         ," '　　金額
        strCRECmd &= "    SYO6_CD      NUMBER(4,0)  DEFAULT 0         ," '商品６
        strCRECmd &= "    SYO6_NIN     NUMBER(4,0)  DEFAULT 0         ," '　　点数
        strCRECmd &= "    SYO6_TAN     NUMBER(8,0)  DEFAULT 0         ," '　　単価
        strCRECmd &= "    SYO6_KIN     NUMBER(8,0)  DEFAULT 0         ," '　　金額
        strCRECmd &= "    INN1_CD      NUMBER(4,0)  DEFAULT 0         ," 'முㆉࠠ㤾
        strCRECmd &= "    INN1_NIN     NUMBER(4,0)  DEFAULT 0         ," '@@ǔ
        strCRECmd &= "    INN1_TAN     NUMBER(8,0)  DEFAULT 0         ," '@@戤
        strCRECmd &= "    INN1_KIN     NUMBER(8,0)  DEFAULT 0         ," '@@ׅ
        strCRECmd &= "    INN2_CD      NUMBER(4,0)  DEFAULT 0         ," 'முㆉࠠっ
        strCRECmd &= "    INN2_NIN     NUMBER(4,0)  DEFAULT 0         ," '@@ǔ
        strCRECmd &= "    INN2_TAN     NUMBER(8,0)  DEFAULT 0         ," '@@戤
        strCRECmd &= "    INN2_KIN     NUMBER(8,0)  DEFAULT 0         ," '@@ׅ
        strCRECmd &= "    INN3_CD      NUMBER(4,0)  DEFAULT 0         ," 'முㆉࠠ㤿
        strCRECmd &= "    INN3_NIN     NUMBER(4,0)  DEFAULT 0         ," '@@ǔ
        strCRECmd &= "    INN3_TAN     NUMBER(8,0)  DEFAULT 0         ," '@@戤
        strCRECmd &= "    INN3_KIN     NUMBER(8,0)  DEFAULT 0         ," '@@ׅ
        strCRECmd &= "    INN4_CD      NUMBER(4,0)  DEFAULT 0         ," 'முㆉࠠ
        strCRECmd &= "    INN4_NIN     NUMBER(4,0)  DEFAULT 0         ," '@@ǔ
        strCRECmd &= "    INN4_TAN     NUMBER(8,0)  DEFAULT 0         ," '@@戤
        strCRECmd &= "    INN4_KIN     NUMBER(8,0)  DEFAULT 0         ," '@@ׅ
        strCRECmd &= "    INN5_CD      NUMBER(4,0)  DEFAULT 0         ," 'முㆉࠠ
        strCRECmd &= "    INN5_NIN     NUMBER(4,0)  DEFAULT 0         ," '@@ǔ
        strCRECmd &= "    INN5_TAN     NUMBER(8,0)  DEFAULT 0         ," '@@戤
        strCRECmd &= "    INN5_KIN     NUMBER(8,0)  DEFAULT 0         ," '@@ׅ
        strCRECmd &= "    INN6_CD      NUMBER(4,0)  DEFAULT 0         ," 'முㆉࠠろ
        strCRECmd &= "    INN6_NIN     NUMBER(4,0)  DEFAULT 0         ," '@@ǔ
        strCRECmd &= "    INN6_TAN     NUMBER(8,0)  DEFAULT 0         ," '@@戤
        strCRECmd &= "    INN6_KIN     NUMBER(8,0)  DEFAULT 0         ," '@@ׅ
        strCRECmd &= "    TUI1_CD      NUMBER(4,0)  DEFAULT 0         ," '追加１
        strCRECmd &= "    TUI1_NIN     NUMBER(4,0)  DEFAULT 0         ," '　　点数
        strCRECmd &= "    TUI1_TAN     NUMBER(8,0)  DEFAULT 0         ," '　　単価
        strCRECmd &= "    TUI1_KIN     NUMBER(8,0)  DEFAULT 0         ," '　　金額
        strCRECmd &= "    TUI2_CD      NUMBER(4,0)  DEFAULT 0         ," '追加２
        strCRECmd &= "    TUI2_NIN     NUMBER(4,0)  DEFAULT 0         ," '　　点数
        strCRECmd &= "    TUI2_TAN     NUMBER(8,0)  DEFAULT 0         ," '　　単価
        strCRECmd &= "    TUI2_KIN     NUMBER(8,0)  DEFAULT 0         ," '　　金額
        strCRECmd &= "    TUI3_CD      NUMBER(4,0)  DEFAULT 0         ," '追加３
        strCRECmd &= "    TUI3_NIN     NUMBER(4,0)  DEFAULT 0         ," '　　点数
        strCRECmd &= "    TUI3_TAN     NUMBER(8,0)  DEFAULT 0         ," '　　単価
        strCRECmd &= "    TUI3_KIN     NUMBER(8,0)  DEFAULT 0         ," '　　金額
        strCRECmd &= "    TUI4_CD      NUMBER(4,0)  DEFAULT 0         ," '追加４
        strCRECmd &= "    TUI4_NIN     NUMBER(4,0)  DEFAULT 0         ," '　　点数
        strCRECmd &= "    TUI4_TAN     NUMBER(8,0)  DEFAULT 0         ," '　　単価
        strCRECmd &= "    TUI4_KIN     NUMBER(8,0)  DEFAULT 0         ," '　　金額
        strCRECmd &= "    TUI5_CD      NUMBER(4,0)  DEFAULT 0         ," '追加５
        strCRECmd &= "    TUI5_NIN     NUMBER(4,0)  DEFAULT 0         ," '　　点数
        strCRECmd &= "    TUI5_TAN     NUMBER(8,0)  DEFAULT 0         ," '　　単価
        strCRECmd &= "    TUI5_KIN     NUMBER(8,0)  DEFAULT 0         ," '　　金額
        strCRECmd &= "    TUI6_CD      NUMBER(4,0)  DEFAULT 0         ," '追加６
        strCRECmd &= "    TUI6_NIN     NUMBER(4,0)  DEFAULT 0         ," '　　点数
        strCRECmd &= "    TUI6_TAN     NUMBER(8,0)  DEFAULT 0         ," '　　単価
        strCRECmd &= "    TUI6_KIN     NUMBER(8,0)  DEFAULT 0         ," '　　金額
        strCRECmd &= "    TA1_CD       NUMBER(4,0)  DEFAULT 0         ," 'その他１
        strCRECmd &= "    TA1_NIN      NUMBER(4,0)  DEFAULT 0         ," '　　点数
        strCRECmd &= "    TA1_TAN      NUMBER(8,0)  DEFAULT 0         ," '　　単価
        strCRECmd &= "    TA1_KIN      NUMBER(8,0)  DEFAULT 0         ," '　　金額
        strCRECmd &= "    TA2_CD       NUMBER(4,0)  DEFAULT 0         ," 'その他２
        strCRECmd &= "    TA2_NIN      NUMBER(4,0)  DEFAULT 0         ," '　　点数
        strCRECmd &= "    TA2_TAN      NUMBER(8,0)  DEFAULT 0         ," '　　単価
        strCRECmd &= "    TA2_KIN      NUMBER(8,0)  DEFAULT 0         ," '　　金額
        strCRECmd &= "    TA3_CD       NUMBER(4,0)  DEFAULT 0         ," 'その他３
        strCRECmd &= "    TA3_NIN      NUMBER(4,0)  DEFAULT 0         ," '　　点数
        strCRECmd &= "    TA3_TAN      NUMBER(8,0)  DEFAULT 0         ," '　　単価
        strCRECmd &= "    TA3_KIN      NUMBER(8,0)  DEFAULT 0         ," '　　金額
        strCRECmd &= "    TA4_CD       NUMBER(4,0)  DEFAULT 0         ," 'その他４
        strCRECmd &= "    TA4_NIN      NUMBER(4,0)  DEFAULT 0         ," '　　点数
        strCRECmd &= "    TA4_TAN      NUMBER(8,0)  DEFAULT 0         ," '　　単価
        strCRECmd &= "    TA4_KIN      NUMBER(8,0)  DEFAULT 0         ," '　　金額
        strCRECmd &= "    TA5_CD       NUMBER(4,0)  DEFAULT 0         ," 'その他５
        strCRECmd &= "    TA5_NIN      NUMBER(4,0)  DEFAULT 0         ," '　　点数
        strCRECmd &= "    TA5_TAN      NUMBER(8,0)  DEFAULT 0         ," '　　単価
        strCRECmd &= "    TA5_KIN      NUMBER(8,0)  DEFAULT 0         ," '　　金額
        strCRECmd &= "    TA6_CD       NUMBER(4,0)  DEFAULT 0         ," 'その他６
        strCRECmd &= "    TA6_NIN      NUMBER(4,0)  DEFAULT 0         ," '　　点数
        strCRECmd &= "    TA6_TAN      NUMBER(8,0)  DEFAULT 0         ," '　　単価
        strCRECmd &= "    TA6_KIN      NUMBER(8,0)  DEFAULT 0         ," '　　金額
        ' The KAI_ columns hold amounts as NUMBER(8,0); the two _NO columns are NUMBER(16,0), so
        ' they hold up to 16 digits.
        strCRECmd &= "    KAI_GEN      NUMBER(8,0)  DEFAULT 0         ," '現金
        strCRECmd &= "    KAI_KOPU     NUMBER(8,0)  DEFAULT 0         ," 'クーポン
        strCRECmd &= "    KAI_KOPU_NO  NUMBER(16,0) DEFAULT 0         ," 'クーポン券
        strCRECmd &= "    KAI_KOPM     NUMBER(8,0)  DEFAULT 0         ," 'クレジット（ママカ
        strCRECmd &= "    KAI_KOPM_NO  NUMBER(16,0) DEFAULT 0         ," 'クレジット券(ママカード番号)
        strCRECmd &= "    KAI_URIKAKE  NUMBER(8,0)  DEFAULT 0         ," '売掛金
        strCRECmd &= "    KAI_BAU      NUMBER(8,0)  DEFAULT 0         ," 'ボー与金
        strCRECmd &= "    KAI_GOZITU    NUMBER(8,0)  DEFAULT 0        ," 'ご시
        strCRECmd &= "    KAI_GOZITU_FR NUMBER(8,0)  DEFAULT 0        ," 'ご시留守
        ' Text columns default to a single space rather than being left without a default.
        strCRECmd &= "    KAI_TEKIYOU  VARCHAR2(40) DEFAULT ' '       ," '摘要
        strCRECmd &= "    TANTO        NUMBER(5,0)  DEFAULT 0         ," '担当者
        strCRECmd &= "    TEGAI        NUMBER(8,0)  DEFAULT 0         ," '手부
        ' One NUMBER(1,0) flag per item slot, in the same group and slot order as the item
        ' columns; each holds a single digit, 0 to 9.
        strCRECmd &= "    SYO1_FLG     NUMBER(1,0)  DEFAULT 0         ," '商品１フラグ
        strCRECmd &= "    SYO2_FLG     NUMBER(1,0)  DEFAULT 0         ," '商品２フラグ
        strCRECmd &= "    SYO3_FLG     NUMBER(1,0)  DEFAULT 0         ," '商品３フラグ
        strCRECmd &= "    SYO4_FLG     NUMBER(1,0)  DEFAULT 0         ," '商品４フラグ
        strCRECmd &= "    SYO5_FLG     NUMBER(1,0)  DEFAULT 0         ," '商品５フラグ
        strCRECmd &= "    SYO6_FLG     NUMBER(1,0)  DEFAULT 0         ," '商品６フラグ
        strCRECmd &= "    INN1_FLG     NUMBER(1,0)  DEFAULT 0         ," 'முㆉࠠ㤾
        strCRECmd &= "    INN2_FLG     NUMBER(1,0)  DEFAULT 0         ," 'முㆉࠠっ
        strCRECmd &= "    INN3_FLG     NUMBER(1,0)  DEFAULT 0         ," 'முㆉࠠ㤿
        strCRECmd &= "    INN4_FLG     NUMBER(1,0)  DEFAULT 0         ," 'முㆉࠠ
        strCRECmd &= "    INN5_FLG     NUMBER(1,0)  DEFAULT 0         ," 'முㆉࠠ
        strCRECmd &= "    INN6_FLG     NUMBER(1,0)  DEFAULT 0         ," 'முㆉࠠろ
        strCRECmd &= "    TUI1_FLG     NUMBER(1,0)  DEFAULT 0         ," '追加１フラグ
        strCRECmd &= "    TUI2_FLG     NUMBER(1,0)  DEFAULT 0         ," '追加２フラグ
        strCRECmd &= "    TUI3_FLG     NUMBER(1,0)  DEFAULT 0         ," '追加３フラグ
        strCRECmd &= "    TUI4_FLG     NUMBER(1,0)  DEFAULT 0         ," '追加４フラグ
        strCRECmd &= "    TUI5_FLG     NUMBER(1,0)  DEFAULT 0         ," '追加５フラグ
        strCRECmd &= "    TUI6_FLG     NUMBER(1,0)  DEFAULT 0         ," '追加６フラグ
        strCRECmd &= "    TA1_FLG      NUMBER(1,0)  DEFAULT 0         ," 'その他１フラグ
        strCRECmd &= "    TA2_FLG      NUMBER(1,0)  DEFAULT 0         ," 'その他２フラグ
        strCRECmd &= "    TA3_FLG      NUMBER(1,0)  DEFAULT 0         ," 'その他３フラグ
        strCRECmd &= "    TA4_FLG      NUMBER(1,0)  DEFAULT 0         ," 'その他４フラグ
        strCRECmd &= "    TA5_FLG      NUMBER(1,0)  DEFAULT 0         ," 'その他５フラグ
        strCRECmd &= "    TA6_FLG      NUMBER(1,0)  DEFAULT 0         ," 'その他６フラグ
        ' SETDATE to KOSDATE are eight-digit numbers and KOSTIME is six digits; these audit
        ' columns appear with the same widths in YKAISUB.
        strCRECmd &= "    SETDATE      NUMBER(8,0)  DEFAULT 0         ," '登録日付
        strCRECmd &= "    HENDATE      NUMBER(8,0)  DEFAULT 0         ," '変更日付
        strCRECmd &= "    DELDATE      NUMBER(8,0)  DEFAULT 0         ," '削除日付
        strCRECmd &= "    KOSDATE      NUMBER(8,0)  DEFAULT 0         ," '更新日付
        strCRECmd &= "    KOSTIME      NUMBER(6,0)  DEFAULT 0         ," '更新時刻
        strCRECmd &= "    TNMTNO       NUMBER(4,0)  DEFAULT 0         ," '更新者
        ' This column line ends with a comma because the CONSTRAINT clause follows inside the same
        ' parentheses.
        strCRECmd &= "    PGMID        VARCHAR2(10) DEFAULT ' '       ," 'プログラムＩＤ

        '主キー
        strCRECmd &= " CONSTRAINT PK_YKAIMAIN "
        ' The primary key is composite, so a second row with the same KAISYA, SEQ and SUBNO is
        ' rejected, while rows sharing a SEQ differ by SUBNO.
        strCRECmd &= "     PRIMARY KEY ( KAISYA,SEQ,SUBNO )"
        ' The key index goes in tablespace MATE_INDX and the table in MATE_DATA; the statement
        ' fails if either tablespace does not exist.
        strCRECmd &= "     USING INDEX TABLESPACE MATE_INDX"
        ' Index storage starts with a 10M extent, then 1M extents; PCTINCREASE 0 keeps every later
        ' extent at 1M instead of growing.
        strCRECmd &= "     STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0)"

        ' Closes the list of columns and the constraint opened after the table name.
        strCRECmd &= " )"
        strCRECmd &= " TABLESPACE MATE_DATA"
        ' Table storage uses the same 10M, 1M and PCTINCREASE 0 settings as the index.
        strCRECmd &= " STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "

        ' A failure inside FncSQL_write_Exec comes back as False, which the caller turns into ＮＧ.
        Fnc予約_予約会計基本_Create = FncSQL_write_Exec(strCRECmd)
    End Function

    ''' <summary>
    ''' 予約会計明細　名前変更　再作成
    ''' </summary>
    ''' <returns></returns>
    Private Function Fnc予約_予約会計明細_新規作成() As Boolean
        ' Same probe pattern as for YKAIMAIN: one column, at most one row, so an empty YKAISUB
        ' still counts as present.
        Dim strSQL As String = " SELECT KAISYA FROM YKAISUB WHERE ROWNUM = 1 "

        '************************************************************
        '予約会計明細　名前変更　再作成
        '************************************************************
        Fnc予約_予約会計明細_新規作成 = True
        ' Any exception, not only a missing table, sends control to the create branch.
        Try
            ' Reuses the shared command and connection, overwriting the previous check's
            ' CommandText.
            With mcmdMate
                .CommandText = strSQL
                .Connection = mcnnMate
            End With
            ' No row is read; only whether ExecuteReader throws matters.
            drdMate = mcmdMate.ExecuteReader()
            drdMate.Close()
            '最新の時
            lblYKAISUB.Text = "Pass"
        Catch ex As Exception
            '最新では無い時

            lblYKAISUB.Text = "Working"
            ' Repaint now so "Working" shows while the table is being created.
            lblYKAISUB.Refresh()

            'テーブル作成
            If Fnc予約_予約会計明細_Create() Then
                lblYKAISUB.Text = "ＯＫ"
                ' Logged only when creation succeeds.
                gobjCommDB.psbログ出力(gstrPGMID & " , 予約　予約会計明細　新規作成OK")
            Else
                lblYKAISUB.Text = "ＮＧ"
                ' Only a failed create makes the function return False.
                Fnc予約_予約会計明細_新規作成 = False
            End If
        End Try

        ' Shows the final label state for whichever branch ran.
        lblYKAISUB.Refresh()

    End Function

    ''' <summary>
    '''　予約会計明細テーブルを作成する
    ''' </summary>
    ''' <returns></returns>
    Private Function Fnc予約_予約会計明細_Create() As Boolean
        ' Overwritten at the end by the result of FncSQL_write_Exec.
        Fnc予約_予約会計明細_Create = True
        '項目追加
        Dim strCRECmd As String = ""
        ' Every fragment starts with a space so keywords and names stay apart after concatenation.
        strCRECmd &= " CREATE TABLE   YKAISUB"
        strCRECmd &= " ("
        ' YKAISUB uses the same three-part key as YKAIMAIN, KAISYA, SEQ and SUBNO, and the same
        ' NOT NULL, DEFAULT 0 rule on the key columns.
        strCRECmd &= "    KAISYA       NUMBER(3,0)  DEFAULT 0   NOT NULL," '会社                （PK）
        strCRECmd &= "    TENPO        NUMBER(5,0)  DEFAULT 0           ," '店舗
        strCRECmd &= "    SEQ          NUMBER(12,0) DEFAULT 0   NOT NULL," '仮伝票ＳＥＱ         （PK）
        strCRECmd &= "    SUBNO        NUMBER(3,0)  DEFAULT 0   NOT NULL," 'ＳＵＢ－Ｎ０         （PK）
        ' Each category has six columns, _KIN, _RITU, _TESU, _GEN, _STMP and _SOU. Most _RITU
        ' columns are NUMBER(2,0), which holds 0 to 99, but SOU_NIN_RITU, SOU_BUS_RITU and
        ' SYO_NIN_RITU are NUMBER(8,0).
        strCRECmd &= "    SOU_URI_KIN  NUMBER(8,0)  DEFAULT 0          ," '総合売上＿金額
        strCRECmd &= "    SOU_URI_RITU NUMBER(2,0)  DEFAULT 0          ," '総合売上＿率
        strCRECmd &= "    SOU_URI_TESU NUMBER(8,0)  DEFAULT 0          ," '総合売上＿手数料
        strCRECmd &= "    SOU_URI_GEN  NUMBER(8,0)  DEFAULT 0          ," '総合売上＿現金
        strCRECmd &= "    SOU_URI_STMP NUMBER(8,0)  DEFAULT 0          ," '総合売上＿切手
        strCRECmd &= "    SOU_URI_SOU  NUMBER(8,0)  DEFAULT 0          ," '総合売上＿送料
        strCRECmd &= "    SOU_NIN_KIN  NUMBER(8,0)  DEFAULT 0          ," '総合入金＿金額
        strCRECmd &= "    SOU_NIN_RITU NUMBER(8,0)  DEFAULT 0          ," '総合入金＿率
        strCRECmd &= "    SOU_NIN_TESU NUMBER(8,0)  DEFAULT 0          ," '総合入金＿手数料
        strCRECmd &= "    SOU_NIN_GEN  NUMBER(8,0)  DEFAULT 0          ," '総合入金＿現金
        strCRECmd &= "    SOU_NIN_STMP NUMBER(8,0)  DEFAULT 0          ," '総合入金＿切手
        strCRECmd &= "    SOU_NIN_SOU  NUMBER(8,0)  DEFAULT 0          ," '総合入金＿送料
        strCRECmd &= "    SOU_BUS_KIN  NUMBER(8,0)  DEFAULT 0          ," '総合物品券入金＿金額
        strCRECmd &= "    SOU_BUS_RITU NUMBER(8,0)  DEFAULT 0          ," '総合物品券入金＿率
        strCRECmd &= "    SOU_BUS_TESU NUMBER(8,0)  DEFAULT 0          ," '総合物品券入金＿手数料
        strCRECmd &= "    SOU_BUS_GEN  NUMBER(8,0)  DEFAULT 0          ," '総合物品券入金＿現金
        strCRECmd &= "    SOU_BUS_STMP NUMBER(8,0)  DEFAULT 0          ," '総合物品券入金＿切手
        strCRECmd &= "    SOU_BUS_SOU  NUMBER(8,0)  DEFAULT 0          ," '総合物品券入金＿送料
        ' The SYO_ categories follow the same six-column pattern, each with its own prefix.
        strCRECmd &= "    SYO_SYO_KIN  NUMBER(8,0)  DEFAULT 0          ," '商品券入金＿金額
        strCRECmd &= "    SYO_SYO_RITU NUMBER(2,0)  DEFAULT 0          ," '商品券入金＿率
        strCRECmd &= "    SYO_SYO_TESU NUMBER(8,0)  DEFAULT 0          ," '商品券入金＿手数料
        strCRECmd &= "    SYO_SYO_GEN  NUMBER(8,0)  DEFAULT 0          ," '商品券入金＿現金
        strCRECmd &= "    SYO_SYO_STMP NUMBER(8,0)  DEFAULT 0          ," '商品券入金＿切手
        strCRECmd &= "    SYO_SYO_SOU  NUMBER(8,0)  DEFAULT 0          ," '商品券入金＿送料
        strCRECmd &= "    SYO_INN_KIN  NUMBER(8,0)  DEFAULT 0          ," '印紙入金＿金額
        strCRECmd &= "    SYO_INN_RITU NUMBER(2,0)  DEFAULT 0          ," '印紙入金＿率
        strCRECmd &= "    SYO_INN_TESU NUMBER(8,0)  DEFAULT 0          ," '印紙入金＿手数料
        strCRECmd &= "    SYO_INN_GEN  NUMBER(8,0)  DEFAULT 0          ," '印紙入金＿現金
        strCRECmd &= "    SYO_INN_STMP NUMBER(8,0)  DEFAULT 0          ," '印紙入金＿切手
        strCRECmd &= "    SYO_INN_SOU  NUMBER(8,0)  DEFAULT 0          ," '印紙入金＿送料
        strCRECmd &= "    SYO_TUI_KIN  NUMBER(8,0)  DEFAULT 0          ," '追加入金＿金額
        strCRECmd &= "    SYO_TUI_RITU NUMBER(2,0)  DEFAULT 0          ," '追加入金＿率
        strCRECmd &= "    SYO_TUI_TESU NUMBER(8,0)  DEFAULT 0          ," '追加入金＿手数料
        strCRECmd &= "    SYO_TUI_GEN  NUMBER(8,0)  DEFAULT 0          ," '追加入金＿現金
        strCRECmd &= "    SYO_TUI_STMP NUMBER(8,0)  DEFAULT 0          ," '追加入金＿切手
        strCRECmd &= "    SYO_TUI_SOU  NUMBER(8,0)  DEFAULT 0          ," '追加入金＿送料
        strCRECmd &= "    SYO_NIN_KIN  NUMBER(8,0)  DEFAULT 0          ," '入金作業入金＿金額
        strCRECmd &= "    SYO_NIN_RITU NUMBER(8,0)  DEFAULT 0          ," '入金作業入金＿率
        strCRECmd &= "    SYO_NIN_TESU NUMBER(8,0)  DEFAULT 0          ," '入金作業入金＿手数料
        strCRECmd &= "    SYO_NIN_GEN  NUMBER(8,0)  DEFAULT 0          ," '入金作業入金＿現金
        strCRECmd &= "    SYO_NIN_STMP NUMBER(8,0)  DEFAULT 0          ," '入金作業入金＿切手
        strCRECmd &= "    SYO_NIN_SOU  NUMBER(8,0)  DEFAULT 0          ," '入金作業入金＿送料
        ' The three TA_URI groups differ only in their digit; a fourth group would need all six
        ' columns added the same way.
        strCRECmd &= "    TA_URI1_KIN  NUMBER(8,0)  DEFAULT 0          ," 'その他売上１＿金額
        strCRECmd &= "    TA_URI1_RITU NUMBER(2,0)  DEFAULT 0          ," 'その他売上１＿率
        strCRECmd &= "    TA_URI1_TESU NUMBER(8,0)  DEFAULT 0          ," 'その他売上１＿手数料
        strCRECmd &= "    TA_URI1_GEN  NUMBER(8,0)  DEFAULT 0          ," 'その他売上１＿現金
        strCRECmd &= "    TA_URI1_STMP NUMBER(8,0)  DEFAULT 0          ," 'その他売上１＿切手
        strCRECmd &= "    TA_URI1_SOU  NUMBER(8,0)  DEFAULT 0          ," 'その他売上１＿送料
        strCRECmd &= "    TA_URI2_KIN  NUMBER(8,0)  DEFAULT 0          ," 'その他売上２＿金額
        strCRECmd &= "    TA_URI2_RITU NUMBER(2,0)  DEFAULT 0          ," 'その他売上２＿率
        strCRECmd &= "    TA_URI2_TESU NUMBER(8,0)  DEFAULT 0          ," 'その他売上２＿手数料
        strCRECmd &= "    TA_URI2_GEN  NUMBER(8,0)  DEFAULT 0          ," 'その他売上２＿現金
        strCRECmd &= "    TA_URI2_STMP NUMBER(8,0)  DEFAULT 0          ," 'その他売上２＿切手
        strCRECmd &= "    TA_URI2_SOU  NUMBER(8,0)  DEFAULT 0          ," 'その他売上２＿送料
        strCRECmd &= "    TA_URI3_KIN  NUMBER(8,0)  DEFAULT 0          ," 'その他売上３＿金額
        strCRECmd &= "    TA_URI3_RITU NUMBER(2,0)  DEFAULT 0          ," 'その他売上３＿率
        strCRECmd &= "    TA_URI3_TESU NUMBER(8,0)  DEFAULT 0          ," 'その他売上３＿手数料
        strCRECmd &= "    TA_URI3_GEN  NUMBER(8,0)  DEFAULT 0          ," 'その他売上３＿現金
        strCRECmd &= "    TA_URI3_STMP NUMBER(8,0)  DEFAULT 0          ," 'その他売上３＿切手
        strCRECmd &= "    TA_URI3_SOU  NUMBER(8,0)  DEFAULT 0          ," 'その他売上３＿送料
        ' The SEI_ group has no _KIN or _RITU column, only the last four of the six.
        strCRECmd &= "    SEI_TESU     NUMBER(8,0)  DEFAULT 0          ," '請求＿手数料
        strCRECmd &= "    SEI_GEN      NUMBER(8,0)  DEFAULT 0          ," '請求＿現金
        strCRECmd &= "    SEI_STMP     NUMBER(8,0)  DEFAULT 0          ," '請求＿切手
        strCRECmd &= "    SEI_SOU      NUMBER(8,0)  DEFAULT 0          ," '請求＿送料
        ' TEKI11 and TEKI12 are VARCHAR2(50) with a one-space default, wider than KAI_TEKIYOU's 40
        ' in YKAIMAIN.
        strCRECmd &= "    TEKI11       VARCHAR2(50) DEFAULT ' '        ," '摘要
        ' The T-prefixed columns repeat the SOU_URI and SOU_NIN groups with the same types,
        ' including TSOU_NIN_RITU as NUMBER(8,0).
        strCRECmd &= "    TSOU_URI_KIN  NUMBER(8,0) DEFAULT 0          ," '前日総合売上＿金額
        strCRECmd &= "    TSOU_URI_RITU NUMBER(2,0) DEFAULT 0          ," '前日総合売上＿率
        strCRECmd &= "    TSOU_URI_TESU NUMBER(8,0) DEFAULT 0          ," '前日総合売上＿手数料
        strCRECmd &= "    TSOU_URI_GEN  NUMBER(8,0) DEFAULT 0          ," '前日総合売上＿現金
        strCRECmd &= "    TSOU_URI_STMP NUMBER(8,0) DEFAULT 0          ," '前日総合売上＿切手
        strCRECmd &= "    TSOU_URI_SOU  NUMBER(8,0) DEFAULT 0          ," '前日総合売上＿送料
        strCRECmd &= "    TSOU_NIN_KIN  NUMBER(8,0) DEFAULT 0          ," '前日総合入金＿金額
        strCRECmd &= "    TSOU_NIN_RITU NUMBER(8,0) DEFAULT 0          ," '前日総合入金＿率
        strCRECmd &= "    TSOU_NIN_TESU NUMBER(8,0) DEFAULT 0          ," '前日総合入金＿手数料
        strCRECmd &= "    TSOU_NIN_GEN  NUMBER(8,0) DEFAULT 0          ," '前日総合入金＿現金
        strCRECmd &= "    TSOU_NIN_STMP NUMBER(8,0) DEFAULT 0          ," '前日総合入金＿切手
        strCRECmd &= "    TSOU_NIN_SOU  NUMBER(8,0) DEFAULT 0          ," '前日総合入金＿送料
        strCRECmd &= "    TEKI12       VARCHAR2(50) DEFAULT ' '        ," '原状回復
        strCRECmd &= "    SETDATE      NUMBER(8,0)  DEFAULT 0          ," '登録日付
        strCRECmd &= "    HENDATE      NUMBER(8,0)  DEFAULT 0          ," '変更日付
        strCRECmd &= "    DELDATE      NUMBER(8,0)  DEFAULT 0          ," '削除日付
        strCRECmd &= "    KOSDATE      NUMBER(8,0)  DEFAULT 0          ," '更新日付
        strCRECmd &= "    KOSTIME      NUMBER(6,0)  DEFAULT 0          ," '更新時刻
        strCRECmd &= "    TNMTNO       NUMBER(4,0)  DEFAULT 0          ," '更新者
        ' The trailing comma is needed because the CONSTRAINT clause follows inside the same
        ' column list.
        strCRECmd &= "    PGMID        VARCHAR2(10) DEFAULT ' '        ," 'プログラムＩＤ

        '主キー
        strCRECmd &= " CONSTRAINT PK_YKAISUB "
        ' A duplicate KAISYA, SEQ and SUBNO combination is rejected by this key.
        strCRECmd &= "     PRIMARY KEY ( KAISYA,SEQ,SUBNO )"
        strCRECmd &= "     USING INDEX TABLESPACE MATE_INDX"
        ' Index extents start at 10M and then stay at 1M because PCTINCREASE is 0.
        strCRECmd &= "     STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0)"

        strCRECmd &= " )"
        strCRECmd &= " TABLESPACE MATE_DATA"
        ' Table storage matches the index settings.
        strCRECmd &= " STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "

        ' The creation result is returned as is, and the caller turns it into ＯＫ or ＮＧ.
        Fnc予約_予約会計明細_Create = FncSQL_write_Exec(strCRECmd)
    End Function

    ''' <summary>
    ''' 商品掛率　送信テーブル作成
    ''' </summary>
    ''' <returns></returns>
    Private Function Fnc商品掛率送信テーブル作成() As Boolean
        ' strRES stays "Pass" when CheckTable reports that SSYRITU already exists, so no DDL runs.
        Dim strRES As String = "Pass"

        Fnc商品掛率送信テーブル作成 = True

        If Fnc商品掛率送信テーブル作成 Then

            'テーブル作成
            If Not CheckTable("SSYRITU") Then
                ' The table is created only when CheckTable reports it absent, and the create
                ' result becomes the function's result.
                Fnc商品掛率送信テーブル作成 = FncCreateTableSSYRITU()
                If Fnc商品掛率送信テーブル作成 Then
                    ' ＯＫ is set only after a creation that succeeded.
                    strRES = "ＯＫ"
                End If
            End If

        End If

        ' Any False result, whatever strRES held, is shown as ＮＧ.
        If Fnc商品掛率送信テーブル作成 = False Then
            strRES = "ＮＧ"
        End If
        ' Only the ＯＫ case writes a log line; Pass and ＮＧ log nothing.
        Select Case strRES
            Case "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 商品掛率送信テーブル 作成OK")
        End Select

        ' The label shows one of Pass, ＯＫ or ＮＧ, and Refresh paints it at once.
        lblSSYRITU.Text = strRES
        lblSSYRITU.Refresh()

    End Function

    '商品掛率送信テーブルを作成する
    Private Function FncCreateTableSSYRITU() As Boolean

        Dim strSQL As String

        ' These fragments have no leading spaces, so tokens are kept apart by the parentheses and
        ' by spaces inside the fragments, e.g. ")" & "TABLESPACE MATE_DATA " gives ")TABLESPACE
        ' MATE_DATA ".
        strSQL = "CREATE TABLE SSYRITU"
        strSQL = strSQL & "("
        ' Unlike YKAIMAIN and YKAISUB, no column here has a DEFAULT, so columns left out of an
        ' INSERT are NULL and the four key columns must always be supplied.
        strSQL = strSQL & "    KAISYA                   NUMBER(3,0)   NOT NULL,"
        strSQL = strSQL & "    TENPO                    NUMBER(5,0)   NOT NULL,"
        strSQL = strSQL & "    MAIN                     NUMBER(13,0)  NOT NULL,"
        strSQL = strSQL & "    SUB                      NUMBER(13,0)  NOT NULL,"
        strSQL = strSQL & "    NM                       VARCHAR2(20)          ,"
        ' RITU NUMBER(5,2) holds values up to 999.99; UKIN and UKINS NUMBER(11,2) hold up to
        ' 999,999,999.99.
        strSQL = strSQL & "    RITU                     NUMBER(5,2)           ,"
        strSQL = strSQL & "    UKIN                     NUMBER(11,2)          ,"
        strSQL = strSQL & "    UKINS                    NUMBER(11,2)          ,"
        strSQL = strSQL & "    SETDATE                  NUMBER(8,0)          ,"
        strSQL = strSQL & "    HENDATE                  NUMBER(8,0)          ,"
        strSQL = strSQL & "    KOSDATE                  NUMBER(8,0)          ,"
        strSQL = strSQL & "    KOSTIME                  NUMBER(6,0)          ,"
        strSQL = strSQL & "    TNMTNO                   NUMBER(4,0)          ,"
        strSQL = strSQL & "    PGMID                    VARCHAR2(10)         ,"
        ' DELFLAG NUMBER(1) holds one digit; this table has DELFLAG but no DELDATE column.
        strSQL = strSQL & "    DELFLAG                  NUMBER(1)           ,"
        strSQL = strSQL & " CONSTRAINT PK_SSYRITU"
        ' The key has four parts, so there is one row for each KAISYA, TENPO, MAIN and SUB
        ' combination.
        strSQL = strSQL & "    PRIMARY KEY (KAISYA,TENPO,MAIN,SUB)"        '主キー広告
        strSQL = strSQL & "    USING INDEX TABLESPACE MATE_INDX" '添え字　表領域名		
        strSQL = strSQL & "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0)"
        strSQL = strSQL & ")"
        strSQL = strSQL & "TABLESPACE MATE_DATA "
        ' The table storage is smaller than the index storage: a 1M initial extent and 10K later
        ' extents, against 10M and 1M for the index.
        strSQL = strSQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "

        ' The creation result goes back to Fnc商品掛率送信テーブル作成, which maps it to ＯＫ or ＮＧ.
        FncCreateTableSSYRITU = FncSQL_write_Exec(strSQL)

    End Function

    ''' <summary>
    ''' 顧客　電話連絡　携帯連絡　項目追加
    ''' </summary>
    ''' <returns></returns>
    Private Function Fnc顧客_電話携帯連絡() As Boolean

        ' Set True here, but not reassigned anywhere below, so the outcome shows only on
        ' lblTelKei_Ren.
        Fnc顧客_電話携帯連絡 = True

        ' Slots 1 and 2 of the shared TableUpData array are filled here and read by
        ' Fnc48Table_Check and Fnc48Table_UpDate; intFlag starts at 0 and the check sets it.
        TableUpData(1).intFlag = 0
        TableUpData(1).strTable = "KMF"
        TableUpData(1).strCULUNM = "TEL_REN"
        ' strteigi is appended as is after the column name in ALTER TABLE ADD. Because of DEFAULT
        ' 0, rows already in KMF get 0 in the new column.
        TableUpData(1).strteigi = "NUMBER(01,0) DEFAULT 0"

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "KMF"
        TableUpData(2).strCULUNM = "KEI_REN"
        TableUpData(2).strteigi = "NUMBER(01,0) DEFAULT 0"

        '*************************
        '48テーブル項目CHECK
        '*************************
        If Fnc48Table_Check() Then
            '最新の時
            lblTelKei_Ren.Text = "Pass"
        Else
            '*************************
            '48テーブルDB項目作成
            '*************************
            If Fnc48Table_UpDate() Then
                'OK
                lblTelKei_Ren.Text = "ＯＫ"
                ' A log line is written only after the ALTER statements succeed; when both columns
                ' already exist nothing is logged.
                gobjCommDB.psbログ出力(gstrPGMID & " ,顧客MF　項目追加OK")
            Else
                'NG
                lblTelKei_Ren.Text = "ＮＧ"
            End If
        End If

        ' Repaints whichever of Pass, ＯＫ or ＮＧ was set.
        lblTelKei_Ren.Refresh()

    End Function

    ''' <summary>
    ''' ７０追加テーブル項目CHECK
    ''' </summary>
    ''' <returns></returns>
    Private Function Fnc48Table_Check() As Boolean

        ' True is the starting value; the flag tests at the end decide the result.
        Fnc48Table_Check = True

        Dim ii As Integer

        ' The bounds 1 To 2 match the two slots filled by the caller; a third column would need
        ' its own slot and a higher bound here and in Fnc48Table_UpDate.
        For ii = 1 To 2

            'SQL文の作成と実行
            Dim strSQL As String
            ' The table and column names are joined straight into the text, e.g. " SELECT TEL_REN
            ' FROM KMF WHERE ROWNUM = 1 ".
            strSQL = " SELECT " & TableUpData(ii).strCULUNM & " FROM " & TableUpData(ii).strTable & " WHERE ROWNUM = 1 "

            ' Any exception is read as the column being absent and leaves the slot's flag at 0.
            Try
                With mcmdMate
                    .CommandText = strSQL
                    .Connection = mcnnMate
                End With
                drdMate = mcmdMate.ExecuteReader()
                drdMate.Close()
                ' A flag of 1 tells Fnc48Table_UpDate to skip this slot.
                TableUpData(ii).intFlag = 1
            Catch ex As Exception
                TableUpData(ii).intFlag = 0
                '最新では無い時
            End Try
        Next

        ' True only when both flags are 1. If TEL_REN exists but KEI_REN does not, the flags are 1
        ' and 0, so the result is False and only KEI_REN is added later.
        If TableUpData(1).intFlag = 1 Then
            If TableUpData(2).intFlag <> 1 Then
                Fnc48Table_Check = False
            End If
        Else
            Fnc48Table_Check = False
        End If

    End Function


    ''' <summary>
    ''' ７０項目　機能拡張　テーブル作成
    ''' 48Table_性別〜
    ''' </summary>
    ''' <returns></returns>
    Private Function Fnc48Table_UpDate() As Boolean

        ' Set False only when an ALTER fails; if every slot is already flagged 1, nothing runs and
        ' the result stays True.
        Fnc48Table_UpDate = True

        For ii As Integer = 1 To 2
            ' Only slots left at 0 by Fnc48Table_Check are altered, so a column that already
            ' exists is never added twice.
            If TableUpData(ii).intFlag = 0 Then
                '項目追加
                Dim strAddCmd As String
                ' For slot 2 this builds "ALTER TABLE KMF  ADD ( KEI_REN NUMBER(01,0) DEFAULT 0 )
                ' " followed by a CRLF.
                strAddCmd = "ALTER TABLE " & TableUpData(ii).strTable & "  ADD ( "
                strAddCmd &= TableUpData(ii).strCULUNM & " " & TableUpData(ii).strteigi & " ) " & vbCrLf
                If FncSQL_write_Exec(strAddCmd) Then
                    '成功
                Else
                    Fnc48Table_UpDate = False
                    ' The first failure stops the loop, so if slot 1 fails slot 2 is not tried,
                    ' and a column added before the failure stays in place.
                    Exit For
                End If
            End If
        Next

    End Function

End Class
