Partial Class mFrmOracleTableUP
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CntFP = New cntFkeyPanel86.cntFkeyPanel86()
        Me.CntHP = New cntHaedPanel86.cntHeadPanel86()
        Me.lbl処理区分 = New System.Windows.Forms.Label()
        Me.lbl01 = New System.Windows.Forms.Label()
        Me.lblKMF_ZENPOINT = New System.Windows.Forms.Label()
        Me.lbl産直_顧客 = New System.Windows.Forms.Label()
        Me.lbl02_1 = New System.Windows.Forms.Label()
        Me.lbl産直_商品 = New System.Windows.Forms.Label()
        Me.lbl02_2 = New System.Windows.Forms.Label()
        Me.lbl産直_商品発注 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl産直_仕入先 = New System.Windows.Forms.Label()
        Me.lbl02_3 = New System.Windows.Forms.Label()
        Me.lbl産直_生産者品目 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl明細送信フラグ = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbl産直追加 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblMaker_OyaCD = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbl売上部門 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblSiire_Prnkey = New System.Windows.Forms.Label()
        Me.lbl08_2 = New System.Windows.Forms.Label()
        Me.lblTenpo_ZAIMU = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblTanto_Taisyoku = New System.Windows.Forms.Label()
        Me.lbl08_3 = New System.Windows.Forms.Label()
        Me.lblSyohn_Mkubn = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lbl結果_IDX003 = New System.Windows.Forms.Label()
        Me.lblIDX003_M2 = New System.Windows.Forms.Label()
        Me.lbl結果_IDX004 = New System.Windows.Forms.Label()
        Me.lblIDX004_M2 = New System.Windows.Forms.Label()
        Me.lblTOKBI_CD4 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblDKEI_COMP = New System.Windows.Forms.Label()
        Me.lblSiireDKEI_COMP = New System.Windows.Forms.Label()
        Me.lblUKEI_COMP = New System.Windows.Forms.Label()
        Me.lblSiireUKEI_COMP = New System.Windows.Forms.Label()
        Me.lblKYATYU = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblPOINTMF = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblTOUCH_PANEL = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblTOUCH_PANEL2 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblREGMF = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblFPOINT = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblREGMF_CM_BAIP = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblJYTZM_COMMENT = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblBUBIK = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblREQODR_BARCODE = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lblExChange = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lbl売上明細バーコード = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lbl売上明細売変フラグ = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblレジマスタポイント倍数関連 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblCD_TEXT = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblSIFTTR_D = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblSIFTMR = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblFOLLOW = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblIMPORT_FILE = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblSTCNM = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblKMF_NM2 = New System.Windows.Forms.Label()
        Me.lblYoyakuSeq = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.lblRYOKOU = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lblTEHAI = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblANNAI = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lblTENJYO = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lblRYOURI = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lblHOTEL = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.lblBUS = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.lblYOYAMAIN = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lblYOYASUB = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lblYKAIMAIN = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lblYKAISUB = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblClassAdd = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.lblSSYRITU = New System.Windows.Forms.Label()
        Me.lblTelKei_Ren = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.lbl受注TR_QF関連 = New System.Windows.Forms.Label()
        Me.lblKMF_TAX = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.lblJUTZT = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.lbl受注TR_QF関連2 = New System.Windows.Forms.Label()
        Me.lblKMF_Urikake = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.lblIRKMF = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.lblURMB = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.lblSITZB = New System.Windows.Forms.Label()
        Me.lblIDOB = New System.Windows.Forms.Label()
        Me.label54 = New System.Windows.Forms.Label()
        Me.lblShiftMR_Modify = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.lbl受注TR_QF関連3 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.lblYSYO_M = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.lblSYOHNB = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.lblBUMONB = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.lblZAIRI = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.lblBUDUMIH = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.lblKAKUDOUPB = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.lbl売上明細TR_QF関連 = New System.Windows.Forms.Label()
        Me.lbl顧客ポイントし失効履歴 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.lbl顧客名40Byte = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.lbl移動指示 = New System.Windows.Forms.Label()
        Me.lbl前捌 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.lblSyohn_Memo = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.lblSiire_Memo = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.lblIRKMF_KANA = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.lblSiftMR_Modify_76 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.lbl携帯区分 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.lbl売上ローンTR作成 = New System.Windows.Forms.Label()
        Me.lblJYTZM_Modify = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.lbl仕入MF_追加 = New System.Windows.Forms.Label()
        Me.lblCRSSMALL_REQ = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.lblHacyu_CLASS = New System.Windows.Forms.Label()
        Me.lblK_OVE_TIME = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.lblKAIIN = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up = New System.Windows.Forms.Label()
        Me.lblMulti_Tax = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up2 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up20 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up3 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up4 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up6 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up5 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up8 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up7 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up11 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up10 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up9 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up13 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up12 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up15 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up14 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up17 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up16 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up19 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up18 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up21 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up22 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up23 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up24 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up25 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up26 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up27 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up28 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up29 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.lblZAITZ_CLASS = New System.Windows.Forms.Label()
        Me.lblSyCata = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.lblMulti_Tax_Up30 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.lblJytzmSyCataNm = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.lblURTZM_RITU = New System.Windows.Forms.Label()
        Me.lblhoujinno = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.lblTokbi_AddM_UKIN = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.lblCreateBIOINFO = New System.Windows.Forms.Label()
        Me.lblSiire_HTax = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.lblWARI_Day = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.lblCreate_STNDER = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.lblP_TNDER_ADD_TEN_AFLG = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.lblSSetTime = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.lblURTZM_SALE_CD = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.lblHTANTO = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.pnlNextPage = New System.Windows.Forms.Panel()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.lblSyohnOTC = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.lblInVoice = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.lblInVoiceNM = New System.Windows.Forms.Label()
        Me.lblSMaker = New System.Windows.Forms.Label()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.lblWebMate = New System.Windows.Forms.Label()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.lblSSIIRE = New System.Windows.Forms.Label()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.lblBumon_Class = New System.Windows.Forms.Label()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.lblCreateSALE = New System.Windows.Forms.Label()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.lblクロスモールSEQ作成 = New System.Windows.Forms.Label()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.lblCrossMall = New System.Windows.Forms.Label()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.lblP_TNDER_ADD_TEN_POINT_RITU = New System.Windows.Forms.Label()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.lblSIIRE_TO = New System.Windows.Forms.Label()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.lblKAKHN = New System.Windows.Forms.Label()
        Me.lblSname_v3v4 = New System.Windows.Forms.Label()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.lblEigyou_Time = New System.Windows.Forms.Label()
        Me.lblSIFTTR_承認担当者 = New System.Windows.Forms.Label()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.lblCreateSEIGYO = New System.Windows.Forms.Label()
        Me.pnlNextPage.SuspendLayout()
        Me.SuspendLayout()
        '
        'CntFP
        '
        Me.CntFP.Location = New System.Drawing.Point(0, 620)
        Me.CntFP.Name = "CntFP"
        Me.CntFP.Size = New System.Drawing.Size(1012, 98)
        Me.CntFP.TabIndex = 0
        Me.CntFP.TabStop = False
        '
        'CntHP
        '
        Me.CntHP.ForeColor = System.Drawing.Color.Red
        Me.CntHP.Location = New System.Drawing.Point(0, -4)
        Me.CntHP.Name = "CntHP"
        Me.CntHP.Size = New System.Drawing.Size(1012, 93)
        Me.CntHP.TabIndex = 0
        Me.CntHP.TabStop = False
        '
        'lbl処理区分
        '
        Me.lbl処理区分.BackColor = System.Drawing.Color.LightGreen
        Me.lbl処理区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl処理区分.ForeColor = System.Drawing.Color.Black
        Me.lbl処理区分.Location = New System.Drawing.Point(0, 60)
        Me.lbl処理区分.Name = "lbl処理区分"
        Me.lbl処理区分.Size = New System.Drawing.Size(256, 32)
        Me.lbl処理区分.TabIndex = 0
        '
        'lbl01
        '
        Me.lbl01.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl01.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl01.ForeColor = System.Drawing.Color.Blue
        Me.lbl01.Location = New System.Drawing.Point(F実行, 92)
        Me.lbl01.Name = "lbl01"
        Me.lbl01.Size = New System.Drawing.Size(162, 16)
        Me.lbl01.TabIndex = 1
        Me.lbl01.Text = "顧客ＭＦ 前回ﾎﾟｲﾝﾄ追加"
        Me.lbl01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKMF_ZENPOINT
        '
        Me.lblKMF_ZENPOINT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblKMF_ZENPOINT.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKMF_ZENPOINT.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblKMF_ZENPOINT.Location = New System.Drawing.Point(176, 92)
        Me.lblKMF_ZENPOINT.Name = "lblKMF_ZENPOINT"
        Me.lblKMF_ZENPOINT.Size = New System.Drawing.Size(60, 16)
        Me.lblKMF_ZENPOINT.TabIndex = 2
        Me.lblKMF_ZENPOINT.Text = " "
        Me.lblKMF_ZENPOINT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl産直_顧客
        '
        Me.lbl産直_顧客.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl産直_顧客.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl産直_顧客.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl産直_顧客.Location = New System.Drawing.Point(176, 108)
        Me.lbl産直_顧客.Name = "lbl産直_顧客"
        Me.lbl産直_顧客.Size = New System.Drawing.Size(60, 16)
        Me.lbl産直_顧客.TabIndex = 4
        Me.lbl産直_顧客.Text = " "
        Me.lbl産直_顧客.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl02_1
        '
        Me.lbl02_1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl02_1.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl02_1.ForeColor = System.Drawing.Color.Blue
        Me.lbl02_1.Location = New System.Drawing.Point(F実行, 108)
        Me.lbl02_1.Name = "lbl02_1"
        Me.lbl02_1.Size = New System.Drawing.Size(162, 16)
        Me.lbl02_1.TabIndex = 3
        Me.lbl02_1.Text = "産直_顧客"
        Me.lbl02_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl産直_商品
        '
        Me.lbl産直_商品.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl産直_商品.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl産直_商品.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl産直_商品.Location = New System.Drawing.Point(176, 124)
        Me.lbl産直_商品.Name = "lbl産直_商品"
        Me.lbl産直_商品.Size = New System.Drawing.Size(60, 16)
        Me.lbl産直_商品.TabIndex = 6
        Me.lbl産直_商品.Text = " "
        Me.lbl産直_商品.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl02_2
        '
        Me.lbl02_2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl02_2.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl02_2.ForeColor = System.Drawing.Color.Blue
        Me.lbl02_2.Location = New System.Drawing.Point(F実行, 124)
        Me.lbl02_2.Name = "lbl02_2"
        Me.lbl02_2.Size = New System.Drawing.Size(162, 16)
        Me.lbl02_2.TabIndex = 5
        Me.lbl02_2.Text = "産直_商品"
        Me.lbl02_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl産直_商品発注
        '
        Me.lbl産直_商品発注.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl産直_商品発注.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl産直_商品発注.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl産直_商品発注.Location = New System.Drawing.Point(176, 140)
        Me.lbl産直_商品発注.Name = "lbl産直_商品発注"
        Me.lbl産直_商品発注.Size = New System.Drawing.Size(60, 16)
        Me.lbl産直_商品発注.TabIndex = 8
        Me.lbl産直_商品発注.Text = " "
        Me.lbl産直_商品発注.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(F実行, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(162, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "産直_商品発注"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl産直_仕入先
        '
        Me.lbl産直_仕入先.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl産直_仕入先.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl産直_仕入先.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl産直_仕入先.Location = New System.Drawing.Point(176, 156)
        Me.lbl産直_仕入先.Name = "lbl産直_仕入先"
        Me.lbl産直_仕入先.Size = New System.Drawing.Size(60, 16)
        Me.lbl産直_仕入先.TabIndex = 10
        Me.lbl産直_仕入先.Text = " "
        Me.lbl産直_仕入先.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl02_3
        '
        Me.lbl02_3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl02_3.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl02_3.ForeColor = System.Drawing.Color.Blue
        Me.lbl02_3.Location = New System.Drawing.Point(F実行, 156)
        Me.lbl02_3.Name = "lbl02_3"
        Me.lbl02_3.Size = New System.Drawing.Size(162, 16)
        Me.lbl02_3.TabIndex = 9
        Me.lbl02_3.Text = "産直仕入先"
        Me.lbl02_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl産直_生産者品目
        '
        Me.lbl産直_生産者品目.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl産直_生産者品目.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl産直_生産者品目.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl産直_生産者品目.Location = New System.Drawing.Point(176, 172)
        Me.lbl産直_生産者品目.Name = "lbl産直_生産者品目"
        Me.lbl産直_生産者品目.Size = New System.Drawing.Size(60, 16)
        Me.lbl産直_生産者品目.TabIndex = F実行
        Me.lbl産直_生産者品目.Text = " "
        Me.lbl産直_生産者品目.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(F実行, 172)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(162, 16)
        Me.Label5.TabIndex = F検索
        Me.Label5.Text = "産直_生産者品目"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl明細送信フラグ
        '
        Me.lbl明細送信フラグ.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl明細送信フラグ.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl明細送信フラグ.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl明細送信フラグ.Location = New System.Drawing.Point(176, 188)
        Me.lbl明細送信フラグ.Name = "lbl明細送信フラグ"
        Me.lbl明細送信フラグ.Size = New System.Drawing.Size(60, 16)
        Me.lbl明細送信フラグ.TabIndex = 14
        Me.lbl明細送信フラグ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(F実行, 188)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(162, 16)
        Me.Label6.TabIndex = F担当
        Me.Label6.Text = "明細系送信フラグ再設定"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl産直追加
        '
        Me.lbl産直追加.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl産直追加.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl産直追加.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl産直追加.Location = New System.Drawing.Point(176, 204)
        Me.lbl産直追加.Name = "lbl産直追加"
        Me.lbl産直追加.Size = New System.Drawing.Size(60, 16)
        Me.lbl産直追加.TabIndex = 16
        Me.lbl産直追加.Text = " "
        Me.lbl産直追加.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(F実行, 204)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(162, 16)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "産直追加(生産地品目)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMaker_OyaCD
        '
        Me.lblMaker_OyaCD.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblMaker_OyaCD.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMaker_OyaCD.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblMaker_OyaCD.Location = New System.Drawing.Point(176, 236)
        Me.lblMaker_OyaCD.Name = "lblMaker_OyaCD"
        Me.lblMaker_OyaCD.Size = New System.Drawing.Size(60, 16)
        Me.lblMaker_OyaCD.TabIndex = 20
        Me.lblMaker_OyaCD.Text = " "
        Me.lblMaker_OyaCD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(F実行, 236)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(162, 16)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "メーカーMF(親CD)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl売上部門
        '
        Me.lbl売上部門.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl売上部門.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上部門.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl売上部門.Location = New System.Drawing.Point(176, 220)
        Me.lbl売上部門.Name = "lbl売上部門"
        Me.lbl売上部門.Size = New System.Drawing.Size(60, 16)
        Me.lbl売上部門.TabIndex = 18
        Me.lbl売上部門.Text = " "
        Me.lbl売上部門.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(F実行, 220)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(162, 16)
        Me.Label10.TabIndex = F設定
        Me.Label10.Text = "仕入先MF(売上部門)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSiire_Prnkey
        '
        Me.lblSiire_Prnkey.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSiire_Prnkey.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSiire_Prnkey.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblSiire_Prnkey.Location = New System.Drawing.Point(176, 268)
        Me.lblSiire_Prnkey.Name = "lblSiire_Prnkey"
        Me.lblSiire_Prnkey.Size = New System.Drawing.Size(60, 16)
        Me.lblSiire_Prnkey.TabIndex = 24
        Me.lblSiire_Prnkey.Text = " "
        Me.lblSiire_Prnkey.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl08_2
        '
        Me.lbl08_2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl08_2.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl08_2.ForeColor = System.Drawing.Color.Blue
        Me.lbl08_2.Location = New System.Drawing.Point(F実行, 268)
        Me.lbl08_2.Name = "lbl08_2"
        Me.lbl08_2.Size = New System.Drawing.Size(162, 16)
        Me.lbl08_2.TabIndex = 23
        Me.lbl08_2.Text = "仕入先(印字順)"
        Me.lbl08_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTenpo_ZAIMU
        '
        Me.lblTenpo_ZAIMU.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblTenpo_ZAIMU.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTenpo_ZAIMU.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblTenpo_ZAIMU.Location = New System.Drawing.Point(176, 252)
        Me.lblTenpo_ZAIMU.Name = "lblTenpo_ZAIMU"
        Me.lblTenpo_ZAIMU.Size = New System.Drawing.Size(60, 16)
        Me.lblTenpo_ZAIMU.TabIndex = 22
        Me.lblTenpo_ZAIMU.Text = " "
        Me.lblTenpo_ZAIMU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(F実行, 252)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(162, 16)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "店舗(財務 ..)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTanto_Taisyoku
        '
        Me.lblTanto_Taisyoku.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblTanto_Taisyoku.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTanto_Taisyoku.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblTanto_Taisyoku.Location = New System.Drawing.Point(176, 284)
        Me.lblTanto_Taisyoku.Name = "lblTanto_Taisyoku"
        Me.lblTanto_Taisyoku.Size = New System.Drawing.Size(60, 16)
        Me.lblTanto_Taisyoku.TabIndex = 26
        Me.lblTanto_Taisyoku.Text = " "
        Me.lblTanto_Taisyoku.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl08_3
        '
        Me.lbl08_3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl08_3.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl08_3.ForeColor = System.Drawing.Color.Blue
        Me.lbl08_3.Location = New System.Drawing.Point(F実行, 284)
        Me.lbl08_3.Name = "lbl08_3"
        Me.lbl08_3.Size = New System.Drawing.Size(162, 16)
        Me.lbl08_3.TabIndex = 25
        Me.lbl08_3.Text = "担当者(退職日 ...)"
        Me.lbl08_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSyohn_Mkubn
        '
        Me.lblSyohn_Mkubn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSyohn_Mkubn.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSyohn_Mkubn.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblSyohn_Mkubn.Location = New System.Drawing.Point(176, 300)
        Me.lblSyohn_Mkubn.Name = "lblSyohn_Mkubn"
        Me.lblSyohn_Mkubn.Size = New System.Drawing.Size(60, 16)
        Me.lblSyohn_Mkubn.TabIndex = 28
        Me.lblSyohn_Mkubn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(F実行, 300)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(162, 16)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "商品(ﾏｲﾅｽ区分)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl結果_IDX003
        '
        Me.lbl結果_IDX003.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl結果_IDX003.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl結果_IDX003.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl結果_IDX003.Location = New System.Drawing.Point(176, 316)
        Me.lbl結果_IDX003.Name = "lbl結果_IDX003"
        Me.lbl結果_IDX003.Size = New System.Drawing.Size(60, 16)
        Me.lbl結果_IDX003.TabIndex = 30
        Me.lbl結果_IDX003.Text = " "
        Me.lbl結果_IDX003.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIDX003_M2
        '
        Me.lblIDX003_M2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblIDX003_M2.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIDX003_M2.ForeColor = System.Drawing.Color.Blue
        Me.lblIDX003_M2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblIDX003_M2.Location = New System.Drawing.Point(F実行, 316)
        Me.lblIDX003_M2.Name = "lblIDX003_M2"
        Me.lblIDX003_M2.Size = New System.Drawing.Size(162, 16)
        Me.lblIDX003_M2.TabIndex = 29
        Me.lblIDX003_M2.Text = "IDX003_M2 今週売、総仕入数"
        Me.lblIDX003_M2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl結果_IDX004
        '
        Me.lbl結果_IDX004.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbl結果_IDX004.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl結果_IDX004.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbl結果_IDX004.Location = New System.Drawing.Point(176, 332)
        Me.lbl結果_IDX004.Name = "lbl結果_IDX004"
        Me.lbl結果_IDX004.Size = New System.Drawing.Size(60, 16)
        Me.lbl結果_IDX004.TabIndex = 32
        Me.lbl結果_IDX004.Text = " "
        Me.lbl結果_IDX004.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIDX004_M2
        '
        Me.lblIDX004_M2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblIDX004_M2.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIDX004_M2.ForeColor = System.Drawing.Color.Blue
        Me.lblIDX004_M2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblIDX004_M2.Location = New System.Drawing.Point(F実行, 332)
        Me.lblIDX004_M2.Name = "lblIDX004_M2"
        Me.lblIDX004_M2.Size = New System.Drawing.Size(162, 16)
        Me.lblIDX004_M2.TabIndex = 31
        Me.lblIDX004_M2.Text = "IDX004_M2 今週売数、今週売額"
        Me.lblIDX004_M2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTOKBI_CD4
        '
        Me.lblTOKBI_CD4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblTOKBI_CD4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTOKBI_CD4.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblTOKBI_CD4.Location = New System.Drawing.Point(176, 348)
        Me.lblTOKBI_CD4.Name = "lblTOKBI_CD4"
        Me.lblTOKBI_CD4.Size = New System.Drawing.Size(60, 16)
        Me.lblTOKBI_CD4.TabIndex = 34
        Me.lblTOKBI_CD4.Text = " "
        Me.lblTOKBI_CD4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(F実行, 348)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(162, 16)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "特売　CD>4 URKINS DKINS"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDKEI_COMP
        '
        Me.lblDKEI_COMP.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblDKEI_COMP.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDKEI_COMP.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblDKEI_COMP.Location = New System.Drawing.Point(176, 364)
        Me.lblDKEI_COMP.Name = "lblDKEI_COMP"
        Me.lblDKEI_COMP.Size = New System.Drawing.Size(60, 16)
        Me.lblDKEI_COMP.TabIndex = 36
        Me.lblDKEI_COMP.Text = " "
        Me.lblDKEI_COMP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSiireDKEI_COMP
        '
        Me.lblSiireDKEI_COMP.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSiireDKEI_COMP.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSiireDKEI_COMP.ForeColor = System.Drawing.Color.Blue
        Me.lblSiireDKEI_COMP.Location = New System.Drawing.Point(F実行, 364)
        Me.lblSiireDKEI_COMP.Name = "lblSiireDKEI_COMP"
        Me.lblSiireDKEI_COMP.Size = New System.Drawing.Size(162, 16)
        Me.lblSiireDKEI_COMP.TabIndex = 35
        Me.lblSiireDKEI_COMP.Text = "仕入先   原価計算端数処理"
        Me.lblSiireDKEI_COMP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUKEI_COMP
        '
        Me.lblUKEI_COMP.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblUKEI_COMP.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEI_COMP.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblUKEI_COMP.Location = New System.Drawing.Point(176, 380)
        Me.lblUKEI_COMP.Name = "lblUKEI_COMP"
        Me.lblUKEI_COMP.Size = New System.Drawing.Size(60, 16)
        Me.lblUKEI_COMP.TabIndex = 38
        Me.lblUKEI_COMP.Text = " "
        Me.lblUKEI_COMP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSiireUKEI_COMP
        '
        Me.lblSiireUKEI_COMP.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSiireUKEI_COMP.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSiireUKEI_COMP.ForeColor = System.Drawing.Color.Blue
        Me.lblSiireUKEI_COMP.Location = New System.Drawing.Point(F実行, 380)
        Me.lblSiireUKEI_COMP.Name = "lblSiireUKEI_COMP"
        Me.lblSiireUKEI_COMP.Size = New System.Drawing.Size(162, 16)
        Me.lblSiireUKEI_COMP.TabIndex = 37
        Me.lblSiireUKEI_COMP.Text = "仕入先   売価計算端数処理"
        Me.lblSiireUKEI_COMP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblKYATYU
        '
        Me.lblKYATYU.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblKYATYU.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKYATYU.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblKYATYU.Location = New System.Drawing.Point(176, 396)
        Me.lblKYATYU.Name = "lblKYATYU"
        Me.lblKYATYU.Size = New System.Drawing.Size(60, 16)
        Me.lblKYATYU.TabIndex = 40
        Me.lblKYATYU.Text = " "
        Me.lblKYATYU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(F実行, 396)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(162, 16)
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "客注ファイル新規"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPOINTMF
        '
        Me.lblPOINTMF.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblPOINTMF.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPOINTMF.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblPOINTMF.Location = New System.Drawing.Point(176, 412)
        Me.lblPOINTMF.Name = "lblPOINTMF"
        Me.lblPOINTMF.Size = New System.Drawing.Size(60, 16)
        Me.lblPOINTMF.TabIndex = 42
        Me.lblPOINTMF.Text = " "
        Me.lblPOINTMF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPOINTMF.UseWaitCursor = True
        '
        'Label18
        '
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(F実行, 412)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(162, 16)
        Me.Label18.TabIndex = 41
        Me.Label18.Text = "ポイント設定新規"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label18.UseWaitCursor = True
        '
        'lblTOUCH_PANEL
        '
        Me.lblTOUCH_PANEL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblTOUCH_PANEL.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTOUCH_PANEL.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblTOUCH_PANEL.Location = New System.Drawing.Point(176, 428)
        Me.lblTOUCH_PANEL.Name = "lblTOUCH_PANEL"
        Me.lblTOUCH_PANEL.Size = New System.Drawing.Size(60, 16)
        Me.lblTOUCH_PANEL.TabIndex = 44
        Me.lblTOUCH_PANEL.Text = " "
        Me.lblTOUCH_PANEL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(F実行, 428)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(162, 16)
        Me.Label19.TabIndex = 43
        Me.Label19.Text = "タッチパネルメンテ変更"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTOUCH_PANEL2
        '
        Me.lblTOUCH_PANEL2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblTOUCH_PANEL2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTOUCH_PANEL2.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblTOUCH_PANEL2.Location = New System.Drawing.Point(176, 444)
        Me.lblTOUCH_PANEL2.Name = "lblTOUCH_PANEL2"
        Me.lblTOUCH_PANEL2.Size = New System.Drawing.Size(60, 16)
        Me.lblTOUCH_PANEL2.TabIndex = 46
        Me.lblTOUCH_PANEL2.Text = " "
        Me.lblTOUCH_PANEL2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(F実行, 444)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(162, 16)
        Me.Label20.TabIndex = 45
        Me.Label20.Text = "タッチパネルメンテ追加"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblREGMF
        '
        Me.lblREGMF.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblREGMF.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREGMF.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblREGMF.Location = New System.Drawing.Point(176, 460)
        Me.lblREGMF.Name = "lblREGMF"
        Me.lblREGMF.Size = New System.Drawing.Size(60, 16)
        Me.lblREGMF.TabIndex = 48
        Me.lblREGMF.Text = " "
        Me.lblREGMF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(F実行, 460)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(162, 16)
        Me.Label21.TabIndex = 47
        Me.Label21.Text = "レジマスタ追加"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFPOINT
        '
        Me.lblFPOINT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblFPOINT.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFPOINT.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblFPOINT.Location = New System.Drawing.Point(176, 476)
        Me.lblFPOINT.Name = "lblFPOINT"
        Me.lblFPOINT.Size = New System.Drawing.Size(60, 16)
        Me.lblFPOINT.TabIndex = 50
        Me.lblFPOINT.Text = " "
        Me.lblFPOINT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(F実行, 476)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(162, 16)
        Me.Label22.TabIndex = 49
        Me.Label22.Text = "商品MF 付与ポイント"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblREGMF_CM_BAIP
        '
        Me.lblREGMF_CM_BAIP.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblREGMF_CM_BAIP.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREGMF_CM_BAIP.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblREGMF_CM_BAIP.Location = New System.Drawing.Point(176, 492)
        Me.lblREGMF_CM_BAIP.Name = "lblREGMF_CM_BAIP"
        Me.lblREGMF_CM_BAIP.Size = New System.Drawing.Size(60, 16)
        Me.lblREGMF_CM_BAIP.TabIndex = 52
        Me.lblREGMF_CM_BAIP.Text = " "
        Me.lblREGMF_CM_BAIP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Blue
        Me.Label23.Location = New System.Drawing.Point(F実行, 492)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(162, 16)
        Me.Label23.TabIndex = 51
        Me.Label23.Text = "レジMF 広告文・ポイント倍セール"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblJYTZM_COMMENT
        '
        Me.lblJYTZM_COMMENT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblJYTZM_COMMENT.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()

    End Sub

End Class
