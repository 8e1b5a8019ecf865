Partial Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'Label97
        '
        Me.Label97.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label97.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label97.ForeColor = System.Drawing.Color.Blue
        Me.Label97.Location = New System.Drawing.Point(726, 204)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(170, 16)
        Me.Label97.TabIndex = 211
        Me.Label97.Text = "軽減税率対応　前捌明細 追加"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up19
        '
        Me.lblMulti_Tax_Up19.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMulti_Tax_Up19.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up19.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up19.Location = New System.Drawing.Point(905, 204)
        Me.lblMulti_Tax_Up19.Name = "lblMulti_Tax_Up19"
        Me.lblMulti_Tax_Up19.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up19.TabIndex = 210
        Me.lblMulti_Tax_Up19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label98
        '
        Me.Label98.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label98.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.Blue
        Me.Label98.Location = New System.Drawing.Point(726, 188)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(170, 16)
        Me.Label98.TabIndex = 209
        Me.Label98.Text = "軽減税率対応　在庫トラン 追加"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up18
        '
        Me.lblMulti_Tax_Up18.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMulti_Tax_Up18.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up18.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up18.Location = New System.Drawing.Point(905, 188)
        Me.lblMulti_Tax_Up18.Name = "lblMulti_Tax_Up18"
        Me.lblMulti_Tax_Up18.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up18.TabIndex = 208
        Me.lblMulti_Tax_Up18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label81
        '
        Me.Label81.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label81.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.Blue
        Me.Label81.Location = New System.Drawing.Point(726, 220)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(170, 16)
        Me.Label81.TabIndex = 212
        Me.Label81.Text = "軽減税率対応　商品履歴 追加"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label99
        '
        Me.Label99.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label99.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.Blue
        Me.Label99.Location = New System.Drawing.Point(726, 236)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(170, 16)
        Me.Label99.TabIndex = 214
        Me.Label99.Text = "軽減税率対応　税マスタ送信 作成"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up21
        '
        Me.lblMulti_Tax_Up21.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMulti_Tax_Up21.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up21.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up21.Location = New System.Drawing.Point(905, 236)
        Me.lblMulti_Tax_Up21.Name = "lblMulti_Tax_Up21"
        Me.lblMulti_Tax_Up21.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up21.TabIndex = 213
        Me.lblMulti_Tax_Up21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label100
        '
        Me.Label100.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label100.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label100.ForeColor = System.Drawing.Color.Blue
        Me.Label100.Location = New System.Drawing.Point(726, 253)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(170, 16)
        Me.Label100.TabIndex = 216
        Me.Label100.Text = "軽減税率対応　売価変更履歴SEQ"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up22
        '
        Me.lblMulti_Tax_Up22.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMulti_Tax_Up22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up22.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up22.Location = New System.Drawing.Point(905, 252)
        Me.lblMulti_Tax_Up22.Name = "lblMulti_Tax_Up22"
        Me.lblMulti_Tax_Up22.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up22.TabIndex = 215
        Me.lblMulti_Tax_Up22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up23
        '
        Me.lblMulti_Tax_Up23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMulti_Tax_Up23.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up23.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up23.Location = New System.Drawing.Point(905, 269)
        Me.lblMulti_Tax_Up23.Name = "lblMulti_Tax_Up23"
        Me.lblMulti_Tax_Up23.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up23.TabIndex = 218
        Me.lblMulti_Tax_Up23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label102
        '
        Me.Label102.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label102.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label102.ForeColor = System.Drawing.Color.Blue
        Me.Label102.Location = New System.Drawing.Point(726, 269)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(175, 15)
        Me.Label102.TabIndex = 217
        Me.Label102.Text = "軽減税率対応　商品マスタ送信 追加"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up24
        '
        Me.lblMulti_Tax_Up24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMulti_Tax_Up24.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up24.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up24.Location = New System.Drawing.Point(905, 285)
        Me.lblMulti_Tax_Up24.Name = "lblMulti_Tax_Up24"
        Me.lblMulti_Tax_Up24.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up24.TabIndex = 220
        Me.lblMulti_Tax_Up24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label103
        '
        Me.Label103.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label103.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label103.ForeColor = System.Drawing.Color.Blue
        Me.Label103.Location = New System.Drawing.Point(726, 285)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(175, 15)
        Me.Label103.TabIndex = 219
        Me.Label103.Text = "軽減税率対応　部門マスタ送信 追加"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up25
        '
        Me.lblMulti_Tax_Up25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMulti_Tax_Up25.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up25.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up25.Location = New System.Drawing.Point(905, 301)
        Me.lblMulti_Tax_Up25.Name = "lblMulti_Tax_Up25"
        Me.lblMulti_Tax_Up25.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up25.TabIndex = 222
        Me.lblMulti_Tax_Up25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label104
        '
        Me.Label104.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label104.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label104.ForeColor = System.Drawing.Color.Blue
        Me.Label104.Location = New System.Drawing.Point(726, 301)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(175, 15)
        Me.Label104.TabIndex = 221
        Me.Label104.Text = "軽減税率対応　特売マスタ送信 追加"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up26
        '
        Me.lblMulti_Tax_Up26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMulti_Tax_Up26.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up26.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up26.Location = New System.Drawing.Point(906, 317)
        Me.lblMulti_Tax_Up26.Name = "lblMulti_Tax_Up26"
        Me.lblMulti_Tax_Up26.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up26.TabIndex = 224
        Me.lblMulti_Tax_Up26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label105
        '
        Me.Label105.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label105.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label105.ForeColor = System.Drawing.Color.Blue
        Me.Label105.Location = New System.Drawing.Point(727, 317)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(175, 15)
        Me.Label105.TabIndex = 223
        Me.Label105.Text = "軽減税率対応　取置明細 追加"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up27
        '
        Me.lblMulti_Tax_Up27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMulti_Tax_Up27.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up27.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up27.Location = New System.Drawing.Point(906, 333)
        Me.lblMulti_Tax_Up27.Name = "lblMulti_Tax_Up27"
        Me.lblMulti_Tax_Up27.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up27.TabIndex = 226
        Me.lblMulti_Tax_Up27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label106
        '
        Me.Label106.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label106.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label106.ForeColor = System.Drawing.Color.Blue
        Me.Label106.Location = New System.Drawing.Point(727, 333)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(175, 15)
        Me.Label106.TabIndex = 225
        Me.Label106.Text = "軽減税率対応　棚卸明細BK 追加"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label101
        '
        Me.Label101.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label101.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label101.ForeColor = System.Drawing.Color.Blue
        Me.Label101.Location = New System.Drawing.Point(727, 348)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(175, 15)
        Me.Label101.TabIndex = 225
        Me.Label101.Text = "軽減税率対応　発注トラン 追加"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up28
        '
        Me.lblMulti_Tax_Up28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMulti_Tax_Up28.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up28.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up28.Location = New System.Drawing.Point(906, 348)
        Me.lblMulti_Tax_Up28.Name = "lblMulti_Tax_Up28"
        Me.lblMulti_Tax_Up28.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up28.TabIndex = 226
        Me.lblMulti_Tax_Up28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label107
        '
        Me.Label107.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label107.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label107.ForeColor = System.Drawing.Color.Blue
        Me.Label107.Location = New System.Drawing.Point(727, 365)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(175, 15)
        Me.Label107.TabIndex = 225
        Me.Label107.Text = "軽減税率対応　仕入合計追加情報"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up29
        '
        Me.lblMulti_Tax_Up29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMulti_Tax_Up29.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up29.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up29.Location = New System.Drawing.Point(906, 365)
        Me.lblMulti_Tax_Up29.Name = "lblMulti_Tax_Up29"
        Me.lblMulti_Tax_Up29.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up29.TabIndex = 226
        Me.lblMulti_Tax_Up29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label108
        '
        Me.Label108.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label108.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label108.ForeColor = System.Drawing.Color.Blue
        Me.Label108.Location = New System.Drawing.Point(727, 380)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(175, 15)
        Me.Label108.TabIndex = 225
        Me.Label108.Text = "在庫TR クラス追加"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblZAITZ_CLASS
        '
        Me.lblZAITZ_CLASS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblZAITZ_CLASS.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblZAITZ_CLASS.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblZAITZ_CLASS.Location = New System.Drawing.Point(906, 380)
        Me.lblZAITZ_CLASS.Name = "lblZAITZ_CLASS"
        Me.lblZAITZ_CLASS.Size = New System.Drawing.Size(60, 16)
        Me.lblZAITZ_CLASS.TabIndex = 226
        Me.lblZAITZ_CLASS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSyCata
        '
        Me.lblSyCata.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSyCata.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSyCata.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblSyCata.Location = New System.Drawing.Point(906, 397)
        Me.lblSyCata.Name = "lblSyCata"
        Me.lblSyCata.Size = New System.Drawing.Size(60, 16)
        Me.lblSyCata.TabIndex = 228
        Me.lblSyCata.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label110
        '
        Me.Label110.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label110.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label110.ForeColor = System.Drawing.Color.Blue
        Me.Label110.Location = New System.Drawing.Point(727, 397)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(175, 15)
        Me.Label110.TabIndex = 227
        Me.Label110.Text = "商品カタログ　テーブル　新規作成"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label109
        '
        Me.Label109.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label109.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label109.ForeColor = System.Drawing.Color.Blue
        Me.Label109.Location = New System.Drawing.Point(727, 413)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(175, 15)
        Me.Label109.TabIndex = 225
        Me.Label109.Text = "軽減税率対応　受注明細 追加"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMulti_Tax_Up30
        '
        Me.lblMulti_Tax_Up30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMulti_Tax_Up30.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMulti_Tax_Up30.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMulti_Tax_Up30.Location = New System.Drawing.Point(906, 413)
        Me.lblMulti_Tax_Up30.Name = "lblMulti_Tax_Up30"
        Me.lblMulti_Tax_Up30.Size = New System.Drawing.Size(60, 16)
        Me.lblMulti_Tax_Up30.TabIndex = 226
        Me.lblMulti_Tax_Up30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label111
        '
        Me.Label111.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label111.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label111.ForeColor = System.Drawing.Color.Blue
        Me.Label111.Location = New System.Drawing.Point(727, 429)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(175, 15)
        Me.Label111.TabIndex = 225
        Me.Label111.Text = "売上/受注/仕入 ｶﾀﾛｸﾞ番号 追加"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJytzmSyCataNm
        '
        Me.lblJytzmSyCataNm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblJytzmSyCataNm.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJytzmSyCataNm.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblJytzmSyCataNm.Location = New System.Drawing.Point(906, 429)
        Me.lblJytzmSyCataNm.Name = "lblJytzmSyCataNm"
        Me.lblJytzmSyCataNm.Size = New System.Drawing.Size(60, 16)
        Me.lblJytzmSyCataNm.TabIndex = 226
        Me.lblJytzmSyCataNm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label112
        '
        Me.Label112.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label112.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label112.ForeColor = System.Drawing.Color.Blue
        Me.Label112.Location = New System.Drawing.Point(727, 445)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(175, 15)
        Me.Label112.TabIndex = 225
        Me.Label112.Text = "売上明細 受注 追加"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblURTZM_RITU
        '
        Me.lblURTZM_RITU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblURTZM_RITU.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURTZM_RITU.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblURTZM_RITU.Location = New System.Drawing.Point(906, 445)
        Me.lblURTZM_RITU.Name = "lblURTZM_RITU"
        Me.lblURTZM_RITU.Size = New System.Drawing.Size(60, 16)
        Me.lblURTZM_RITU.TabIndex = 226
        Me.lblURTZM_RITU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblhoujinno
        '
        Me.lblhoujinno.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblhoujinno.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblhoujinno.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblhoujinno.Location = New System.Drawing.Point(906, 461)
        Me.lblhoujinno.Name = "lblhoujinno"
        Me.lblhoujinno.Size = New System.Drawing.Size(60, 16)
        Me.lblhoujinno.TabIndex = 230
        Me.lblhoujinno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label114
        '
        Me.Label114.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label114.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label114.ForeColor = System.Drawing.Color.Blue
        Me.Label114.Location = New System.Drawing.Point(727, 461)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(175, 15)
        Me.Label114.TabIndex = 229
        Me.Label114.Text = "酒税報告書用　項目追加"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label115
        '
        Me.Label115.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label115.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label115.ForeColor = System.Drawing.Color.Blue
        Me.Label115.Location = New System.Drawing.Point(727, 477)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(175, 15)
        Me.Label115.TabIndex = 231
        Me.Label115.Text = "特売ＴＲ　項目追加"
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTokbi_AddM_UKIN
        '
        Me.lblTokbi_AddM_UKIN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTokbi_AddM_UKIN.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTokbi_AddM_UKIN.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblTokbi_AddM_UKIN.Location = New System.Drawing.Point(905, 476)
        Me.lblTokbi_AddM_UKIN.Name = "lblTokbi_AddM_UKIN"
        Me.lblTokbi_AddM_UKIN.Size = New System.Drawing.Size(60, 16)
        Me.lblTokbi_AddM_UKIN.TabIndex = 232
        Me.lblTokbi_AddM_UKIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label113
        '
        Me.Label113.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label113.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label113.ForeColor = System.Drawing.Color.Blue
        Me.Label113.Location = New System.Drawing.Point(727, 492)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(175, 15)
        Me.Label113.TabIndex = 231
        Me.Label113.Text = "担当者生体情報マスタ 新規作成"
        Me.Label113.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCreateBIOINFO
        '
        Me.lblCreateBIOINFO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCreateBIOINFO.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCreateBIOINFO.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblCreateBIOINFO.Location = New System.Drawing.Point(905, 491)
        Me.lblCreateBIOINFO.Name = "lblCreateBIOINFO"
        Me.lblCreateBIOINFO.Size = New System.Drawing.Size(60, 16)
        Me.lblCreateBIOINFO.TabIndex = 232
        Me.lblCreateBIOINFO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSiire_HTax
        '
        Me.lblSiire_HTax.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSiire_HTax.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSiire_HTax.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblSiire_HTax.Location = New System.Drawing.Point(904, 508)
        Me.lblSiire_HTax.Name = "lblSiire_HTax"
        Me.lblSiire_HTax.Size = New System.Drawing.Size(60, 16)
        Me.lblSiire_HTax.TabIndex = 234
        Me.lblSiire_HTax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label117
        '
        Me.Label117.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label117.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label117.ForeColor = System.Drawing.Color.Blue
        Me.Label117.Location = New System.Drawing.Point(726, 509)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(175, 15)
        Me.Label117.TabIndex = 233
        Me.Label117.Text = "仕入先MF　発注複税可　追加"
        Me.Label117.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWARI_Day
        '
        Me.lblWARI_Day.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblWARI_Day.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblWARI_Day.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblWARI_Day.Location = New System.Drawing.Point(904, 524)
        Me.lblWARI_Day.Name = "lblWARI_Day"
        Me.lblWARI_Day.Size = New System.Drawing.Size(60, 16)
        Me.lblWARI_Day.TabIndex = 236
        Me.lblWARI_Day.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label118
        '
        Me.Label118.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label118.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label118.ForeColor = System.Drawing.Color.Blue
        Me.Label118.Location = New System.Drawing.Point(726, 525)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(175, 15)
        Me.Label118.TabIndex = 235
        Me.Label118.Text = "シフト月間TR(割増勤務日数)"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCreate_STNDER
        '
        Me.lblCreate_STNDER.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCreate_STNDER.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCreate_STNDER.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblCreate_STNDER.Location = New System.Drawing.Point(904, 556)
        Me.lblCreate_STNDER.Name = "lblCreate_STNDER"
        Me.lblCreate_STNDER.Size = New System.Drawing.Size(60, 16)
        Me.lblCreate_STNDER.TabIndex = 240
        Me.lblCreate_STNDER.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label116
        '
        Me.Label116.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label116.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label116.ForeColor = System.Drawing.Color.Blue
        Me.Label116.Location = New System.Drawing.Point(726, 556)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(162, 16)
        Me.Label116.TabIndex = 239
        Me.Label116.Text = "STNDERテーブル作成"
        Me.Label116.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblP_TNDER_ADD_TEN_AFLG
        '
        Me.lblP_TNDER_ADD_TEN_AFLG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblP_TNDER_ADD_TEN_AFLG.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblP_TNDER_ADD_TEN_AFLG.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblP_TNDER_ADD_TEN_AFLG.Location = New System.Drawing.Point(904, 540)
        Me.lblP_TNDER_ADD_TEN_AFLG.Name = "lblP_TNDER_ADD_TEN_AFLG"
        Me.lblP_TNDER_ADD_TEN_AFLG.Size = New System.Drawing.Size(60, 16)
        Me.lblP_TNDER_ADD_TEN_AFLG.TabIndex = 238
        Me.lblP_TNDER_ADD_TEN_AFLG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label119
        '
        Me.Label119.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label119.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label119.ForeColor = System.Drawing.Color.Blue
        Me.Label119.Location = New System.Drawing.Point(726, 540)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(162, 16)
        Me.Label119.TabIndex = 237
        Me.Label119.Text = "P_TNDER TEN_AFLG 項目追加"
        Me.Label119.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSSetTime
        '
        Me.lblSSetTime.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSSetTime.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSSetTime.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblSSetTime.Location = New System.Drawing.Point(904, 572)
        Me.lblSSetTime.Name = "lblSSetTime"
        Me.lblSSetTime.Size = New System.Drawing.Size(60, 16)
        Me.lblSSetTime.TabIndex = 242
        Me.lblSSetTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label121
        '
        Me.Label121.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label121.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label121.ForeColor = System.Drawing.Color.Blue
        Me.Label121.Location = New System.Drawing.Point(727, 572)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(162, 16)
        Me.Label121.TabIndex = 241
        Me.Label121.Text = "仕入明細合計　登録時間"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblURTZM_SALE_CD
        '
        Me.lblURTZM_SALE_CD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblURTZM_SALE_CD.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURTZM_SALE_CD.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblURTZM_SALE_CD.Location = New System.Drawing.Point(904, 588)
        Me.lblURTZM_SALE_CD.Name = "lblURTZM_SALE_CD"
        Me.lblURTZM_SALE_CD.Size = New System.Drawing.Size(60, 16)
        Me.lblURTZM_SALE_CD.TabIndex = 244
        Me.lblURTZM_SALE_CD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label122
        '
        Me.Label122.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label122.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label122.ForeColor = System.Drawing.Color.Blue
        Me.Label122.Location = New System.Drawing.Point(727, 588)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(162, 16)
        Me.Label122.TabIndex = 243
        Me.Label122.Text = "売上明細 割引セールコード"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHTANTO
        '
        Me.lblHTANTO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblHTANTO.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHTANTO.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblHTANTO.Location = New System.Drawing.Point(904, 604)
        Me.lblHTANTO.Name = "lblHTANTO"
        Me.lblHTANTO.Size = New System.Drawing.Size(60, 16)
        Me.lblHTANTO.TabIndex = 246
        Me.lblHTANTO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label123
        '
        Me.Label123.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label123.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label123.ForeColor = System.Drawing.Color.Blue
        Me.Label123.Location = New System.Drawing.Point(727, 604)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(162, 16)
        Me.Label123.TabIndex = 245
        Me.Label123.Text = "ハンディ担当者　新規作成"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlNextPage
        '
        Me.pnlNextPage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlNextPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlNextPage.Controls.Add(Me.Label120)
        Me.pnlNextPage.Controls.Add(Me.Label124)
        Me.pnlNextPage.Controls.Add(Me.Label125)
        Me.pnlNextPage.Controls.Add(Me.Label126)
        Me.pnlNextPage.Controls.Add(Me.Label127)
        Me.pnlNextPage.Controls.Add(Me.Label128)
        Me.pnlNextPage.Controls.Add(Me.Label129)
        Me.pnlNextPage.Controls.Add(Me.Label130)
        Me.pnlNextPage.Controls.Add(Me.Label131)
        Me.pnlNextPage.Controls.Add(Me.Label132)
        Me.pnlNextPage.Controls.Add(Me.Label133)
        Me.pnlNextPage.Controls.Add(Me.Label134)
        Me.pnlNextPage.Controls.Add(Me.Label135)
        Me.pnlNextPage.Controls.Add(Me.lblSyohnOTC)
        Me.pnlNextPage.Controls.Add(Me.Label137)
        Me.pnlNextPage.Controls.Add(Me.lblInVoice)
        Me.pnlNextPage.Controls.Add(Me.Label139)
        Me.pnlNextPage.Controls.Add(Me.Label140)
        Me.pnlNextPage.Controls.Add(Me.Label141)
        Me.pnlNextPage.Controls.Add(Me.Label142)
        Me.pnlNextPage.Controls.Add(Me.Label143)
        Me.pnlNextPage.Controls.Add(Me.lblInVoiceNM)
        Me.pnlNextPage.Controls.Add(Me.lblSMaker)
        Me.pnlNextPage.Controls.Add(Me.Label146)
        Me.pnlNextPage.Controls.Add(Me.lblWebMate)
        Me.pnlNextPage.Controls.Add(Me.Label148)
        Me.pnlNextPage.Controls.Add(Me.lblSSIIRE)
        Me.pnlNextPage.Controls.Add(Me.Label150)
        Me.pnlNextPage.Controls.Add(Me.lblBumon_Class)
        Me.pnlNextPage.Controls.Add(Me.Label152)
        Me.pnlNextPage.Controls.Add(Me.Label153)
        Me.pnlNextPage.Controls.Add(Me.lblCreateSALE)
        Me.pnlNextPage.Controls.Add(Me.Label155)
        Me.pnlNextPage.Controls.Add(Me.lblクロスモールSEQ作成)
        Me.pnlNextPage.Controls.Add(Me.Label157)
        Me.pnlNextPage.Controls.Add(Me.Label158)
        Me.pnlNextPage.Controls.Add(Me.lblCrossMall)
        Me.pnlNextPage.Controls.Add(Me.Label160)
        Me.pnlNextPage.Controls.Add(Me.lblP_TNDER_ADD_TEN_POINT_RITU)
        Me.pnlNextPage.Controls.Add(Me.Label162)
        Me.pnlNextPage.Controls.Add(Me.Label163)
        Me.pnlNextPage.Controls.Add(Me.Label164)
        Me.pnlNextPage.Controls.Add(Me.lblSIIRE_TO)
        Me.pnlNextPage.Controls.Add(Me.Label166)
        Me.pnlNextPage.Controls.Add(Me.lblKAKHN)
        Me.pnlNextPage.Controls.Add(Me.lblSname_v3v4)
        Me.pnlNextPage.Controls.Add(Me.Label169)
        Me.pnlNextPage.Controls.Add(Me.lblEigyou_Time)
        Me.pnlNextPage.Controls.Add(Me.lblSIFTTR_承認担当者)
        Me.pnlNextPage.Controls.Add(Me.Label172)
        Me.pnlNextPage.Controls.Add(Me.Label173)
        Me.pnlNextPage.Controls.Add(Me.lblCreateSEIGYO)
        Me.pnlNextPage.Location = New System.Drawing.Point(40, 124)
        Me.pnlNextPage.Name = "pnlNextPage"
        Me.pnlNextPage.Size = New System.Drawing.Size(264, 460)
        Me.pnlNextPage.TabIndex = 247
        Me.pnlNextPage.Visible = False
        '
        'Label120
        '
        Me.Label120.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label120.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label120.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label120.Location = New System.Drawing.Point(187, 407)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(60, 16)
        Me.Label120.TabIndex = 284
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label120.Visible = False
        '
        'Label124
        '
        Me.Label124.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label124.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label124.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label124.Location = New System.Drawing.Point(187, 392)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(60, 16)
        Me.Label124.TabIndex = 283
        Me.Label124.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label124.Visible = False
        '
        'Label125
        '
        Me.Label125.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label125.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label125.ForeColor = System.Drawing.Color.Blue
        Me.Label125.Location = New System.Drawing.Point(9, 408)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(175, 15)
        Me.Label125.TabIndex = 282
        Me.Label125.Text = "未使用"
        Me.Label125.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label125.Visible = False
        '
        'Label126
        '
        Me.Label126.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label126.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label126.ForeColor = System.Drawing.Color.Blue
        Me.Label126.Location = New System.Drawing.Point(9, 393)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(175, 15)
        Me.Label126.TabIndex = 281
        Me.Label126.Text = "未使用"
        Me.Label126.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label126.Visible = False
        '
        'Label127
        '
        Me.Label127.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label127.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label127.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label127.Location = New System.Drawing.Point(188, 377)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(60, 16)
        Me.Label127.TabIndex = 280
        Me.Label127.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label127.Visible = False
        '
        'Label128
        '
        Me.Label128.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label128.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label128.ForeColor = System.Drawing.Color.Blue
        Me.Label128.Location = New System.Drawing.Point(9, 377)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(175, 15)
        Me.Label128.TabIndex = 279
        Me.Label128.Text = "未使用"
        Me.Label128.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label128.Visible = False
        '
        'Label129
        '
        Me.Label129.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label129.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label129.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label129.Location = New System.Drawing.Point(188, 313)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(60, 16)
        Me.Label129.TabIndex = 278
        Me.Label129.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label129.Visible = False
        '
        'Label130
        '
        Me.Label130.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label130.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label130.ForeColor = System.Drawing.Color.Blue
        Me.Label130.Location = New System.Drawing.Point(9, 313)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(175, 15)
        Me.Label130.TabIndex = 277
        Me.Label130.Text = "未使用"
        Me.Label130.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label130.Visible = False
        '
        'Label131
        '
        Me.Label131.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label131.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label131.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label131.Location = New System.Drawing.Point(188, 296)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(60, 16)
        Me.Label131.TabIndex = 270
        Me.Label131.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label131.Visible = False
        '
        'Label132
        '
        Me.Label132.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label132.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label132.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label132.Location = New System.Drawing.Point(188, 281)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(60, 16)
        Me.Label132.TabIndex = 271
        Me.Label132.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label132.Visible = False
        '
        'Label133
        '
        Me.Label133.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label133.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label133.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label133.Location = New System.Drawing.Point(188, 361)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(60, 16)
        Me.Label133.TabIndex = 272
        Me.Label133.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label133.Visible = False
        '
        'Label134
        '
        Me.Label134.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label134.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label134.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label134.Location = New System.Drawing.Point(188, 345)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(60, 16)
        Me.Label134.TabIndex = 273
        Me.Label134.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label134.Visible = False
        '
        'Label135
        '
        Me.Label135.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label135.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label135.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label135.Location = New System.Drawing.Point(188, 329)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(60, 16)
        Me.Label135.TabIndex = 276
        Me.Label135.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label135.Visible = False
        '
        'lblSyohnOTC
        '
        Me.lblSyohnOTC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSyohnOTC.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSyohnOTC.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblSyohnOTC.Location = New System.Drawing.Point(188, 264)
        Me.lblSyohnOTC.Name = "lblSyohnOTC"
        Me.lblSyohnOTC.Size = New System.Drawing.Size(60, 16)
        Me.lblSyohnOTC.TabIndex = 274
        Me.lblSyohnOTC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label137
        '
        Me.Label137.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label137.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label137.ForeColor = System.Drawing.Color.Blue
        Me.Label137.Location = New System.Drawing.Point(9, 296)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(175, 15)
        Me.Label137.TabIndex = 269
        Me.Label137.Text = "未使用"
        Me.Label137.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label137.Visible = False
        '
        'lblInVoice
        '
        Me.lblInVoice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblInVoice.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInVoice.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblInVoice.Location = New System.Drawing.Point(188, 249)
        Me.lblInVoice.Name = "lblInVoice"
        Me.lblInVoice.Size = New System.Drawing.Size(60, 16)
        Me.lblInVoice.TabIndex = 275
        Me.lblInVoice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label139
        '
        Me.Label139.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label139.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label139.ForeColor = System.Drawing.Color.Blue
        Me.Label139.Location = New System.Drawing.Point(9, 281)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(175, 15)
        Me.Label139.TabIndex = 268
        Me.Label139.Text = "未使用"
        Me.Label139.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label139.Visible = False
        '
        'Label140
        '
        Me.Label140.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label140.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label140.ForeColor = System.Drawing.Color.Blue
        Me.Label140.Location = New System.Drawing.Point(9, 361)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(175, 15)
        Me.Label140.TabIndex = 267
        Me.Label140.Text = "未使用"
        Me.Label140.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label140.Visible = False
        '
        'Label141
        '
        Me.Label141.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label141.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label141.ForeColor = System.Drawing.Color.Blue
        Me.Label141.Location = New System.Drawing.Point(9, 345)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(175, 15)
        Me.Label141.TabIndex = 266
        Me.Label141.Text = "未使用"
        Me.Label141.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label141.Visible = False
        '
        'Label142
        '
        Me.Label142.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label142.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label142.ForeColor = System.Drawing.Color.Blue
        Me.Label142.Location = New System.Drawing.Point(9, 329)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(175, 15)
        Me.Label142.TabIndex = 265
        Me.Label142.Text = "未使用"
        Me.Label142.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label142.Visible = False
        '
        'Label143
        '
        Me.Label143.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label143.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label143.ForeColor = System.Drawing.Color.Blue
        Me.Label143.Location = New System.Drawing.Point(9, 264)
        Me.Label143.Name = "Label143"
    End Sub

End Class
