Partial Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロジェクトは Windows フォームデザイナで必要です
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'lblYSYO_M
        '
        Me.lblYSYO_M.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYSYO_M.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblYSYO_M.Location = New System.Drawing.Point(406, 508)
        Me.lblYSYO_M.Name = "lblYSYO_M"
        Me.lblYSYO_M.Size = New System.Drawing.Size(60, 16)
        Me.lblYSYO_M.TabIndex = 135
        Me.lblYSYO_M.Text = " "
        Me.lblYSYO_M.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label57
        '
        Me.Label57.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label57.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Blue
        Me.Label57.Location = New System.Drawing.Point(472, 92)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(162, 16)
        Me.Label57.TabIndex = 136
        Me.Label57.Text = "商品マスタ 歩積項目追加"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSYOHNB
        '
        Me.lblSYOHNB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSYOHNB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSYOHNB.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblSYOHNB.Location = New System.Drawing.Point(652, 92)
        Me.lblSYOHNB.Name = "lblSYOHNB"
        Me.lblSYOHNB.Size = New System.Drawing.Size(60, 16)
        Me.lblSYOHNB.TabIndex = 137
        Me.lblSYOHNB.Text = " "
        Me.lblSYOHNB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label59
        '
        Me.Label59.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label59.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Blue
        Me.Label59.Location = New System.Drawing.Point(472, 108)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(162, 16)
        Me.Label59.TabIndex = 138
        Me.Label59.Text = "部門マスタ 歩積項目追加"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBUMONB
        '
        Me.lblBUMONB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblBUMONB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBUMONB.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblBUMONB.Location = New System.Drawing.Point(652, 108)
        Me.lblBUMONB.Name = "lblBUMONB"
        Me.lblBUMONB.Size = New System.Drawing.Size(60, 16)
        Me.lblBUMONB.TabIndex = 139
        Me.lblBUMONB.Text = " "
        Me.lblBUMONB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label60
        '
        Me.Label60.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label60.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Blue
        Me.Label60.Location = New System.Drawing.Point(472, 124)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(162, 16)
        Me.Label60.TabIndex = 140
        Me.Label60.Text = "会計在庫テーブル追加"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblZAIRI
        '
        Me.lblZAIRI.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblZAIRI.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZAIRI.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblZAIRI.Location = New System.Drawing.Point(652, 124)
        Me.lblZAIRI.Name = "lblZAIRI"
        Me.lblZAIRI.Size = New System.Drawing.Size(60, 16)
        Me.lblZAIRI.TabIndex = 141
        Me.lblZAIRI.Text = " "
        Me.lblZAIRI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label61
        '
        Me.Label61.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label61.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Blue
        Me.Label61.Location = New System.Drawing.Point(472, 140)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(162, 16)
        Me.Label61.TabIndex = 142
        Me.Label61.Text = "歩積変更テーブル追加"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBUDUMIH
        '
        Me.lblBUDUMIH.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblBUDUMIH.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBUDUMIH.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblBUDUMIH.Location = New System.Drawing.Point(652, 140)
        Me.lblBUDUMIH.Name = "lblBUDUMIH"
        Me.lblBUDUMIH.Size = New System.Drawing.Size(60, 16)
        Me.lblBUDUMIH.TabIndex = 143
        Me.lblBUDUMIH.Text = " "
        Me.lblBUDUMIH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label63.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Blue
        Me.Label63.Location = New System.Drawing.Point(472, 156)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(162, 16)
        Me.Label63.TabIndex = 144
        Me.Label63.Text = "格上格下 歩積項目追加"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKAKUDOUPB
        '
        Me.lblKAKUDOUPB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblKAKUDOUPB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKAKUDOUPB.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblKAKUDOUPB.Location = New System.Drawing.Point(652, 156)
        Me.lblKAKUDOUPB.Name = "lblKAKUDOUPB"
        Me.lblKAKUDOUPB.Size = New System.Drawing.Size(60, 16)
        Me.lblKAKUDOUPB.TabIndex = 145
        Me.lblKAKUDOUPB.Text = " "
        Me.lblKAKUDOUPB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label62
        '
        Me.Label62.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label62.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Blue
        Me.Label62.Location = New System.Drawing.Point(472, 172)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(162, 16)
        Me.Label62.TabIndex = 144
        Me.Label62.Text = "売上明細TR　QF関連"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl売上明細TR_QF関連
        '
        Me.lbl売上明細TR_QF関連.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl売上明細TR_QF関連.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上明細TR_QF関連.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl売上明細TR_QF関連.Location = New System.Drawing.Point(652, 172)
        Me.lbl売上明細TR_QF関連.Name = "lbl売上明細TR_QF関連"
        Me.lbl売上明細TR_QF関連.Size = New System.Drawing.Size(60, 16)
        Me.lbl売上明細TR_QF関連.TabIndex = 145
        Me.lbl売上明細TR_QF関連.Text = " "
        Me.lbl売上明細TR_QF関連.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl顧客ポイントし失効履歴
        '
        Me.lbl顧客ポイントし失効履歴.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl顧客ポイントし失効履歴.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl顧客ポイントし失効履歴.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl顧客ポイントし失効履歴.Location = New System.Drawing.Point(652, 188)
        Me.lbl顧客ポイントし失効履歴.Name = "lbl顧客ポイントし失効履歴"
        Me.lbl顧客ポイントし失効履歴.Size = New System.Drawing.Size(60, 16)
        Me.lbl顧客ポイントし失効履歴.TabIndex = 147
        Me.lbl顧客ポイントし失効履歴.Text = " "
        Me.lbl顧客ポイントし失効履歴.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label65
        '
        Me.Label65.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label65.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Blue
        Me.Label65.Location = New System.Drawing.Point(472, 188)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(162, 16)
        Me.Label65.TabIndex = 146
        Me.Label65.Text = "顧客ポイント失効履歴追加"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label64
        '
        Me.Label64.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label64.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Blue
        Me.Label64.Location = New System.Drawing.Point(472, 204)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(162, 16)
        Me.Label64.TabIndex = 146
        Me.Label64.Text = "顧客名40Byte"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl顧客名40Byte
        '
        Me.lbl顧客名40Byte.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl顧客名40Byte.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl顧客名40Byte.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl顧客名40Byte.Location = New System.Drawing.Point(652, 204)
        Me.lbl顧客名40Byte.Name = "lbl顧客名40Byte"
        Me.lbl顧客名40Byte.Size = New System.Drawing.Size(60, 16)
        Me.lbl顧客名40Byte.TabIndex = 147
        Me.lbl顧客名40Byte.Text = " "
        Me.lbl顧客名40Byte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label66
        '
        Me.Label66.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label66.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Blue
        Me.Label66.Location = New System.Drawing.Point(472, 220)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(162, 16)
        Me.Label66.TabIndex = 148
        Me.Label66.Text = "移動指示 直送"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl移動指示
        '
        Me.lbl移動指示.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl移動指示.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl移動指示.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl移動指示.Location = New System.Drawing.Point(652, 220)
        Me.lbl移動指示.Name = "lbl移動指示"
        Me.lbl移動指示.Size = New System.Drawing.Size(60, 16)
        Me.lbl移動指示.TabIndex = 149
        Me.lbl移動指示.Text = " "
        Me.lbl移動指示.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl前捌
        '
        Me.lbl前捌.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl前捌.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl前捌.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl前捌.Location = New System.Drawing.Point(652, 236)
        Me.lbl前捌.Name = "lbl前捌"
        Me.lbl前捌.Size = New System.Drawing.Size(60, 16)
        Me.lbl前捌.TabIndex = 151
        Me.lbl前捌.Text = " "
        Me.lbl前捌.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label68
        '
        Me.Label68.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label68.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Blue
        Me.Label68.Location = New System.Drawing.Point(472, 236)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(162, 16)
        Me.Label68.TabIndex = 150
        Me.Label68.Text = "前捌関連 追加"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSyohn_Memo
        '
        Me.lblSyohn_Memo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSyohn_Memo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSyohn_Memo.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblSyohn_Memo.Location = New System.Drawing.Point(652, 252)
        Me.lblSyohn_Memo.Name = "lblSyohn_Memo"
        Me.lblSyohn_Memo.Size = New System.Drawing.Size(60, 16)
        Me.lblSyohn_Memo.TabIndex = 153
        Me.lblSyohn_Memo.Text = " "
        Me.lblSyohn_Memo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label69
        '
        Me.Label69.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label69.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Blue
        Me.Label69.Location = New System.Drawing.Point(472, 252)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(162, 16)
        Me.Label69.TabIndex = 152
        Me.Label69.Text = "商品マスタ項目 追加（メモ）"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSiire_Memo
        '
        Me.lblSiire_Memo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSiire_Memo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSiire_Memo.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblSiire_Memo.Location = New System.Drawing.Point(652, 268)
        Me.lblSiire_Memo.Name = "lblSiire_Memo"
        Me.lblSiire_Memo.Size = New System.Drawing.Size(60, 16)
        Me.lblSiire_Memo.TabIndex = 155
        Me.lblSiire_Memo.Text = " "
        Me.lblSiire_Memo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label71
        '
        Me.Label71.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label71.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Blue
        Me.Label71.Location = New System.Drawing.Point(472, 268)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(162, 16)
        Me.Label71.TabIndex = 154
        Me.Label71.Text = "仕入マスタ項目 追加（メモ）"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIRKMF_KANA
        '
        Me.lblIRKMF_KANA.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblIRKMF_KANA.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIRKMF_KANA.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblIRKMF_KANA.Location = New System.Drawing.Point(652, 284)
        Me.lblIRKMF_KANA.Name = "lblIRKMF_KANA"
        Me.lblIRKMF_KANA.Size = New System.Drawing.Size(60, 16)
        Me.lblIRKMF_KANA.TabIndex = 157
        Me.lblIRKMF_KANA.Text = " "
        Me.lblIRKMF_KANA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label70
        '
        Me.Label70.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label70.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Blue
        Me.Label70.Location = New System.Drawing.Point(472, 284)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(162, 16)
        Me.Label70.TabIndex = 156
        Me.Label70.Text = "依頼主マスタ項目 追加（カナ）"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSiftMR_Modify_76
        '
        Me.lblSiftMR_Modify_76.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSiftMR_Modify_76.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSiftMR_Modify_76.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblSiftMR_Modify_76.Location = New System.Drawing.Point(652, 300)
        Me.lblSiftMR_Modify_76.Name = "lblSiftMR_Modify_76"
        Me.lblSiftMR_Modify_76.Size = New System.Drawing.Size(60, 16)
        Me.lblSiftMR_Modify_76.TabIndex = 159
        Me.lblSiftMR_Modify_76.Text = " "
        Me.lblSiftMR_Modify_76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label72
        '
        Me.Label72.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label72.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.Blue
        Me.Label72.Location = New System.Drawing.Point(472, 300)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(162, 16)
        Me.Label72.TabIndex = 158
        Me.Label72.Text = "勤怠シフト月間TR　MODIFY"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl携帯区分
        '
        Me.lbl携帯区分.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl携帯区分.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl携帯区分.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl携帯区分.Location = New System.Drawing.Point(652, 316)
        Me.lbl携帯区分.Name = "lbl携帯区分"
        Me.lbl携帯区分.Size = New System.Drawing.Size(60, 16)
        Me.lbl携帯区分.TabIndex = 161
        Me.lbl携帯区分.Text = " "
        Me.lbl携帯区分.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label73
        '
        Me.Label73.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label73.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Blue
        Me.Label73.Location = New System.Drawing.Point(472, 316)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(162, 16)
        Me.Label73.TabIndex = 160
        Me.Label73.Text = "顧客MF 携帯区分追加"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label67
        '
        Me.Label67.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label67.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.Blue
        Me.Label67.Location = New System.Drawing.Point(472, 332)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(162, 16)
        Me.Label67.TabIndex = 160
        Me.Label67.Text = "売上ローンTR 作成"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl売上ローンTR作成
        '
        Me.lbl売上ローンTR作成.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl売上ローンTR作成.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上ローンTR作成.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl売上ローンTR作成.Location = New System.Drawing.Point(652, 332)
        Me.lbl売上ローンTR作成.Name = "lbl売上ローンTR作成"
        Me.lbl売上ローンTR作成.Size = New System.Drawing.Size(60, 16)
        Me.lbl売上ローンTR作成.TabIndex = 161
        Me.lbl売上ローンTR作成.Text = " "
        Me.lbl売上ローンTR作成.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJYTZM_Modify
        '
        Me.lblJYTZM_Modify.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblJYTZM_Modify.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJYTZM_Modify.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblJYTZM_Modify.Location = New System.Drawing.Point(652, 348)
        Me.lblJYTZM_Modify.Name = "lblJYTZM_Modify"
        Me.lblJYTZM_Modify.Size = New System.Drawing.Size(60, 16)
        Me.lblJYTZM_Modify.TabIndex = 163
        Me.lblJYTZM_Modify.Text = " "
        Me.lblJYTZM_Modify.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label75
        '
        Me.Label75.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label75.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Blue
        Me.Label75.Location = New System.Drawing.Point(472, 348)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(162, 16)
        Me.Label75.TabIndex = 162
        Me.Label75.Text = "受注TR 発注区分、直即区分拡張"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label74
        '
        Me.Label74.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label74.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.Blue
        Me.Label74.Location = New System.Drawing.Point(472, 364)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(162, 16)
        Me.Label74.TabIndex = 162
        Me.Label74.Text = "仕入MF 追加"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl仕入MF_追加
        '
        Me.lbl仕入MF_追加.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl仕入MF_追加.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl仕入MF_追加.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl仕入MF_追加.Location = New System.Drawing.Point(652, 364)
        Me.lbl仕入MF_追加.Name = "lbl仕入MF_追加"
        Me.lbl仕入MF_追加.Size = New System.Drawing.Size(60, 16)
        Me.lbl仕入MF_追加.TabIndex = 163
        Me.lbl仕入MF_追加.Text = " "
        Me.lbl仕入MF_追加.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCRSSMALL_REQ
        '
        Me.lblCRSSMALL_REQ.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblCRSSMALL_REQ.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCRSSMALL_REQ.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblCRSSMALL_REQ.Location = New System.Drawing.Point(652, 380)
        Me.lblCRSSMALL_REQ.Name = "lblCRSSMALL_REQ"
        Me.lblCRSSMALL_REQ.Size = New System.Drawing.Size(60, 16)
        Me.lblCRSSMALL_REQ.TabIndex = 165
        Me.lblCRSSMALL_REQ.Text = " "
        Me.lblCRSSMALL_REQ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label77
        '
        Me.Label77.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label77.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.Blue
        Me.Label77.Location = New System.Drawing.Point(472, 380)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(162, 16)
        Me.Label77.TabIndex = 164
        Me.Label77.Text = "クロスモール送信要求テーブル追加"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label76
        '
        Me.Label76.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label76.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.Blue
        Me.Label76.Location = New System.Drawing.Point(472, 396)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(162, 16)
        Me.Label76.TabIndex = 166
        Me.Label76.Text = "発注明細TR クラス追加"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHacyu_CLASS
        '
        Me.lblHacyu_CLASS.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblHacyu_CLASS.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHacyu_CLASS.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblHacyu_CLASS.Location = New System.Drawing.Point(652, 396)
        Me.lblHacyu_CLASS.Name = "lblHacyu_CLASS"
        Me.lblHacyu_CLASS.Size = New System.Drawing.Size(60, 16)
        Me.lblHacyu_CLASS.TabIndex = 167
        Me.lblHacyu_CLASS.Text = " "
        Me.lblHacyu_CLASS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblK_OVE_TIME
        '
        Me.lblK_OVE_TIME.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblK_OVE_TIME.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblK_OVE_TIME.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblK_OVE_TIME.Location = New System.Drawing.Point(652, 412)
        Me.lblK_OVE_TIME.Name = "lblK_OVE_TIME"
        Me.lblK_OVE_TIME.Size = New System.Drawing.Size(60, 16)
        Me.lblK_OVE_TIME.TabIndex = 169
        Me.lblK_OVE_TIME.Text = " "
        Me.lblK_OVE_TIME.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label79
        '
        Me.Label79.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label79.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.Blue
        Me.Label79.Location = New System.Drawing.Point(472, 412)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(162, 16)
        Me.Label79.TabIndex = 168
        Me.Label79.Text = "シフト月間TR(休憩超過時間)"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKAIIN
        '
        Me.lblKAIIN.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblKAIIN.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKAIIN.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblKAIIN.Location = New System.Drawing.Point(652, 428)
        Me.lblKAIIN.Name = "lblKAIIN"
        Me.lblKAIIN.Size = New System.Drawing.Size(60, 16)
        Me.lblKAIIN.TabIndex = 171
        Me.lblKAIIN.Text = " "
        Me.lblKAIIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label80
        '
        Me.Label80.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label80.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.Blue
        Me.Label80.Location = New System.Drawing.Point(472, 428)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(162, 16)
        Me.Label80.TabIndex = 170
        Me.Label80.Text = "友の会追加"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up
        '
        Me.lblMulti_Tax_Up.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMulti_Tax_Up.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up.Location = New System.Drawing.Point(652, 444)
        Me.lblMulti_Tax_Up.Name = "lblMulti_Tax_Up"
        Me.lblMulti_Tax_Up.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up.TabIndex = 173
        Me.lblMulti_Tax_Up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax
        '
        Me.lblMulti_Tax.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMulti_Tax.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax.ForeColor = System.Drawing.Color.Blue
        Me.lblMulti_Tax.Location = New System.Drawing.Point(472, 444)
        Me.lblMulti_Tax.Name = "lblMulti_Tax"
        Me.lblMulti_Tax.Size = New System.Drawing.Size(162, 16)
        Me.lblMulti_Tax.TabIndex = 172
        Me.lblMulti_Tax.Text = "軽減税率対応　システム 追加"
        Me.lblMulti_Tax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up2
        '
        Me.lblMulti_Tax_Up2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMulti_Tax_Up2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up2.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up2.Location = New System.Drawing.Point(652, 460)
        Me.lblMulti_Tax_Up2.Name = "lblMulti_Tax_Up2"
        Me.lblMulti_Tax_Up2.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up2.TabIndex = 175
        Me.lblMulti_Tax_Up2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label78
        '
        Me.Label78.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label78.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.Blue
        Me.Label78.Location = New System.Drawing.Point(472, 460)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(162, 16)
        Me.Label78.TabIndex = 174
        Me.Label78.Text = "軽減税率対応　部門 追加"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up20
        '
        Me.lblMulti_Tax_Up20.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMulti_Tax_Up20.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up20.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up20.Location = New System.Drawing.Point(905, 220)
        Me.lblMulti_Tax_Up20.Name = "lblMulti_Tax_Up20"
        Me.lblMulti_Tax_Up20.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up20.TabIndex = 179
        Me.lblMulti_Tax_Up20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up3
        '
        Me.lblMulti_Tax_Up3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMulti_Tax_Up3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up3.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up3.Location = New System.Drawing.Point(652, 476)
        Me.lblMulti_Tax_Up3.Name = "lblMulti_Tax_Up3"
        Me.lblMulti_Tax_Up3.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up3.TabIndex = 177
        Me.lblMulti_Tax_Up3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label82
        '
        Me.Label82.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label82.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.Blue
        Me.Label82.Location = New System.Drawing.Point(472, 476)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(162, 16)
        Me.Label82.TabIndex = 176
        Me.Label82.Text = "軽減税率対応　商品 追加"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up4
        '
        Me.lblMulti_Tax_Up4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMulti_Tax_Up4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up4.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up4.Location = New System.Drawing.Point(652, 492)
        Me.lblMulti_Tax_Up4.Name = "lblMulti_Tax_Up4"
        Me.lblMulti_Tax_Up4.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up4.TabIndex = 181
        Me.lblMulti_Tax_Up4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label83
        '
        Me.Label83.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label83.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.Blue
        Me.Label83.Location = New System.Drawing.Point(472, 492)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(162, 16)
        Me.Label83.TabIndex = 180
        Me.Label83.Text = "軽減税率対応　特売トラン 追加"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up6
        '
        Me.lblMulti_Tax_Up6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMulti_Tax_Up6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up6.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up6.Location = New System.Drawing.Point(652, 524)
        Me.lblMulti_Tax_Up6.Name = "lblMulti_Tax_Up6"
        Me.lblMulti_Tax_Up6.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up6.TabIndex = 185
        Me.lblMulti_Tax_Up6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up5
        '
        Me.lblMulti_Tax_Up5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMulti_Tax_Up5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up5.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up5.Location = New System.Drawing.Point(652, 508)
        Me.lblMulti_Tax_Up5.Name = "lblMulti_Tax_Up5"
        Me.lblMulti_Tax_Up5.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up5.TabIndex = 184
        Me.lblMulti_Tax_Up5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label84
        '
        Me.Label84.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label84.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Blue
        Me.Label84.Location = New System.Drawing.Point(472, 524)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(162, 16)
        Me.Label84.TabIndex = 183
        Me.Label84.Text = "軽減税率対応　税マスタ履歴 追加"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label85
        '
        Me.Label85.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label85.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.Blue
        Me.Label85.Location = New System.Drawing.Point(472, 508)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(162, 16)
        Me.Label85.TabIndex = 182
        Me.Label85.Text = "軽減税率対応　税マスタ 追加"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up8
        '
        Me.lblMulti_Tax_Up8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMulti_Tax_Up8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up8.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up8.Location = New System.Drawing.Point(652, 556)
        Me.lblMulti_Tax_Up8.Name = "lblMulti_Tax_Up8"
        Me.lblMulti_Tax_Up8.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up8.TabIndex = 189
        Me.lblMulti_Tax_Up8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up7
        '
        Me.lblMulti_Tax_Up7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMulti_Tax_Up7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up7.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up7.Location = New System.Drawing.Point(652, 540)
        Me.lblMulti_Tax_Up7.Name = "lblMulti_Tax_Up7"
        Me.lblMulti_Tax_Up7.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up7.TabIndex = 188
        Me.lblMulti_Tax_Up7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label86
        '
        Me.Label86.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label86.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.Blue
        Me.Label86.Location = New System.Drawing.Point(472, 556)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(177, 16)
        Me.Label86.TabIndex = 187
        Me.Label86.Text = "軽減税率対応　予約売価名 追加"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label87
        '
        Me.Label87.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label87.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.Blue
        Me.Label87.Location = New System.Drawing.Point(472, 540)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(176, 16)
        Me.Label87.TabIndex = 186
        Me.Label87.Text = "軽減税率対応　予約売価変更 追加"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label88
        '
        Me.Label88.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label88.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.Blue
        Me.Label88.Location = New System.Drawing.Point(473, 604)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(170, 16)
        Me.Label88.TabIndex = 192
        Me.Label88.Text = "軽減税率対応　売上明細履歴 追加"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label89
        '
        Me.Label89.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label89.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.Blue
        Me.Label89.Location = New System.Drawing.Point(473, 588)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(176, 16)
        Me.Label89.TabIndex = 191
        Me.Label89.Text = "軽減税率対応　売上明細トラン 追加"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label90
        '
        Me.Label90.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label90.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.Blue
        Me.Label90.Location = New System.Drawing.Point(473, 572)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(176, 16)
        Me.Label90.TabIndex = 190
        Me.Label90.Text = "軽減税率対応　売価変更履歴 追加"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up11
        '
        Me.lblMulti_Tax_Up11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMulti_Tax_Up11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up11.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up11.Location = New System.Drawing.Point(652, 604)
        Me.lblMulti_Tax_Up11.Name = "lblMulti_Tax_Up11"
        Me.lblMulti_Tax_Up11.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up11.TabIndex = 195
        Me.lblMulti_Tax_Up11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up10
        '
        Me.lblMulti_Tax_Up10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMulti_Tax_Up10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up10.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up10.Location = New System.Drawing.Point(652, 588)
        Me.lblMulti_Tax_Up10.Name = "lblMulti_Tax_Up10"
        Me.lblMulti_Tax_Up10.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up10.TabIndex = 194
        Me.lblMulti_Tax_Up10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up9
        '
        Me.lblMulti_Tax_Up9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMulti_Tax_Up9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up9.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up9.Location = New System.Drawing.Point(652, 572)
        Me.lblMulti_Tax_Up9.Name = "lblMulti_Tax_Up9"
        Me.lblMulti_Tax_Up9.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up9.TabIndex = 193
        Me.lblMulti_Tax_Up9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up13
        '
        Me.lblMulti_Tax_Up13.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMulti_Tax_Up13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up13.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up13.Location = New System.Drawing.Point(905, 108)
        Me.lblMulti_Tax_Up13.Name = "lblMulti_Tax_Up13"
        Me.lblMulti_Tax_Up13.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up13.TabIndex = 199
        Me.lblMulti_Tax_Up13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up12
        '
        Me.lblMulti_Tax_Up12.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMulti_Tax_Up12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up12.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up12.Location = New System.Drawing.Point(905, 92)
        Me.lblMulti_Tax_Up12.Name = "lblMulti_Tax_Up12"
        Me.lblMulti_Tax_Up12.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up12.TabIndex = 198
        Me.lblMulti_Tax_Up12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label91
        '
        Me.Label91.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label91.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.Blue
        Me.Label91.Location = New System.Drawing.Point(726, 108)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(170, 16)
        Me.Label91.TabIndex = 197
        Me.Label91.Text = "軽減税率対応　仕入明細履歴 追加"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label92
        '
        Me.Label92.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label92.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.Blue
        Me.Label92.Location = New System.Drawing.Point(726, 92)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(180, 16)
        Me.Label92.TabIndex = 196
        Me.Label92.Text = "軽減税率対応　仕入明細トラン 追加"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label93
        '
        Me.Label93.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label93.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.Blue
        Me.Label93.Location = New System.Drawing.Point(726, 140)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(170, 16)
        Me.Label93.TabIndex = 203
        Me.Label93.Text = "軽減税率対応　移動明細履歴 追加"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up15
        '
        Me.lblMulti_Tax_Up15.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMulti_Tax_Up15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up15.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up15.Location = New System.Drawing.Point(905, 140)
        Me.lblMulti_Tax_Up15.Name = "lblMulti_Tax_Up15"
        Me.lblMulti_Tax_Up15.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up15.TabIndex = 202
        Me.lblMulti_Tax_Up15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up14
        '
        Me.lblMulti_Tax_Up14.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMulti_Tax_Up14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up14.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up14.Location = New System.Drawing.Point(905, 124)
        Me.lblMulti_Tax_Up14.Name = "lblMulti_Tax_Up14"
        Me.lblMulti_Tax_Up14.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up14.TabIndex = 201
        Me.lblMulti_Tax_Up14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label94
        '
        Me.Label94.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label94.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.Blue
        Me.Label94.Location = New System.Drawing.Point(726, 124)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(180, 16)
        Me.Label94.TabIndex = 200
        Me.Label94.Text = "軽減税率対応　移動明細トラン 追加"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label95
        '
        Me.Label95.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label95.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.Blue
        Me.Label95.Location = New System.Drawing.Point(726, 172)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(170, 16)
        Me.Label95.TabIndex = 207
        Me.Label95.Text = "軽減税率対応　棚卸明細履歴 追加"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up17
        '
        Me.lblMulti_Tax_Up17.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMulti_Tax_Up17.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up17.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up17.Location = New System.Drawing.Point(905, 172)
        Me.lblMulti_Tax_Up17.Name = "lblMulti_Tax_Up17"
        Me.lblMulti_Tax_Up17.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up17.TabIndex = 206
        Me.lblMulti_Tax_Up17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label96
        '
        Me.Label96.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label96.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label96.ForeColor = System.Drawing.Color.Blue
        Me.Label96.Location = New System.Drawing.Point(726, 156)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(170, 16)
        Me.Label96.TabIndex = 205
        Me.Label96.Text = "軽減税率対応　棚卸明細 追加"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up16
        '
        Me.lblMulti_Tax_Up16.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMulti_Tax_Up16.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up16.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up16.Location = New System.Drawing.Point(905, 156)
        Me.lblMulti_Tax_Up16.Name = "lblMulti_Tax_Up16"
        Me.lblMulti_Tax_Up16.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up16.TabIndex = 204
        Me.lblMulti_Tax_Up16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    End Sub

End Class
