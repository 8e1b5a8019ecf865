Partial Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()

        'lblJYTZM_COMMENT
        '
        Me.lblJYTZM_COMMENT.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblJYTZM_COMMENT.Location = New System.Drawing.Point(176, 508)
        Me.lblJYTZM_COMMENT.Name = "lblJYTZM_COMMENT"
        Me.lblJYTZM_COMMENT.Size = New System.Drawing.Size(60, 16)
        Me.lblJYTZM_COMMENT.TabIndex = 53
        Me.lblJYTZM_COMMENT.Text = " "
        Me.lblJYTZM_COMMENT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(Me.F実行, 508)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 16)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "受注TR コメント"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBUBIK
        '
        Me.lblBUBIK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblBUBIK.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBUBIK.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblBUBIK.Location = New System.Drawing.Point(176, 524)
        Me.lblBUBIK.Name = "lblBUBIK"
        Me.lblBUBIK.Size = New System.Drawing.Size(60, 16)
        Me.lblBUBIK.TabIndex = 56
        Me.lblBUBIK.Text = " "
        Me.lblBUBIK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(Me.F実行, 524)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(162, 16)
        Me.Label25.TabIndex = 55
        Me.Label25.Text = "商品手数料関係"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblREQODR_BARCODE
        '
        Me.lblREQODR_BARCODE.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblREQODR_BARCODE.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREQODR_BARCODE.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblREQODR_BARCODE.Location = New System.Drawing.Point(176, 540)
        Me.lblREQODR_BARCODE.Name = "lblREQODR_BARCODE"
        Me.lblREQODR_BARCODE.Size = New System.Drawing.Size(60, 16)
        Me.lblREQODR_BARCODE.TabIndex = 58
        Me.lblREQODR_BARCODE.Text = " "
        Me.lblREQODR_BARCODE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label26.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Blue
        Me.Label26.Location = New System.Drawing.Point(Me.F実行, 540)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(162, 16)
        Me.Label26.TabIndex = 57
        Me.Label26.Text = "予約注文 バーコード"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblExChange
        '
        Me.lblExChange.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblExChange.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblExChange.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblExChange.Location = New System.Drawing.Point(176, 556)
        Me.lblExChange.Name = "lblExChange"
        Me.lblExChange.Size = New System.Drawing.Size(60, 16)
        Me.lblExChange.TabIndex = 60
        Me.lblExChange.Text = " "
        Me.lblExChange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblExChange.Visible = False
        '
        'Label27
        '
        Me.Label27.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Blue
        Me.Label27.Location = New System.Drawing.Point(Me.F実行, 556)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(162, 16)
        Me.Label27.TabIndex = 59
        Me.Label27.Text = " "
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label27.Visible = False
        '
        'lbl売上明細バーコード
        '
        Me.lbl売上明細バーコード.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl売上明細バーコード.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上明細バーコード.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl売上明細バーコード.Location = New System.Drawing.Point(176, 572)
        Me.lbl売上明細バーコード.Name = "lbl売上明細バーコード"
        Me.lbl売上明細バーコード.Size = New System.Drawing.Size(60, 16)
        Me.lbl売上明細バーコード.TabIndex = 78
        Me.lbl売上明細バーコード.Text = " "
        Me.lbl売上明細バーコード.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(Me.F実行, 572)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(162, 16)
        Me.Label14.TabIndex = 77
        Me.Label14.Text = "売上明細 ﾊﾞｰｺｰﾄﾞ1,2"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl売上明細売変フラグ
        '
        Me.lbl売上明細売変フラグ.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl売上明細売変フラグ.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上明細売変フラグ.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl売上明細売変フラグ.Location = New System.Drawing.Point(176, 556)
        Me.lbl売上明細売変フラグ.Name = "lbl売上明細売変フラグ"
        Me.lbl売上明細売変フラグ.Size = New System.Drawing.Size(60, 16)
        Me.lbl売上明細売変フラグ.TabIndex = 76
        Me.lbl売上明細売変フラグ.Text = " "
        Me.lbl売上明細売変フラグ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(Me.F実行, 556)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(162, 16)
        Me.Label4.TabIndex = 75
        Me.Label4.Text = "売上明細 売変ﾌﾗｸﾞ"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblレジマスタポイント倍数関連
        '
        Me.lblレジマスタポイント倍数関連.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblレジマスタポイント倍数関連.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblレジマスタポイント倍数関連.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblレジマスタポイント倍数関連.Location = New System.Drawing.Point(176, 588)
        Me.lblレジマスタポイント倍数関連.Name = "lblレジマスタポイント倍数関連"
        Me.lblレジマスタポイント倍数関連.Size = New System.Drawing.Size(60, 16)
        Me.lblレジマスタポイント倍数関連.TabIndex = 80
        Me.lblレジマスタポイント倍数関連.Text = " "
        Me.lblレジマスタポイント倍数関連.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(Me.F実行, 588)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(162, 16)
        Me.Label9.TabIndex = 79
        Me.Label9.Text = "レジマスタポイント倍数関連"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCD_TEXT
        '
        Me.lblCD_TEXT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblCD_TEXT.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCD_TEXT.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblCD_TEXT.Location = New System.Drawing.Point(176, 604)
        Me.lblCD_TEXT.Name = "lblCD_TEXT"
        Me.lblCD_TEXT.Size = New System.Drawing.Size(60, 16)
        Me.lblCD_TEXT.TabIndex = 82
        Me.lblCD_TEXT.Text = " "
        Me.lblCD_TEXT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(Me.F実行, 604)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(162, 16)
        Me.Label13.TabIndex = 81
        Me.Label13.Text = "シフトMF　シフト文字"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSIFTTR_D
        '
        Me.lblSIFTTR_D.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSIFTTR_D.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSIFTTR_D.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblSIFTTR_D.Location = New System.Drawing.Point(406, 92)
        Me.lblSIFTTR_D.Name = "lblSIFTTR_D"
        Me.lblSIFTTR_D.Size = New System.Drawing.Size(60, 16)
        Me.lblSIFTTR_D.TabIndex = 84
        Me.lblSIFTTR_D.Text = " "
        Me.lblSIFTTR_D.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(242, 92)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(162, 16)
        Me.Label15.TabIndex = 83
        Me.Label15.Text = "シフトTR　ダケシタ"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSIFTMR
        '
        Me.lblSIFTMR.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSIFTMR.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSIFTMR.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblSIFTMR.Location = New System.Drawing.Point(406, 108)
        Me.lblSIFTMR.Name = "lblSIFTMR"
        Me.lblSIFTMR.Size = New System.Drawing.Size(60, 16)
        Me.lblSIFTMR.TabIndex = 86
        Me.lblSIFTMR.Text = " "
        Me.lblSIFTMR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(242, 108)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(162, 16)
        Me.Label24.TabIndex = 85
        Me.Label24.Text = "シフト月間ＴＲ"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFOLLOW
        '
        Me.lblFOLLOW.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblFOLLOW.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFOLLOW.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblFOLLOW.Location = New System.Drawing.Point(406, 140)
        Me.lblFOLLOW.Name = "lblFOLLOW"
        Me.lblFOLLOW.Size = New System.Drawing.Size(60, 16)
        Me.lblFOLLOW.TabIndex = 88
        Me.lblFOLLOW.Text = " "
        Me.lblFOLLOW.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label28.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Blue
        Me.Label28.Location = New System.Drawing.Point(242, 140)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(162, 16)
        Me.Label28.TabIndex = 87
        Me.Label28.Text = "フォローTable"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(242, 156)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(162, 16)
        Me.Label2.TabIndex = 87
        Me.Label2.Text = "取込ファイル名"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIMPORT_FILE
        '
        Me.lblIMPORT_FILE.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblIMPORT_FILE.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIMPORT_FILE.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblIMPORT_FILE.Location = New System.Drawing.Point(406, 156)
        Me.lblIMPORT_FILE.Name = "lblIMPORT_FILE"
        Me.lblIMPORT_FILE.Size = New System.Drawing.Size(60, 16)
        Me.lblIMPORT_FILE.TabIndex = 88
        Me.lblIMPORT_FILE.Text = " "
        Me.lblIMPORT_FILE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Blue
        Me.Label29.Location = New System.Drawing.Point(242, 172)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(162, 16)
        Me.Label29.TabIndex = 87
        Me.Label29.Text = "棚卸ストック作成"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSTCNM
        '
        Me.lblSTCNM.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSTCNM.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSTCNM.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblSTCNM.Location = New System.Drawing.Point(406, 172)
        Me.lblSTCNM.Name = "lblSTCNM"
        Me.lblSTCNM.Size = New System.Drawing.Size(60, 16)
        Me.lblSTCNM.TabIndex = 88
        Me.lblSTCNM.Text = " "
        Me.lblSTCNM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label30.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Blue
        Me.Label30.Location = New System.Drawing.Point(242, 188)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(162, 16)
        Me.Label30.TabIndex = 87
        Me.Label30.Text = "顧客MF顧客名2"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKMF_NM2
        '
        Me.lblKMF_NM2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblKMF_NM2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKMF_NM2.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblKMF_NM2.Location = New System.Drawing.Point(406, 188)
        Me.lblKMF_NM2.Name = "lblKMF_NM2"
        Me.lblKMF_NM2.Size = New System.Drawing.Size(60, 16)
        Me.lblKMF_NM2.TabIndex = 88
        Me.lblKMF_NM2.Text = " "
        Me.lblKMF_NM2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYoyakuSeq
        '
        Me.lblYoyakuSeq.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblYoyakuSeq.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYoyakuSeq.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblYoyakuSeq.Location = New System.Drawing.Point(406, 204)
        Me.lblYoyakuSeq.Name = "lblYoyakuSeq"
        Me.lblYoyakuSeq.Size = New System.Drawing.Size(60, 16)
        Me.lblYoyakuSeq.TabIndex = 90
        Me.lblYoyakuSeq.Text = " "
        Me.lblYoyakuSeq.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Blue
        Me.Label32.Location = New System.Drawing.Point(242, 204)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(162, 16)
        Me.Label32.TabIndex = 89
        Me.Label32.Text = "予約シーケンス"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRYOKOU
        '
        Me.lblRYOKOU.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblRYOKOU.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRYOKOU.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblRYOKOU.Location = New System.Drawing.Point(406, 220)
        Me.lblRYOKOU.Name = "lblRYOKOU"
        Me.lblRYOKOU.Size = New System.Drawing.Size(60, 16)
        Me.lblRYOKOU.TabIndex = 92
        Me.lblRYOKOU.Text = " "
        Me.lblRYOKOU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label33.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Blue
        Me.Label33.Location = New System.Drawing.Point(242, 220)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(162, 16)
        Me.Label33.TabIndex = 91
        Me.Label33.Text = "予約　旅行会社"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTEHAI
        '
        Me.lblTEHAI.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblTEHAI.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTEHAI.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblTEHAI.Location = New System.Drawing.Point(406, 236)
        Me.lblTEHAI.Name = "lblTEHAI"
        Me.lblTEHAI.Size = New System.Drawing.Size(60, 16)
        Me.lblTEHAI.TabIndex = 94
        Me.lblTEHAI.Text = " "
        Me.lblTEHAI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label34.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Blue
        Me.Label34.Location = New System.Drawing.Point(242, 236)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(162, 16)
        Me.Label34.TabIndex = 93
        Me.Label34.Text = "予約　手配会社"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblANNAI
        '
        Me.lblANNAI.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblANNAI.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblANNAI.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblANNAI.Location = New System.Drawing.Point(406, 252)
        Me.lblANNAI.Name = "lblANNAI"
        Me.lblANNAI.Size = New System.Drawing.Size(60, 16)
        Me.lblANNAI.TabIndex = 96
        Me.lblANNAI.Text = " "
        Me.lblANNAI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label35.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Blue
        Me.Label35.Location = New System.Drawing.Point(242, 252)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(162, 16)
        Me.Label35.TabIndex = 95
        Me.Label35.Text = "予約　案内所"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTENJYO
        '
        Me.lblTENJYO.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblTENJYO.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTENJYO.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblTENJYO.Location = New System.Drawing.Point(406, 268)
        Me.lblTENJYO.Name = "lblTENJYO"
        Me.lblTENJYO.Size = New System.Drawing.Size(60, 16)
        Me.lblTENJYO.TabIndex = 98
        Me.lblTENJYO.Text = " "
        Me.lblTENJYO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Blue
        Me.Label36.Location = New System.Drawing.Point(242, 268)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(162, 16)
        Me.Label36.TabIndex = 97
        Me.Label36.Text = "予約　添乗員"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRYOURI
        '
        Me.lblRYOURI.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblRYOURI.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRYOURI.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblRYOURI.Location = New System.Drawing.Point(406, 284)
        Me.lblRYOURI.Name = "lblRYOURI"
        Me.lblRYOURI.Size = New System.Drawing.Size(60, 16)
        Me.lblRYOURI.TabIndex = 100
        Me.lblRYOURI.Text = " "
        Me.lblRYOURI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label37.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Blue
        Me.Label37.Location = New System.Drawing.Point(242, 284)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(162, 16)
        Me.Label37.TabIndex = 99
        Me.Label37.Text = "予約　料理"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHOTEL
        '
        Me.lblHOTEL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblHOTEL.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHOTEL.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblHOTEL.Location = New System.Drawing.Point(406, 300)
        Me.lblHOTEL.Name = "lblHOTEL"
        Me.lblHOTEL.Size = New System.Drawing.Size(60, 16)
        Me.lblHOTEL.TabIndex = 102
        Me.lblHOTEL.Text = " "
        Me.lblHOTEL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label38.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Blue
        Me.Label38.Location = New System.Drawing.Point(242, 300)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(162, 16)
        Me.Label38.TabIndex = 101
        Me.Label38.Text = "予約　ホテル"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBUS
        '
        Me.lblBUS.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblBUS.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBUS.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblBUS.Location = New System.Drawing.Point(406, 316)
        Me.lblBUS.Name = "lblBUS"
        Me.lblBUS.Size = New System.Drawing.Size(60, 16)
        Me.lblBUS.TabIndex = 104
        Me.lblBUS.Text = " "
        Me.lblBUS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label39.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Blue
        Me.Label39.Location = New System.Drawing.Point(242, 316)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(162, 16)
        Me.Label39.TabIndex = 103
        Me.Label39.Text = "予約　バス会社"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYOYAMAIN
        '
        Me.lblYOYAMAIN.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblYOYAMAIN.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOYAMAIN.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblYOYAMAIN.Location = New System.Drawing.Point(406, 332)
        Me.lblYOYAMAIN.Name = "lblYOYAMAIN"
        Me.lblYOYAMAIN.Size = New System.Drawing.Size(60, 16)
        Me.lblYOYAMAIN.TabIndex = 106
        Me.lblYOYAMAIN.Text = " "
        Me.lblYOYAMAIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label40.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Blue
        Me.Label40.Location = New System.Drawing.Point(242, 332)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(162, 16)
        Me.Label40.TabIndex = 105
        Me.Label40.Text = "予約　予約基本"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYOYASUB
        '
        Me.lblYOYASUB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblYOYASUB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOYASUB.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblYOYASUB.Location = New System.Drawing.Point(406, 348)
        Me.lblYOYASUB.Name = "lblYOYASUB"
        Me.lblYOYASUB.Size = New System.Drawing.Size(60, 16)
        Me.lblYOYASUB.TabIndex = 108
        Me.lblYOYASUB.Text = " "
        Me.lblYOYASUB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label41.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Blue
        Me.Label41.Location = New System.Drawing.Point(242, 348)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(162, 16)
        Me.Label41.TabIndex = 107
        Me.Label41.Text = "予約　予約明細"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYKAIMAIN
        '
        Me.lblYKAIMAIN.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblYKAIMAIN.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYKAIMAIN.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblYKAIMAIN.Location = New System.Drawing.Point(406, 364)
        Me.lblYKAIMAIN.Name = "lblYKAIMAIN"
        Me.lblYKAIMAIN.Size = New System.Drawing.Size(60, 16)
        Me.lblYKAIMAIN.TabIndex = 110
        Me.lblYKAIMAIN.Text = " "
        Me.lblYKAIMAIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label42.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Blue
        Me.Label42.Location = New System.Drawing.Point(242, 364)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(162, 16)
        Me.Label42.TabIndex = 109
        Me.Label42.Text = "予約　予約会計基本"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYKAISUB
        '
        Me.lblYKAISUB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblYKAISUB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYKAISUB.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblYKAISUB.Location = New System.Drawing.Point(406, 380)
        Me.lblYKAISUB.Name = "lblYKAISUB"
        Me.lblYKAISUB.Size = New System.Drawing.Size(60, 16)
        Me.lblYKAISUB.TabIndex = 112
        Me.lblYKAISUB.Text = " "
        Me.lblYKAISUB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label43.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Blue
        Me.Label43.Location = New System.Drawing.Point(242, 380)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(162, 16)
        Me.Label43.TabIndex = 111
        Me.Label43.Text = "予約　予約会計明細"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label31.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Blue
        Me.Label31.Location = New System.Drawing.Point(244, 124)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(162, 16)
        Me.Label31.TabIndex = 113
        Me.Label31.Text = "クラス項目追加"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblClassAdd
        '
        Me.lblClassAdd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblClassAdd.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblClassAdd.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblClassAdd.Location = New System.Drawing.Point(408, 124)
        Me.lblClassAdd.Name = "lblClassAdd"
        Me.lblClassAdd.Size = New System.Drawing.Size(60, 16)
        Me.lblClassAdd.TabIndex = 114
        Me.lblClassAdd.Text = " "
        Me.lblClassAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label44.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Blue
        Me.Label44.Location = New System.Drawing.Point(242, 396)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(162, 16)
        Me.Label44.TabIndex = 111
        Me.Label44.Text = "商品掛率送信テーブル 作成"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSSYRITU
        '
        Me.lblSSYRITU.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSSYRITU.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSSYRITU.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblSSYRITU.Location = New System.Drawing.Point(406, 396)
        Me.lblSSYRITU.Name = "lblSSYRITU"
        Me.lblSSYRITU.Size = New System.Drawing.Size(60, 16)
        Me.lblSSYRITU.TabIndex = 112
        Me.lblSSYRITU.Text = " "
        Me.lblSSYRITU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTelKei_Ren
        '
        Me.lblTelKei_Ren.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblTelKei_Ren.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTelKei_Ren.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblTelKei_Ren.Location = New System.Drawing.Point(406, 412)
        Me.lblTelKei_Ren.Name = "lblTelKei_Ren"
        Me.lblTelKei_Ren.Size = New System.Drawing.Size(60, 16)
        Me.lblTelKei_Ren.TabIndex = 116
        Me.lblTelKei_Ren.Text = " "
        Me.lblTelKei_Ren.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label46.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Blue
        Me.Label46.Location = New System.Drawing.Point(242, 412)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(162, 16)
        Me.Label46.TabIndex = 115
        Me.Label46.Text = "顧客　電話連絡・携帯連絡"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label45.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Blue
        Me.Label45.Location = New System.Drawing.Point(242, 428)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(162, 16)
        Me.Label45.TabIndex = 115
        Me.Label45.Text = "受注TR　QF関連"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl受注TR_QF関連
        '
        Me.lbl受注TR_QF関連.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl受注TR_QF関連.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl受注TR_QF関連.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl受注TR_QF関連.Location = New System.Drawing.Point(406, 428)
        Me.lbl受注TR_QF関連.Name = "lbl受注TR_QF関連"
        Me.lbl受注TR_QF関連.Size = New System.Drawing.Size(60, 16)
        Me.lbl受注TR_QF関連.TabIndex = 116
        Me.lbl受注TR_QF関連.Text = " "
        Me.lbl受注TR_QF関連.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKMF_TAX
        '
        Me.lblKMF_TAX.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblKMF_TAX.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKMF_TAX.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblKMF_TAX.Location = New System.Drawing.Point(406, 444)
        Me.lblKMF_TAX.Name = "lblKMF_TAX"
        Me.lblKMF_TAX.Size = New System.Drawing.Size(60, 16)
        Me.lblKMF_TAX.TabIndex = 118
        Me.lblKMF_TAX.Text = " "
        Me.lblKMF_TAX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label48.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Blue
        Me.Label48.Location = New System.Drawing.Point(242, 444)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(162, 16)
        Me.Label48.TabIndex = 117
        Me.Label48.Text = "顧客　消費税区分・計算"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label47.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Blue
        Me.Label47.Location = New System.Drawing.Point(242, 460)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(162, 16)
        Me.Label47.TabIndex = 117
        Me.Label47.Text = "受注売上共通TR作成"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJUTZT
        '
        Me.lblJUTZT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblJUTZT.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJUTZT.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblJUTZT.Location = New System.Drawing.Point(406, 460)
        Me.lblJUTZT.Name = "lblJUTZT"
        Me.lblJUTZT.Size = New System.Drawing.Size(60, 16)
        Me.lblJUTZT.TabIndex = 118
        Me.lblJUTZT.Text = " "
        Me.lblJUTZT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label49
        '
        Me.Label49.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label49.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Blue
        Me.Label49.Location = New System.Drawing.Point(240, 476)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(162, 16)
        Me.Label49.TabIndex = 119
        Me.Label49.Text = "受注TR　QF関連２"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl受注TR_QF関連2
        '
        Me.lbl受注TR_QF関連2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl受注TR_QF関連2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl受注TR_QF関連2.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl受注TR_QF関連2.Location = New System.Drawing.Point(408, 476)
        Me.lbl受注TR_QF関連2.Name = "lbl受注TR_QF関連2"
        Me.lbl受注TR_QF関連2.Size = New System.Drawing.Size(60, 16)
        Me.lbl受注TR_QF関連2.TabIndex = 120
        Me.lbl受注TR_QF関連2.Text = " "
        Me.lbl受注TR_QF関連2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKMF_Urikake
        '
        Me.lblKMF_Urikake.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblKMF_Urikake.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKMF_Urikake.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblKMF_Urikake.Location = New System.Drawing.Point(406, 492)
        Me.lblKMF_Urikake.Name = "lblKMF_Urikake"
        Me.lblKMF_Urikake.Size = New System.Drawing.Size(60, 16)
        Me.lblKMF_Urikake.TabIndex = 122
        Me.lblKMF_Urikake.Text = " "
        Me.lblKMF_Urikake.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label51
        '
        Me.Label51.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label51.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Blue
        Me.Label51.Location = New System.Drawing.Point(240, 492)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(162, 16)
        Me.Label51.TabIndex = 121
        Me.Label51.Text = "顧客ＭＦ　売掛関係追加"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIRKMF
        '
        Me.lblIRKMF.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblIRKMF.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIRKMF.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblIRKMF.Location = New System.Drawing.Point(406, 604)
        Me.lblIRKMF.Name = "lblIRKMF"
        Me.lblIRKMF.Size = New System.Drawing.Size(60, 16)
        Me.lblIRKMF.TabIndex = 134
        Me.lblIRKMF.Text = " "
        Me.lblIRKMF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label52
        '
        Me.Label52.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label52.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Blue
        Me.Label52.Location = New System.Drawing.Point(240, 508)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(162, 16)
        Me.Label52.TabIndex = 123
        Me.Label52.Text = "予約商品マスタ　作成"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label50
        '
        Me.Label50.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label50.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Blue
        Me.Label50.Location = New System.Drawing.Point(240, 524)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(162, 16)
        Me.Label50.TabIndex = 125
        Me.Label50.Text = "売上明細　歩積項目追加"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblURMB
        '
        Me.lblURMB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblURMB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblURMB.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblURMB.Location = New System.Drawing.Point(406, 524)
        Me.lblURMB.Name = "lblURMB"
        Me.lblURMB.Size = New System.Drawing.Size(60, 16)
        Me.lblURMB.TabIndex = 126
        Me.lblURMB.Text = " "
        Me.lblURMB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label53
        '
        Me.Label53.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label53.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Blue
        Me.Label53.Location = New System.Drawing.Point(240, 540)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(162, 16)
        Me.Label53.TabIndex = 127
        Me.Label53.Text = "仕入伝票　歩積項目追加"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSITZB
        '
        Me.lblSITZB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSITZB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSITZB.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblSITZB.Location = New System.Drawing.Point(406, 540)
        Me.lblSITZB.Name = "lblSITZB"
        Me.lblSITZB.Size = New System.Drawing.Size(60, 16)
        Me.lblSITZB.TabIndex = 128
        Me.lblSITZB.Text = " "
        Me.lblSITZB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIDOB
        '
        Me.lblIDOB.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblIDOB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIDOB.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblIDOB.Location = New System.Drawing.Point(406, 556)
        Me.lblIDOB.Name = "lblIDOB"
        Me.lblIDOB.Size = New System.Drawing.Size(60, 16)
        Me.lblIDOB.TabIndex = 130
        Me.lblIDOB.Text = " "
        Me.lblIDOB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label54
        '
        Me.label54.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.label54.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label54.ForeColor = System.Drawing.Color.Blue
        Me.label54.Location = New System.Drawing.Point(242, 556)
        Me.label54.Name = "label54"
        Me.label54.Size = New System.Drawing.Size(162, 16)
        Me.label54.TabIndex = 129
        Me.label54.Text = "移動伝票　歩積項目追加"
        Me.label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblShiftMR_Modify
        '
        Me.lblShiftMR_Modify.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblShiftMR_Modify.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShiftMR_Modify.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblShiftMR_Modify.Location = New System.Drawing.Point(406, 572)
        Me.lblShiftMR_Modify.Name = "lblShiftMR_Modify"
        Me.lblShiftMR_Modify.Size = New System.Drawing.Size(60, 16)
        Me.lblShiftMR_Modify.TabIndex = 132
        Me.lblShiftMR_Modify.Text = " "
        Me.lblShiftMR_Modify.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label56
        '
        Me.Label56.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label56.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Blue
        Me.Label56.Location = New System.Drawing.Point(242, 572)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(162, 16)
        Me.Label56.TabIndex = 131
        Me.Label56.Text = "シフト月間TR　Modify"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label55.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Blue
        Me.Label55.Location = New System.Drawing.Point(242, 588)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(162, 16)
        Me.Label55.TabIndex = 131
        Me.Label55.Text = "受注TR　QF関連3"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl受注TR_QF関連3
        '
        Me.lbl受注TR_QF関連3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl受注TR_QF関連3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl受注TR_QF関連3.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl受注TR_QF関連3.Location = New System.Drawing.Point(406, 588)
        Me.lbl受注TR_QF関連3.Name = "lbl受注TR_QF関連3"
        Me.lbl受注TR_QF関連3.Size = New System.Drawing.Size(60, 16)
        Me.lbl受注TR_QF関連3.TabIndex = 132
        Me.lbl受注TR_QF関連3.Text = " "
        Me.lbl受注TR_QF関連3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label58
        '
        Me.Label58.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label58.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Blue
        Me.Label58.Location = New System.Drawing.Point(242, 604)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(162, 16)
        Me.Label58.TabIndex = 133
        Me.Label58.Text = "依頼主MF作成"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblYSYO_M
        '
        Me.lblYSYO_M.FlatStyle = System.Windows.Forms.FlatStyle.Popup

    End Sub

End Class
