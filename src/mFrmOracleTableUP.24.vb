' Upgrades an Oracle schema in place from a Windows form. Each upgrade step is a Boolean function.
' Steps that need no check send DDL straight to FncSQL_write_Exec, as the HTANTO creation does.
' Others first probe the database and alter it only when the probe fails, as the SIFTTR S_TANTO
' step does. sub実行処理 starts the run after an optional Yes/No confirmation. It calls Sub処理実行_Go,
' which calls its steps in a fixed order and hands off to Go_A, then Go_B, Go_C, Go_D and Go_E,
' each called only at the end of the previous stage. The steps share the command mcmdMate, the
' connection mcnnMate, the reader drdMate, the logger gobjCommDB and the prefix gstrPGMID. The
' first step that returns False stops the whole chain.
Imports Oracle.DataAccess.Client

Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

    '******************************************************************************
    'ハンディ担当者_Create_Go
    '******************************************************************************
    Private Function Fncハンディ担当者_Create_GO() As Boolean

        Dim strSQLa As String

        Dim blnReturn = True    '返り値

        'SQL作成
        strSQLa = ""
        ' The DDL is built by plain concatenation with no line breaks, so each piece keeps a
        ' leading or trailing space or comma to keep tokens apart in the final single-line
        ' statement.
        strSQLa = strSQLa + "CREATE TABLE HTANTO "
        strSQLa = strSQLa + "( "
        ' KAISYA, TENPO and CD are NOT NULL because together they form the primary key declared
        ' below. Every other numeric column defaults to 0, while PGMID has no default and may be
        ' NULL.
        strSQLa = strSQLa + "    KAISYA               NUMBER(03,0)  NOT NULL          ,"
        strSQLa = strSQLa + "    TENPO                NUMBER(05,0)  NOT NULL          ,"
        strSQLa = strSQLa + "    CD                   NUMBER(13,0)  NOT NULL          ,"
        strSQLa = strSQLa + "    TANTO                NUMBER(13,0) DEFAULT 0          ,"
        ' The NUMBER(8,0) columns hold up to eight digits and KOSTIME up to six, with no
        ' fractional part, so any value with decimals is rounded by Oracle on insert.
        strSQLa = strSQLa + "    SETDATE              NUMBER(8,0)  DEFAULT 0          ,"
        strSQLa = strSQLa + "    HENDATE              NUMBER(8,0)  DEFAULT 0          ,"
        strSQLa = strSQLa + "    KOSDATE              NUMBER(8,0)  DEFAULT 0          ,"
        strSQLa = strSQLa + "    KOSTIME              NUMBER(6,0)  DEFAULT 0          ,"
        strSQLa = strSQLa + "    TNMTNO               NUMBER(4,0)  DEFAULT 0          ,"
        strSQLa = strSQLa + "    PGMID                VARCHAR(10)                     ,"
        ' The trailing comma after PGMID is what lets this out-of-line constraint follow the
        ' column list inside the same parentheses.
        strSQLa = strSQLa + "CONSTRAINT PK_HTANTO "
        strSQLa = strSQLa + "    PRIMARY KEY (KAISYA,TENPO,CD)"
        ' The primary key index goes in tablespace MATE_INDX with its own storage clause, apart
        ' from the table's data in MATE_DATA. PCTINCREASE 0 keeps every later extent at the NEXT
        ' size instead of letting it grow.
        strSQLa = strSQLa + "    USING INDEX TABLESPACE MATE_INDX"
        strSQLa = strSQLa + "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0)"
        strSQLa = strSQLa + ") "
        strSQLa = strSQLa + "TABLESPACE MATE_DATA "
        strSQLa = strSQLa + "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0)"

        ' Oracle rejects CREATE TABLE for a name that already exists, so whether a second run of
        ' this step counts as success depends on what FncSQL_write_Exec returns for that error.
        blnReturn = FncSQL_write_Exec(strSQLa)

        ' The function result is set by assigning to the function name, so the value from the DDL
        ' call passes straight through.
        Fncハンディ担当者_Create_GO = blnReturn

    End Function

    '******************************************************************************
    'SIFTTR_承認担当者　追加
    '******************************************************************************
    Private Function Fnc承認担当者_追加() As Boolean

        Dim strSQLa As String
        Dim blnReturn = True    '返り値

        ' The probe only tests whether column S_TANTO exists. Naming a missing column makes
        ' execution throw, and that exception is the signal used below. ROWNUM = 1 caps the work
        ' at one row, and an empty SIFTTR still runs without error, so it counts as present.
        strSQLa = " SELECT S_TANTO FROM SIFTTR WHERE ROWNUM = 1 "

        Try
            ' The shared command and connection fields are reused, so this overwrites CommandText
            ' for whichever step runs next. Every step must set its own text before executing.
            With mcmdMate
                .CommandText = strSQLa
                .Connection = mcnnMate
            End With
            ' The reader is opened only so the statement runs, and it is closed at once without
            ' reading. Success therefore means the column exists, whatever rows come back.
            drdMate = mcmdMate.ExecuteReader()
            drdMate.Close()

            '成功したかもしれんけど、存在しているのでＯＫ
            lblSIFTTR_承認担当者.Text = "Pass"

        Catch ex As Exception
            ' "Work" is shown and the label repainted before the ALTER runs, because the run is
            ' synchronous and the form would not otherwise redraw until the step ends.
            lblSIFTTR_承認担当者.Text = "Work"
            lblSIFTTR_承認担当者.Refresh()
            '無かったら追加
            If Fnc承認担当者_Add_GO() = True Then
                gobjCommDB.psbログ出力(gstrPGMID & " , SIFTTR_承認担当者　追加OK")
                lblSIFTTR_承認担当者.Text = "ＯＫ"
            Else
                lblSIFTTR_承認担当者.Text = "ＮＧ"
                ' Only this path returns False. Both the Pass path and a successful add keep the
                ' initial True, so the chain continues.
                blnReturn = False
            End If
        End Try

        ' The final repaint shows whichever of Pass, ＯＫ or ＮＧ was set above.
        lblSIFTTR_承認担当者.Refresh()
        Fnc承認担当者_追加 = blnReturn

    End Function
    '******************************************************************************
    'SIFTTR_承認担当者　追加
    '******************************************************************************
    Private Function Fnc承認担当者_Add_GO() As Boolean

        Dim strSQLa As String
        Dim blnReturn = True    '返り値

        'SQL作成
        strSQLa = ""
        ' ADD with a parenthesized list adds one NUMBER(13,0) column with no default and no NOT
        ' NULL, so existing rows get NULL in S_TANTO.
        strSQLa = "ALTER TABLE SIFTTR ADD  ( " &
                    "S_TANTO　NUMBER(13, 0) " &
                  ") " & vbCrLf

        ' The Then branch is empty on purpose. Only a False result from the executor changes the
        ' return value, which starts as True.
        If FncSQL_write_Exec(strSQLa) = True Then
        Else
            blnReturn = False
        End If

        Fnc承認担当者_Add_GO = blnReturn

    End Function
    '*****************************************************************************************************
    'sub実行処理
    '--------------------------------------------------------------------------------
    Private Sub sub実行処理()

        Dim intSyori As DialogResult

        Dim strMsg As String = ""

        ' When gblnIni実行chk is False, the confirmation dialog is skipped and control jumps to the
        ' label that starts the chain.
        If gblnIni実行chk = False Then
            '処理の最後に チェック　 不要の場合。
            GoTo RtnSub実行
        End If

        '確認メッセージ

        strMsg = "ＯｒａｃｌｅＴａｂｌｅＵｐＤａｔｅ　を実行してもいいですか？　"
        ' Only No cancels. Yes falls through to the same label the skip path jumps to, so both
        ' paths start the chain identically.
        intSyori = MessageBox.Show(strMsg, "確認", MessageBoxButtons.YesNo)
        '「いいえ」が選択された時 
        If intSyori = DialogResult.No Then
            Exit Sub
        End If

RtnSub実行:
        ' The whole upgrade runs synchronously on the UI thread from here. The form stays
        ' unresponsive apart from the explicit Refresh calls made between steps.
        Call Sub処理実行_Go()

    End Sub
    '*****************************************************************************************************
    'sub処理実行_Go()
    '--------------------------------------------------------------------------------
    Private Sub Sub処理実行_Go()

        ' Every step in this and the later stages follows one pattern. On False it writes a log
        ' line that starts with gstrPGMID and exits, which also skips every later stage because
        ' each stage is only called from the end of the one before. On True, Me.Refresh repaints
        ' the form so progress shown by the step is visible.
        If Fnc顧客_前回ポイント追加() = False Then
            ' The message is appended to gstrPGMID with no separator, unlike the " , " used in the
            ' SIFTTR step's log line.
            gobjCommDB.psbログ出力(gstrPGMID & "顧客ＭＦ　前回ポイント　追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        If Fnc産直_顧客関係追加() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "産直　顧客　追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        If Fnc産直_商品関係追加() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "産直　商品　追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        If Fnc産直_商品発注関係追加() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "産直　商品発注　追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        If Fnc産直_仕入先関係追加() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "産直　仕入先　追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        If Fnc産直_生産者品目追加() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "産直　生産者品目　追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        ' Steps run in this fixed order, so a failure here leaves all earlier steps applied and
        ' none of the later ones. A rerun starts again from the first step.
        If Fnc明細系送信フラグ再設定() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "明細系送信フラグ再設定に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        If Fnc産直追加() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "産直の追加項目設定に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '仕入先に売上部門の追加基本設定
        If Fnc仕入先_売上部門() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "仕入先に売上部門の追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        'メーカーに親ＣＤの追加
        If Fncメーカー_親CD() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "メーカーに親ＣＤの追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '店舗に財務関係の追加
        If Fnc店舗_財務() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "店舗に財務関係の追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '仕入先に印字順の追加 
        If Fnc仕入先_印字順() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "仕入先に印字順の追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '担当者に退職日の追加
        If Fnc担当者_退職日() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "担当者に退職日の追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '商品にﾏｲﾅｽ区分の追加
        If Fnc商品_ﾏｲﾅｽ区分() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "商品にﾏｲﾅｽ区分の追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        'IDX003_M2に 総仕入数量,今週売上数量,今週売上金額 の追加
        If FncIDX003_M2_今週() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "IDX003_M2に 総仕入数量,今週売上数量,今週売上金額 の追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        'IDX004_M2に 今週売上数量,今週売上金額 の追加
        If FncIDX004_M2_今週() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "IDX004_M2に 今週売上数量,今週売上金額 の追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '特売ＣＤ＞４　税込み変更追加
        If Fnc特売CD4税込み() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "特売　ＣＤ＞４　税込み　変更追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '仕入先ﾏｽﾀｰの DKEI_COMP 追加
        If Fnc仕入先_DEKI_COMP() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "仕入先ﾏｽﾀｰの DKEI_COMP 追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '仕入先ﾏｽﾀｰの UKEI_COMP 追加
        If Fnc仕入先_UEKI_COMP() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "仕入先ﾏｽﾀｰの UKEI_COMP 追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '客注ファイルの 新規作成
        If Fnc客注ファイル_新規作成() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "客注ファイルの新規作成に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        ' Reached only when every step above returned True. Go_A continues the chain with the same
        ' stop-on-first-failure rule.
        Call Sub処理実行_Go_A()

    End Sub
    '*****************************************************************************************************
    'sub処理実行_Go_A()
    '--------------------------------------------------------------------------------
    Private Sub Sub処理実行_Go_A()

        'ポイント設定の新規作成
        If Fncポイント設定_新規作成() = False Then
            ' Go_A keeps the same pattern: log with the gstrPGMID prefix and exit on False,
            ' repaint on True.
            gobjCommDB.psbログ出力(gstrPGMID & "ポイント設定の新規作成に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        'タッチパネルメンテ関連変更関数
        If Fncタッチパネルメンテ_変更メイン() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "タッチパネルメンテ関連変更に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        'タッチパネルメンテ関連追加関数
        If Fncタッチパネルメンテ_追加メイン() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "タッチパネルメンテ関連追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        'レジマスタ項目追加関数
        If Fncレジマスタ_追加メイン() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "レジマスタ項目追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        'Fnc商品付与ポイント　追加
        If Fnc商品付与ポイント() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "商品マスタの FPOINT 追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        'レジ広告文、ポイント倍セール追加
        If Fncレジ広告文() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "レジマスタの 広告文・ポイント倍セール 追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        'Fnc受注TRコメント　追加
        If Fnc受注TRコメント() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "受注明細TRの コメント 追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        'Fnc商品手数料　追加
        If Fnc商品手数料() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "商品手数料の 追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        'REQODR BARCODE追加
        If FncREQODR_BARCODE() = False Then
            '戻り値が false であれば 実行を終了する 
            Exit Sub
        Else
            ' Unlike its neighbours, a False result from FncREQODR_BARCODE exits with no log line
            ' written here, so a stop at this step leaves no message from this method.
            Me.Refresh()
        End If

        '売上明細 売変フラグ追加
        If Fnc売上明細_売変フラグ() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "売上明細 売変フラグ追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '売上明細 バーコード追加
        If Fnc売上明細_バーコード() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "売上明細 バーコード追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        'Fncレジマスタポイント倍数関連　追加
        If Fncレジマスタポイント倍数関連() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "レジマスタの ポイント倍数関連 追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If


        'シフト文字追加
        If Fncシフト文字() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "シフトMFの シフト文字 追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        ' Go_B runs only when every step of Go_A succeeded.
        Call Sub処理実行_Go_B()

    End Sub
    '*****************************************************************************************************
    'sub処理実行_Go_B()
    '--------------------------------------------------------------------------------
    Private Sub Sub処理実行_Go_B()

        'シフトTRの項目追加
        If FncシフトＴＲ＿ダケシタ() = False Then
            ' After a failure the chain exits, but columns and tables already added by earlier
            ' steps stay in the database.
            gobjCommDB.psbログ出力(gstrPGMID & "シフトTRの 項目追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If


        'シフト月間TRの 新規作成
        If Fncシフト月間ＴＲ_新規作成() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "シフト月間TRの 追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        'クラスマスターの 新規作成
        If Fncクラス項目追加() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "クラスマスターの 追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        'フォローＴａｂｌｅの新規作成
        If Fncフォロー_新規作成() = False Then
            ' From this step to Fnc受注売上共通作成, most successes do not repaint the form. Only
            ' Fnc顧客_消費税関係 and Fnc顧客_売掛関係追加 refresh, so progress may not show until one of them
            ' finishes.
            gobjCommDB.psbログ出力(gstrPGMID & "フォローＴａｂｌｅ 追加に失敗しました。")
            Exit Sub
        End If

        '取込ファイル名項目の追加
        If Fnc取込ファイル名項目追加() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "取込ファイル名項目の 追加に失敗しました。")
            Exit Sub
        End If

        '棚卸ストックの 新規作成
        If Fnc棚卸ストック作成() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "棚卸ストックの 作成に失敗しました。")
            Exit Sub
        End If

        '顧客MF顧客名2の新規作成
        If Fnc顧客MF顧客名2() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "顧客MF顧客名2の 作成に失敗しました。")
            Exit Sub
        End If

        ' A False result from Function処理実行_Go_Yoyaku stops the chain without a log line from this
        ' method.
        If Function処理実行_Go_Yoyaku() = False Then
            Exit Sub
        End If

        '商品掛率送信テーブルの新規作成
        If Fnc商品掛率送信テーブル作成() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "商品掛率送信テーブルの 作成に失敗しました。")
            Exit Sub
        End If


        '顧客ＭＦテーブルに電話連絡,顧客連絡の追加	
        If Fnc顧客_電話携帯連絡() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "顧客ＭＦテーブルに　電話連絡・顧客連絡の追加に失敗しました。")
            Exit Sub
        End If


        '受注明細ＴＲにバーコードを追加 
        If Fnc受注TR_QF関連() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "受注明細TR　QF関連の追加に失敗しました。")
            Exit Sub
        End If

        '顧客ＭＦテーブルに消費税区分・消費税計算の追加
        If Fnc顧客_消費税関係() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "顧客ＭＦテーブルに　消費税区分・消費税計算の追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '受注売上共通トランザクションの 作成
        If Fnc受注売上共通作成() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "受注売上共通トランザクションの 作成に失敗しました。")
            Exit Sub
        End If


        '受注明細ＴＲに仕入伝票番号,仕入行,仕入個数追加
        If Fnc受注TR_QF関連2() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "受注明細TRに 仕入伝票番号,仕入行,仕入個数 追加に失敗しました。")
            Exit Sub
        End If


        '顧客ＭＦテーブルに売掛関係項目の追加
        If Fnc顧客_売掛関係追加() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "顧客ＭＦテーブルに　売掛関係項目の追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        ' Go_C runs only when every step of Go_B returned True.
        Call Sub処理実行_Go_C() '可分

    End Sub
    '*****************************************************************************************************
    'sub処理実行_Go_C()
    '--------------------------------------------------------------------------------
    Private Sub Sub処理実行_Go_C()

        '予約商品マスタの 新規作成
        If Fnc予約商品マスタ_新規作成() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "予約商品マスタの 新規作成に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '売上明細歩積追加()
        If Fnc売上明細歩積() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "売上明細トランザクションに　歩積関係項目の追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '仕入伝票歩積追加()
        If Fnc仕入伝票歩積() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "仕入伝票トランザクションに　歩積関係項目の追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '移動明細歩積追加()
        If Fnc移動明細歩積() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "移動明細トランザクションに　歩積関係項目の追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '勤怠シフト月間TR項目変更
        If Fncシフト月間TR_Modify() = False Then
            ' This step changes existing columns of the monthly shift TR rather than adding them.
            ' Its log line names H_OVE_TIME and J_OVE_TIME_S.
            gobjCommDB.psbログ出力(gstrPGMID & "シフト月間TR　MODIFY(H_OVE_TIME J_OVE_TIME_S )の変更に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '受注明細ＴＲに 受注担当者,予約管理番号の追加
        If Fnc受注TR_QF関連3() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "受注明細TR　受注担当者,予約管理番号の追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '依頼主マスタの 新規作成
        If Fnc依頼主マスタ_新規作成() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "依頼主マスタの 新規作成に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '商品マスタの　歩積項目追加
        If Fnc商品マスタ歩積() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "商品マスタの 歩積項目追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '部門マスタの 歩積項目追加
        If Fnc部門マスタ歩積() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "部門マスタの 歩積項目追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '会計用歩積追加()
        If Fnc会計用歩積() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "会計用在庫テーブルの 新規作成に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        'Fnc歩積変更追加()
        If Fnc歩積変更() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "歩積変更テーブルの 新規作成に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        'Fnc格上格下歩積()
        If Fnc格上格下歩積() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "格上格下マスタの歩積項目追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '売上明細ＴＲにＱＦ関連2の項目追加
        If Fnc売上明細TR_QF関連() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "売上明細TR　QF関連の追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '顧客ポイント失効履歴項目追加()
        If Fnc顧客ポイント失効履歴追加() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "顧客ポイント失効履歴の追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '顧客名40Byte変更()
        If Fnc顧客名40Byte() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "顧客名40Byte変更に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '移動指示に直送 追加()
        If Fnc移動指示直送追加() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "移動指示に直送 追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '前捌関連追加
        If FncExec前捌対応() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "前捌関連の追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        'タッチパネル関連項目追加
        If FncExecタッチパネル_項目追加() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "タッチパネル関連項目の追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        ' Go_D runs only when every step of Go_C succeeded.
        Call Sub処理実行_Go_D()

    End Sub
    '*****************************************************************************************************
    'sub処理実行_Go_D()
    '--------------------------------------------------------------------------------
    Private Sub Sub処理実行_Go_D()

        '商品マスタの項目追加
        If Fnc商品_メモ項目追加() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "商品マスタの項目追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '仕入マスタの項目追加
        If Fnc仕入_メモ項目追加() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "仕入マスタの項目追加に失敗しました。")
            Exit Sub
        Else
            Me.Refresh()
        End If

        '依頼主マスタの項目追加
        If Fnc依頼主_カナ項目追加() = False Then
            ' From this step to the end of Go_D, successes do not call Me.Refresh, so the form is
            ' not repainted between these steps.
            gobjCommDB.psbログ出力(gstrPGMID & "依頼主マスタの項目追加に失敗しました。")
            Exit Sub
        End If

        '勤怠シフト月間TR項目変更
        If Fncシフト月間TR_Modify_76() = False Then
            ' This is the second change to the monthly shift TR in the chain, after
            ' Fncシフト月間TR_Modify in Go_C. A third, Fncシフト月間TR_Modify_A, follows later in this
            ' stage, so their relative order matters if one depends on another.
            gobjCommDB.psbログ出力(gstrPGMID & "勤怠シフト月間TRの項目変更に失敗しました。")
            Exit Sub
        End If

        '顧客マスタ 携帯区分 追加
        If FncExec顧客_携帯区分追加() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "顧客マスタ 携帯区分 追加に失敗しました。")
            Exit Sub
        End If

        '売上ローントランザクションの 新規作成
        If Fnc売上ローンTR作成() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "売上ローントランザクションの 作成に失敗しました。")
            Exit Sub
        End If

        '受注トランザクションの拡張に失敗しました()
        If Fnc受注TR_Modify() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "受注トランザクションの拡張に失敗しました。")
            Exit Sub
        End If

        '仕入マスタの項目追加
        If Fnc仕入MF_追加() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "仕入マスタの項目追加に失敗しました。")
            Exit Sub
        End If

        'クロスモール送信要求　テーブル新規作成。
        If Fncクロスモール送信_新規作成() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "クロスモール送信要求　テーブル新規作成に失敗しました。")
            Exit Sub
        End If

        '発注TRクラスCLASS追加()
        If Fnc発注TRクラス項目追加() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "発注TR クラスCLASS　追加に失敗しました。")
            Exit Sub
        End If

        '勤怠シフト月間TR項目変更
        If Fncシフト月間TR_Modify_A() = False Then
            ' This log line names K_OVE_TIME, which sets this change apart from the earlier
            ' monthly shift TR changes.
            gobjCommDB.psbログ出力(gstrPGMID & "シフト月間TR　MODIFY(K_OVE_TIME)の変更に失敗しました。")
            Exit Sub
        End If

        '友の会新規作成
        If Fnc友の会_新規作成() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "友の会_新規作成に失敗しました。")
            Exit Sub
        End If


        ' Go_E continues the chain and is reached only when every step of Go_D returned True.
        Call Sub処理実行_Go_E()

    End Sub
End Class
