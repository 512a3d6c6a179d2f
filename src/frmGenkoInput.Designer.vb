Partial Class frmGenkoInput
    Inherits AsysExtendControl.AefBase

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cbComNm = New AsysExtendControl.AecComboBox()
        Me.lblComName = New AsysExtendControl.AecLabel()
        Me.lblName = New AsysExtendControl.AecLabel()
        Me.lblShikakuNm1 = New AsysExtendControl.AecLabel()
        Me.lblYakuNm1 = New AsysExtendControl.AecLabel()
        Me.lblBusyoNm1 = New AsysExtendControl.AecLabel()
        Me.txtNameSei = New AsysExtendControl.AecTextBox()
        Me.txtNameMei = New AsysExtendControl.AecTextBox()
        Me.tcGenkoInput = New AsysExtendControl.AecTabControl()
        Me.tbMain = New System.Windows.Forms.TabPage()
        Me.pnRubiMono = New AsysExtendControl.AecPanel()
        Me.txtRubiMono10 = New AsysExtendControl.AecTextBox()
        Me.txtRubiMono9 = New AsysExtendControl.AecTextBox()
        Me.txtRubiMono8 = New AsysExtendControl.AecTextBox()
        Me.txtRubiMono7 = New AsysExtendControl.AecTextBox()
        Me.txtRubiMono6 = New AsysExtendControl.AecTextBox()
        Me.txtRubiMono5 = New AsysExtendControl.AecTextBox()
        Me.txtRubiMono4 = New AsysExtendControl.AecTextBox()
        Me.txtRubiMono3 = New AsysExtendControl.AecTextBox()
        Me.txtRubiMono2 = New AsysExtendControl.AecTextBox()
        Me.txtRubiMono1 = New AsysExtendControl.AecTextBox()
        Me.cbKeitai3 = New AsysExtendControl.AecComboBox()
        Me.cbKeitai2 = New AsysExtendControl.AecComboBox()
        Me.cbKeitai1 = New AsysExtendControl.AecComboBox()
        Me.cbEmail3 = New AsysExtendControl.AecComboBox()
        Me.cbEmail2 = New AsysExtendControl.AecComboBox()
        Me.cbEmail1 = New AsysExtendControl.AecComboBox()
        Me.cbURL = New AsysExtendControl.AecComboBox()
        Me.pnRubiNormal = New AsysExtendControl.AecPanel()
        Me.txtRubiMei = New AsysExtendControl.AecTextBox()
        Me.txtRubiSei = New AsysExtendControl.AecTextBox()
        Me.btnEdit = New AsysExtendControl.AecButton()
        Me.txtRubiWidth = New AsysExtendControl.AecTextBox()
        Me.lblRubiWidth = New AsysExtendControl.AecLabel()
        Me.chkJidori = New AsysExtendControl.AecCheckBox()
        Me.chkNameOut = New AsysExtendControl.AecCheckBox()
        Me.lblURL = New AsysExtendControl.AecLabel()
        Me.lblEmail3 = New AsysExtendControl.AecLabel()
        Me.lblEmail2 = New AsysExtendControl.AecLabel()
        Me.lblEmail1 = New AsysExtendControl.AecLabel()
        Me.lblKeitai3 = New AsysExtendControl.AecLabel()
        Me.lblKeitai2 = New AsysExtendControl.AecLabel()
        Me.lblKeitai1 = New AsysExtendControl.AecLabel()
        Me.lblRubi = New AsysExtendControl.AecLabel()
        Me.lblRubiType = New AsysExtendControl.AecLabel()
        Me.cbRubiType = New AsysExtendControl.AecComboBox()
        Me.cbSikakuNm2 = New AsysExtendControl.AecComboBox()
        Me.cbSikakuNm1 = New AsysExtendControl.AecComboBox()
        Me.cbYakuNm2 = New AsysExtendControl.AecComboBox()
        Me.cbYakuNm1 = New AsysExtendControl.AecComboBox()
        Me.cbBusyoNm3 = New AsysExtendControl.AecComboBox()
        Me.cbBusyoNm2 = New AsysExtendControl.AecComboBox()
        Me.cbBusyoNm1 = New AsysExtendControl.AecComboBox()
        Me.lblShikakuNm2 = New AsysExtendControl.AecLabel()
        Me.lblYakuNm2 = New AsysExtendControl.AecLabel()
        Me.lblBusyoNm3 = New AsysExtendControl.AecLabel()
        Me.lblBusyoNm2 = New AsysExtendControl.AecLabel()
        Me.cbSosikiNm = New AsysExtendControl.AecComboBox()
        Me.lblSosikiNm = New AsysExtendControl.AecLabel()
        Me.cbPattern = New AsysExtendControl.AecComboBox()
        Me.lblPattern = New AsysExtendControl.AecLabel()
        Me.cbBunrui1 = New AsysExtendControl.AecComboBox()
        Me.cbBunrui2 = New AsysExtendControl.AecComboBox()
        Me.lblBunrui2 = New AsysExtendControl.AecLabel()
        Me.lblBunrui1 = New AsysExtendControl.AecLabel()
        Me.tbAddress = New System.Windows.Forms.TabPage()
        Me.cbTelFaxF3 = New AsysExtendControl.AecComboBox()
        Me.cbTelFaxE3 = New AsysExtendControl.AecComboBox()
        Me.cbTelFaxD3 = New AsysExtendControl.AecComboBox()
        Me.cbFax3 = New AsysExtendControl.AecComboBox()
        Me.cbTelB3 = New AsysExtendControl.AecComboBox()
        Me.cbTelA3 = New AsysExtendControl.AecComboBox()
        Me.cbTelFaxF2 = New AsysExtendControl.AecComboBox()
        Me.cbTelFaxE2 = New AsysExtendControl.AecComboBox()
        Me.cbTelFaxD2 = New AsysExtendControl.AecComboBox()
        Me.cbFax2 = New AsysExtendControl.AecComboBox()
        Me.cbTelB2 = New AsysExtendControl.AecComboBox()
        Me.cbTelA2 = New AsysExtendControl.AecComboBox()
        Me.cbTelFaxF1 = New AsysExtendControl.AecComboBox()
        Me.cbTelFaxE1 = New AsysExtendControl.AecComboBox()
        Me.cbFax1 = New AsysExtendControl.AecComboBox()
        Me.cbTelB1 = New AsysExtendControl.AecComboBox()
        Me.cbTelFaxD1 = New AsysExtendControl.AecComboBox()
        Me.cbTelA1 = New AsysExtendControl.AecComboBox()
        Me.cbYubin3 = New AsysExtendControl.AecComboBox()
        Me.lstZipCode3 = New System.Windows.Forms.ListBox()
        Me.cbAddressC3 = New AsysExtendControl.AecComboBox()
        Me.cbAddressB3 = New AsysExtendControl.AecComboBox()
        Me.cbAddressA3 = New AsysExtendControl.AecComboBox()
        Me.cbAddressNm3 = New AsysExtendControl.AecComboBox()
        Me.cbYubin2 = New AsysExtendControl.AecComboBox()
        Me.lstZipCode2 = New System.Windows.Forms.ListBox()
        Me.cbAddressC2 = New AsysExtendControl.AecComboBox()
        Me.cbAddressB2 = New AsysExtendControl.AecComboBox()
        Me.cbAddressA2 = New AsysExtendControl.AecComboBox()
        Me.cbAddressNm2 = New AsysExtendControl.AecComboBox()
        Me.cbYubin1 = New AsysExtendControl.AecComboBox()
        Me.lstZipCode1 = New System.Windows.Forms.ListBox()
        Me.cbAddressC1 = New AsysExtendControl.AecComboBox()
        Me.cbAddressB1 = New AsysExtendControl.AecComboBox()
        Me.cbAddressA1 = New AsysExtendControl.AecComboBox()
        Me.cbAddressNm1 = New AsysExtendControl.AecComboBox()
        Me.btnZipCode3 = New AsysExtendControl.AecButton()
        Me.btnZipCode2 = New AsysExtendControl.AecButton()
        Me.btnZipCode1 = New AsysExtendControl.AecButton()
        Me.lblTelFax3_6 = New AsysExtendControl.AecLabel()
        Me.lblTelFax3_5 = New AsysExtendControl.AecLabel()
        Me.lblTelFax3_4 = New AsysExtendControl.AecLabel()
        Me.lblTelFax3_3 = New AsysExtendControl.AecLabel()
        Me.lblTelFax3_2 = New AsysExtendControl.AecLabel()
        Me.lblTelFax3_1 = New AsysExtendControl.AecLabel()
        Me.lblAdd3_3 = New AsysExtendControl.AecLabel()
        Me.lblAdd3_2 = New AsysExtendControl.AecLabel()
        Me.lblAdd3_1 = New AsysExtendControl.AecLabel()
        Me.lblYubin3 = New AsysExtendControl.AecLabel()
        Me.lblAddressNm3 = New AsysExtendControl.AecLabel()
        Me.lblTelFax2_6 = New AsysExtendControl.AecLabel()
        Me.lblTelFax2_5 = New AsysExtendControl.AecLabel()
        Me.lblTelFax2_4 = New AsysExtendControl.AecLabel()
        Me.lblTelFax2_3 = New AsysExtendControl.AecLabel()
        Me.lblTelFax2_2 = New AsysExtendControl.AecLabel()
        Me.lblTelFax2_1 = New AsysExtendControl.AecLabel()
        Me.lblAdd2_3 = New AsysExtendControl.AecLabel()
        Me.lblAdd2_2 = New AsysExtendControl.AecLabel()
        Me.lblAdd2_1 = New AsysExtendControl.AecLabel()
        Me.lblYubin2 = New AsysExtendControl.AecLabel()
        Me.lblAddressNm2 = New AsysExtendControl.AecLabel()
        Me.lblTelFax1_6 = New AsysExtendControl.AecLabel()
        Me.lblTelFax1_5 = New AsysExtendControl.AecLabel()
        Me.lblTelFax1_4 = New AsysExtendControl.AecLabel()
        Me.lblTelFax1_3 = New AsysExtendControl.AecLabel()
        Me.lblTelFax1_2 = New AsysExtendControl.AecLabel()
        Me.lblTelFax1_1 = New AsysExtendControl.AecLabel()
        Me.lblAdd1_3 = New AsysExtendControl.AecLabel()
        Me.lblAdd1_2 = New AsysExtendControl.AecLabel()
        Me.lblAdd1_1 = New AsysExtendControl.AecLabel()
        Me.lblYubin1 = New AsysExtendControl.AecLabel()
        Me.lblAddressNm1 = New AsysExtendControl.AecLabel()
        Me.tbImage = New System.Windows.Forms.TabPage()
        Me.cbSelectImage4 = New AsysExtendControl.AecComboBox()
        Me.lblSentakuImage4 = New AsysExtendControl.AecLabel()
        Me.cbSelectImage3 = New AsysExtendControl.AecComboBox()
        Me.lblSentakuImage3 = New AsysExtendControl.AecLabel()
        Me.cbSelectImage2 = New AsysExtendControl.AecComboBox()
        Me.lblSentakuImage2 = New AsysExtendControl.AecLabel()
        Me.cbSelectImage1 = New AsysExtendControl.AecComboBox()
        Me.lblSentakuImage1 = New AsysExtendControl.AecLabel()
        Me.btnReference10 = New AsysExtendControl.AecButton()
        Me.lblImage10 = New AsysExtendControl.AecLabel()
        Me.txtImage10 = New AsysExtendControl.AecTextBox()
        Me.btnReference9 = New AsysExtendControl.AecButton()
        Me.lblImage9 = New AsysExtendControl.AecLabel()
        Me.txtImage9 = New AsysExtendControl.AecTextBox()
        Me.btnReference8 = New AsysExtendControl.AecButton()
        Me.lblImage8 = New AsysExtendControl.AecLabel()
        Me.txtImage8 = New AsysExtendControl.AecTextBox()
        Me.btnReference7 = New AsysExtendControl.AecButton()
        Me.lblImage7 = New AsysExtendControl.AecLabel()
        Me.txtImage7 = New AsysExtendControl.AecTextBox()
        Me.btnReference6 = New AsysExtendControl.AecButton()
        Me.lblImage6 = New AsysExtendControl.AecLabel()
        Me.txtImage6 = New AsysExtendControl.AecTextBox()
        Me.btnReference5 = New AsysExtendControl.AecButton()
        Me.lblImage5 = New AsysExtendControl.AecLabel()
        Me.txtImage5 = New AsysExtendControl.AecTextBox()
        Me.btnReference4 = New AsysExtendControl.AecButton()
        Me.lblImage4 = New AsysExtendControl.AecLabel()
        Me.txtImage4 = New AsysExtendControl.AecTextBox()
        Me.btnReference3 = New AsysExtendControl.AecButton()
        Me.lblImage3 = New AsysExtendControl.AecLabel()
        Me.txtImage3 = New AsysExtendControl.AecTextBox()
        Me.btnReference2 = New AsysExtendControl.AecButton()
        Me.lblImage2 = New AsysExtendControl.AecLabel()
        Me.txtImage2 = New AsysExtendControl.AecTextBox()
        Me.btnReference1 = New AsysExtendControl.AecButton()
        Me.lblImage1 = New AsysExtendControl.AecLabel()
        Me.txtImage1 = New AsysExtendControl.AecTextBox()
        Me.tbFree = New System.Windows.Forms.TabPage()
        Me.lblBusho = New AsysExtendControl.AecLabel()
        Me.txtBushoCode = New AsysExtendControl.AecTextBox()
        Me.cbPasoID = New AsysExtendControl.AecComboBox()
        Me.cbVoiceMail = New AsysExtendControl.AecComboBox()
        Me.cbFree10 = New AsysExtendControl.AecComboBox()
        Me.cbFree9 = New AsysExtendControl.AecComboBox()
        Me.cbFree8 = New AsysExtendControl.AecComboBox()
        Me.cbFree7 = New AsysExtendControl.AecComboBox()
        Me.cbFree6 = New AsysExtendControl.AecComboBox()
        Me.cbFree5 = New AsysExtendControl.AecComboBox()
        Me.cbFree4 = New AsysExtendControl.AecComboBox()
        Me.cbFree3 = New AsysExtendControl.AecComboBox()
        Me.cbFree2 = New AsysExtendControl.AecComboBox()
        Me.cbFree1 = New AsysExtendControl.AecComboBox()
        Me.lblBiko = New AsysExtendControl.AecLabel()
        Me.txtBiko = New AsysExtendControl.AecTextBox()
        Me.lblSeisakuBiko = New AsysExtendControl.AecLabel()
        Me.txtSeisakuBiko = New AsysExtendControl.AecTextBox()
        Me.cbSeisakuTanto = New AsysExtendControl.AecComboBox()
        Me.lblSeisakuTanto = New AsysExtendControl.AecLabel()
        Me.lblPasoID = New AsysExtendControl.AecLabel()
        Me.lblVmail = New AsysExtendControl.AecLabel()
        Me.lblFree10 = New AsysExtendControl.AecLabel()
        Me.lblFree9 = New AsysExtendControl.AecLabel()
        Me.lblFree8 = New AsysExtendControl.AecLabel()
        Me.lblFree7 = New AsysExtendControl.AecLabel()
        Me.lblFree6 = New AsysExtendControl.AecLabel()
        Me.lblFree5 = New AsysExtendControl.AecLabel()
        Me.lblFree4 = New AsysExtendControl.AecLabel()
        Me.lblFree3 = New AsysExtendControl.AecLabel()
        Me.lblFree2 = New AsysExtendControl.AecLabel()
        Me.lblFree1 = New AsysExtendControl.AecLabel()
        Me.tbOrder = New System.Windows.Forms.TabPage()
        Me.txtSeikyuContact = New AsysExtendControl.AecTextBox()
        Me.lblSeikyuContact = New AsysExtendControl.AecLabel()
        Me.txtSeikyuName3 = New AsysExtendControl.AecTextBox()
        Me.lblSeikyuName3 = New AsysExtendControl.AecLabel()
        Me.txtSeikyuName2 = New AsysExtendControl.AecTextBox()
        Me.lblSeikyuName2 = New AsysExtendControl.AecLabel()
        Me.txtSeikyuName1 = New AsysExtendControl.AecTextBox()
        Me.lblSeikyuName1 = New AsysExtendControl.AecLabel()
        Me.txtSeikyuCode = New AsysExtendControl.AecTextBox()
        Me.lblSeikyuCode = New AsysExtendControl.AecLabel()
        Me.cbHaisoType = New AsysExtendControl.AecComboBox()
        Me.lblHaisoType = New AsysExtendControl.AecLabel()
        Me.lblPrice = New AsysExtendControl.AecLabel()
        Me.txtPrice = New AsysExtendControl.AecTextBox()
        Me.txtHasoDate = New AsysExtendControl.AecTextBox()
        Me.txtHasoTime = New AsysExtendControl.AecTextBox()
        Me.lblHasoDate = New AsysExtendControl.AecLabel()
        Me.lblOrderBushoNm = New AsysExtendControl.AecLabel()
        Me.txtOrderBusyoNm = New AsysExtendControl.AecTextBox()
        Me.lblOrderComName = New AsysExtendControl.AecLabel()
        Me.txtOrderKaisyaNm = New AsysExtendControl.AecTextBox()
        Me.txtOrderTantoMei = New AsysExtendControl.AecTextBox()
        Me.txtOrderTantoSei = New AsysExtendControl.AecTextBox()
        Me.lblHaisoContact = New AsysExtendControl.AecLabel()
        Me.txtHaisoContact = New AsysExtendControl.AecTextBox()
        Me.lblSeikyuName = New AsysExtendControl.AecLabel()
        Me.txtSeikyuName = New AsysExtendControl.AecTextBox()
        Me.lblSeikyuID = New AsysExtendControl.AecLabel()
        Me.txtSeikyuID = New AsysExtendControl.AecTextBox()
        Me.lblHaisoAdd3 = New AsysExtendControl.AecLabel()
        Me.txtHaisoAdd3 = New AsysExtendControl.AecTextBox()
        Me.lblHaisoAdd2 = New AsysExtendControl.AecLabel()
        Me.txtHaisoAdd2 = New AsysExtendControl.AecTextBox()
        Me.lblHaisoAdd1 = New AsysExtendControl.AecLabel()
        Me.txtHaisoAdd1 = New AsysExtendControl.AecTextBox()
        Me.lblHaisoYubin = New AsysExtendControl.AecLabel()
        Me.txtHaisoYubin = New AsysExtendControl.AecTextBox()
        Me.lblHaisoAtesaki = New AsysExtendControl.AecLabel()
        Me.txtHaisoAtesaki = New AsysExtendControl.AecTextBox()
        Me.lblHaisoName = New AsysExtendControl.AecLabel()
        Me.txtHaisoName = New AsysExtendControl.AecTextBox()
        Me.txtOrderDate = New AsysExtendControl.AecTextBox()
        Me.txtOrderTime = New AsysExtendControl.AecTextBox()
        Me.lblHaisoID = New AsysExtendControl.AecLabel()
        Me.txtHaisoID = New AsysExtendControl.AecTextBox()
        Me.lblHacchuBiko = New AsysExtendControl.AecLabel()
        Me.txtOrderBiko = New AsysExtendControl.AecTextBox()
        Me.lblOrderTantoName = New AsysExtendControl.AecLabel()
        Me.lblMeishiNo = New AsysExtendControl.AecLabel()
        Me.txtMeishiNo = New AsysExtendControl.AecTextBox()
        Me.lblSyainNo = New AsysExtendControl.AecLabel()
        Me.txtSyainNo = New AsysExtendControl.AecTextBox()
        Me.lblOrgaID = New AsysExtendControl.AecLabel()
        Me.txtOrgaID = New AsysExtendControl.AecTextBox()
        Me.lblOrderNum = New AsysExtendControl.AecLabel()
        Me.txtOrderNum = New AsysExtendControl.AecTextBox()
        Me.lblOrderDate = New AsysExtendControl.AecLabel()
        Me.lblOrderNo = New AsysExtendControl.AecLabel()
        Me.txtOrderNo = New AsysExtendControl.AecTextBox()
        Me.tbGaiji = New System.Windows.Forms.TabPage()
        Me.pcGaiji10 = New AsysExtendControl.AecPictureBox()
        Me.pcGaiji9 = New AsysExtendControl.AecPictureBox()
        Me.pcGaiji8 = New AsysExtendControl.AecPictureBox()
        Me.pcGaiji7 = New AsysExtendControl.AecPictureBox()
        Me.pcGaiji6 = New AsysExtendControl.AecPictureBox()
        Me.pcGaiji5 = New AsysExtendControl.AecPictureBox()
        Me.pcGaiji4 = New AsysExtendControl.AecPictureBox()
        Me.pcGaiji3 = New AsysExtendControl.AecPictureBox()
        Me.pcGaiji2 = New AsysExtendControl.AecPictureBox()
        Me.pcGaiji1 = New AsysExtendControl.AecPictureBox()
        Me.udGaijiCharNum10 = New AsysExtendControl.AecNumericUpDown()
        Me.udGaijiCharNum9 = New AsysExtendControl.AecNumericUpDown()
        Me.udGaijiCharNum8 = New AsysExtendControl.AecNumericUpDown()
        Me.udGaijiCharNum7 = New AsysExtendControl.AecNumericUpDown()
        Me.udGaijiCharNum6 = New AsysExtendControl.AecNumericUpDown()
        Me.udGaijiCharNum5 = New AsysExtendControl.AecNumericUpDown()
        Me.udGaijiCharNum4 = New AsysExtendControl.AecNumericUpDown()
        Me.udGaijiCharNum3 = New AsysExtendControl.AecNumericUpDown()
        Me.udGaijiCharNum2 = New AsysExtendControl.AecNumericUpDown()
        Me.udGaijiCharNum1 = New AsysExtendControl.AecNumericUpDown()
        Me.lblGaijiChar10 = New AsysExtendControl.AecLabel()
        Me.cbGaiji10 = New AsysExtendControl.AecComboBox()
        Me.lblGaiji10 = New AsysExtendControl.AecLabel()
        Me.txtGaijiStr10 = New AsysExtendControl.AecTextBox()
        Me.lblGaijiChar9 = New AsysExtendControl.AecLabel()
        Me.cbGaiji9 = New AsysExtendControl.AecComboBox()
        Me.lblGaiji9 = New AsysExtendControl.AecLabel()
        Me.txtGaijiStr9 = New AsysExtendControl.AecTextBox()
        Me.lblGaijiChar8 = New AsysExtendControl.AecLabel()
        Me.cbGaiji8 = New AsysExtendControl.AecComboBox()
        Me.lblGaiji8 = New AsysExtendControl.AecLabel()
        Me.txtGaijiStr8 = New AsysExtendControl.AecTextBox()
        Me.lblGaijiChar7 = New AsysExtendControl.AecLabel()
        Me.cbGaiji7 = New AsysExtendControl.AecComboBox()
        Me.lblGaiji7 = New AsysExtendControl.AecLabel()
        Me.txtGaijiStr7 = New AsysExtendControl.AecTextBox()
        Me.lblGaijiChar6 = New AsysExtendControl.AecLabel()
        Me.cbGaiji6 = New AsysExtendControl.AecComboBox()
        Me.lblGaiji6 = New AsysExtendControl.AecLabel()
        Me.txtGaijiStr6 = New AsysExtendControl.AecTextBox()
        Me.lblGaijiChar5 = New AsysExtendControl.AecLabel()
        Me.cbGaiji5 = New AsysExtendControl.AecComboBox()
        Me.lblGaiji5 = New AsysExtendControl.AecLabel()
        Me.txtGaijiStr5 = New AsysExtendControl.AecTextBox()
        Me.lblGaijiChar4 = New AsysExtendControl.AecLabel()
        Me.cbGaiji4 = New AsysExtendControl.AecComboBox()
        Me.lblGaiji4 = New AsysExtendControl.AecLabel()
        Me.txtGaijiStr4 = New AsysExtendControl.AecTextBox()
        Me.lblGaijiChar3 = New AsysExtendControl.AecLabel()
        Me.cbGaiji3 = New AsysExtendControl.AecComboBox()
        Me.lblGaiji3 = New AsysExtendControl.AecLabel()
        Me.txtGaijiStr3 = New AsysExtendControl.AecTextBox()
        Me.lblGaijiChar2 = New AsysExtendControl.AecLabel()
        Me.cbGaiji2 = New AsysExtendControl.AecComboBox()
        Me.lblGaiji2 = New AsysExtendControl.AecLabel()
        Me.txtGaijiStr2 = New AsysExtendControl.AecTextBox()
        Me.lblGaijiChar1 = New AsysExtendControl.AecLabel()
        Me.cbGaiji1 = New AsysExtendControl.AecComboBox()
        Me.lblGaiji1 = New AsysExtendControl.AecLabel()
        Me.txtGaijiStr1 = New AsysExtendControl.AecTextBox()
        Me.pnHead = New AsysExtendControl.AecPanel()
        Me.gbPrintSide = New AsysExtendControl.AecGroupBox()
        Me.rbUra = New AsysExtendControl.AecRadioButton()
        Me.rbOmote = New AsysExtendControl.AecRadioButton()
        Me.gbPrintType = New AsysExtendControl.AecGroupBox()
        Me.rbRyomen = New AsysExtendControl.AecRadioButton()
        Me.rbKatamen = New AsysExtendControl.AecRadioButton()
        Me.txtDataNo = New AsysExtendControl.AecTextBox()
        Me.lblMoskmID = New AsysExtendControl.AecLabel()
        Me.pnFooter = New AsysExtendControl.AecPanel()
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.pnHeader = New AsysExtendControl.AecPanel()
        Me.btnPBS = New AsysExtendControl.AecButton()
        Me.tsSave = New System.Windows.Forms.ToolStrip()
        Me.tsddbSave = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiSaveOtherData = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSave = New AsysExtendControl.AecButton()
        Me.btnClear = New AsysExtendControl.AecButton()
        Me.btnPreview = New AsysExtendControl.AecButton()
        Me.btnOutput = New AsysExtendControl.AecButton()
        Me.cmsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.マスタ設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblDeliveryType = New AsysExtendControl.AecLabel()
        Me.cbDeliveryType = New AsysExtendControl.AecComboBox()
        Me.tcGenkoInput.SuspendLayout()
        Me.tbMain.SuspendLayout()
        Me.pnRubiMono.SuspendLayout()
        Me.pnRubiNormal.SuspendLayout()
        Me.tbAddress.SuspendLayout()
        Me.tbImage.SuspendLayout()
        Me.tbFree.SuspendLayout()
        Me.tbOrder.SuspendLayout()
        Me.tbGaiji.SuspendLayout()
        CType(Me.pcGaiji10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcGaiji9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcGaiji8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcGaiji7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcGaiji6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcGaiji5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcGaiji4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcGaiji3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcGaiji2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcGaiji1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udGaijiCharNum10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udGaijiCharNum9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udGaijiCharNum8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udGaijiCharNum7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udGaijiCharNum6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udGaijiCharNum5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udGaijiCharNum4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udGaijiCharNum3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udGaijiCharNum2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udGaijiCharNum1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnHead.SuspendLayout()
        Me.gbPrintSide.SuspendLayout()
        Me.gbPrintType.SuspendLayout()
        Me.pnFooter.SuspendLayout()
        Me.pnHeader.SuspendLayout()
        Me.tsSave.SuspendLayout()
        Me.cmsMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbComNm
        '
        Me.cbComNm.BorderColor = System.Drawing.Color.LightGray
        Me.cbComNm.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbComNm.BorderWidth = 1
        Me.cbComNm.ColumnName = ""
        Me.cbComNm.DBColumn = "sKaisyaNm"
        Me.cbComNm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbComNm.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbComNm.FormattingEnabled = True
        Me.cbComNm.InitValue = Nothing
        Me.cbComNm.Location = New System.Drawing.Point(113, 94)
        Me.cbComNm.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Disable
        Me.cbComNm.Name = "cbComNm"
        Me.cbComNm.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.NonInput
        Me.cbComNm.Size = New System.Drawing.Size(550, 26)
        Me.cbComNm.TabIndex = 8
        Me.cbComNm.ToolTipText = Nothing
        '
        'lblComName
        '
        Me.lblComName.AutoSize = True
        Me.lblComName.DBColumn = "sKaisyaNm"
        Me.lblComName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblComName.Location = New System.Drawing.Point(52, 97)
        Me.lblComName.Name = "lblComName"
        Me.lblComName.Size = New System.Drawing.Size(44, 18)
        Me.lblComName.TabIndex = 7
        Me.lblComName.Text = "会社名"
        Me.lblComName.ToolTipText = Nothing
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.DBColumn = Nothing
        Me.lblName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblName.Location = New System.Drawing.Point(65, 406)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(32, 18)
        Me.lblName.TabIndex = 30
        Me.lblName.Text = "氏名"
        Me.lblName.ToolTipText = Nothing
        '
        'lblShikakuNm1
        '
        Me.lblShikakuNm1.AutoSize = True
        Me.lblShikakuNm1.DBColumn = "sSikakuNm1"
        Me.lblShikakuNm1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblShikakuNm1.Location = New System.Drawing.Point(41, 293)
        Me.lblShikakuNm1.Name = "lblShikakuNm1"
        Me.lblShikakuNm1.Size = New System.Drawing.Size(56, 18)
        Me.lblShikakuNm1.TabIndex = 21
        Me.lblShikakuNm1.Text = "資格名１"
        Me.lblShikakuNm1.ToolTipText = Nothing
        '
        'lblYakuNm1
        '
        Me.lblYakuNm1.AutoSize = True
        Me.lblYakuNm1.DBColumn = "sYakuNm1"
        Me.lblYakuNm1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblYakuNm1.Location = New System.Drawing.Point(41, 237)
        Me.lblYakuNm1.Name = "lblYakuNm1"
        Me.lblYakuNm1.Size = New System.Drawing.Size(56, 18)
        Me.lblYakuNm1.TabIndex = 17
        Me.lblYakuNm1.Text = "役職名１"
        Me.lblYakuNm1.ToolTipText = Nothing
        '
        'lblBusyoNm1
        '
        Me.lblBusyoNm1.AutoSize = True
        Me.lblBusyoNm1.DBColumn = "sBusyoNm1"
        Me.lblBusyoNm1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblBusyoNm1.Location = New System.Drawing.Point(41, 153)
        Me.lblBusyoNm1.Name = "lblBusyoNm1"
        Me.lblBusyoNm1.Size = New System.Drawing.Size(56, 18)
        Me.lblBusyoNm1.TabIndex = 11
        Me.lblBusyoNm1.Text = "部署名１"
        Me.lblBusyoNm1.ToolTipText = Nothing
        '
        'txtNameSei
        '
        Me.txtNameSei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNameSei.ColumnName = ""
        Me.txtNameSei.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtNameSei.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Disable
        Me.txtNameSei.DBColumn = "sNameSei"
        Me.txtNameSei.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtNameSei.InitValue = Nothing
        Me.txtNameSei.Location = New System.Drawing.Point(113, 404)
        Me.txtNameSei.Name = "txtNameSei"
        Me.txtNameSei.NotInitialize = False
        Me.txtNameSei.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtNameSei.Size = New System.Drawing.Size(200, 25)
        Me.txtNameSei.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtNameSei.TabIndex = 31
        Me.txtNameSei.ToolTipText = Nothing
        '
        'txtNameMei
        '
        Me.txtNameMei.BackColor = System.Drawing.Color.White
        Me.txtNameMei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNameMei.ColumnName = ""
        Me.txtNameMei.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtNameMei.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Disable
        Me.txtNameMei.DBColumn = "sNameMei"
        Me.txtNameMei.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtNameMei.InitValue = Nothing
        Me.txtNameMei.Location = New System.Drawing.Point(323, 405)
        Me.txtNameMei.Name = "txtNameMei"
        Me.txtNameMei.NotInitialize = False
        Me.txtNameMei.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtNameMei.Size = New System.Drawing.Size(200, 25)
        Me.txtNameMei.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtNameMei.TabIndex = 32
        Me.txtNameMei.ToolTipText = Nothing
        '
        'tcGenkoInput
        '
        Me.tcGenkoInput.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcGenkoInput.Controls.Add(Me.tbMain)
        Me.tcGenkoInput.Controls.Add(Me.tbAddress)
        Me.tcGenkoInput.Controls.Add(Me.tbImage)
        Me.tcGenkoInput.Controls.Add(Me.tbFree)
        Me.tcGenkoInput.Controls.Add(Me.tbOrder)
        Me.tcGenkoInput.Controls.Add(Me.tbGaiji)
        Me.tcGenkoInput.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.tcGenkoInput.Location = New System.Drawing.Point(16, 116)
        Me.tcGenkoInput.Name = "tcGenkoInput"
        Me.tcGenkoInput.SelectedIndex = 0
        Me.tcGenkoInput.Size = New System.Drawing.Size(725, 625)
        Me.tcGenkoInput.TabIndex = 2
        Me.tcGenkoInput.ToolTipText = Nothing
        '
        'tbMain
        '
        Me.tbMain.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbMain.Controls.Add(Me.pnRubiMono)
        Me.tbMain.Controls.Add(Me.cbKeitai3)
        Me.tbMain.Controls.Add(Me.cbKeitai2)
        Me.tbMain.Controls.Add(Me.cbKeitai1)
        Me.tbMain.Controls.Add(Me.cbEmail3)
        Me.tbMain.Controls.Add(Me.cbEmail2)
        Me.tbMain.Controls.Add(Me.cbEmail1)
        Me.tbMain.Controls.Add(Me.cbURL)
        Me.tbMain.Controls.Add(Me.pnRubiNormal)
        Me.tbMain.Controls.Add(Me.btnEdit)
        Me.tbMain.Controls.Add(Me.txtRubiWidth)
        Me.tbMain.Controls.Add(Me.lblRubiWidth)
        Me.tbMain.Controls.Add(Me.chkJidori)
        Me.tbMain.Controls.Add(Me.chkNameOut)
        Me.tbMain.Controls.Add(Me.lblURL)
        Me.tbMain.Controls.Add(Me.lblEmail3)
        Me.tbMain.Controls.Add(Me.lblEmail2)
        Me.tbMain.Controls.Add(Me.lblEmail1)
        Me.tbMain.Controls.Add(Me.lblKeitai3)
        Me.tbMain.Controls.Add(Me.lblKeitai2)
        Me.tbMain.Controls.Add(Me.lblKeitai1)
        Me.tbMain.Controls.Add(Me.lblRubi)
        Me.tbMain.Controls.Add(Me.lblRubiType)
        Me.tbMain.Controls.Add(Me.cbRubiType)
        Me.tbMain.Controls.Add(Me.cbSikakuNm2)
        Me.tbMain.Controls.Add(Me.cbSikakuNm1)
        Me.tbMain.Controls.Add(Me.cbYakuNm2)
        Me.tbMain.Controls.Add(Me.cbYakuNm1)
        Me.tbMain.Controls.Add(Me.cbBusyoNm3)
        Me.tbMain.Controls.Add(Me.cbBusyoNm2)
        Me.tbMain.Controls.Add(Me.cbBusyoNm1)
        Me.tbMain.Controls.Add(Me.lblShikakuNm2)
        Me.tbMain.Controls.Add(Me.lblYakuNm2)
        Me.tbMain.Controls.Add(Me.lblBusyoNm3)
        Me.tbMain.Controls.Add(Me.lblBusyoNm2)
        Me.tbMain.Controls.Add(Me.cbSosikiNm)
        Me.tbMain.Controls.Add(Me.lblSosikiNm)
        Me.tbMain.Controls.Add(Me.cbPattern)
        Me.tbMain.Controls.Add(Me.lblPattern)
        Me.tbMain.Controls.Add(Me.cbBunrui1)
        Me.tbMain.Controls.Add(Me.cbBunrui2)
        Me.tbMain.Controls.Add(Me.lblBunrui2)
        Me.tbMain.Controls.Add(Me.lblBunrui1)
        Me.tbMain.Controls.Add(Me.cbComNm)
        Me.tbMain.Controls.Add(Me.txtNameMei)
        Me.tbMain.Controls.Add(Me.txtNameSei)
        Me.tbMain.Controls.Add(Me.lblComName)
        Me.tbMain.Controls.Add(Me.lblBusyoNm1)
        Me.tbMain.Controls.Add(Me.lblName)
        Me.tbMain.Controls.Add(Me.lblYakuNm1)
        Me.tbMain.Controls.Add(Me.lblShikakuNm1)
        Me.tbMain.Location = New System.Drawing.Point(4, 27)
        Me.tbMain.Name = "tbMain"
        Me.tbMain.Padding = New System.Windows.Forms.Padding(3)
        Me.tbMain.Size = New System.Drawing.Size(717, 598)
        Me.tbMain.TabIndex = 0
        Me.tbMain.Text = "主要項目"
        '
        'pnRubiMono
        '
        Me.pnRubiMono.Controls.Add(Me.txtRubiMono10)
        Me.pnRubiMono.Controls.Add(Me.txtRubiMono9)
        Me.pnRubiMono.Controls.Add(Me.txtRubiMono8)
        Me.pnRubiMono.Controls.Add(Me.txtRubiMono7)
        Me.pnRubiMono.Controls.Add(Me.txtRubiMono6)
        Me.pnRubiMono.Controls.Add(Me.txtRubiMono5)
        Me.pnRubiMono.Controls.Add(Me.txtRubiMono4)
        Me.pnRubiMono.Controls.Add(Me.txtRubiMono3)
        Me.pnRubiMono.Controls.Add(Me.txtRubiMono2)
        Me.pnRubiMono.Controls.Add(Me.txtRubiMono1)
        Me.pnRubiMono.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnRubiMono.Location = New System.Drawing.Point(113, 572)
        Me.pnRubiMono.Name = "pnRubiMono"
        Me.pnRubiMono.Size = New System.Drawing.Size(500, 26)
        Me.pnRubiMono.TabIndex = 64
        Me.pnRubiMono.ToolTipText = Nothing
        Me.pnRubiMono.Visible = False
        '
        'txtRubiMono10
        '
        Me.txtRubiMono10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRubiMono10.ColumnName = ""
        Me.txtRubiMono10.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtRubiMono10.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Disable
        Me.txtRubiMono10.DBColumn = ""
        Me.txtRubiMono10.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtRubiMono10.InitValue = Nothing
        Me.txtRubiMono10.Location = New System.Drawing.Point(414, 0)
        Me.txtRubiMono10.Name = "txtRubiMono10"
        Me.txtRubiMono10.NotInitialize = False
        Me.txtRubiMono10.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtRubiMono10.Size = New System.Drawing.Size(45, 25)
        Me.txtRubiMono10.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtRubiMono10.TabIndex = 9
        Me.txtRubiMono10.ToolTipText = Nothing
        '
        'txtRubiMono9
        '
        Me.txtRubiMono9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRubiMono9.ColumnName = ""
        Me.txtRubiMono9.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtRubiMono9.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Disable
        Me.txtRubiMono9.DBColumn = ""
        Me.txtRubiMono9.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtRubiMono9.InitValue = Nothing
        Me.txtRubiMono9.Location = New System.Drawing.Point(368, 0)
        Me.txtRubiMono9.Name = "txtRubiMono9"
        Me.txtRubiMono9.NotInitialize = False
        Me.txtRubiMono9.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtRubiMono9.Size = New System.Drawing.Size(45, 25)
        Me.txtRubiMono9.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtRubiMono9.TabIndex = 8
        Me.txtRubiMono9.ToolTipText = Nothing
        '
        'txtRubiMono8
        '
        Me.txtRubiMono8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRubiMono8.ColumnName = ""
        Me.txtRubiMono8.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtRubiMono8.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Disable
        Me.txtRubiMono8.DBColumn = ""
        Me.txtRubiMono8.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtRubiMono8.InitValue = Nothing
        Me.txtRubiMono8.Location = New System.Drawing.Point(322, 0)
        Me.txtRubiMono8.Name = "txtRubiMono8"
        Me.txtRubiMono8.NotInitialize = False
        Me.txtRubiMono8.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtRubiMono8.Size = New System.Drawing.Size(45, 25)
        Me.txtRubiMono8.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtRubiMono8.TabIndex = 7
        Me.txtRubiMono8.ToolTipText = Nothing
        '
        'txtRubiMono7
        '
        Me.txtRubiMono7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRubiMono7.ColumnName = ""
        Me.txtRubiMono7.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtRubiMono7.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Disable
        Me.txtRubiMono7.DBColumn = ""
        Me.txtRubiMono7.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtRubiMono7.InitValue = Nothing
        Me.txtRubiMono7.Location = New System.Drawing.Point(276, 0)
        Me.txtRubiMono7.Name = "txtRubiMono7"
        Me.txtRubiMono7.NotInitialize = False
        Me.txtRubiMono7.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtRubiMono7.Size = New System.Drawing.Size(45, 25)
        Me.txtRubiMono7.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtRubiMono7.TabIndex = 6
        Me.txtRubiMono7.ToolTipText = Nothing
        '
        'txtRubiMono6
        '
        Me.txtRubiMono6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRubiMono6.ColumnName = ""
        Me.txtRubiMono6.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtRubiMono6.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Disable
        Me.txtRubiMono6.DBColumn = ""
        Me.txtRubiMono6.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtRubiMono6.InitValue = Nothing
        Me.txtRubiMono6.Location = New System.Drawing.Point(230, 0)
        Me.txtRubiMono6.Name = "txtRubiMono6"
        Me.txtRubiMono6.NotInitialize = False
        Me.txtRubiMono6.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtRubiMono6.Size = New System.Drawing.Size(45, 25)
        Me.txtRubiMono6.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtRubiMono6.TabIndex = 5
        Me.txtRubiMono6.ToolTipText = Nothing
        '
        'txtRubiMono5
        '
        Me.txtRubiMono5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRubiMono5.ColumnName = ""
        Me.txtRubiMono5.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtRubiMono5.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Disable
        Me.txtRubiMono5.DBColumn = ""
        Me.txtRubiMono5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtRubiMono5.InitValue = Nothing
        Me.txtRubiMono5.Location = New System.Drawing.Point(184, 0)
        Me.txtRubiMono5.Name = "txtRubiMono5"
        Me.txtRubiMono5.NotInitialize = False
        Me.txtRubiMono5.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtRubiMono5.Size = New System.Drawing.Size(45, 25)
        Me.txtRubiMono5.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtRubiMono5.TabIndex = 4
        Me.txtRubiMono5.ToolTipText = Nothing
        '
        'txtRubiMono4
        '
        Me.txtRubiMono4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRubiMono4.ColumnName = ""
        Me.txtRubiMono4.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtRubiMono4.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Disable
        Me.txtRubiMono4.DBColumn = ""
        Me.txtRubiMono4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtRubiMono4.InitValue = Nothing
        Me.txtRubiMono4.Location = New System.Drawing.Point(138, 0)
        Me.txtRubiMono4.Name = "txtRubiMono4"
        Me.txtRubiMono4.NotInitialize = False
        Me.txtRubiMono4.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtRubiMono4.Size = New System.Drawing.Size(45, 25)
        Me.txtRubiMono4.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtRubiMono4.TabIndex = 3
        Me.txtRubiMono4.ToolTipText = Nothing
        '
        'txtRubiMono3
        '
        Me.txtRubiMono3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRubiMono3.ColumnName = ""
        Me.txtRubiMono3.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtRubiMono3.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Disable
        Me.txtRubiMono3.DBColumn = ""
        Me.txtRubiMono3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtRubiMono3.InitValue = Nothing
        Me.txtRubiMono3.Location = New System.Drawing.Point(92, 0)
        Me.txtRubiMono3.Name = "txtRubiMono3"
        Me.txtRubiMono3.NotInitialize = False
        Me.txtRubiMono3.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtRubiMono3.Size = New System.Drawing.Size(45, 25)
        Me.txtRubiMono3.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtRubiMono3.TabIndex = 2
        Me.txtRubiMono3.ToolTipText = Nothing
        '
        'txtRubiMono2
        '
        Me.txtRubiMono2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRubiMono2.ColumnName = ""
        Me.txtRubiMono2.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtRubiMono2.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Disable
        Me.txtRubiMono2.DBColumn = ""
        Me.txtRubiMono2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtRubiMono2.InitValue = Nothing
        Me.txtRubiMono2.Location = New System.Drawing.Point(46, 0)
        Me.txtRubiMono2.Name = "txtRubiMono2"
        Me.txtRubiMono2.NotInitialize = False
        Me.txtRubiMono2.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtRubiMono2.Size = New System.Drawing.Size(45, 25)
        Me.txtRubiMono2.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtRubiMono2.TabIndex = 1
        Me.txtRubiMono2.ToolTipText = Nothing
        '
        'txtRubiMono1
        '
        Me.txtRubiMono1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRubiMono1.ColumnName = ""
        Me.txtRubiMono1.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtRubiMono1.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Disable
        Me.txtRubiMono1.DBColumn = ""
        Me.txtRubiMono1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRubiMono1.InitValue = Nothing
        Me.txtRubiMono1.Location = New System.Drawing.Point(0, 0)
        Me.txtRubiMono1.Name = "txtRubiMono1"
        Me.txtRubiMono1.NotInitialize = False
        Me.txtRubiMono1.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtRubiMono1.Size = New System.Drawing.Size(45, 25)
        Me.txtRubiMono1.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtRubiMono1.TabIndex = 0
        Me.txtRubiMono1.ToolTipText = Nothing
        '
        'cbKeitai3
        '
        Me.cbKeitai3.BorderColor = System.Drawing.Color.LightGray
        Me.cbKeitai3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbKeitai3.BorderWidth = 1
        Me.cbKeitai3.ColumnName = ""
        Me.cbKeitai3.DBColumn = "sKeitai3"
        Me.cbKeitai3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbKeitai3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbKeitai3.FormattingEnabled = True
        Me.cbKeitai3.InitValue = Nothing
        Me.cbKeitai3.Location = New System.Drawing.Point(493, 543)
        Me.cbKeitai3.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Disable
        Me.cbKeitai3.Name = "cbKeitai3"
        Me.cbKeitai3.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.NonInput
        Me.cbKeitai3.Size = New System.Drawing.Size(170, 26)
        Me.cbKeitai3.TabIndex = 48
        Me.cbKeitai3.ToolTipText = Nothing
        '
        'cbKeitai2
        '
        Me.cbKeitai2.BorderColor = System.Drawing.Color.LightGray
        Me.cbKeitai2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbKeitai2.BorderWidth = 1
        Me.cbKeitai2.ColumnName = ""
        Me.cbKeitai2.DBColumn = "sKeitai2"
        Me.cbKeitai2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbKeitai2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbKeitai2.FormattingEnabled = True
        Me.cbKeitai2.InitValue = Nothing
        Me.cbKeitai2.Location = New System.Drawing.Point(306, 543)
        Me.cbKeitai2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Disable
        Me.cbKeitai2.Name = "cbKeitai2"
        Me.cbKeitai2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.NonInput
        Me.cbKeitai2.Size = New System.Drawing.Size(170, 26)
        Me.cbKeitai2.TabIndex = 46
        Me.cbKeitai2.ToolTipText = Nothing
        '
        'cbKeitai1
        '
        Me.cbKeitai1.BorderColor = System.Drawing.Color.LightGray
        Me.cbKeitai1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbKeitai1.BorderWidth = 1
        Me.cbKeitai1.ColumnName = ""
        Me.cbKeitai1.DBColumn = "sKeitai"
        Me.cbKeitai1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbKeitai1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbKeitai1.FormattingEnabled = True
        Me.cbKeitai1.InitValue = Nothing
        Me.cbKeitai1.Location = New System.Drawing.Point(113, 543)
        Me.cbKeitai1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Disable
        Me.cbKeitai1.Name = "cbKeitai1"
        Me.cbKeitai1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.NonInput
        Me.cbKeitai1.Size = New System.Drawing.Size(170, 26)
        Me.cbKeitai1.TabIndex = 44
        Me.cbKeitai1.ToolTipText = Nothing
        '
        'cbEmail3
        '
        Me.cbEmail3.BorderColor = System.Drawing.Color.LightGray
        Me.cbEmail3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbEmail3.BorderWidth = 1
        Me.cbEmail3.ColumnName = ""
        Me.cbEmail3.DBColumn = "sEmail3"
        Me.cbEmail3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbEmail3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbEmail3.FormattingEnabled = True
        Me.cbEmail3.InitValue = Nothing
        Me.cbEmail3.Location = New System.Drawing.Point(113, 489)
        Me.cbEmail3.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Disable
        Me.cbEmail3.Name = "cbEmail3"
        Me.cbEmail3.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.NonInput
        Me.cbEmail3.Size = New System.Drawing.Size(550, 26)
        Me.cbEmail3.TabIndex = 40
        Me.cbEmail3.ToolTipText = Nothing
        '
        'cbEmail2
        '
        Me.cbEmail2.BorderColor = System.Drawing.Color.LightGray
        Me.cbEmail2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbEmail2.BorderWidth = 1
        Me.cbEmail2.ColumnName = ""
        Me.cbEmail2.DBColumn = "sEmail2"
        Me.cbEmail2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbEmail2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbEmail2.FormattingEnabled = True
        Me.cbEmail2.InitValue = Nothing
        Me.cbEmail2.Location = New System.Drawing.Point(113, 462)
        Me.cbEmail2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Disable
        Me.cbEmail2.Name = "cbEmail2"
        Me.cbEmail2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.NonInput
        Me.cbEmail2.Size = New System.Drawing.Size(550, 26)
        Me.cbEmail2.TabIndex = 38
        Me.cbEmail2.ToolTipText = Nothing
        '
        'cbEmail1
        '
        Me.cbEmail1.BorderColor = System.Drawing.Color.LightGray
        Me.cbEmail1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbEmail1.BorderWidth = 1
        Me.cbEmail1.ColumnName = ""
        Me.cbEmail1.DBColumn = "sEmail"
        Me.cbEmail1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbEmail1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbEmail1.FormattingEnabled = True
        Me.cbEmail1.InitValue = Nothing
        Me.cbEmail1.Location = New System.Drawing.Point(113, 435)
        Me.cbEmail1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Disable
        Me.cbEmail1.Name = "cbEmail1"
        Me.cbEmail1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.NonInput
        Me.cbEmail1.Size = New System.Drawing.Size(550, 26)
        Me.cbEmail1.TabIndex = 36
        Me.cbEmail1.ToolTipText = Nothing
        '
        'cbURL
        '
        Me.cbURL.BorderColor = System.Drawing.Color.LightGray
        Me.cbURL.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbURL.BorderWidth = 1
        Me.cbURL.ColumnName = ""
        Me.cbURL.DBColumn = "sURL"
        Me.cbURL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbURL.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbURL.FormattingEnabled = True
        Me.cbURL.InitValue = Nothing
        Me.cbURL.Location = New System.Drawing.Point(113, 516)
        Me.cbURL.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Disable
        Me.cbURL.Name = "cbURL"
        Me.cbURL.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.NonInput
        Me.cbURL.Size = New System.Drawing.Size(550, 26)
        Me.cbURL.TabIndex = 42
        Me.cbURL.ToolTipText = Nothing
        '
        'pnRubiNormal
        '
        Me.pnRubiNormal.Controls.Add(Me.txtRubiMei)
        Me.pnRubiNormal.Controls.Add(Me.txtRubiSei)
        Me.pnRubiNormal.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnRubiNormal.Location = New System.Drawing.Point(113, 376)
        Me.pnRubiNormal.Name = "pnRubiNormal"
        Me.pnRubiNormal.Size = New System.Drawing.Size(412, 26)
        Me.pnRubiNormal.TabIndex = 62
        Me.pnRubiNormal.ToolTipText = Nothing
        '
        'txtRubiMei
        '
        Me.txtRubiMei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRubiMei.ColumnName = ""
        Me.txtRubiMei.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtRubiMei.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Disable
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
    End Sub

End Class
