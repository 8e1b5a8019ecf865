Partial Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.Label143.Size = New System.Drawing.Size(175, 15)
        Me.Label143.TabIndex = 264
        Me.Label143.Text = "セルフメディケーション"
        Me.Label143.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblInVoiceNM.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblInVoiceNM.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInVoiceNM.ForeColor = System.Drawing.Color.Blue
        Me.lblInVoiceNM.Location = New System.Drawing.Point(9, 249)
        Me.lblInVoiceNM.Name = "lblInVoiceNM"
        Me.lblInVoiceNM.Size = New System.Drawing.Size(175, 15)
        Me.lblInVoiceNM.TabIndex = 263
        Me.lblInVoiceNM.Text = "仕入先　インボイス"
        Me.lblInVoiceNM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSMaker.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSMaker.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSMaker.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblSMaker.Location = New System.Drawing.Point(188, 233)
        Me.lblSMaker.Name = "lblSMaker"
        Me.lblSMaker.Size = New System.Drawing.Size(60, 16)
        Me.lblSMaker.TabIndex = 262
        Me.lblSMaker.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label146.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label146.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label146.ForeColor = System.Drawing.Color.Blue
        Me.Label146.Location = New System.Drawing.Point(9, 233)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(175, 15)
        Me.Label146.TabIndex = 261
        Me.Label146.Text = "送信メーカー　新規作成"
        Me.Label146.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblWebMate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblWebMate.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblWebMate.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblWebMate.Location = New System.Drawing.Point(187, 217)
        Me.lblWebMate.Name = "lblWebMate"
        Me.lblWebMate.Size = New System.Drawing.Size(60, 16)
        Me.lblWebMate.TabIndex = 260
        Me.lblWebMate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label148.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label148.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label148.ForeColor = System.Drawing.Color.Blue
        Me.Label148.Location = New System.Drawing.Point(8, 217)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(175, 15)
        Me.Label148.TabIndex = 259
        Me.Label148.Text = "WebMate項目追加"
        Me.Label148.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSSIIRE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSSIIRE.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSSIIRE.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblSSIIRE.Location = New System.Drawing.Point(187, 201)
        Me.lblSSIIRE.Name = "lblSSIIRE"
        Me.lblSSIIRE.Size = New System.Drawing.Size(60, 16)
        Me.lblSSIIRE.TabIndex = 258
        Me.lblSSIIRE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label150.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label150.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label150.ForeColor = System.Drawing.Color.Blue
        Me.Label150.Location = New System.Drawing.Point(8, 201)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(175, 15)
        Me.Label150.TabIndex = 257
        Me.Label150.Text = "送信仕入先　新規作成"
        Me.Label150.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBumon_Class.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblBumon_Class.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBumon_Class.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblBumon_Class.Location = New System.Drawing.Point(187, 185)
        Me.lblBumon_Class.Name = "lblBumon_Class"
        Me.lblBumon_Class.Size = New System.Drawing.Size(60, 16)
        Me.lblBumon_Class.TabIndex = 256
        Me.lblBumon_Class.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label152.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label152.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label152.ForeColor = System.Drawing.Color.Blue
        Me.Label152.Location = New System.Drawing.Point(8, 185)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(175, 15)
        Me.Label152.TabIndex = 255
        Me.Label152.Text = "部門MF  クラス"
        Me.Label152.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label153.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label153.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label153.ForeColor = System.Drawing.Color.Blue
        Me.Label153.Location = New System.Drawing.Point(8, 169)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(170, 16)
        Me.Label153.TabIndex = 254
        Me.Label153.Text = "SALE関係作成"
        Me.Label153.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCreateSALE.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblCreateSALE.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCreateSALE.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblCreateSALE.Location = New System.Drawing.Point(187, 168)
        Me.lblCreateSALE.Name = "lblCreateSALE"
        Me.lblCreateSALE.Size = New System.Drawing.Size(60, 16)
        Me.lblCreateSALE.TabIndex = 253
        Me.lblCreateSALE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label155.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label155.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label155.ForeColor = System.Drawing.Color.Blue
        Me.Label155.Location = New System.Drawing.Point(8, 152)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(170, 16)
        Me.Label155.TabIndex = 252
        Me.Label155.Text = "クロスモールSEQ作成"
        Me.Label155.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblクロスモールSEQ作成.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblクロスモールSEQ作成.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblクロスモールSEQ作成.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblクロスモールSEQ作成.Location = New System.Drawing.Point(187, 152)
        Me.lblクロスモールSEQ作成.Name = "lblクロスモールSEQ作成"
        Me.lblクロスモールSEQ作成.Size = New System.Drawing.Size(60, 16)
        Me.lblクロスモールSEQ作成.TabIndex = 251
        Me.lblクロスモールSEQ作成.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label157.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label157.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label157.ForeColor = System.Drawing.Color.Blue
        Me.Label157.Location = New System.Drawing.Point(8, 136)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(170, 16)
        Me.Label157.TabIndex = 250
        Me.Label157.Text = "SEIGYO作成"
        Me.Label157.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label158.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label158.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label158.ForeColor = System.Drawing.Color.Blue
        Me.Label158.Location = New System.Drawing.Point(8, 120)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(170, 16)
        Me.Label158.TabIndex = 249
        Me.Label158.Text = "商品_クロスモール"
        Me.Label158.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCrossMall.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblCrossMall.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCrossMall.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblCrossMall.Location = New System.Drawing.Point(187, 120)
        Me.lblCrossMall.Name = "lblCrossMall"
        Me.lblCrossMall.Size = New System.Drawing.Size(60, 16)
        Me.lblCrossMall.TabIndex = 248
        Me.lblCrossMall.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label160.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label160.Font = New System.Drawing.Font("MS UI Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label160.ForeColor = System.Drawing.Color.Blue
        Me.Label160.Location = New System.Drawing.Point(8, 104)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(170, 16)
        Me.Label160.TabIndex = 247
        Me.Label160.Text = "P_TNDER、STNDER POINT_RITU 項目追加"
        Me.Label160.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblP_TNDER_ADD_TEN_POINT_RITU.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblP_TNDER_ADD_TEN_POINT_RITU.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblP_TNDER_ADD_TEN_POINT_RITU.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblP_TNDER_ADD_TEN_POINT_RITU.Location = New System.Drawing.Point(187, 104)
        Me.lblP_TNDER_ADD_TEN_POINT_RITU.Name = "lblP_TNDER_ADD_TEN_POINT_RITU"
        Me.lblP_TNDER_ADD_TEN_POINT_RITU.Size = New System.Drawing.Size(60, 16)
        Me.lblP_TNDER_ADD_TEN_POINT_RITU.TabIndex = 246
        Me.lblP_TNDER_ADD_TEN_POINT_RITU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label162.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label162.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label162.ForeColor = System.Drawing.Color.Blue
        Me.Label162.Location = New System.Drawing.Point(8, 88)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(170, 16)
        Me.Label162.TabIndex = 245
        Me.Label162.Text = "免税電子化関連"
        Me.Label162.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label163.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label163.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label163.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label163.Location = New System.Drawing.Point(187, 88)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(60, 16)
        Me.Label163.TabIndex = 244
        Me.Label163.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label164.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label164.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label164.ForeColor = System.Drawing.Color.Blue
        Me.Label164.Location = New System.Drawing.Point(8, 72)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(170, 16)
        Me.Label164.TabIndex = 243
        Me.Label164.Text = "仕入先MF(TO用)"
        Me.Label164.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSIIRE_TO.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSIIRE_TO.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSIIRE_TO.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblSIIRE_TO.Location = New System.Drawing.Point(187, 72)
        Me.lblSIIRE_TO.Name = "lblSIIRE_TO"
        Me.lblSIIRE_TO.Size = New System.Drawing.Size(60, 16)
        Me.lblSIIRE_TO.TabIndex = 242
        Me.lblSIIRE_TO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label166.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label166.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label166.ForeColor = System.Drawing.Color.Blue
        Me.Label166.Location = New System.Drawing.Point(8, 56)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(170, 16)
        Me.Label166.TabIndex = 241
        Me.Label166.Text = "価格変更　新規作成"
        Me.Label166.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblKAKHN.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblKAKHN.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKAKHN.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblKAKHN.Location = New System.Drawing.Point(187, 56)
        Me.lblKAKHN.Name = "lblKAKHN"
        Me.lblKAKHN.Size = New System.Drawing.Size(60, 16)
        Me.lblKAKHN.TabIndex = 240
        Me.lblKAKHN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSname_v3v4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSname_v3v4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSname_v3v4.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblSname_v3v4.Location = New System.Drawing.Point(187, 40)
        Me.lblSname_v3v4.Name = "lblSname_v3v4"
        Me.lblSname_v3v4.Size = New System.Drawing.Size(60, 16)
        Me.lblSname_v3v4.TabIndex = 239
        Me.lblSname_v3v4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label169.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label169.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label169.ForeColor = System.Drawing.Color.Blue
        Me.Label169.Location = New System.Drawing.Point(8, 40)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(180, 16)
        Me.Label169.TabIndex = 238
        Me.Label169.Text = "その他 Value3Value4"
        Me.Label169.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEigyou_Time.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblEigyou_Time.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEigyou_Time.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblEigyou_Time.Location = New System.Drawing.Point(187, 24)
        Me.lblEigyou_Time.Name = "lblEigyou_Time"
        Me.lblEigyou_Time.Size = New System.Drawing.Size(60, 16)
        Me.lblEigyou_Time.TabIndex = 237
        Me.lblEigyou_Time.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSIFTTR_承認担当者.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSIFTTR_承認担当者.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSIFTTR_承認担当者.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblSIFTTR_承認担当者.Location = New System.Drawing.Point(187, 8)
        Me.lblSIFTTR_承認担当者.Name = "lblSIFTTR_承認担当者"
        Me.lblSIFTTR_承認担当者.Size = New System.Drawing.Size(60, 16)
        Me.lblSIFTTR_承認担当者.TabIndex = 236
        Me.lblSIFTTR_承認担当者.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label172.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label172.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label172.ForeColor = System.Drawing.Color.Blue
        Me.Label172.Location = New System.Drawing.Point(8, 24)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(170, 16)
        Me.Label172.TabIndex = 235
        Me.Label172.Text = "営業日MF(営業時間)"
        Me.Label172.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label173.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label173.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label173.ForeColor = System.Drawing.Color.Blue
        Me.Label173.Location = New System.Drawing.Point(8, 8)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(176, 16)
        Me.Label173.TabIndex = 234
        Me.Label173.Text = "シフトTR 承認担当者"
        Me.Label173.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCreateSEIGYO.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblCreateSEIGYO.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCreateSEIGYO.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblCreateSEIGYO.Location = New System.Drawing.Point(187, 136)
        Me.lblCreateSEIGYO.Name = "lblCreateSEIGYO"
        Me.lblCreateSEIGYO.Size = New System.Drawing.Size(60, 16)
        Me.lblCreateSEIGYO.TabIndex = 233
        Me.lblCreateSEIGYO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'mFrmOracleTableUP
        Me.AccessibleName = " "
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1012, 712)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlNextPage)
        Me.Controls.Add(Me.lblHTANTO)
        Me.Controls.Add(Me.Label123)
        Me.Controls.Add(Me.lblURTZM_SALE_CD)
        Me.Controls.Add(Me.Label122)
        Me.Controls.Add(Me.lblSSetTime)
        Me.Controls.Add(Me.Label121)
        Me.Controls.Add(Me.lblCreate_STNDER)
        Me.Controls.Add(Me.Label116)
        Me.Controls.Add(Me.lblP_TNDER_ADD_TEN_AFLG)
        Me.Controls.Add(Me.Label119)
        Me.Controls.Add(Me.lblWARI_Day)
        Me.Controls.Add(Me.Label118)
        Me.Controls.Add(Me.lblSiire_HTax)
        Me.Controls.Add(Me.Label117)
        Me.Controls.Add(Me.CntHP)
        Me.Controls.Add(Me.lblCreateBIOINFO)
        Me.Controls.Add(Me.lblTokbi_AddM_UKIN)
        Me.Controls.Add(Me.Label113)
        Me.Controls.Add(Me.Label115)
        Me.Controls.Add(Me.lblhoujinno)
        Me.Controls.Add(Me.Label114)
        Me.Controls.Add(Me.lblSyCata)
        Me.Controls.Add(Me.Label110)
        Me.Controls.Add(Me.lblZAITZ_CLASS)
        Me.Controls.Add(Me.lblMulti_Tax_Up29)
        Me.Controls.Add(Me.lblURTZM_RITU)
        Me.Controls.Add(Me.lblJytzmSyCataNm)
        Me.Controls.Add(Me.lblMulti_Tax_Up30)
        Me.Controls.Add(Me.lblMulti_Tax_Up28)
        Me.Controls.Add(Me.Label108)
        Me.Controls.Add(Me.lblMulti_Tax_Up27)
        Me.Controls.Add(Me.Label107)
        Me.Controls.Add(Me.Label112)
        Me.Controls.Add(Me.Label111)
        Me.Controls.Add(Me.Label109)
        Me.Controls.Add(Me.Label101)
        Me.Controls.Add(Me.Label106)
        Me.Controls.Add(Me.lblMulti_Tax_Up26)
        Me.Controls.Add(Me.Label105)
        Me.Controls.Add(Me.lblMulti_Tax_Up25)
        Me.Controls.Add(Me.Label104)
        Me.Controls.Add(Me.lblMulti_Tax_Up24)
        Me.Controls.Add(Me.Label103)
        Me.Controls.Add(Me.lblMulti_Tax_Up23)
        Me.Controls.Add(Me.Label102)
        Me.Controls.Add(Me.Label100)
        Me.Controls.Add(Me.lblMulti_Tax_Up22)
        Me.Controls.Add(Me.Label99)
        Me.Controls.Add(Me.lblMulti_Tax_Up21)
        Me.Controls.Add(Me.Label81)
        Me.Controls.Add(Me.Label97)
        Me.Controls.Add(Me.lblMulti_Tax_Up19)
        Me.Controls.Add(Me.Label98)
        Me.Controls.Add(Me.lblMulti_Tax_Up18)
        Me.Controls.Add(Me.Label95)
        Me.Controls.Add(Me.lblMulti_Tax_Up17)
        Me.Controls.Add(Me.Label96)
        Me.Controls.Add(Me.lblMulti_Tax_Up16)
        Me.Controls.Add(Me.Label93)
        Me.Controls.Add(Me.lblMulti_Tax_Up15)
        Me.Controls.Add(Me.lblMulti_Tax_Up14)
        Me.Controls.Add(Me.Label94)
        Me.Controls.Add(Me.lblMulti_Tax_Up13)
        Me.Controls.Add(Me.lblMulti_Tax_Up12)
        Me.Controls.Add(Me.Label91)
        Me.Controls.Add(Me.Label92)
        Me.Controls.Add(Me.lblMulti_Tax_Up11)
        Me.Controls.Add(Me.lblMulti_Tax_Up10)
        Me.Controls.Add(Me.lblMulti_Tax_Up9)
        Me.Controls.Add(Me.Label88)
        Me.Controls.Add(Me.Label89)
        Me.Controls.Add(Me.Label90)
        Me.Controls.Add(Me.lblMulti_Tax_Up8)
        Me.Controls.Add(Me.lblMulti_Tax_Up7)
        Me.Controls.Add(Me.Label86)
        Me.Controls.Add(Me.Label87)
        Me.Controls.Add(Me.lblMulti_Tax_Up6)
        Me.Controls.Add(Me.lblMulti_Tax_Up5)
        Me.Controls.Add(Me.Label84)
        Me.Controls.Add(Me.Label85)
        Me.Controls.Add(Me.lblMulti_Tax_Up4)
        Me.Controls.Add(Me.Label83)
        Me.Controls.Add(Me.lblMulti_Tax_Up20)
        Me.Controls.Add(Me.lblMulti_Tax_Up3)
        Me.Controls.Add(Me.Label82)
        Me.Controls.Add(Me.lblMulti_Tax_Up2)
        Me.Controls.Add(Me.Label78)
        Me.Controls.Add(Me.lblMulti_Tax_Up)
        Me.Controls.Add(Me.lblMulti_Tax)
        Me.Controls.Add(Me.lblKAIIN)
        Me.Controls.Add(Me.Label80)
        Me.Controls.Add(Me.lblK_OVE_TIME)
        Me.Controls.Add(Me.Label79)
        Me.Controls.Add(Me.lblHacyu_CLASS)
        Me.Controls.Add(Me.Label76)
        Me.Controls.Add(Me.lblCRSSMALL_REQ)
        Me.Controls.Add(Me.Label77)
        Me.Controls.Add(Me.lbl仕入MF_追加)
        Me.Controls.Add(Me.lblJYTZM_Modify)
        Me.Controls.Add(Me.Label74)
        Me.Controls.Add(Me.Label75)
        Me.Controls.Add(Me.lbl売上ローンTR作成)
        Me.Controls.Add(Me.Label67)
        Me.Controls.Add(Me.lbl携帯区分)
        Me.Controls.Add(Me.Label73)
        Me.Controls.Add(Me.lblSiftMR_Modify_76)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.lblIRKMF_KANA)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.lblSiire_Memo)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.lblSyohn_Memo)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.lbl前捌)
        Me.Controls.Add(Me.Label68)
        Me.Controls.Add(Me.lbl移動指示)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.lbl顧客名40Byte)
        Me.Controls.Add(Me.lbl顧客ポイントし失効履歴)
        Me.Controls.Add(Me.Label64)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.lbl売上明細TR_QF関連)
        Me.Controls.Add(Me.lblKAKUDOUPB)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.lblBUDUMIH)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.lblZAIRI)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.lblBUMONB)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.lblSYOHNB)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.lblYSYO_M)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.lbl受注TR_QF関連3)
        Me.Controls.Add(Me.lblShiftMR_Modify)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.lblIDOB)
        Me.Controls.Add(Me.label54)
        Me.Controls.Add(Me.lblSITZB)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.lblURMB)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.lblIRKMF)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.lblKMF_Urikake)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.lbl受注TR_QF関連2)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.lblJUTZT)
        Me.Controls.Add(Me.lblKMF_TAX)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.lbl受注TR_QF関連)
        Me.Controls.Add(Me.lblTelKei_Ren)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.lblClassAdd)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.lblSSYRITU)
        Me.Controls.Add(Me.lblYKAISUB)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.lblYKAIMAIN)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.lblYOYASUB)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.lblYOYAMAIN)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.lblBUS)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.lblHOTEL)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.lblRYOURI)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.lblTENJYO)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.lblANNAI)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.lblTEHAI)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.lblRYOKOU)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.lblYoyakuSeq)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.lblKMF_NM2)
        Me.Controls.Add(Me.lblSTCNM)
        Me.Controls.Add(Me.lblIMPORT_FILE)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.lblFOLLOW)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.lblSIFTMR)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.lblSIFTTR_D)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lblCD_TEXT)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblレジマスタポイント倍数関連)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lbl売上明細バーコード)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lbl売上明細売変フラグ)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblExChange)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.lblREQODR_BARCODE)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.lblBUBIK)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblJYTZM_COMMENT)
        Me.Controls.Add(Me.lblREGMF_CM_BAIP)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.lblFPOINT)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.lblREGMF)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.lblTOUCH_PANEL2)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lblTOUCH_PANEL)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblPOINTMF)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.lblKYATYU)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.lblUKEI_COMP)
        Me.Controls.Add(Me.lblSiireUKEI_COMP)
        Me.Controls.Add(Me.lblDKEI_COMP)
        Me.Controls.Add(Me.lblSiireDKEI_COMP)
        Me.Controls.Add(Me.lblTOKBI_CD4)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lbl結果_IDX004)
        Me.Controls.Add(Me.lblIDX004_M2)
        Me.Controls.Add(Me.lbl結果_IDX003)
        Me.Controls.Add(Me.lblIDX003_M2)
        Me.Controls.Add(Me.lblSyohn_Mkubn)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.lblTanto_Taisyoku)
        Me.Controls.Add(Me.lbl08_3)
        Me.Controls.Add(Me.lblSiire_Prnkey)
        Me.Controls.Add(Me.lbl08_2)
        Me.Controls.Add(Me.lblTenpo_ZAIMU)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblMaker_OyaCD)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lbl売上部門)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lbl産直追加)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lbl明細送信フラグ)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lbl産直_生産者品目)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lbl産直_仕入先)
        Me.Controls.Add(Me.lbl02_3)
        Me.Controls.Add(Me.lbl産直_商品発注)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl産直_商品)
        Me.Controls.Add(Me.lbl02_2)
        Me.Controls.Add(Me.lbl産直_顧客)
        Me.Controls.Add(Me.lbl02_1)
        Me.Controls.Add(Me.lblKMF_ZENPOINT)
        Me.Controls.Add(Me.lbl01)
        Me.Controls.Add(Me.lbl処理区分)
        Me.Controls.Add(Me.CntFP)
        Me.ForeColor = System.Drawing.Color.OrangeRed
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "mFrmOracleTableUP"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = " "
        Me.pnlNextPage.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
