' Brings the Oracle schema up to the reduced-tax-rate layout in separate steps. Each step shows
' its outcome on its own status label, and most outcomes also go to the log through gobjCommDB.
' The column additions (追加5, 10, 11) fill the shared TableUpData array with table, column and type
' text, then ask FncTable_Check whether to skip; if not, they hand the same entry count to
' FncTABLE_UP. The table creations (追加6 to 9) ask CheckTable first; if the table is absent, they
' build a CREATE TABLE statement and run it through FncSQL_write_Exec. TableUpData is shared, so
' each column step must fill its entries and pass them on before another step overwrites them.
' Every function returns False only when its change was attempted and failed, so an existing
' column or table counts as success.
Option Strict Off
Option Explicit On

Imports clsCommDB
Imports Cls共通処理
Imports clsTANTO

Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

#Region " 軽減税率対応 Fnc_軽減税率対応_追加5～追加11"
    '================================================================================
    'NAME : Fnc_軽減税率対応_追加5
    'DATE : 2019/09/25
    '================================================================================
    Private Function Fnc_軽減税率対応_追加5() As Boolean

        ' Ret starts True and becomes False only when FncTABLE_UP reports failure, so a skipped
        ' step returns True.
        Dim Ret As Boolean = True

        'パラメータ取り出し
        TableUpData(1).intFlag = 0
        ' Each entry describes one column to add to TAXMF: strTable names the table, strCULUNM the
        ' column and strteigi its type text, with intFlag set to 0 and strTeigiP left empty. MDATE
        ' is the only column given a default (0); the rest are two- or thirty-character VARCHAR2
        ' columns. The same names and types reappear in the TAXMFPR table built by 追加6, so a
        ' change here should be matched there.
        TableUpData(1).strTable = "TAXMF"
        TableUpData(1).strCULUNM = "MDATE"
        TableUpData(1).strteigi = "NUMBER(8,0) DEFAULT 0"
        TableUpData(1).strTeigiP = ""

        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "TAXMF"
        TableUpData(2).strCULUNM = "REC_MARK"
        TableUpData(2).strteigi = "VARCHAR2(2)"
        TableUpData(2).strTeigiP = ""

        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "TAXMF"
        TableUpData(3).strCULUNM = "DIS_MARK"
        TableUpData(3).strteigi = "VARCHAR2(2)"
        TableUpData(3).strTeigiP = ""

        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "TAXMF"
        TableUpData(4).strCULUNM = "DIS_TITLE"
        TableUpData(4).strteigi = "VARCHAR2(30)"
        TableUpData(4).strTeigiP = ""

        TableUpData(5).intFlag = 0
        TableUpData(5).strTable = "TAXMF"
        TableUpData(5).strCULUNM = "REC_MARK_Z"
        TableUpData(5).strteigi = "VARCHAR2(2)"
        TableUpData(5).strTeigiP = ""

        TableUpData(6).intFlag = 0
        TableUpData(6).strTable = "TAXMF"
        TableUpData(6).strCULUNM = "DIS_MARK_Z"
        TableUpData(6).strteigi = "VARCHAR2(2)"
        TableUpData(6).strTeigiP = ""

        TableUpData(7).intFlag = 0
        TableUpData(7).strTable = "TAXMF"
        TableUpData(7).strCULUNM = "DIS_TITLE_Z"
        TableUpData(7).strteigi = "VARCHAR2(30)"
        TableUpData(7).strTeigiP = ""

        TableUpData(8).intFlag = 0
        TableUpData(8).strTable = "TAXMF"
        TableUpData(8).strCULUNM = "SETUMEI_M"
        TableUpData(8).strteigi = "VARCHAR2(30)"
        TableUpData(8).strTeigiP = ""

        TableUpData(9).intFlag = 0
        TableUpData(9).strTable = "TAXMF"
        TableUpData(9).strCULUNM = "SETUMEI_Z"
        TableUpData(9).strteigi = "VARCHAR2(30)"
        TableUpData(9).strTeigiP = ""

        TableUpData(10).intFlag = 0
        TableUpData(10).strTable = "TAXMF"
        TableUpData(10).strCULUNM = "TAXTAI_MS"
        TableUpData(10).strteigi = "VARCHAR2(30)"
        TableUpData(10).strTeigiP = ""

        ' These four entries are indexed through the constants F検索, F実行, F担当 and F設定 instead of
        ' literals. The count 21 passed below assumes these constants, together with the literal
        ' indices, cover slots 1 to 21 without overlap. Changing a constant's value moves a TAXMF
        ' column to a different slot.
        TableUpData(F検索).intFlag = 0
        TableUpData(F検索).strTable = "TAXMF"
        TableUpData(F検索).strCULUNM = "TAXTAI_MO"
        TableUpData(F検索).strteigi = "VARCHAR2(30)"
        TableUpData(F検索).strTeigiP = ""

        TableUpData(F実行).intFlag = 0
        TableUpData(F実行).strTable = "TAXMF"
        TableUpData(F実行).strCULUNM = "TAXTAI_MI"
        TableUpData(F実行).strteigi = "VARCHAR2(30)"
        TableUpData(F実行).strTeigiP = ""

        TableUpData(F担当).intFlag = 0
        TableUpData(F担当).strTable = "TAXMF"
        TableUpData(F担当).strCULUNM = "TAXTAI_ZS"
        TableUpData(F担当).strteigi = "VARCHAR2(30)"
        TableUpData(F担当).strTeigiP = ""

        TableUpData(14).intFlag = 0
        TableUpData(14).strTable = "TAXMF"
        TableUpData(14).strCULUNM = "TAXTAI_ZO"
        TableUpData(14).strteigi = "VARCHAR2(30)"
        TableUpData(14).strTeigiP = ""

        TableUpData(15).intFlag = 0
        TableUpData(15).strTable = "TAXMF"
        TableUpData(15).strCULUNM = "TAXTAI_ZI"
        TableUpData(15).strteigi = "VARCHAR2(30)"
        TableUpData(15).strTeigiP = ""

        TableUpData(16).intFlag = 0
        TableUpData(16).strTable = "TAXMF"
        TableUpData(16).strCULUNM = "TAX_MS"
        TableUpData(16).strteigi = "VARCHAR2(30)"
        TableUpData(16).strTeigiP = ""

        TableUpData(F設定).intFlag = 0
        TableUpData(F設定).strTable = "TAXMF"
        TableUpData(F設定).strCULUNM = "TAX_MO"
        TableUpData(F設定).strteigi = "VARCHAR2(30)"
        TableUpData(F設定).strTeigiP = ""

        TableUpData(18).intFlag = 0
        TableUpData(18).strTable = "TAXMF"
        TableUpData(18).strCULUNM = "TAX_MI"
        TableUpData(18).strteigi = "VARCHAR2(30)"
        TableUpData(18).strTeigiP = ""

        TableUpData(19).intFlag = 0
        TableUpData(19).strTable = "TAXMF"
        TableUpData(19).strCULUNM = "TAX_ZS"
        TableUpData(19).strteigi = "VARCHAR2(30)"
        TableUpData(19).strTeigiP = ""

        TableUpData(20).intFlag = 0
        TableUpData(20).strTable = "TAXMF"
        TableUpData(20).strCULUNM = "TAX_ZO"
        TableUpData(20).strteigi = "VARCHAR2(30)"
        TableUpData(20).strTeigiP = ""

        TableUpData(21).intFlag = 0
        TableUpData(21).strTable = "TAXMF"
        TableUpData(21).strCULUNM = "TAX_ZI"
        TableUpData(21).strteigi = "VARCHAR2(30)"
        TableUpData(21).strTeigiP = ""

        '追加 20140626
        If FncTable_Check(21) = True Then

            ' FncTable_Check receives 21, the highest slot filled above; a True result skips the
            ' whole group, marks it Pass and leaves Ret True.
            lblMulti_Tax_Up5.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " ,税マスタ　追加スキップ")

        Else

            ' Otherwise the same 21 entries go to FncTABLE_UP, so the check and the update always
            ' see the same list.
            lblMulti_Tax_Up5.Text = "Working"

            If FncTABLE_UP(21) = True Then

                lblMulti_Tax_Up5.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 税マスタ　追加　ＯＫ")

            Else
                ' A failure sets the label to ＮＧ and the return value to False; unlike the skip
                ' and success paths, it writes no log line.
                Ret = False
                lblMulti_Tax_Up5.Text = "ＮＧ"
            End If

        End If

        ' Refresh forces an immediate repaint, so the final label text shows without waiting for
        ' the message loop.
        lblMulti_Tax_Up5.Refresh()

        Return Ret

    End Function

    '================================================================================
    'NAME : Fnc_軽減税率対応_追加6
    'DATE : 2019/09/25
    '================================================================================
    Private Function Fnc_軽減税率対応_追加6() As Boolean

        ' Ret first holds whether TAXMFPR already exists, then is overwritten by the CREATE
        ' result. An existing table therefore returns True, and only a failed creation returns
        ' False.
        Dim Ret As Boolean = True
        Dim Sql_w As String
        Dim SQL As String = ""
        Sql_w = ""
        '軽減税率対応用テーブル更新（税マスタ）
        'SEQUENCE ORDER =1
        '追加 20140626
        lblMulti_Tax_Up6.Text = "Working"
        Ret = CheckTable("TAXMFPR")
        If Ret = True Then
            lblMulti_Tax_Up6.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " ,税マスタ履歴 作成スキップ")
        Else
            '同じ表示テーブル作成

            SQL = ""
            ' The statement is built piece by piece, and each piece ends in a space or comma so
            ' adjacent tokens never merge; for example 'CREATE TABLE TAXMFPR ' followed by '( '
            ' yields 'CREATE TABLE TAXMFPR ( '.
            SQL = SQL & "CREATE TABLE TAXMFPR "                                         '/* 00110000 */
            SQL = SQL & "( "                                          '/* 00120000 */
            ' KAISYA and SEQ are NOT NULL because they form the primary key declared at the end;
            ' all other columns accept NULL.
            SQL = SQL & "    KAISYA          NUMBER(3,0) NOT NULL,"                      '/* 会社  KEY 00130000 */
            SQL = SQL & "    SEQ             NUMBER(8,0) NOT NULL ,"                      '/* SEQ  KEY 00130000 */
            SQL = SQL & "    PR_DATE         NUMBER(8,0)          ,"               '/* 処理日付  KEY 00130000 */
            SQL = SQL & "    PR_TIME         NUMBER(6,0)          ,"               '/* 処理時間  KEY 00130000 */
            SQL = SQL & "    PR_TANTO        NUMBER(13,0)          ,"               '/* 処理時担当者  KEY 00130000 */
            SQL = SQL & "    PR_KUBN         NUMBER(1,0)          ,"               '/* 処理区分1.add 2.update 3.delete  KEY 00130000 */
            SQL = SQL & "    CD              NUMBER(4,0)          ,"                        '/* 課税区分コード  KEY 00190000 */
            SQL = SQL & "    NM              VARCHAR2(20)         ,"                       '/* 課税区分名  KEY 00190000 */
            SQL = SQL & "    HASU            NUMBER(1,0)          ,"                        '/* 端数処理方法  KEY 00190000 */
            ' NUMBER(4,2) keeps two decimals and at most two integer digits, so RITU1 and RITU2
            ' hold values up to 99.99; 12.34 fits, but 100 is rejected by Oracle.
            SQL = SQL & "    RITU1           NUMBER(4,2)          ,"                       '/* 消費税率  KEY 00190000 */
            SQL = SQL & "    ZDATE           NUMBER(8,0)          ,"                       '/* 計上日(税率適用日付  KEY 00190000 */
            SQL = SQL & "    RITU2           NUMBER(4,2)         ,"                       '/* 消費税率（新）  KEY 00190000 */
            SQL = SQL & "    SETDATE         NUMBER(8,0)          , "
            SQL = SQL & "    HENDATE         NUMBER(8,0)          , "
            SQL = SQL & "    KOSDATE         NUMBER(8,0)          , "
            SQL = SQL & "    KOSTIME         NUMBER(6,0)          , "
            SQL = SQL & "    TNMTNO          NUMBER(4,0)        , "
            SQL = SQL & "    PGMID           VARCHAR2(10)      , "

            ' The columns from MDATE to TAX_ZI repeat, with identical types, the ones 追加5 adds to
            ' TAXMF; keep the two lists in step when either changes.
            SQL = SQL & "    MDATE           NUMBER(8,0)          , "             '/* 適用日付 KEY 00230000 */
            SQL = SQL & "    REC_MARK        VARCHAR2(2)      , "             '/* 領収書印字マーク(明細)     KEY 00240000 */
            SQL = SQL & "    DIS_MARK        VARCHAR2(2)      , "             '/* 画面表示マーク(明細)         KEY 00250000 */
            SQL = SQL & "    DIS_TITLE       VARCHAR2(30)      , "             '/* 画面タイトルコメント文字列(明細)     KEY 00260000 */
            SQL = SQL & "    REC_MARK_Z      VARCHAR2(2)      , "             '/* 領収書印字マーク(税込)     KEY 00270000 */
            SQL = SQL & "    DIS_MARK_Z      VARCHAR2(2)      , "             '/* 画面表示マーク(税込)         KEY 00280000 */
            SQL = SQL & "    DIS_TITLE_Z     VARCHAR2(30)      , "             '/* 画面タイトルコメント文字列(税込)     KEY 00290000 */
            SQL = SQL & "    SETUMEI_M       VARCHAR2(30)      , "             '/*     KEY 00290000 */
            SQL = SQL & "    SETUMEI_Z       VARCHAR2(30)      , "             '/*     KEY 00290000 */
            SQL = SQL & "    TAXTAI_MS       VARCHAR2(30)      , "             'add 20190527 40/8単一 消費・明細・基本課税・手入力領収証品名 消費税対象額(明細)　(50AH対応)
            SQL = SQL & "    TAXTAI_MO       VARCHAR2(30)      , "             'add 20190527 40/8単一 外税・明細・基本課税・手入力領収証品名 消費税対象額(明細)　(50AH対応)
            SQL = SQL & "    TAXTAI_MI       VARCHAR2(30)     , "             'add 20190527 40/8単一 内税・明細・基本課税・手入力領収証品名 消費税対象額(明細)　(50AH対応)
            SQL = SQL & "    TAXTAI_ZS       VARCHAR2(30)     , "             'add 20190527 40/8単一 消費・明細・軽減課税・手入力領収証品名 消費税対象額(明細)　(50AH対応)
            SQL = SQL & "    TAXTAI_ZO       VARCHAR2(30)     , "             'add 20190527 40/8単一 外税・明細・軽減課税・手入力領収証品名 消費税対象額(明細)　(50AH対応)
            SQL = SQL & "    TAXTAI_ZI       VARCHAR2(30)     , "             'add 20190527 40/8単一 内税・明細・軽減課税・手入力領収証品名 消費税対象額(明細)　(50AH対応)

            SQL = SQL & "    TAX_MS          VARCHAR2(30)     , "             'add 20190527 40/8単一 消費・税込・基本課税・手入力領収証品名 消費税対象額(税込)　(50AH対応)
            SQL = SQL & "    TAX_MO          VARCHAR2(30)     , "             'add 20190527 40/8単一 外税・税込・基本課税・手入力領収証品名 消費税対象額(税込)　(50AH対応)
            SQL = SQL & "    TAX_MI          VARCHAR2(30)     , "             'add 20190527 40/8単一 内税・税込・基本課税・手入力領収証品名 消費税対象額(税込)　(50AH対応)
            SQL = SQL & "    TAX_ZS          VARCHAR2(30)     , "             'add 20190527 40/8単一 消費・税込・軽減課税・手入力領収証品名 消費税対象額(税込)　(50AH対応)
            SQL = SQL & "    TAX_ZO          VARCHAR2(30)     , "             'add 20190527 40/8単一 外税・税込・軽減課税・手入力領収証品名 消費税対象額(税込)　(50AH対応)
            ' The last column still ends in a comma because the CONSTRAINT clause that follows
            ' belongs to the same parenthesised list.
            SQL = SQL & "    TAX_ZI          VARCHAR2(30)     , "             'add 20190527 40/8単一 内税・税込・軽減課税・手入力領収証品名 消費税対象額(税込)　(50AH対応)

            ' The primary key (KAISYA, SEQ) gets its index in the MATE_INDX tablespace with its
            ' own storage settings, while the table itself goes to MATE_DATA. PCTINCREASE 0 keeps
            ' each further extent at the NEXT size instead of letting it grow.
            SQL = SQL & "CONSTRAINT PK_TAXMFPR "                                       '/* 00360000 */
            SQL = SQL & "    PRIMARY KEY (KAISYA,SEQ) "                                       '/* 00370000 */
            SQL = SQL & "    USING INDEX TABLESPACE MATE_INDX "                    '/* 00380000 */
            SQL = SQL & "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "         '/* 00390000 */
            SQL = SQL & ") "                                               '/* 00400000 */
            SQL = SQL & "TABLESPACE MATE_DATA "                                       '/* 00410000 */
            SQL = SQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "            '/* 00420000 */


            ' The Boolean result of FncSQL_write_Exec becomes the function's return value.
            Ret = FncSQL_write_Exec(SQL)

            If Ret = True Then
                lblMulti_Tax_Up6.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " ,税マスタ履歴 作成　ＯＫ")
            Else
                lblMulti_Tax_Up6.Text = "ＮＧ"
                gobjCommDB.psbログ出力(gstrPGMID & " ,税マスタ履歴 追加　ＮＧ")
            End If
            ' Refresh sits inside the Else branch, so on the Pass path the label repaints only
            ' through normal message processing.
            lblMulti_Tax_Up6.Refresh()
        End If



        Return Ret

    End Function

    '================================================================================
    'NAME : Fnc_軽減税率対応_追加7
    'DATE : 2019/09/25
    '================================================================================
    Private Function Fnc_軽減税率対応_追加7() As Boolean

        ' Same pattern as 追加6: the label shows Working before the existence check, and Ret carries
        ' first the check result, then the CREATE result.
        Dim Ret As Boolean = True

        '追加 20140626
        lblMulti_Tax_Up7.Text = "Working"

        Dim SQL As String
        Dim Sql_w As String = ""
        SQL = ""
        '軽減税率対応用テーブル更新（売価変更マスタ）
        'SEQUENCE ORDER =1
        Ret = CheckTable("BAIHN_K")
        If Ret = True Then
            lblMulti_Tax_Up7.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " ,予約売価変更マスタ 作成スキップ")
        Else
            '同じ表示テーブル作成

            SQL = ""
            SQL = SQL & "CREATE TABLE BAIHN_K "                ' '/* 00110000 */
            SQL = SQL & "( "                                          '/* 00120000 */
            ' KAISYA, TENPO, CD and JAN are NOT NULL as the four-part primary key. Two rows with
            ' the same company, store and JAN but a different CD are distinct rows.
            SQL = SQL & "    KAISYA          NUMBER(3, 0) NOT NULL, "                    '/* 会社  KEY 00130000 */
            SQL = SQL & "    TENPO           NUMBER(5, 0) NOT NULL, "                    '/* 店舗  KEY 00130000 */
            SQL = SQL & "    CD              NUMBER(3, 0) NOT NULL, "                    '/* 税区分  KEY 00130000 */
            ' JAN is NUMBER(14,0), so codes of up to 14 digits are stored as integers, and any
            ' leading zeros are not kept.
            SQL = SQL & "    JAN             NUMBER(14, 0) NOT NULL        , "                    '/* 売上明細トランJAN  KEY 00130000 */
            SQL = SQL & "    STRDATE         NUMBER(8, 0)           , "                    '/* 店舗価格　適用開始期間  KEY 00130000 */
            ' NUMBER(11,2) holds up to 999999999.99 and NUMBER(9,2) up to 9999999.99, so the
            ' tax-excluded price columns have a smaller range than the tax-included ones.
            SQL = SQL & "    UKINS           NUMBER(11, 2)  , "                             '/* 単価税込  KEY 00190000 */
            SQL = SQL & "    DKINS           NUMBER(9, 2)   , "                             '/* 単価税抜  KEY 00190000 */
            SQL = SQL & "    UKIN            NUMBER(11, 2)  , "                             '/* 変更後単価（税込)  	KEY 00200000 */
            SQL = SQL & "    DKIN            NUMBER(9, 2)   , "                     '/* 変更後単価（税抜)    	KEY 00200000 */
            SQL = SQL & "    SETDATE         NUMBER(8, 0), "                                '/* 作成日  	KEY 00200000 */
            SQL = SQL & "    HENDATE         NUMBER(8, 0), "                                '/* 変更日  	KEY 00200000 */
            SQL = SQL & "    KOSDATE         NUMBER(8, 0), "                                '/* 更新日  	KEY 00200000 */
            SQL = SQL & "    KOSTIME         NUMBER(6, 0), "                                '/* 更新時刻	KEY 00200000 */
            SQL = SQL & "    TNMTNO          NUMBER(4, 0), "                                'KEY 00200000 */
            SQL = SQL & "    PGMID           VARCHAR2(10)        , "

            ' TAXNO, TAXNO2, TAXNO_D, UKINS_K2 and UKIN_K2 also appear in BAIHNPR (追加9), where
            ' they default to 0. Here they have no default, so a row inserted without them holds
            ' NULL.
            SQL = SQL & "    TAXNO           NUMBER(4, 0)         , "            '/* 消費税率区分  	KEY 00210000 */
            SQL = SQL & "    TAXNO2          NUMBER(4, 0)        , "            '/* 消費税率区分2  	KEY 00210000 */
            SQL = SQL & "    TAXNO_D         NUMBER(4, 0)         , "            '/* 消費税率区分  	KEY 00210000 */
            SQL = SQL & "    UKINS_K2        NUMBER(11, 2)         , "                             '/* 単価税込　軽減  	KEY 00200000 */
            SQL = SQL & "    UKIN_K2         NUMBER(11, 2)         , "           '/* 変更後単価（税込）　軽減  	KEY 00200000 */
            ' The constraint is written inline after the last column, which is why the UKIN_K2
            ' piece ends with a comma.
            SQL = SQL & "CONSTRAINT PK_BAIHN_K "                  '/* 00360000 */
            SQL = SQL & "    PRIMARY KEY (KAISYA,TENPO,CD,JAN) "                  '/* 00360000 */
            SQL = SQL & "    USING INDEX TABLESPACE MATE_INDX "                    '/* 00380000 */
            SQL = SQL & "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "         '/* 00390000 */
            SQL = SQL & ") "                                               '/* 00400000 */
            SQL = SQL & "TABLESPACE MATE_DATA "                                       '/* 00410000 */
            SQL = SQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "            '/* 00420000 */

            ' The CREATE result replaces the CheckTable result in Ret, so a failure here is what
            ' makes the step return False.
            Ret = FncSQL_write_Exec(SQL)

            If Ret = True Then
                lblMulti_Tax_Up7.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " ,予約売価変更マスタ 作成　ＯＫ")
            Else
                lblMulti_Tax_Up7.Text = "ＮＧ"
                gobjCommDB.psbログ出力(gstrPGMID & " ,予約売価変更マスタ 追加　ＮＧ")
            End If
            lblMulti_Tax_Up7.Refresh()

        End If

        Return Ret

    End Function

    '================================================================================
    'NAME : Fnc_軽減税率対応_追加8
    'DATE : 2019/09/25
    '================================================================================
    Private Function Fnc_軽減税率対応_追加8() As Boolean

        Dim Ret As Boolean = True

        '追加 20140626
        lblMulti_Tax_Up8.Text = "Working"

        Dim SQL As String
        Dim Sql_w As String = ""
        SQL = ""
        'SEQUENCE ORDER =1
        Ret = CheckTable("BAINM_K")
        If Ret = True Then
            lblMulti_Tax_Up8.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " ,予約売価変更名マスタ 作成スキップ")
        Else
            '同じ表示テーブル作成

            SQL = ""
            SQL = SQL & "CREATE TABLE BAINM_K "                ' '/* 00110000 */
            SQL = SQL & "( "                                          '/* 00120000 */
            ' BAINM_K is keyed by KAISYA, TENPO and CD only, allowing one NM of up to 50
            ' characters per company, store and code; unlike BAIHN_K, it has no JAN in its key.
            SQL = SQL & "    KAISYA          NUMBER(3, 0) NOT NULL , "                  '/* 会社  KEY 00130000 */
            SQL = SQL & "    TENPO           NUMBER(5, 0) NOT NULL , "                  '/* 店舗  KEY 00130000 */
            SQL = SQL & "    CD              NUMBER(3, 0) NOT NULL , "                  '/* 税区分  KEY 00130000 */
            SQL = SQL & "    STRDATE         NUMBER(8, 0)          , "                  '/* 店舗価格　適用開始期間  KEY 00130000 */
            SQL = SQL & "    NM              VARCHAR2(50)          , "
            SQL = SQL & "    SETDATE         NUMBER(8, 0)          , "
            SQL = SQL & "    HENDATE         NUMBER(8, 0)          , "
            SQL = SQL & "    KOSDATE         NUMBER(8, 0)          , "
            SQL = SQL & "    KOSTIME         NUMBER(6, 0)          , "
            SQL = SQL & "    TNMTNO          NUMBER(4, 0)          , "
            SQL = SQL & "    PGMID           VARCHAR2(10)          , "

            SQL = SQL & "CONSTRAINT PK_BAINM_K "                  ' '/* 00360000 */
            SQL = SQL & "    PRIMARY KEY (KAISYA,TENPO, CD ) " '/* 00360000 */
            SQL = SQL & "    USING INDEX TABLESPACE MATE_INDX "                    '/* 00380000 */
            SQL = SQL & "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "         '/* 00390000 */
            SQL = SQL & ") "                                               '/* 00400000 */
            SQL = SQL & "TABLESPACE MATE_DATA "                                       '/* 00410000 */
            SQL = SQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "            '/* 00420000 */
            ' Reaching this call means CheckTable returned False above; its outcome alone decides
            ' the label, the log line and the return value.
            Ret = FncSQL_write_Exec(SQL)

            If Ret = True Then
                lblMulti_Tax_Up8.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " ,予約売価変更名マスタ 作成　ＯＫ")
            Else
                lblMulti_Tax_Up8.Text = "ＮＧ"
                gobjCommDB.psbログ出力(gstrPGMID & " ,予約売価変更名マスタ 追加　ＮＧ")
            End If

            lblMulti_Tax_Up8.Refresh()
        End If


        Return Ret

    End Function

    '================================================================================
    'NAME : Fnc_軽減税率対応_追加9
    'DATE : 2019/09/25
    '================================================================================
    Private Function Fnc_軽減税率対応_追加9() As Boolean

        Dim Ret As Boolean = True

        '追加 20140626
        lblMulti_Tax_Up9.Text = "Working"

        Dim SQL As String
        Dim Sql_w As String = ""
        SQL = ""
        Ret = CheckTable("BAIHNPR")
        If Ret = True Then
            lblMulti_Tax_Up9.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " ,売価変更履歴 作成スキップ")
        Else
            '同じ表示テーブル作成

            SQL = ""
            SQL = SQL & "CREATE TABLE BAIHNPR "                ' '/* 00110000 */
            SQL = SQL & "( "                                          '/* 00120000 */
            ' The primary key spans KAISYA, SEQ, HEN_DATE, HEN_TIME and TENPO, all declared NOT
            ' NULL. SEQ here is NUMBER(9,0), one digit wider than the SEQ of TAXMFPR.
            SQL = SQL & "    KAISYA          NUMBER(3, 0) NOT NULL , "                  '/* 会社  KEY 00130000 */
            SQL = SQL & "    SEQ             NUMBER(9, 0) NOT NULL , "                   '/* SEQ  KEY 00130000 */
            SQL = SQL & "    HEN_DATE        NUMBER(8, 0) NOT NULL , "            '/* 変更日付  	KEY 00200000 */
            SQL = SQL & "    HEN_TIME        NUMBER(6, 0) NOT NULL , "                     '/* 変更時刻  	KEY 00200000 */
            SQL = SQL & "    TENPO           NUMBER(5, 0) NOT NULL , "                  '/* 店舗  KEY 00130000 */
            SQL = SQL & "    TNMNM           VARCHAR2(30)          , "
            SQL = SQL & "    REGNO           NUMBER(8, 0)          , "
            SQL = SQL & "    PRGID           VARCHAR2(20)          , "

            ' From B_TYPE on, each numeric column has DEFAULT 0 or 0.0, so an insert that names
            ' only the key columns leaves them zero rather than NULL; RIYU has no default and
            ' stays NULL.
            SQL = SQL & "    B_TYPE          NUMBER(2, 0) DEFAULT 0,"              '/* PRGID変更区分(下記参考に主な変更をコード化)  	KEY 00200000 */
            SQL = SQL & "    B_KUBN          NUMBER(2, 0) DEFAULT 0,"              '/* 上記区分(他)で更新したい時になる  	KEY 00200000 */
            SQL = SQL & "    TANTO           NUMBER(13,0) DEFAULT 0,"              '/* 旧JAN_RECから移してる  	KEY 00200000 */
            SQL = SQL & "    GO_DATE         NUMBER(8, 0) DEFAULT 0,"              '/* 発効予定日  	KEY 00200000 */
            SQL = SQL & "    JAN             NUMBER(14,0) DEFAULT 0,"
            SQL = SQL & "    IN_URITAX       NUMBER(1, 0) DEFAULT 0,"              '/*  	KEY 00200000 */
            SQL = SQL & "    IN_SIRTAX       NUMBER(1, 0) DEFAULT 0,"              '/*  	KEY 00200000 */
            ' OLD_UKIN, OLD_UKINS, UKIN and UKINS are whole numbers (NUMBER(9,0)), while the DKIN
            ' columns keep two decimals. Oracle rounds to the declared scale, so 1080.5 written to
            ' UKIN is stored as 1081.
            SQL = SQL & "    OLD_UKIN        NUMBER(9, 0) DEFAULT 0,"              '/*  	KEY 00200000 */
            SQL = SQL & "    OLD_UKINS       NUMBER(9, 0) DEFAULT 0,"              '/*  	KEY 00200000 */
            SQL = SQL & "    OLD_DKIN        NUMBER(11,2) DEFAULT 0.0,"              '/*  	KEY 00200000 */
            SQL = SQL & "    OLD_DKINS       NUMBER(11,2) DEFAULT 0.0,"              '/*  	KEY 00200000 */
            SQL = SQL & "    UKIN            NUMBER(9, 0) DEFAULT 0,"              '/*  	KEY 00200000 */
            SQL = SQL & "    UKINS           NUMBER(9, 0) DEFAULT 0,"              '/*  	KEY 00200000 */
            SQL = SQL & "    DKIN            NUMBER(11,2) DEFAULT 0.0,"              '/*  	KEY 00200000 */
            SQL = SQL & "    DKINS           NUMBER(11,2) DEFAULT 0.0,"              '/*  	KEY 00200000 */
            SQL = SQL & "    ZEIRITU         NUMBER(3, 0) DEFAULT 0,"              '/*  	KEY 00200000 */
            SQL = SQL & "    RIYU            VARCHAR2(80),"              '/*  	KEY 00200000 */
            SQL = SQL & "    YOYAKUCD        NUMBER(3, 0) DEFAULT 0,"              '/*  	KEY 00200000 */

            ' The tax-code columns and the K2 price columns match those of BAIHN_K by name.
            ' UKINS_K2 and UKIN_K2 keep NUMBER(11,2) here too, unlike the whole-number UKIN
            ' columns above.
            SQL = SQL & "    TAXNO           NUMBER(4, 0) DEFAULT 0,"
            SQL = SQL & "    TAXNO2          NUMBER(4, 0) DEFAULT 0,"
            SQL = SQL & "    TAXNO_D         NUMBER(4, 0) DEFAULT 0,"
            SQL = SQL & "    OLD_UKIN2       NUMBER(9, 0) DEFAULT 0,"              '/*  	KEY 00200000 */
            SQL = SQL & "    OLD_UKINS2      NUMBER(9, 0) DEFAULT 0,"              '/*  	KEY 00200000 */
            SQL = SQL & "    UKINS_K2        NUMBER(11, 2) DEFAULT 0.0,"              '/*  	KEY 00200000 */
            SQL = SQL & "    UKIN_K2         NUMBER(11, 2) DEFAULT 0.0,"              '/*  	KEY 00200000 */
            SQL = SQL & "CONSTRAINT PK_BAIHNPR "                  ' '/* 00360000 */
            SQL = SQL & "    PRIMARY KEY (KAISYA,SEQ,HEN_DATE,HEN_TIME, TENPO ) " '/* 00360000 */
            SQL = SQL & "    USING INDEX TABLESPACE MATE_INDX "                    '/* 00380000 */
            SQL = SQL & "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) "         '/* 00390000 */
            SQL = SQL & ") "                                               '/* 00400000 */
            SQL = SQL & "TABLESPACE MATE_DATA "                                       '/* 00410000 */
            SQL = SQL & "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) "            '/* 00420000 */
            ' As in the other creation steps, Ret now reflects only whether this CREATE statement
            ' succeeded.
            Ret = FncSQL_write_Exec(SQL)

            If Ret = True Then
                lblMulti_Tax_Up9.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " ,売価変更履歴 作成　ＯＫ")
            Else
                lblMulti_Tax_Up9.Text = "ＮＧ"
                gobjCommDB.psbログ出力(gstrPGMID & " ,売価変更履歴 追加　ＮＧ")
            End If

            lblMulti_Tax_Up9.Refresh()
        End If


        Return Ret

    End Function

    '================================================================================
    'NAME : Fnc_軽減税率対応_追加10
    'DATE : 2019/09/25
    '================================================================================
    Private Function Fnc_軽減税率対応_追加10() As Boolean

        ' Ret is False only when FncTABLE_UP fails; when the columns are already present, the step
        ' returns True.
        Dim Ret As Boolean = True

        'パラメータ取り出し
        '消費税率
        TableUpData(1).intFlag = 0
        ' Only entries 1 to 5 are rewritten for URTZM, and higher slots keep whatever an earlier
        ' step left there. The count passed below must therefore stay 5 unless more entries are
        ' filled here.
        TableUpData(1).strTable = "URTZM"
        TableUpData(1).strCULUNM = "TAXNO"
        TableUpData(1).strteigi = "NUMBER(4,0) "
        TableUpData(1).strTeigiP = ""

        '消費税率
        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "URTZM"
        TableUpData(2).strCULUNM = "TAXRATE"
        TableUpData(2).strteigi = "NUMBER(4,2) "
        ' TAXRATE is NUMBER(4,2), holding values up to 99.99; TAXNO beside it is a code of at most
        ' four digits.
        TableUpData(2).strTeigiP = ""

        'add 0810
        '消費税率（直接軽減対象品）
        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "URTZM"
        TableUpData(3).strCULUNM = "TAXNO_D"
        TableUpData(3).strteigi = "NUMBER(4,0) "
        TableUpData(3).strTeigiP = ""
        '消費税率（直接軽減対象品）
        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "URTZM"
        TableUpData(4).strCULUNM = "TAXRATE_D"
        TableUpData(4).strteigi = "NUMBER(4,2) "
        TableUpData(4).strTeigiP = ""
        '税率切り替えフラグ
        TableUpData(5).intFlag = 0
        TableUpData(5).strTable = "URTZM"
        TableUpData(5).strCULUNM = "TAXSWITCHFLAG"
        ' TAXSWITCHFLAG is NUMBER(1,0), so it accepts only a single-digit integer.
        TableUpData(5).strteigi = "NUMBER(1,0) "
        TableUpData(5).strTeigiP = ""

        '追加 20140626
        If FncTable_Check(5) = True Then

            ' One True from FncTable_Check with count 5 skips all five columns at once, so the
            ' group is handled as a unit.
            lblMulti_Tax_Up10.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " ,売上明細トラン　追加スキップ")

        Else

            lblMulti_Tax_Up10.Text = "Working"

            If FncTABLE_UP(5) = True Then

                lblMulti_Tax_Up10.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 売上明細トラン　追加　ＯＫ")

            Else
                ' As in 追加5, a failure changes only the label and the return value and writes no
                ' log line.
                Ret = False
                lblMulti_Tax_Up10.Text = "ＮＧ"
            End If

        End If

        lblMulti_Tax_Up10.Refresh()

        Return Ret

    End Function

    '================================================================================
    'NAME : Fnc_軽減税率対応_追加11
    'DATE : 2019/09/25
    '================================================================================
    Private Function Fnc_軽減税率対応_追加11() As Boolean

        ' Works like 追加10, but the five columns go to URPRM; keep the two column lists identical
        ' when either changes.
        Dim Ret As Boolean = True

        'パラメータ取り出し
        '消費税率
        TableUpData(1).intFlag = 0
        ' The entries overwrite slots 1 to 5 left by 追加10 or any earlier step, so this step must
        ' fill every slot it passes on.
        TableUpData(1).strTable = "URPRM"
        TableUpData(1).strCULUNM = "TAXNO"
        TableUpData(1).strteigi = "NUMBER(4,0) "
        TableUpData(1).strTeigiP = ""

        '消費税率
        TableUpData(2).intFlag = 0
        TableUpData(2).strTable = "URPRM"
        TableUpData(2).strCULUNM = "TAXRATE"
        TableUpData(2).strteigi = "NUMBER(4,2) "
        TableUpData(2).strTeigiP = ""
        '消費税率（直接軽減対象品）
        TableUpData(3).intFlag = 0
        TableUpData(3).strTable = "URPRM"
        TableUpData(3).strCULUNM = "TAXNO_D"
        TableUpData(3).strteigi = "NUMBER(4,0) "
        TableUpData(3).strTeigiP = ""
        '消費税率（直接軽減対象品）
        TableUpData(4).intFlag = 0
        TableUpData(4).strTable = "URPRM"
        TableUpData(4).strCULUNM = "TAXRATE_D"
        TableUpData(4).strteigi = "NUMBER(4,2) "
        TableUpData(4).strTeigiP = ""
        '税率切り替えフラグ
        TableUpData(5).intFlag = 0
        TableUpData(5).strTable = "URPRM"
        TableUpData(5).strCULUNM = "TAXSWITCHFLAG"
        TableUpData(5).strteigi = "NUMBER(1,0) "
        TableUpData(5).strTeigiP = ""

        '追加 20140626
        If FncTable_Check(5) = True Then

            ' A skip here returns True, and Ret stays at its initial value.
            lblMulti_Tax_Up11.Text = "Pass"
            gobjCommDB.psbログ出力(gstrPGMID & " ,売上明細トラン履歴　追加スキップ")

        Else

            lblMulti_Tax_Up11.Text = "Working"

            ' FncTABLE_UP receives the same count of 5 that the check used, so both see the URPRM
            ' entries only.
            If FncTABLE_UP(5) = True Then

                lblMulti_Tax_Up11.Text = "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 売上明細トラン履歴　追加　ＯＫ")

            Else
                ' A failed update returns False and shows ＮＧ, but nothing is written to the log.
                Ret = False
                lblMulti_Tax_Up11.Text = "ＮＧ"
            End If

        End If

        ' The repaint happens on every path, covering Pass, ＯＫ and ＮＧ alike.
        lblMulti_Tax_Up11.Refresh()

        Return Ret

    End Function

#End Region

End Class
