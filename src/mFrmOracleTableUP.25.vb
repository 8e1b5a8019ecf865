' Runs a long, fixed order of step functions from this form against an Oracle database, and
' separately sets up the HOLDTZT and HOLDTZM tables. Sub処理実行_Go_E, _Go_F, _Go_G and _Go_H form one
' chain. Each calls its step functions in order, repaints the form after each step that returns
' True, and hands on to the next Sub only when its own last step succeeds. The first step that
' returns False is written to the log through gobjCommDB.psbログ出力, prefixed with gstrPGMID, and
' nothing after it in the chain runs. FncExec前捌対応 works on its own: it creates HOLDTZT and HOLDTZM
' when CheckTable reports them missing, adds two HOLDTZT columns when Check reports them missing,
' and reports each step as Pass, ＯＫ or ＮＧ on lbl前捌 and in the log.
Option Strict Off
Option Explicit On

Partial Public Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the 29 steps Fnc_軽減税率対応_追加1 through 追加29 strictly in order. Each If sits inside the
    ''' previous one's True branch, so a step runs only when every earlier step returned True. When
    ''' all 29 succeed it calls Sub処理実行_Go_F. On the first False it writes that step's message from
    ''' the matching Else and returns, and Go_F, Go_G and Go_H are never reached. To insert a step,
    ''' nest a new If at the right depth and place its Else at the same depth in the unwinding block
    ''' below.
    ''' </summary>
    Private Sub Sub処理実行_Go_E()
        '****************************************************************************************
        '*　機能：　軽減税率対応
        '*
        '*　戻値：　無し
        '*
        '*　機能：
        '****************************************************************************************
        'システムマスタ 軽減税率対応 項目追加
        If Fnc_軽減税率対応_追加1() = True Then
            ' Control.Refresh repaints the form at once. The steps run one after another on the UI
            ' thread without yielding, so without these calls the window would not redraw until
            ' the whole chain had finished. Every later Refresh() in these stages serves the same
            ' purpose.
            Refresh()

            '部門マスタ 軽減税率対応 項目追加
            If Fnc_軽減税率対応_追加2() = True Then
                Refresh()

                '商品マスタ 軽減税率対応 項目追加
                If Fnc_軽減税率対応_追加3() = True Then
                    Refresh()

                    '特売マスタ 軽減税率対応 項目追加
                    If Fnc_軽減税率対応_追加4() = True Then
                        Refresh()

                        '税マスタ 軽減税率対応 項目追加
                        If Fnc_軽減税率対応_追加5() = True Then
                            Refresh()

                            '税マスタ履歴 軽減税率対応 テーブル作成
                            If Fnc_軽減税率対応_追加6() = True Then
                                Refresh()

                                '予約売価変更 軽減税率対応 テーブル作成
                                If Fnc_軽減税率対応_追加7() = True Then
                                    Refresh()

                                    '予約売価変更名 軽減税率対応 テーブル作成
                                    If Fnc_軽減税率対応_追加8() = True Then
                                        Refresh()

                                        '売価変更履歴 軽減税率対応 項目追加
                                        If Fnc_軽減税率対応_追加9() = True Then
                                            Refresh()

                                            '売上明細トラン 軽減税率対応 項目追加
                                            If Fnc_軽減税率対応_追加10() = True Then
                                                Refresh()

                                                '売上明細トラン履歴 軽減税率対応 項目追加
                                                If Fnc_軽減税率対応_追加11() = True Then
                                                    Refresh()

                                                    '仕入明細トラン 軽減税率対応 項目追加
                                                    If Fnc_軽減税率対応_追加12() = True Then
                                                        Refresh()

                                                        '仕入明細トラン履歴 軽減税率対応 項目追加
                                                        If Fnc_軽減税率対応_追加13() = True Then
                                                            Refresh()

                                                            '移動明細トラン 軽減税率対応 項目追加
                                                            If Fnc_軽減税率対応_追加14() = True Then
                                                                Refresh()

                                                                '移動明細トラン履歴 軽減税率対応 項目追加
                                                                If Fnc_軽減税率対応_追加15() = True Then
                                                                    Refresh()

                                                                    '棚卸明細トラン 軽減税率対応 項目追加
                                                                    If Fnc_軽減税率対応_追加16() = True Then
                                                                        Refresh()

                                                                        '棚卸明細トラン履歴 軽減税率対応 項目追加
                                                                        If Fnc_軽減税率対応_追加17() = True Then
                                                                            Refresh()

                                                                            '棚卸明細BK 軽減税率対応 項目追加
                                                                            If Fnc_軽減税率対応_追加18() = True Then
                                                                                Refresh()

                                                                                '在庫明細トラン履歴 軽減税率対応 項目追加
                                                                                If Fnc_軽減税率対応_追加19() = True Then
                                                                                    Refresh()

                                                                                    '前捌明細トラン 軽減税率対応 項目追加
                                                                                    If Fnc_軽減税率対応_追加20() = True Then
                                                                                        Refresh()

                                                                                        '商品履歴 軽減税率対応 項目追加
                                                                                        If Fnc_軽減税率対応_追加21() = True Then
                                                                                            Refresh()

                                                                                            '税マスタ送信 軽減税率対応 項目追加
                                                                                            If Fnc_軽減税率対応_追加22() = True Then
                                                                                                Refresh()

                                                                                                '売価変更履歴SEQ 項目追加
                                                                                                If Fnc_軽減税率対応_追加23() = True Then
                                                                                                    Refresh()

                                                                                                    '商品マスタ送信 項目追加
                                                                                                    If Fnc_軽減税率対応_追加24() = True Then
                                                                                                        Refresh()

                                                                                                        '部門マスタ送信 項目追加
                                                                                                        If Fnc_軽減税率対応_追加25() = True Then
                                                                                                            Refresh()

                                                                                                            '特売マスタ送信 項目追加
                                                                                                            If Fnc_軽減税率対応_追加26() = True Then
                                                                                                                Refresh()

                                                                                                                '取置明細 軽減税率対応 項目追加
                                                                                                                If Fnc_軽減税率対応_追加27() = True Then
                                                                                                                    Refresh()

                                                                                                                    '棚卸明細BK 軽減税率対応 項目追加
                                                                                                                    If Fnc_軽減税率対応_追加28() = True Then
                                                                                                                        Refresh()

                                                                                                                        '発注トラン 軽減税率対応 項目追加
                                                                                                                        If Fnc_軽減税率対応_追加29() = True Then
                                                                                                                            Refresh()

                                                                                                                            ' Reached only after all 29 steps returned True.
                                                                                                                            ' Go_F continues the chain and, if it succeeds in
                                                                                                                            ' full, leads on to Go_G and Go_H.
                                                                                                                            Call Sub処理実行_Go_F()
                                                                                                                        Else
                                                                                                                            ' The Else branches from here down pair with the If
                                                                                                                            ' statements above in reverse order: this innermost
                                                                                                                            ' one belongs to step 29 and the outermost, at the
                                                                                                                            ' bottom, to step 1. Each branch only writes a log
                                                                                                                            ' line, so the form itself shows nothing more after
                                                                                                                            ' a failure.
                                                                                                                            gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 仕入合計追加情報 テーブル作成に失敗しました。")
                                                                                                                        End If

                                                                                                                    Else
                                                                                                                        gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 発注トラン 項目追加に失敗しました。")
                                                                                                                    End If

                                                                                                                Else
                                                                                                                    gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 棚卸明細BK 項目追加に失敗しました。")
                                                                                                                End If

                                                                                                            Else
                                                                                                                gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 取置明細 項目追加に失敗しました。")
                                                                                                            End If

                                                                                                        Else
                                                                                                            gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 特売マスタ送信 項目追加に失敗しました。")
                                                                                                        End If

                                                                                                    Else
                                                                                                        gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 部門マスタ送信 項目追加に失敗しました。")
                                                                                                    End If

                                                                                                Else
                                                                                                    gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 商品マスタ送信 項目追加に失敗しました。")
                                                                                                End If

                                                                                            Else
                                                                                                gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 売価変更履歴SEQ 追加に失敗しました。")
                                                                                            End If

                                                                                        Else
                                                                                            gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 税マスタ送信 追加に失敗しました。")
                                                                                        End If

                                                                                    Else
                                                                                        gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 商品履歴 項目追加に失敗しました。")
                                                                                    End If

                                                                                Else
                                                                                    gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 前捌明細トラン 項目追加に失敗しました。")
                                                                                End If

                                                                            Else
                                                                                gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 在庫明細トラン履歴 項目追加に失敗しました。")
                                                                            End If

                                                                        Else
                                                                            gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 棚卸明細トラン履歴 項目追加に失敗しました。")
                                                                        End If

                                                                    Else
                                                                        gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 棚卸明細トラン 項目追加に失敗しました。")
                                                                    End If

                                                                Else
                                                                    gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 移動明細トラン履歴 項目追加に失敗しました。")
                                                                End If

                                                            Else
                                                                gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 移動明細トラン 項目追加に失敗しました。")
                                                            End If

                                                        Else
                                                            gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 仕入明細トラン履歴 項目追加に失敗しました。")
                                                        End If

                                                    Else
                                                        gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 仕入明細トラン 項目追加に失敗しました。")
                                                    End If

                                                Else
                                                    gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 売上明細トラン履歴 項目追加に失敗しました。")
                                                End If

                                            Else
                                                gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 売上明細トラン 項目追加に失敗しました。")
                                            End If

                                        Else
                                            gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 売価変更履歴 項目追加に失敗しました。")
                                        End If

                                    Else
                                        gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 予約売価変更名 テーブル作成に失敗しました。")
                                    End If

                                Else
                                    gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 予約売価変更の テーブル作成に失敗しました。")
                                End If

                            Else
                                gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 税マスタ履歴の テーブル作成に失敗しました。")
                            End If

                        Else
                            gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 税マスタの 項目追加に失敗しました。")
                        End If

                    Else
                        gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 特売マスタの 項目追加に失敗しました。")
                    End If

                Else
                    gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 商品マスタの 項目追加に失敗しました。")
                End If

            Else
                gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 部門マスタの 項目追加に失敗しました。")
            End If

        Else
            ' Step 1 returned False, so no other step of this stage, or of any later stage, was
            ' run.
            gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 システムマスタの 項目追加に失敗しました。")
        End If
    End Sub

    ''' <summary>
    ''' Second stage, entered only from the end of Go_E. It runs seventeen steps in nested order,
    ''' from Fnc在庫TRクラス項目追加 to Fnc営業日_営業時間, including Fnc_軽減税率対応_追加30 and steps whose log messages
    ''' speak of creating tables, such as Fnc商品カタログ_新規作成 and Fncハンディ担当者_Create. When all seventeen
    ''' return True it calls Sub処理実行_Go_G. The first False is logged by its own Else branch and ends
    ''' the whole run.
    ''' </summary>
    Private Sub Sub処理実行_Go_F()
        '****************************************************************************************
        '*　機能：　発注対応
        '*
        '*　戻値：　無し
        '*
        '*　機能：
        '****************************************************************************************
        '在庫TR クラスCLASS　追加
        If Fnc在庫TRクラス項目追加() = True Then
            Refresh()

            '商品カタログ_新規作成
            If Fnc商品カタログ_新規作成() = True Then
                Refresh()

                '軽減税率対応 受注明細 項目追加
                If Fnc_軽減税率対応_追加30() = True Then
                    Refresh()

                    '売上明細TR 受注TR 商品カタログ番号　追加
                    If Fnc_売上TR_受注TR_商品カタログ番号_追加() = True Then
                        Refresh()

                        '売上明細TR 掛率　追加
                        If Fnc_売上TR_掛率_追加() = True Then
                            Refresh()

                            '酒税報告書用 追加
                            If Fnc_酒税法人フリガナ_追加() = True Then
                                Refresh()

                                '特売トランザクション　項目追加
                                If FncTokbiAddItem() = True Then
                                    Refresh()

                                    '担当者生体情報マスタ_新規作成
                                    If Fnc担当者生体情報マスタ_新規作成() = True Then
                                        Refresh()

                                        '仕入先 発注複税可 追加
                                        If Fnc_仕入先_発注複税可_追加() = True Then
                                            Refresh()

                                            'シフト月間TR MODIFY(WARI_DAY)の変更
                                            If Fncシフト月間TR_Modify_Wari_Day() = True Then
                                                Refresh()

                                                'P_TNDER TEN_AFLG 項目追加
                                                If FncP_TNDERItem() = True Then
                                                    Refresh()

                                                    'STENDERテーブル作成
                                                    If CreateSTNDER() = True Then
                                                        Refresh()

                                                        '仕入明細合計　登録時間 追加
                                                        If Fnc_仕入登録時間_追加() = True Then
                                                            Refresh()

                                                            '売上明細_割引セールコード 追加
                                                            If Fnc売上明細_割引セールコード() = True Then
                                                                Refresh()

                                                                'ハンディ担当者(HTANTO)
                                                                If Fncハンディ担当者_Create() = True Then
                                                                    Refresh()

                                                                    ' pnlNextPage is shown only once every step up to
                                                                    ' and including Fncハンディ担当者_Create has succeeded.
                                                                    ' Nothing in this chain hides it again, so it stays
                                                                    ' visible even if 承認担当者 or 営業時間 fails after it. Its
                                                                    ' own Refresh repaints the panel straight away, just
                                                                    ' as the form's Refresh does.
                                                                    pnlNextPage.Visible = True
                                                                    pnlNextPage.Refresh()

                                                                    '承認担当者　追加
                                                                    If Fnc承認担当者_追加() = True Then
                                                                        Refresh()

                                                                        '営業日MF　営業時間　追加
                                                                        If Fnc営業日_営業時間() = True Then
                                                                            Refresh()

                                                                            ' Reached only when all seventeen steps of this
                                                                            ' stage, and so all 29 steps of Go_E before them,
                                                                            ' returned True.
                                                                            Call Sub処理実行_Go_G()

                                                                        Else
                                                                            gobjCommDB.psbログ出力(gstrPGMID & "営業日MF　営業時間　追加に失敗しました。")
                                                                        End If

                                                                    Else
                                                                        gobjCommDB.psbログ出力(gstrPGMID & "シフトＴＲ 承認担当者追加に失敗しました。")
                                                                    End If

                                                                Else
                                                                    gobjCommDB.psbログ出力(gstrPGMID & "ハンディ担当者(HTANTO)テーブル作成に失敗しました。。")
                                                                End If

                                                            Else
                                                                gobjCommDB.psbログ出力(gstrPGMID & "売上明細_割引セールコード 追加に失敗しました。")
                                                            End If

                                                        Else
                                                            gobjCommDB.psbログ出力(gstrPGMID & "仕入明細合計　登録時間 追加に失敗しました。")
                                                        End If

                                                    Else
                                                        gobjCommDB.psbログ出力(gstrPGMID & "STENDERテーブル作成に失敗しました。")
                                                    End If

                                                Else
                                                    gobjCommDB.psbログ出力(gstrPGMID & "P_TNDER TEN_AFLG 項目追加に失敗しました。")
                                                End If

                                            Else
                                                gobjCommDB.psbログ出力(gstrPGMID & "シフト月間TR　MODIFY(WARI_DAY)の変更に失敗しました。")
                                            End If

                                        Else
                                            gobjCommDB.psbログ出力(gstrPGMID & "仕入先 発注複税可 追加に失敗しました。")
                                        End If

                                    Else
                                        gobjCommDB.psbログ出力(gstrPGMID & "担当者生体情報マスタ 新規作成に失敗しました。")
                                    End If

                                Else
                                    gobjCommDB.psbログ出力(gstrPGMID & "特売トランザクション 項目追加に失敗しました。")
                                End If

                            Else
                                gobjCommDB.psbログ出力(gstrPGMID & "酒税報告書用 項目追加に失敗しました。")
                            End If

                        Else
                            gobjCommDB.psbログ出力(gstrPGMID & "売上明細 受注 項目追加に失敗しました。")
                        End If

                    Else
                        gobjCommDB.psbログ出力(gstrPGMID & "売上/受注/仕入明細 商品カタログ番号 項目追加に失敗しました。")
                    End If

                Else
                    gobjCommDB.psbログ出力(gstrPGMID & "軽減税率対応 受注明細 項目追加に失敗しました。")
                End If

            Else
                gobjCommDB.psbログ出力(gstrPGMID & "商品カタログ_新規作成に失敗しました。")
            End If

        Else
            gobjCommDB.psbログ出力(gstrPGMID & "在庫TR クラスCLASS　追加に失敗しました。")
        End If

    End Sub

    ''' <summary>
    ''' Third stage, entered only from the end of Go_F. It runs fourteen steps in nested order, from
    ''' Fncその他_Value3Value4 to Fnc仕入先_ｲﾝﾎﾞｲｽ, with the same rules as the earlier stages: repaint
    ''' after each success, log and stop at the first False, and call Sub処理実行_Go_H only when all
    ''' fourteen succeed.
    ''' </summary>
    Private Sub Sub処理実行_Go_G()
        '****************************************************************************************
        '*　機能：　発注複税対応
        '*
        '*　戻値：　無し
        '*
        '*　機能：
        '****************************************************************************************
        'その他マスタVAL3,VAL4　追加
        If Fncその他_Value3Value4() = True Then
            Refresh()
            '価格変更TR　新規作成
            If Fnc価格変更ＴＲ_新規() = True Then
                Refresh()

                '仕入MF　外市　追加
                If FncSIIRE_外市() = True Then
                    Refresh()
                    '免税電子化関連　追加
                    If Fnc_免税電子化関連() = True Then
                        Refresh()

                        'P_TNDERTAddItemPRitu追加　追加
                        If FncP_TNDERAddItemPRitu() = True Then
                            Refresh()
                            'SYOHN_CrossMall　追加
                            If FncSYOHN_CrossMall() = True Then
                                Refresh()
                                '商品CrossMall　追加
                                If CreateSEIGYO() = True Then
                                    Refresh()

                                    'CrossMall SEQ　追加
                                    If Create_CrossMallSEQ() = True Then
                                        Refresh()
                                        'SALE関係　追加
                                        If CreateSALE関係() = True Then
                                            Refresh()
                                            '部門Class  追加
                                            If Fnc部門_Class() = True Then
                                                Refresh()
                                                '送信仕入先  追加
                                                If Fnc送信仕入先_新規() = True Then
                                                    Refresh()
                                                    'WebMate項目　追加
                                                    If Fnc_WebMate項目追加() = True Then
                                                        Refresh()
                                                        '送信メーカー 追加
                                                        If Fnc送信メーカー_新規() = True Then
                                                            Refresh()
                                                            '仕入先 インボイス 追加
                                                            If Fnc仕入先_ｲﾝﾎﾞｲｽ() = True Then
                                                                Refresh()
                                                                ' Final hand-off. It is reached only when every step
                                                                ' of Go_E, Go_F and this stage returned True, which
                                                                ' is 29 + 17 + 14 = 60 steps in all.
                                                                Call Sub処理実行_Go_H()
                                                            Else
                                                                gobjCommDB.psbログ出力(gstrPGMID & "仕入先MF インボイス追加に失敗しました")
                                                            End If
                                                        Else
                                                            gobjCommDB.psbログ出力(gstrPGMID & "送信メーカー　追加に失敗しました")
                                                        End If
                                                    Else
                                                        gobjCommDB.psbログ出力(gstrPGMID & "WebMate項目追加に失敗しました")

                                                    End If
                                                Else
                                                    gobjCommDB.psbログ出力(gstrPGMID & "送信仕入先　追加に失敗しました")

                                                End If

                                            Else
                                                gobjCommDB.psbログ出力(gstrPGMID & "部門MF クラス(Class)追加に失敗しました")

                                            End If
                                        Else
                                            gobjCommDB.psbログ出力(gstrPGMID & "SALE関係　追加に失敗しました")
                                        End If
                                    Else
                                        gobjCommDB.psbログ出力(gstrPGMID & "CrossMall SEQ　追加に失敗しました")

                                    End If

                                Else
                                    gobjCommDB.psbログ出力(gstrPGMID & "商品　CrossMall　追加に失敗しました")

                                End If

                            Else
                                gobjCommDB.psbログ出力(gstrPGMID & "商品　CrossMall　追加に失敗しました")

                            End If

                        Else
                            gobjCommDB.psbログ出力(gstrPGMID & "免税電子化関連　追加に失敗しました")

                        End If

                    Else
                        gobjCommDB.psbログ出力(gstrPGMID & "免税電子化関連　追加に失敗しました")

                    End If
                Else
                    gobjCommDB.psbログ出力(gstrPGMID & "仕入MF　外市　追加に失敗しました")

                End If

            Else
                gobjCommDB.psbログ出力(gstrPGMID & "価格変更TR　新規作成に失敗しました。")

            End If

        Else
            gobjCommDB.psbログ出力(gstrPGMID & "その他MF　Value3Value4 追加に失敗しました。")

        End If
    End Sub

    ''' <summary>
    ''' Last stage, with a single step, Fncメディケーション_新規. Unlike the earlier stages it tests for False
    ''' first: on False it logs the failure, otherwise it only repaints the form. It calls nothing
    ''' further, so the chain ends here whatever the result.
    ''' </summary>
    Private Sub Sub処理実行_Go_H()
        If Fncメディケーション_新規() = False Then
            gobjCommDB.psbログ出力(gstrPGMID & "セルフメディケーション追加に失敗しました")
        Else
            Refresh()
        End If


    End Sub

    ''' <summary>
    ''' Brings the HOLDTZT and HOLDTZM tables up to date in four steps: create HOLDTZT, create
    ''' HOLDTZM, add HOLDTZT.SETTYPE, add HOLDTZT.TR_KUBN. Each step sets strPass to Pass (nothing
    ''' done), ＯＫ (work done and succeeded) or ＮＧ, logs it, and shows it on lbl前捌. Because every
    ''' step overwrites the label, it ends up showing only the last step's status. rtn carries the
    ''' result of the most recent operation from step to step. The two column steps run only while
    ''' rtn is True; when rtn is False they report ＮＧ without touching the database.
    ''' </summary>
    Private Function FncExec前捌対応() As Boolean
        '****************************************************************************************
        '*　機能：　前捌対応
        '*
        '*　戻値：　True:処理成功,False:処理失敗
        '*
        '*　機能：
        '****************************************************************************************
        Dim rtn As Boolean = True
        ' The status strings must match the Select Case labels exactly. ＯＫ and ＮＧ are written in
        ' full-width characters, so code that sets strPass to a half-width OK or NG would match no
        ' Case, and no log line would be written for that step.
        Dim strPass As String = "Pass"
        Dim strMsg As String = ""
        Dim strSql As String = ""
        Dim strSql2 As String = ""

        '前捌ヘッダトランザクションテーブル 前捌対応 テーブル作成
        strSql = ""
        ' CheckTable returning False means the table is missing, so it is created. When the table
        ' exists, rtn keeps its starting value of True and the step counts as a Pass.
        If Me.CheckTable("HOLDTZT") = False Then
            'テーブル作成SQL文字
            rtn = Me.fncCreateTable_HOLDTZT()
            ' When the create fails, strPass keeps whatever value it already had; the rtn check
            ' just below is what turns it into ＮＧ.
            If rtn = True Then
                strPass = "ＯＫ"
            End If
        Else
            strPass = "Pass"
        End If
        ' This check runs after either branch, so a False rtn overrides the status. That covers
        ' both a create that just failed and a False left over from an earlier step.
        If rtn = False Then
            strPass = "ＮＧ"
        End If
        Select Case strPass
            Case "Pass"
                gobjCommDB.psbログ出力(gstrPGMID & " , 前捌対応 前捌ヘッダトランザクションテーブル　追加スキップ")
            Case "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 前捌対応 前捌ヘッダトランザクションテーブル　追加OK")
            Case "ＮＧ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 前捌対応 前捌ヘッダトランザクションテーブル　追加NG")
        End Select
        ' The label is overwritten at every step, and Refresh repaints it immediately because all
        ' of this runs on the UI thread.
        lbl前捌.Text = strPass
        lbl前捌.Refresh()
        strMsg = strMsg & "前捌トランヘッダ " & strPass & vbCrLf

        '前捌明細トランザクションテーブル 前捌対応 テーブル作成
        If Me.CheckTable("HOLDTZM") = False Then
            '前捌明細トランザクションテーブル作成SQL文字
            rtn = Me.fncCreateTable_HOLDTZM()
            ' This step runs whatever step 1 returned, and a successful create here sets rtn back
            ' to True. Example: the HOLDTZT create fails (rtn False), HOLDTZM is missing and is
            ' created (rtn True, ＯＫ), and the SETTYPE step below then goes ahead with its Check
            ' and ALTER TABLE HOLDTZT.
            If rtn = True Then
                strPass = "ＯＫ"
            End If
        Else
            strPass = "Pass"
        End If
        ' If HOLDTZM already exists but rtn is still False from a failed HOLDTZT create, this step
        ' reports ＮＧ even though nothing was tried for HOLDTZM.
        If rtn = False Then
            strPass = "ＮＧ"
        End If
        Select Case strPass
            Case "Pass"
                gobjCommDB.psbログ出力(gstrPGMID & " , 前捌対応 前捌明細トランザクションテーブル　追加スキップ")
            Case "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 前捌対応 前捌明細トランザクションテーブル　追加OK")
            Case "ＮＧ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 前捌対応 前捌明細トランザクションテーブル　追加NG")
        End Select
        lbl前捌.Text = strPass
        lbl前捌.Refresh()
        strMsg = strMsg & "前捌トラン明細 " & strPass & vbCrLf

        '前捌ヘッダトランザクションテーブル 登録種別 項目チェック
        '255BYT以上1行でわってSQL実行する為、3行のリンクSQL実行に変更
        If rtn = True AndAlso Me.Check("HOLDTZT", "SETTYPE") = False Then
            ' Reached only when the previous step left rtn True and Check reports that HOLDTZT has
            ' no SETTYPE column. Because AndAlso short-circuits, Check is never called once rtn is
            ' False. 'Working' is painted before the ALTER so the label shows progress while the
            ' statement runs.
            lbl前捌.Text = "Working"
            lbl前捌.Refresh()

            ' An Oracle ALTER TABLE … ADD (column) statement that adds the column with DEFAULT 0.
            ' On a freshly created HOLDTZT this never runs: fncCreateTable_HOLDTZT already defines
            ' SETTYPE and TR_KUBN, so Check finds both and both column steps report Pass.
            strSql2 = "ALTER TABLE HOLDTZT " & _
                     " ADD    " & _
                     "( SETTYPE　NUMBER(1, 0) DEFAULT 0 " & _
                     " ) " & vbCrLf
            ' rtn takes the ALTER result, and that value decides whether the TR_KUBN step below
            ' runs at all.
            rtn = FncSQL_write_Exec(strSql2)


            If rtn = True Then
                strPass = "ＯＫ"
            End If
        Else
            ' Two cases land here: the column already exists, or the step was skipped because rtn
            ' was False. The rtn check just after tells them apart, giving Pass or ＮＧ.
            strPass = "Pass"
        End If
        If rtn = False Then
            strPass = "ＮＧ"
        End If
        Select Case strPass
            Case "Pass"
                gobjCommDB.psbログ出力(gstrPGMID & " , 前捌対応 登録種別　追加スキップ")
            Case "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 前捌対応 登録種別　追加OK")
            Case "ＮＧ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 前捌対応 登録種別　追加NG")
        End Select
        lbl前捌.Text = strPass
        lbl前捌.Refresh()
        strMsg = strMsg & "前捌トランヘッダ 追加 " & strPass & vbCrLf

        '前捌ヘッダトランザクションテーブル 取引種別 追加
        If rtn = True AndAlso Me.Check("HOLDTZT", "TR_KUBN") = False Then
            ' Same pattern as the SETTYPE step: it runs only while rtn is True and Check reports
            ' that TR_KUBN is missing from HOLDTZT.
            lbl前捌.Text = "Working"
            lbl前捌.Refresh()

            ' TR_KUBN is added with DEFAULT 0, matching how fncCreateTable_HOLDTZT defines it, so
            ' an upgraded table and a newly created one end up with the same column.
            strSql2 = "ALTER TABLE HOLDTZT " & _
                     " ADD    " & _
                     "( TR_KUBN　NUMBER(1, 0) DEFAULT 0 " & _
                     " ) " & vbCrLf
            rtn = FncSQL_write_Exec(strSql2)


            If rtn = True Then
                strPass = "ＯＫ"
            End If
        Else
            strPass = "Pass"
        End If
        If rtn = False Then
            strPass = "ＮＧ"
        End If
        Select Case strPass
            Case "Pass"
                gobjCommDB.psbログ出力(gstrPGMID & " , 前捌対応 取引種別　追加スキップ")
            Case "ＯＫ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 前捌対応 取引種別　追加OK")
            Case "ＮＧ"
                gobjCommDB.psbログ出力(gstrPGMID & " , 前捌対応 取引種別　追加NG")
        End Select
        ' After this the label shows only the TR_KUBN step's status. The earlier steps' statuses
        ' remain only in the log.
        lbl前捌.Text = strPass
        lbl前捌.Refresh()

        ' Returns rtn, which is False once any step has failed, so a caller can see a failure
        ' as well as the log and lbl前捌.
        Return rtn
    End Function
    ''' <summary>
    ''' Builds one Oracle CREATE TABLE statement for HOLDTZT as a single string and runs it through
    ''' FncSQL_write_Exec. It returns False when that call returns False and True otherwise. It does
    ''' no existence check of its own; FncExec前捌対応 calls it only after CheckTable reports the table
    ''' missing.
    ''' </summary>
    Private Function fncCreateTable_HOLDTZT() As Boolean
        '****************************************************************************************
        '*　機能：　HOLDTZT　テーブル作成SQL生成実行
        '*
        '*　戻値：　True:生成成功,False:生成失敗
        '*
        '*　機能：
        '****************************************************************************************
        Dim strSql As String = ""
        Dim blnRtn As Boolean = True
        Dim strPass As String = ""

        ' No Refresh follows, so this text may never be painted before the CREATE runs. The caller
        ' overwrites it with the step's status and repaints afterwards.
        lbl前捌.Text = "Working"
        'ダイナミックSQL生成
        strSql &= "CREATE TABLE HOLDTZT " & vbCrLf
        strSql &= "( " & vbCrLf
        ' KAISYA, S_DATE, TENPO, REGNO and DENP make up the primary key below. HOLDCD and KUBN are
        ' NOT NULL but are not part of the key, so two rows may share a HOLDCD as long as their
        ' key columns differ.
        strSql &= "    KAISYA                   NUMBER(03,0) NOT NULL, " & vbCrLf
        strSql &= "    S_DATE                   NUMBER(08,0) NOT NULL, " & vbCrLf
        strSql &= "    HOLDCD                   NUMBER(20,0) NOT NULL, " & vbCrLf
        strSql &= "    TENPO                    NUMBER(05,0) NOT NULL, " & vbCrLf
        strSql &= "    REGNO                    NUMBER(02,0) NOT NULL, " & vbCrLf
        strSql &= "    DENP                     NUMBER(08,0) NOT NULL, " & vbCrLf
        strSql &= "    KUBN                     NUMBER(01,0) NOT NULL, " & vbCrLf
        strSql &= "    KYAKU                    NUMBER(20,0), " & vbCrLf
        strSql &= "    HANBI                    NUMBER(13,0), " & vbCrLf
        strSql &= "    TANTO                    NUMBER(13,0), " & vbCrLf
        strSql &= "    UDATE                    NUMBER(08,0), " & vbCrLf
        strSql &= "    UTIME                    NUMBER(08,0), " & vbCrLf
        strSql &= "    KYKSO                    NUMBER(03,0), " & vbCrLf
        strSql &= "    TAX_HOW                  NUMBER(01,0), " & vbCrLf
        strSql &= "    TAX_RITU                 NUMBER(03,0), " & vbCrLf
        strSql &= "    TOTAL_GYO                NUMBER(03,0), " & vbCrLf
        ' NUMBER(11,2) allows up to 9 digits before the decimal point and 2 after, for example
        ' 123456789.99. This applies to the TOTAL_ and SEISAN_ count and sum columns.
        strSql &= "    TOTAL_KOSU               NUMBER(11,2), " & vbCrLf
        strSql &= "    TOTAL_URKEI              NUMBER(11,2), " & vbCrLf
        ' SEISAN_DATE, DEL_DATE, SET_DATE and HEN_DATE are Oracle DATE columns. S_DATE, UDATE,
        ' SEISAN_SDATE and SETDATE are NUMBER(08,0), which holds at most eight digits, so code
        ' reading these columns must use the right type for each.
        strSql &= "    SEISAN_DATE              DATE, " & vbCrLf
        strSql &= "    SEISAN_SDATE             NUMBER(08,0), " & vbCrLf
        strSql &= "    SEISAN_REGNO             NUMBER(02,0), " & vbCrLf
        strSql &= "    SEISAN_DENP              NUMBER(08,0), " & vbCrLf
        strSql &= "    SEISAN_KOSU              NUMBER(11,2), " & vbCrLf
        strSql &= "    SEISAN_URKEI             NUMBER(11,2), " & vbCrLf
        strSql &= "    DEL_DATE                 DATE   ," & vbCrLf
        strSql &= "    DEL_TNMT                 VARCHAR2(32), " & vbCrLf
        strSql &= "    SETDATE                  NUMBER(08,0), " & vbCrLf
        strSql &= "    SET_DATE                 DATE, " & vbCrLf
        strSql &= "    HEN_DATE                 DATE, " & vbCrLf
        strSql &= "    TNMTNO                   NUMBER(04,0), " & vbCrLf
        strSql &= "    PGMID                    VARCHAR2(10)," & vbCrLf
        ' SETTYPE and TR_KUBN get the same DEFAULT 0 here that FncExec前捌対応 uses in its ALTER TABLE
        ' steps, so later Check calls find both columns already present.
        strSql &= "    SETTYPE                  NUMBER(01,0) DEFAULT 0, " & vbCrLf
        strSql &= "    TR_KUBN                  NUMBER(01,0) DEFAULT 0, " & vbCrLf
        ' An out-of-line primary key constraint; the comma after TR_KUBN separates it from the
        ' column list. USING INDEX puts the key's index in tablespace MATE_INDX with its own
        ' STORAGE clause, while the table data goes to MATE_DATA further down.
        strSql &= "CONSTRAINT HOLDTZT " & vbCrLf
        strSql &= "    PRIMARY KEY (KAISYA,S_DATE,TENPO, REGNO, DENP) " & vbCrLf
        strSql &= "    USING INDEX TABLESPACE MATE_INDX " & vbCrLf
        ' STORAGE sets extent sizes: INITIAL for the first extent and NEXT for each one after it.
        ' PCTINCREASE 0 keeps every further extent at the NEXT size instead of letting it grow.
        strSql &= "    STORAGE (INITIAL 10M NEXT 1M PCTINCREASE 0) " & vbCrLf
        strSql &= ") " & vbCrLf
        strSql &= "TABLESPACE MATE_DATA " & vbCrLf
        strSql &= "STORAGE (INITIAL 1M NEXT 10K PCTINCREASE 0) " & vbCrLf

        ' The whole statement, vbCrLf line breaks included, is sent in one call. Because blnRtn
        ' starts as True, any result from FncSQL_write_Exec other than False counts as success.
        If Me.FncSQL_write_Exec(strSql) = False Then
            blnRtn = False
        End If


        Return blnRtn
    End Function

End Class
