Partial Class frmSetting
    Inherits AsysExtendControl.AefBase

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.pnGenkoList = New AsysExtendControl.AecPanel()
        Me.btnAllUnSelect = New AsysExtendControl.AecButton()
        Me.btnAllSelect = New AsysExtendControl.AecButton()
        Me.btnDownGenko = New AsysExtendControl.AecButton()
        Me.dgvViewList = New AsysExtendControl.AecDataGridView()
        Me.btnUpGenko = New AsysExtendControl.AecButton()
        Me.btnSave = New AsysExtendControl.AecButton()
        Me.lstSetting = New AsysExtendControl.AecListBox()
        Me.pnMail = New AsysExtendControl.AecPanel()
        Me.cbAuthProtocol = New AsysExtendControl.AecComboBox()
        Me.gbMailRecieveTime = New AsysExtendControl.AecGroupBox()
        Me.btnRecieveTimeDelete = New AsysExtendControl.AecButton()
        Me.lstRecieveTime = New AsysExtendControl.AecListBox()
        Me.btnRecieveTimeAdd = New AsysExtendControl.AecButton()
        Me.txtRecieveTime = New AsysExtendControl.AecTextBox()
        Me.rbTime = New AsysExtendControl.AecRadioButton()
        Me.udMailRecvInterval = New AsysExtendControl.AecNumericUpDown()
        Me.rbInterval = New AsysExtendControl.AecRadioButton()
        Me.lblConfirmInterval = New AsysExtendControl.AecLabel()
        Me.btnMailConnect = New AsysExtendControl.AecButton()
        Me.gbCRAM = New AsysExtendControl.AecGroupBox()
        Me.rbCRAMUse = New AsysExtendControl.AecRadioButton()
        Me.rbCRAMNotUse = New AsysExtendControl.AecRadioButton()
        Me.gbAPOP = New AsysExtendControl.AecGroupBox()
        Me.rbAPOPUse = New AsysExtendControl.AecRadioButton()
        Me.rbAPOPNotUse = New AsysExtendControl.AecRadioButton()
        Me.gbSSL = New AsysExtendControl.AecGroupBox()
        Me.rbSSLUse = New AsysExtendControl.AecRadioButton()
        Me.rbSSLNotUse = New AsysExtendControl.AecRadioButton()
        Me.gbRecvType = New AsysExtendControl.AecGroupBox()
        Me.rbIMAP4 = New AsysExtendControl.AecRadioButton()
        Me.rbPOP3 = New AsysExtendControl.AecRadioButton()
        Me.chkAutoRecv = New AsysExtendControl.AecCheckBox()
        Me.lblRecvInterval = New AsysExtendControl.AecLabel()
        Me.txtMailExt = New AsysExtendControl.AecTextBox()
        Me.lblMailExt = New AsysExtendControl.AecLabel()
        Me.txtMailTitle = New AsysExtendControl.AecTextBox()
        Me.lblMailTitle = New AsysExtendControl.AecLabel()
        Me.lblCRAM = New AsysExtendControl.AecLabel()
        Me.lblAPOP = New AsysExtendControl.AecLabel()
        Me.lblSSL = New AsysExtendControl.AecLabel()
        Me.txtPortNo = New AsysExtendControl.AecTextBox()
        Me.lblPortNo = New AsysExtendControl.AecLabel()
        Me.txtMailPassword = New AsysExtendControl.AecTextBox()
        Me.lblPassword = New AsysExtendControl.AecLabel()
        Me.txtMailAccount = New AsysExtendControl.AecTextBox()
        Me.lblAccount = New AsysExtendControl.AecLabel()
        Me.txtMailServer = New AsysExtendControl.AecTextBox()
        Me.lblMailServer = New AsysExtendControl.AecLabel()
        Me.lblMailRecvType = New AsysExtendControl.AecLabel()
        Me.pnBackup = New AsysExtendControl.AecPanel()
        Me.chkBackUpFolder = New AsysExtendControl.AecCheckBox()
        Me.btnRefBackup = New AsysExtendControl.AecButton()
        Me.lblBackUpPath = New AsysExtendControl.AecLabel()
        Me.txtBackup = New AsysExtendControl.AecTextBox()
        Me.btnExecute = New AsysExtendControl.AecButton()
        Me.pnDisplaySetting = New AsysExtendControl.AecPanel()
        Me.gbListMax = New AsysExtendControl.AecGroupBox()
        Me.udListMaxPrintRirekiList = New AsysExtendControl.AecNumericUpDown()
        Me.udListMaxMasterList = New AsysExtendControl.AecNumericUpDown()
        Me.udListMaxGenkoList = New AsysExtendControl.AecNumericUpDown()
        Me.AecLabel7 = New AsysExtendControl.AecLabel()
        Me.AecLabel8 = New AsysExtendControl.AecLabel()
        Me.AecLabel9 = New AsysExtendControl.AecLabel()
        Me.gbListCharSize = New AsysExtendControl.AecGroupBox()
        Me.udCharSizeGenkoList_Easy = New AsysExtendControl.AecNumericUpDown()
        Me.udCharSizePrintRireki = New AsysExtendControl.AecNumericUpDown()
        Me.udCharSizeMasterList = New AsysExtendControl.AecNumericUpDown()
        Me.udCharSizeGenkoList = New AsysExtendControl.AecNumericUpDown()
        Me.lblListFontSizeGenkoEasy = New AsysExtendControl.AecLabel()
        Me.lblListFontSizeRireki = New AsysExtendControl.AecLabel()
        Me.lblListFontSizeMaster = New AsysExtendControl.AecLabel()
        Me.lblListFontSizeGenko = New AsysExtendControl.AecLabel()
        Me.gbSearchEasy = New AsysExtendControl.AecGroupBox()
        Me.rbSearchEasyNormal = New AsysExtendControl.AecRadioButton()
        Me.rbSearchEasyEasy = New AsysExtendControl.AecRadioButton()
        Me.gbSearchNormal = New AsysExtendControl.AecGroupBox()
        Me.rbSearchAdvance = New AsysExtendControl.AecRadioButton()
        Me.rbSearchNormal = New AsysExtendControl.AecRadioButton()
        Me.gbImportButton = New AsysExtendControl.AecGroupBox()
        Me.rbMailImport = New AsysExtendControl.AecRadioButton()
        Me.rbWebImport = New AsysExtendControl.AecRadioButton()
        Me.rbCSVImport = New AsysExtendControl.AecRadioButton()
        Me.pnFooter = New AsysExtendControl.AecPanel()
        Me.pnMenu = New AsysExtendControl.AecPanel()
        Me.lblSettingName = New AsysExtendControl.AecLabel()
        Me.pnDataConvert = New AsysExtendControl.AecPanel()
        Me.AecGroupBox2 = New AsysExtendControl.AecGroupBox()
        Me.chkSpaceCut = New AsysExtendControl.AecCheckBox()
        Me.chkDBDenpyoNo = New AsysExtendControl.AecCheckBox()
        Me.chkDBDaicho = New AsysExtendControl.AecCheckBox()
        Me.chkDBAllCheck = New AsysExtendControl.AecCheckBox()
        Me.chkDBOrder = New AsysExtendControl.AecCheckBox()
        Me.chkDBEPOCH = New AsysExtendControl.AecCheckBox()
        Me.AecLabel3 = New AsysExtendControl.AecLabel()
        Me.chkDBRireki = New AsysExtendControl.AecCheckBox()
        Me.chkDBOffset = New AsysExtendControl.AecCheckBox()
        Me.chkDBInyo = New AsysExtendControl.AecCheckBox()
        Me.chkDBSeisakuTanto = New AsysExtendControl.AecCheckBox()
        Me.AecLabel2 = New AsysExtendControl.AecLabel()
        Me.AecLabel1 = New AsysExtendControl.AecLabel()
        Me.chkDBPattern = New AsysExtendControl.AecCheckBox()
        Me.chkDBPartsFile = New AsysExtendControl.AecCheckBox()
        Me.chkDBMoskm = New AsysExtendControl.AecCheckBox()
        Me.chkDBMentsuke = New AsysExtendControl.AecCheckBox()
        Me.chkDBGenkoGaiji = New AsysExtendControl.AecCheckBox()
        Me.chkDBGenko = New AsysExtendControl.AecCheckBox()
        Me.chkDBGaiji = New AsysExtendControl.AecCheckBox()
        Me.chkDBCSVImport = New AsysExtendControl.AecCheckBox()
        Me.chkDBBunrui2 = New AsysExtendControl.AecCheckBox()
        Me.chkDBBunrui1 = New AsysExtendControl.AecCheckBox()
        Me.chkDBAddress = New AsysExtendControl.AecCheckBox()
        Me.AecGroupBox1 = New AsysExtendControl.AecGroupBox()
        Me.chkFileAllCheck = New AsysExtendControl.AecCheckBox()
        Me.chkFileGaijiImage = New AsysExtendControl.AecCheckBox()
        Me.chkFileMentsuke = New AsysExtendControl.AecCheckBox()
        Me.chkFileFontRule = New AsysExtendControl.AecCheckBox()
        Me.chkFilePattern = New AsysExtendControl.AecCheckBox()
        Me.chkFileImage = New AsysExtendControl.AecCheckBox()
        Me.chkFileFTF = New AsysExtendControl.AecCheckBox()
        Me.lblFileConvertComment = New AsysExtendControl.AecLabel()
        Me.chkNotOutputLog = New AsysExtendControl.AecCheckBox()
        Me.lblDBName = New AsysExtendControl.AecLabel()
        Me.txtDatabase = New AsysExtendControl.AecTextBox()
        Me.lblPass = New AsysExtendControl.AecLabel()
        Me.txtPass = New AsysExtendControl.AecTextBox()
        Me.lblID = New AsysExtendControl.AecLabel()
        Me.txtID = New AsysExtendControl.AecTextBox()
        Me.lblOldDBServer = New AsysExtendControl.AecLabel()
        Me.txtDBServer = New AsysExtendControl.AecTextBox()
        Me.txtResult = New AsysExtendControl.AecTextBox()
        Me.btnRefOldBCPPath = New AsysExtendControl.AecButton()
        Me.lblOldBizCardPath = New AsysExtendControl.AecLabel()
        Me.txtOldBizCardPath = New AsysExtendControl.AecTextBox()
        Me.pnPDFOutput = New AsysExtendControl.AecPanel()
        Me.chkExplorerOpen = New AsysExtendControl.AecCheckBox()
        Me.lblFolder = New AsysExtendControl.AecLabel()
        Me.txtFolder = New AsysExtendControl.AecTextBox()
        Me.btnReferenceFolder = New AsysExtendControl.AecButton()
        Me.chkPriceTable = New AsysExtendControl.AecCheckBox()
        Me.pnGenkoList.SuspendLayout()
        CType(Me.dgvViewList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnMail.SuspendLayout()
        Me.gbMailRecieveTime.SuspendLayout()
        CType(Me.udMailRecvInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCRAM.SuspendLayout()
        Me.gbAPOP.SuspendLayout()
        Me.gbSSL.SuspendLayout()
        Me.gbRecvType.SuspendLayout()
        Me.pnBackup.SuspendLayout()
        Me.pnDisplaySetting.SuspendLayout()
        Me.gbListMax.SuspendLayout()
        CType(Me.udListMaxPrintRirekiList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udListMaxMasterList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udListMaxGenkoList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbListCharSize.SuspendLayout()
        CType(Me.udCharSizeGenkoList_Easy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCharSizePrintRireki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCharSizeMasterList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCharSizeGenkoList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSearchEasy.SuspendLayout()
        Me.gbSearchNormal.SuspendLayout()
        Me.gbImportButton.SuspendLayout()
        Me.pnFooter.SuspendLayout()
        Me.pnMenu.SuspendLayout()
        Me.pnDataConvert.SuspendLayout()
        Me.AecGroupBox2.SuspendLayout()
        Me.AecGroupBox1.SuspendLayout()
        Me.pnPDFOutput.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnClose.Image = My.Resources.Resources.btn_close
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.Location = New System.Drawing.Point(844, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(65, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'pnGenkoList
        '
        Me.pnGenkoList.Controls.Add(Me.btnAllUnSelect)
        Me.pnGenkoList.Controls.Add(Me.btnAllSelect)
        Me.pnGenkoList.Controls.Add(Me.btnDownGenko)
        Me.pnGenkoList.Controls.Add(Me.dgvViewList)
        Me.pnGenkoList.Controls.Add(Me.btnUpGenko)
        Me.pnGenkoList.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnGenkoList.Location = New System.Drawing.Point(201, 73)
        Me.pnGenkoList.Name = "pnGenkoList"
        Me.pnGenkoList.Size = New System.Drawing.Size(710, 472)
        Me.pnGenkoList.TabIndex = 5
        Me.pnGenkoList.ToolTipText = Nothing
        '
        'btnAllUnSelect
        '
        Me.btnAllUnSelect.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnAllUnSelect.Location = New System.Drawing.Point(156, 7)
        Me.btnAllUnSelect.Name = "btnAllUnSelect"
        Me.btnAllUnSelect.Size = New System.Drawing.Size(54, 23)
        Me.btnAllUnSelect.TabIndex = 8
        Me.btnAllUnSelect.Text = "全解除"
        Me.btnAllUnSelect.ToolTipText = Nothing
        Me.btnAllUnSelect.UseVisualStyleBackColor = True
        '
        'btnAllSelect
        '
        Me.btnAllSelect.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnAllSelect.Location = New System.Drawing.Point(96, 7)
        Me.btnAllSelect.Name = "btnAllSelect"
        Me.btnAllSelect.Size = New System.Drawing.Size(54, 23)
        Me.btnAllSelect.TabIndex = 7
        Me.btnAllSelect.Text = "全選択"
        Me.btnAllSelect.ToolTipText = Nothing
        Me.btnAllSelect.UseVisualStyleBackColor = True
        '
        'btnDownGenko
        '
        Me.btnDownGenko.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnDownGenko.Location = New System.Drawing.Point(54, 7)
        Me.btnDownGenko.Name = "btnDownGenko"
        Me.btnDownGenko.Size = New System.Drawing.Size(35, 23)
        Me.btnDownGenko.TabIndex = 6
        Me.btnDownGenko.Text = "▼"
        Me.btnDownGenko.ToolTipText = Nothing
        Me.btnDownGenko.UseVisualStyleBackColor = True
        '
        'dgvViewList
        '
        Me.dgvViewList.AllowUserToAddRows = False
        Me.dgvViewList.AllowUserToResizeRows = False
        Me.dgvViewList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvViewList.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvViewList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvViewList.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.dgvViewList.Location = New System.Drawing.Point(13, 36)
        Me.dgvViewList.Name = "dgvViewList"
        Me.dgvViewList.RowTemplate.Height = 21
        Me.dgvViewList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvViewList.Size = New System.Drawing.Size(682, 431)
        Me.dgvViewList.TabIndex = 4
        Me.dgvViewList.ToolTipText = Nothing
        '
        'btnUpGenko
        '
        Me.btnUpGenko.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnUpGenko.Location = New System.Drawing.Point(13, 7)
        Me.btnUpGenko.Name = "btnUpGenko"
        Me.btnUpGenko.Size = New System.Drawing.Size(35, 23)
        Me.btnUpGenko.TabIndex = 5
        Me.btnUpGenko.Text = "▲"
        Me.btnUpGenko.ToolTipText = Nothing
        Me.btnUpGenko.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Image = My.Resources.Resources.icon_save
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.Location = New System.Drawing.Point(644, 7)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(60, 56)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "保存"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSave.ToolTipText = Nothing
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'lstSetting
        '
        Me.lstSetting.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lstSetting.FormattingEnabled = True
        Me.lstSetting.ItemHeight = 18
        Me.lstSetting.Location = New System.Drawing.Point(0, 0)
        Me.lstSetting.Name = "lstSetting"
        Me.lstSetting.Size = New System.Drawing.Size(200, 544)
        Me.lstSetting.TabIndex = 0
        Me.lstSetting.ToolTipText = Nothing
        '
        'pnMail
        '
        Me.pnMail.Controls.Add(Me.cbAuthProtocol)
        Me.pnMail.Controls.Add(Me.gbMailRecieveTime)
        Me.pnMail.Controls.Add(Me.btnMailConnect)
        Me.pnMail.Controls.Add(Me.gbCRAM)
        Me.pnMail.Controls.Add(Me.gbAPOP)
        Me.pnMail.Controls.Add(Me.gbSSL)
        Me.pnMail.Controls.Add(Me.gbRecvType)
        Me.pnMail.Controls.Add(Me.chkAutoRecv)
        Me.pnMail.Controls.Add(Me.lblRecvInterval)
        Me.pnMail.Controls.Add(Me.txtMailExt)
        Me.pnMail.Controls.Add(Me.lblMailExt)
        Me.pnMail.Controls.Add(Me.txtMailTitle)
        Me.pnMail.Controls.Add(Me.lblMailTitle)
        Me.pnMail.Controls.Add(Me.lblCRAM)
        Me.pnMail.Controls.Add(Me.lblAPOP)
        Me.pnMail.Controls.Add(Me.lblSSL)
        Me.pnMail.Controls.Add(Me.txtPortNo)
        Me.pnMail.Controls.Add(Me.lblPortNo)
        Me.pnMail.Controls.Add(Me.txtMailPassword)
        Me.pnMail.Controls.Add(Me.lblPassword)
        Me.pnMail.Controls.Add(Me.txtMailAccount)
        Me.pnMail.Controls.Add(Me.lblAccount)
        Me.pnMail.Controls.Add(Me.txtMailServer)
        Me.pnMail.Controls.Add(Me.lblMailServer)
        Me.pnMail.Controls.Add(Me.lblMailRecvType)
        Me.pnMail.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnMail.Location = New System.Drawing.Point(201, 73)
        Me.pnMail.Name = "pnMail"
        Me.pnMail.Size = New System.Drawing.Size(710, 472)
        Me.pnMail.TabIndex = 7
        Me.pnMail.ToolTipText = Nothing
        '
        'cbAuthProtocol
        '
        Me.cbAuthProtocol.BorderColor = System.Drawing.Color.LightGray
        Me.cbAuthProtocol.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbAuthProtocol.BorderWidth = 1
        Me.cbAuthProtocol.ColumnName = ""
        Me.cbAuthProtocol.DBColumn = "AuthProtocol"
        Me.cbAuthProtocol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAuthProtocol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAuthProtocol.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbAuthProtocol.FormattingEnabled = True
        Me.cbAuthProtocol.InitValue = ""
        Me.cbAuthProtocol.Location = New System.Drawing.Point(344, 170)
        Me.cbAuthProtocol.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.None
        Me.cbAuthProtocol.Name = "cbAuthProtocol"
        Me.cbAuthProtocol.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.NonInput
        Me.cbAuthProtocol.Size = New System.Drawing.Size(74, 26)
        Me.cbAuthProtocol.TabIndex = 61
        Me.cbAuthProtocol.ToolTipText = ""
        '
        'gbMailRecieveTime
        '
        Me.gbMailRecieveTime.Controls.Add(Me.btnRecieveTimeDelete)
        Me.gbMailRecieveTime.Controls.Add(Me.lstRecieveTime)
        Me.gbMailRecieveTime.Controls.Add(Me.btnRecieveTimeAdd)
        Me.gbMailRecieveTime.Controls.Add(Me.txtRecieveTime)
        Me.gbMailRecieveTime.Controls.Add(Me.rbTime)
        Me.gbMailRecieveTime.Controls.Add(Me.udMailRecvInterval)
        Me.gbMailRecieveTime.Controls.Add(Me.rbInterval)
        Me.gbMailRecieveTime.Controls.Add(Me.lblConfirmInterval)
        Me.gbMailRecieveTime.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbMailRecieveTime.Location = New System.Drawing.Point(263, 327)
        Me.gbMailRecieveTime.Name = "gbMailRecieveTime"
        Me.gbMailRecieveTime.Size = New System.Drawing.Size(295, 119)
        Me.gbMailRecieveTime.TabIndex = 60
        Me.gbMailRecieveTime.TabStop = False
        Me.gbMailRecieveTime.ToolTipText = Nothing
        '
        'btnRecieveTimeDelete
        '
        Me.btnRecieveTimeDelete.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnRecieveTimeDelete.Location = New System.Drawing.Point(146, 81)
        Me.btnRecieveTimeDelete.Name = "btnRecieveTimeDelete"
        Me.btnRecieveTimeDelete.Size = New System.Drawing.Size(64, 23)
        Me.btnRecieveTimeDelete.TabIndex = 63
        Me.btnRecieveTimeDelete.Text = "<-解除"
        Me.btnRecieveTimeDelete.ToolTipText = Nothing
        Me.btnRecieveTimeDelete.UseVisualStyleBackColor = True
        '
        'lstRecieveTime
        '
        Me.lstRecieveTime.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lstRecieveTime.FormattingEnabled = True
        Me.lstRecieveTime.ItemHeight = 18
        Me.lstRecieveTime.Location = New System.Drawing.Point(216, 46)
        Me.lstRecieveTime.Name = "lstRecieveTime"
        Me.lstRecieveTime.Size = New System.Drawing.Size(64, 58)
        Me.lstRecieveTime.TabIndex = 62
        Me.lstRecieveTime.ToolTipText = Nothing
        '
        'btnRecieveTimeAdd
        '
        Me.btnRecieveTimeAdd.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnRecieveTimeAdd.Location = New System.Drawing.Point(146, 46)
        Me.btnRecieveTimeAdd.Name = "btnRecieveTimeAdd"
        Me.btnRecieveTimeAdd.Size = New System.Drawing.Size(64, 23)
        Me.btnRecieveTimeAdd.TabIndex = 61
        Me.btnRecieveTimeAdd.Text = "->設定"
        Me.btnRecieveTimeAdd.ToolTipText = Nothing
        Me.btnRecieveTimeAdd.UseVisualStyleBackColor = True
        '
        'txtRecieveTime
        '
        Me.txtRecieveTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRecieveTime.ColumnName = "受信時間"
        Me.txtRecieveTime.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtRecieveTime.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.DateTime
        Me.txtRecieveTime.DBColumn = ""
        Me.txtRecieveTime.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtRecieveTime.InitValue = "00:00"
        Me.txtRecieveTime.Location = New System.Drawing.Point(90, 46)
        Me.txtRecieveTime.Name = "txtRecieveTime"
        Me.txtRecieveTime.NotInitialize = False
        Me.txtRecieveTime.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtRecieveTime.Size = New System.Drawing.Size(50, 25)
        Me.txtRecieveTime.String_Type = AsysExtendControl.AecTextBox.emStringType.Time
        Me.txtRecieveTime.TabIndex = 60
        Me.txtRecieveTime.Text = "00:00"
        Me.txtRecieveTime.ToolTipText = Nothing
        '
        'rbTime
        '
        Me.rbTime.AutoSize = True
        Me.rbTime.DBColumn = "AutoRecieveType"
        Me.rbTime.DBValue = "1"
        Me.rbTime.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbTime.InitValue = False
        Me.rbTime.Location = New System.Drawing.Point(10, 46)
        Me.rbTime.Name = "rbTime"
        Me.rbTime.NotInitialize = False
        Me.rbTime.Size = New System.Drawing.Size(74, 22)
        Me.rbTime.TabIndex = 1
        Me.rbTime.TabStop = True
        Me.rbTime.Text = "時間指定"
        Me.rbTime.ToolTipText = ""
        Me.rbTime.UseVisualStyleBackColor = True
        '
        'udMailRecvInterval
        '
        Me.udMailRecvInterval.BackColor = System.Drawing.Color.White
        Me.udMailRecvInterval.DBColumn = "AutoRecvInterval"
        Me.udMailRecvInterval.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.udMailRecvInterval.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.udMailRecvInterval.Location = New System.Drawing.Point(90, 17)
        Me.udMailRecvInterval.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.udMailRecvInterval.Minimum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.udMailRecvInterval.Name = "udMailRecvInterval"
        Me.udMailRecvInterval.ReadOnly = True
        Me.udMailRecvInterval.Size = New System.Drawing.Size(50, 25)
        Me.udMailRecvInterval.TabIndex = 59
        Me.udMailRecvInterval.ToolTipText = Nothing
        Me.udMailRecvInterval.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'rbInterval
        '
        Me.rbInterval.AutoSize = True
        Me.rbInterval.DBColumn = "AutoRecieveType"
        Me.rbInterval.DBValue = "0"
        Me.rbInterval.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbInterval.InitValue = False
        Me.rbInterval.Location = New System.Drawing.Point(10, 17)
        Me.rbInterval.Name = "rbInterval"
        Me.rbInterval.NotInitialize = False
        Me.rbInterval.Size = New System.Drawing.Size(50, 22)
        Me.rbInterval.TabIndex = 0
        Me.rbInterval.TabStop = True
        Me.rbInterval.Text = "間隔"
        Me.rbInterval.ToolTipText = ""
        Me.rbInterval.UseVisualStyleBackColor = True
        '
        'lblConfirmInterval
        '
        Me.lblConfirmInterval.AutoSize = True
        Me.lblConfirmInterval.DBColumn = Nothing
        Me.lblConfirmInterval.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblConfirmInterval.Location = New System.Drawing.Point(150, 21)
        Me.lblConfirmInterval.Name = "lblConfirmInterval"
        Me.lblConfirmInterval.Size = New System.Drawing.Size(80, 18)
        Me.lblConfirmInterval.TabIndex = 52
        Me.lblConfirmInterval.Text = "分ごとに確認"
        Me.lblConfirmInterval.ToolTipText = Nothing
        '
        'btnMailConnect
        '
        Me.btnMailConnect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMailConnect.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnMailConnect.Location = New System.Drawing.Point(308, 14)
        Me.btnMailConnect.Name = "btnMailConnect"
        Me.btnMailConnect.Size = New System.Drawing.Size(75, 23)
        Me.btnMailConnect.TabIndex = 58
        Me.btnMailConnect.Text = "接続確認"
        Me.btnMailConnect.ToolTipText = Nothing
        Me.btnMailConnect.UseVisualStyleBackColor = True
        '
        'gbCRAM
        '
        Me.gbCRAM.Controls.Add(Me.rbCRAMUse)
        Me.gbCRAM.Controls.Add(Me.rbCRAMNotUse)
        Me.gbCRAM.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbCRAM.Location = New System.Drawing.Point(158, 236)
        Me.gbCRAM.Name = "gbCRAM"
        Me.gbCRAM.Size = New System.Drawing.Size(180, 37)
        Me.gbCRAM.TabIndex = 57
        Me.gbCRAM.TabStop = False
        Me.gbCRAM.ToolTipText = Nothing
        '
        'rbCRAMUse
        '
        Me.rbCRAMUse.AutoSize = True
        Me.rbCRAMUse.DBColumn = "CRAM"
        Me.rbCRAMUse.DBValue = "1"
        Me.rbCRAMUse.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbCRAMUse.InitValue = False
        Me.rbCRAMUse.Location = New System.Drawing.Point(95, 12)
        Me.rbCRAMUse.Name = "rbCRAMUse"
        Me.rbCRAMUse.NotInitialize = False
        Me.rbCRAMUse.Size = New System.Drawing.Size(74, 22)
        Me.rbCRAMUse.TabIndex = 19
        Me.rbCRAMUse.TabStop = True
        Me.rbCRAMUse.Text = "使用する"
        Me.rbCRAMUse.ToolTipText = Nothing
        Me.rbCRAMUse.UseVisualStyleBackColor = True
        '
        'rbCRAMNotUse
        '
        Me.rbCRAMNotUse.AutoSize = True
        Me.rbCRAMNotUse.DBColumn = "CRAM"
        Me.rbCRAMNotUse.DBValue = "0"
        Me.rbCRAMNotUse.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbCRAMNotUse.InitValue = False
        Me.rbCRAMNotUse.Location = New System.Drawing.Point(6, 12)
        Me.rbCRAMNotUse.Name = "rbCRAMNotUse"
        Me.rbCRAMNotUse.NotInitialize = False
        Me.rbCRAMNotUse.Size = New System.Drawing.Size(86, 22)
        Me.rbCRAMNotUse.TabIndex = 18
        Me.rbCRAMNotUse.TabStop = True
        Me.rbCRAMNotUse.Text = "使用しない"
        Me.rbCRAMNotUse.ToolTipText = Nothing
        Me.rbCRAMNotUse.UseVisualStyleBackColor = True
        '
        'gbAPOP
        '
        Me.gbAPOP.Controls.Add(Me.rbAPOPUse)
        Me.gbAPOP.Controls.Add(Me.rbAPOPNotUse)
        Me.gbAPOP.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbAPOP.Location = New System.Drawing.Point(158, 198)
        Me.gbAPOP.Name = "gbAPOP"
        Me.gbAPOP.Size = New System.Drawing.Size(180, 37)
        Me.gbAPOP.TabIndex = 56
        Me.gbAPOP.TabStop = False
        Me.gbAPOP.ToolTipText = Nothing
        '
        'rbAPOPUse
        '
        Me.rbAPOPUse.AutoSize = True
        Me.rbAPOPUse.DBColumn = "APOP"
        Me.rbAPOPUse.DBValue = "1"
        Me.rbAPOPUse.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbAPOPUse.InitValue = False
        Me.rbAPOPUse.Location = New System.Drawing.Point(95, 12)
        Me.rbAPOPUse.Name = "rbAPOPUse"
        Me.rbAPOPUse.NotInitialize = False
        Me.rbAPOPUse.Size = New System.Drawing.Size(74, 22)
        Me.rbAPOPUse.TabIndex = 16
        Me.rbAPOPUse.TabStop = True
        Me.rbAPOPUse.Text = "使用する"
        Me.rbAPOPUse.ToolTipText = Nothing
        Me.rbAPOPUse.UseVisualStyleBackColor = True
        '
        'rbAPOPNotUse
        '
        Me.rbAPOPNotUse.AutoSize = True
        Me.rbAPOPNotUse.DBColumn = "APOP"
        Me.rbAPOPNotUse.DBValue = "0"
        Me.rbAPOPNotUse.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbAPOPNotUse.InitValue = False
        Me.rbAPOPNotUse.Location = New System.Drawing.Point(6, 12)
        Me.rbAPOPNotUse.Name = "rbAPOPNotUse"
        Me.rbAPOPNotUse.NotInitialize = False
        Me.rbAPOPNotUse.Size = New System.Drawing.Size(86, 22)
        Me.rbAPOPNotUse.TabIndex = 15
        Me.rbAPOPNotUse.TabStop = True
        Me.rbAPOPNotUse.Text = "使用しない"
        Me.rbAPOPNotUse.ToolTipText = Nothing
        Me.rbAPOPNotUse.UseVisualStyleBackColor = True
        '
        'gbSSL
        '
        Me.gbSSL.Controls.Add(Me.rbSSLUse)
        Me.gbSSL.Controls.Add(Me.rbSSLNotUse)
        Me.gbSSL.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbSSL.Location = New System.Drawing.Point(158, 161)
        Me.gbSSL.Name = "gbSSL"
        Me.gbSSL.Size = New System.Drawing.Size(180, 37)
        Me.gbSSL.TabIndex = 55
        Me.gbSSL.TabStop = False
        Me.gbSSL.ToolTipText = Nothing
        '
        'rbSSLUse
        '
        Me.rbSSLUse.AutoSize = True
        Me.rbSSLUse.DBColumn = "SSL"
        Me.rbSSLUse.DBValue = "1"
        Me.rbSSLUse.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbSSLUse.InitValue = False
        Me.rbSSLUse.Location = New System.Drawing.Point(95, 12)
        Me.rbSSLUse.Name = "rbSSLUse"
        Me.rbSSLUse.NotInitialize = False
        Me.rbSSLUse.Size = New System.Drawing.Size(74, 22)
        Me.rbSSLUse.TabIndex = 13
        Me.rbSSLUse.TabStop = True
        Me.rbSSLUse.Text = "使用する"
        Me.rbSSLUse.ToolTipText = Nothing
        Me.rbSSLUse.UseVisualStyleBackColor = True
        '
        'rbSSLNotUse
        '
        Me.rbSSLNotUse.AutoSize = True
        Me.rbSSLNotUse.DBColumn = "SSL"
        Me.rbSSLNotUse.DBValue = "0"
        Me.rbSSLNotUse.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbSSLNotUse.InitValue = False
        Me.rbSSLNotUse.Location = New System.Drawing.Point(6, 12)
        Me.rbSSLNotUse.Name = "rbSSLNotUse"
        Me.rbSSLNotUse.NotInitialize = False
        Me.rbSSLNotUse.Size = New System.Drawing.Size(86, 22)
        Me.rbSSLNotUse.TabIndex = 12
        Me.rbSSLNotUse.TabStop = True
        Me.rbSSLNotUse.Text = "使用しない"
        Me.rbSSLNotUse.ToolTipText = Nothing
        Me.rbSSLNotUse.UseVisualStyleBackColor = True
        '
        'gbRecvType
        '
        Me.gbRecvType.Controls.Add(Me.rbIMAP4)
        Me.gbRecvType.Controls.Add(Me.rbPOP3)
        Me.gbRecvType.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbRecvType.Location = New System.Drawing.Point(158, 3)
        Me.gbRecvType.Name = "gbRecvType"
        Me.gbRecvType.Size = New System.Drawing.Size(144, 37)
        Me.gbRecvType.TabIndex = 54
        Me.gbRecvType.TabStop = False
        Me.gbRecvType.ToolTipText = Nothing
        '
        'rbIMAP4
        '
        Me.rbIMAP4.AutoSize = True
        Me.rbIMAP4.DBColumn = "RecvType"
        Me.rbIMAP4.DBValue = "1"
        Me.rbIMAP4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbIMAP4.InitValue = False
        Me.rbIMAP4.Location = New System.Drawing.Point(68, 12)
        Me.rbIMAP4.Name = "rbIMAP4"
        Me.rbIMAP4.NotInitialize = False
        Me.rbIMAP4.Size = New System.Drawing.Size(63, 22)
        Me.rbIMAP4.TabIndex = 4
        Me.rbIMAP4.TabStop = True
        Me.rbIMAP4.Text = "IMAP4"
        Me.rbIMAP4.ToolTipText = Nothing
        Me.rbIMAP4.UseVisualStyleBackColor = True
        '
        'rbPOP3
        '
        Me.rbPOP3.AutoSize = True
        Me.rbPOP3.DBColumn = "RecvType"
        Me.rbPOP3.DBValue = "0"
        Me.rbPOP3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbPOP3.InitValue = False
        Me.rbPOP3.Location = New System.Drawing.Point(6, 12)
        Me.rbPOP3.Name = "rbPOP3"
        Me.rbPOP3.NotInitialize = False
        Me.rbPOP3.Size = New System.Drawing.Size(56, 22)
        Me.rbPOP3.TabIndex = 3
        Me.rbPOP3.TabStop = True
        Me.rbPOP3.Text = "POP3"
        Me.rbPOP3.ToolTipText = Nothing
        Me.rbPOP3.UseVisualStyleBackColor = True
        '
        'chkAutoRecv
        '
        Me.chkAutoRecv.AutoSize = True
        Me.chkAutoRecv.DBColumn = "AutoRecv"
        Me.chkAutoRecv.DBValue = Nothing
        Me.chkAutoRecv.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkAutoRecv.InitValue = False
        Me.chkAutoRecv.Location = New System.Drawing.Point(158, 346)
        Me.chkAutoRecv.Name = "chkAutoRecv"
        Me.chkAutoRecv.Size = New System.Drawing.Size(99, 22)
        Me.chkAutoRecv.TabIndex = 50
        Me.chkAutoRecv.Text = "自動受信する"
        Me.chkAutoRecv.ToolTipText = Nothing
        Me.chkAutoRecv.UseVisualStyleBackColor = True
        '
        'lblRecvInterval
        '
        Me.lblRecvInterval.AutoSize = True
        Me.lblRecvInterval.DBColumn = Nothing
        Me.lblRecvInterval.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblRecvInterval.Location = New System.Drawing.Point(81, 347)
        Me.lblRecvInterval.Name = "lblRecvInterval"
        Me.lblRecvInterval.Size = New System.Drawing.Size(56, 18)
        Me.lblRecvInterval.TabIndex = 49
        Me.lblRecvInterval.Text = "受信間隔"
        Me.lblRecvInterval.ToolTipText = Nothing
        '
        'txtMailExt
        '
        Me.txtMailExt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMailExt.ColumnName = ""
        Me.txtMailExt.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtMailExt.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.DateTime
        Me.txtMailExt.DBColumn = "MailTempExt"
        Me.txtMailExt.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtMailExt.InitValue = Nothing
        Me.txtMailExt.Location = New System.Drawing.Point(158, 315)
        Me.txtMailExt.Name = "txtMailExt"
        Me.txtMailExt.NotInitialize = False
        Me.txtMailExt.ReadOnly = True
        Me.txtMailExt.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtMailExt.Size = New System.Drawing.Size(80, 25)
        Me.txtMailExt.String_Type = AsysExtendControl.AecTextBox.emStringType.NonDBSpecialChr
        Me.txtMailExt.TabIndex = 48
        Me.txtMailExt.Text = ".bwd"
        Me.txtMailExt.ToolTipText = Nothing
        '
        'lblMailExt
        '
        Me.lblMailExt.AutoSize = True
        Me.lblMailExt.DBColumn = Nothing
        Me.lblMailExt.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMailExt.Location = New System.Drawing.Point(93, 317)
        Me.lblMailExt.Name = "lblMailExt"
        Me.lblMailExt.Size = New System.Drawing.Size(44, 18)
        Me.lblMailExt.TabIndex = 47
        Me.lblMailExt.Text = "拡張子"
        Me.lblMailExt.ToolTipText = Nothing
        '
        'txtMailTitle
        '
        Me.txtMailTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMailTitle.ColumnName = ""
        Me.txtMailTitle.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtMailTitle.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.DateTime
        Me.txtMailTitle.DBColumn = "MailTitle"
        Me.txtMailTitle.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtMailTitle.InitValue = Nothing
        Me.txtMailTitle.Location = New System.Drawing.Point(158, 284)
        Me.txtMailTitle.Name = "txtMailTitle"
        Me.txtMailTitle.NotInitialize = False
        Me.txtMailTitle.ReadOnly = True
        Me.txtMailTitle.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtMailTitle.Size = New System.Drawing.Size(400, 25)
        Me.txtMailTitle.String_Type = AsysExtendControl.AecTextBox.emStringType.NoneAndSpecialChr
        Me.txtMailTitle.TabIndex = 46
        Me.txtMailTitle.Text = "Web名刺受注　["
        Me.txtMailTitle.ToolTipText = Nothing
        '
        'lblMailTitle
        '
        Me.lblMailTitle.AutoSize = True
        Me.lblMailTitle.DBColumn = Nothing
        Me.lblMailTitle.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMailTitle.Location = New System.Drawing.Point(45, 286)
        Me.lblMailTitle.Name = "lblMailTitle"
        Me.lblMailTitle.Size = New System.Drawing.Size(92, 18)
        Me.lblMailTitle.TabIndex = 45
        Me.lblMailTitle.Text = "メールタイトル"
        Me.lblMailTitle.ToolTipText = Nothing
        '
        'lblCRAM
        '
        Me.lblCRAM.AutoSize = True
        Me.lblCRAM.DBColumn = Nothing
        Me.lblCRAM.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblCRAM.Location = New System.Drawing.Point(64, 250)
        Me.lblCRAM.Name = "lblCRAM"
        Me.lblCRAM.Size = New System.Drawing.Size(73, 18)
        Me.lblCRAM.TabIndex = 44
        Me.lblCRAM.Text = "CRAM-MD5"
        Me.lblCRAM.ToolTipText = Nothing
        '
        'lblAPOP
        '
        Me.lblAPOP.AutoSize = True
        Me.lblAPOP.DBColumn = Nothing
        Me.lblAPOP.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblAPOP.Location = New System.Drawing.Point(98, 212)
        Me.lblAPOP.Name = "lblAPOP"
        Me.lblAPOP.Size = New System.Drawing.Size(39, 18)
        Me.lblAPOP.TabIndex = 43
        Me.lblAPOP.Text = "APOP"
        Me.lblAPOP.ToolTipText = Nothing
        '
        'lblSSL
        '
        Me.lblSSL.AutoSize = True
        Me.lblSSL.DBColumn = Nothing
        Me.lblSSL.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSSL.Location = New System.Drawing.Point(106, 175)
        Me.lblSSL.Name = "lblSSL"
        Me.lblSSL.Size = New System.Drawing.Size(31, 18)
        Me.lblSSL.TabIndex = 42
        Me.lblSSL.Text = "SSL"
        Me.lblSSL.ToolTipText = Nothing
        '
        'txtPortNo
        '
        Me.txtPortNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPortNo.ColumnName = "ポート番号"
        Me.txtPortNo.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPortNo.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.DateTime
        Me.txtPortNo.DBColumn = "PortNo"
        Me.txtPortNo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPortNo.InitValue = Nothing
        Me.txtPortNo.Location = New System.Drawing.Point(158, 136)
        Me.txtPortNo.Name = "txtPortNo"
        Me.txtPortNo.NotInitialize = False
        Me.txtPortNo.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Input
        Me.txtPortNo.Size = New System.Drawing.Size(60, 25)
        Me.txtPortNo.String_Type = AsysExtendControl.AecTextBox.emStringType.OnlyNumeric
        Me.txtPortNo.TabIndex = 41
        Me.txtPortNo.ToolTipText = Nothing
        '
        'lblPortNo
        '
        Me.lblPortNo.AutoSize = True
        Me.lblPortNo.DBColumn = Nothing
        Me.lblPortNo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPortNo.Location = New System.Drawing.Point(69, 143)
        Me.lblPortNo.Name = "lblPortNo"
        Me.lblPortNo.Size = New System.Drawing.Size(68, 18)
        Me.lblPortNo.TabIndex = 40
        Me.lblPortNo.Text = "ポート番号"
        Me.lblPortNo.ToolTipText = Nothing
        '
        'txtMailPassword
        '
        Me.txtMailPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMailPassword.ColumnName = "パスワード"
        Me.txtMailPassword.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtMailPassword.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.DateTime
        Me.txtMailPassword.DBColumn = "Password"
        Me.txtMailPassword.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtMailPassword.InitValue = Nothing
        Me.txtMailPassword.Location = New System.Drawing.Point(158, 105)
        Me.txtMailPassword.Name = "txtMailPassword"
        Me.txtMailPassword.NotInitialize = False
        Me.txtMailPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtMailPassword.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtMailPassword.Size = New System.Drawing.Size(400, 25)
        Me.txtMailPassword.String_Type = AsysExtendControl.AecTextBox.emStringType.NonDBSpecialChr
        Me.txtMailPassword.TabIndex = 39
        Me.txtMailPassword.ToolTipText = Nothing
        Me.txtMailPassword.UseSystemPasswordChar = True
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.DBColumn = Nothing
        Me.lblPassword.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPassword.Location = New System.Drawing.Point(74, 110)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(68, 18)
        Me.lblPassword.TabIndex = 38
        Me.lblPassword.Text = "パスワード"
        Me.lblPassword.ToolTipText = Nothing
        '
        'txtMailAccount
        '
        Me.txtMailAccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMailAccount.ColumnName = "アカウント"
        Me.txtMailAccount.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtMailAccount.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.DateTime
        Me.txtMailAccount.DBColumn = "Account"
        Me.txtMailAccount.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtMailAccount.InitValue = Nothing
        Me.txtMailAccount.Location = New System.Drawing.Point(158, 74)
        Me.txtMailAccount.Name = "txtMailAccount"
        Me.txtMailAccount.NotInitialize = False
        Me.txtMailAccount.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtMailAccount.Size = New System.Drawing.Size(400, 25)
        Me.txtMailAccount.String_Type = AsysExtendControl.AecTextBox.emStringType.NonDBSpecialChr
        Me.txtMailAccount.TabIndex = 37
        Me.txtMailAccount.ToolTipText = Nothing
        '
        'lblAccount
        '
        Me.lblAccount.AutoSize = True
        Me.lblAccount.DBColumn = Nothing
        Me.lblAccount.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblAccount.Location = New System.Drawing.Point(74, 76)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Size = New System.Drawing.Size(68, 18)
        Me.lblAccount.TabIndex = 36
        Me.lblAccount.Text = "アカウント"
        Me.lblAccount.ToolTipText = Nothing
        '
        'txtMailServer
        '
        Me.txtMailServer.BackColor = System.Drawing.Color.White
        Me.txtMailServer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMailServer.ColumnName = "受信メールサーバー"
        Me.txtMailServer.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtMailServer.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.DateTime
        Me.txtMailServer.DBColumn = "Server"
        Me.txtMailServer.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtMailServer.InitValue = Nothing
        Me.txtMailServer.Location = New System.Drawing.Point(158, 43)
        Me.txtMailServer.Name = "txtMailServer"
        Me.txtMailServer.NotInitialize = False
        Me.txtMailServer.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtMailServer.Size = New System.Drawing.Size(400, 25)
        Me.txtMailServer.String_Type = AsysExtendControl.AecTextBox.emStringType.NonDBSpecialChr
        Me.txtMailServer.TabIndex = 35
        Me.txtMailServer.ToolTipText = Nothing
        '
        'lblMailServer
        '
        Me.lblMailServer.AutoSize = True
        Me.lblMailServer.DBColumn = Nothing
        Me.lblMailServer.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMailServer.Location = New System.Drawing.Point(26, 46)
        Me.lblMailServer.Name = "lblMailServer"
        Me.lblMailServer.Size = New System.Drawing.Size(116, 18)
        Me.lblMailServer.TabIndex = 34
        Me.lblMailServer.Text = "受信メールサーバー"
        Me.lblMailServer.ToolTipText = Nothing
        '
        'lblMailRecvType
        '
        Me.lblMailRecvType.AutoSize = True
        Me.lblMailRecvType.DBColumn = Nothing
        Me.lblMailRecvType.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMailRecvType.Location = New System.Drawing.Point(86, 17)
        Me.lblMailRecvType.Name = "lblMailRecvType"
        Me.lblMailRecvType.Size = New System.Drawing.Size(56, 18)
        Me.lblMailRecvType.TabIndex = 33
        Me.lblMailRecvType.Text = "受信方法"
        Me.lblMailRecvType.ToolTipText = Nothing
        '
        'pnBackup
        '
        Me.pnBackup.Controls.Add(Me.chkBackUpFolder)
        Me.pnBackup.Controls.Add(Me.btnRefBackup)
        Me.pnBackup.Controls.Add(Me.lblBackUpPath)
        Me.pnBackup.Controls.Add(Me.txtBackup)
        Me.pnBackup.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnBackup.Location = New System.Drawing.Point(201, 73)
        Me.pnBackup.Name = "pnBackup"
        Me.pnBackup.Size = New System.Drawing.Size(710, 472)
        Me.pnBackup.TabIndex = 7
        Me.pnBackup.ToolTipText = Nothing
        '
        'chkBackUpFolder
        '
        Me.chkBackUpFolder.AutoSize = True
        Me.chkBackUpFolder.DBColumn = ""
        Me.chkBackUpFolder.DBValue = Nothing
        Me.chkBackUpFolder.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkBackUpFolder.InitValue = False
        Me.chkBackUpFolder.Location = New System.Drawing.Point(113, 105)
        Me.chkBackUpFolder.Name = "chkBackUpFolder"
        Me.chkBackUpFolder.Size = New System.Drawing.Size(183, 22)
        Me.chkBackUpFolder.TabIndex = 12
        Me.chkBackUpFolder.Text = "ファイルもバックアップする"
        Me.chkBackUpFolder.ToolTipText = Nothing
        Me.chkBackUpFolder.UseVisualStyleBackColor = True
        '
        'btnRefBackup
        '
        Me.btnRefBackup.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnRefBackup.Location = New System.Drawing.Point(625, 75)
        Me.btnRefBackup.Name = "btnRefBackup"
        Me.btnRefBackup.Size = New System.Drawing.Size(52, 23)
        Me.btnRefBackup.TabIndex = 11
        Me.btnRefBackup.Text = "参照"
        Me.btnRefBackup.ToolTipText = Nothing
        Me.btnRefBackup.UseVisualStyleBackColor = True
        '
        'lblBackUpPath
        '
        Me.lblBackUpPath.AutoSize = True
        Me.lblBackUpPath.DBColumn = Nothing
        Me.lblBackUpPath.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblBackUpPath.Location = New System.Drawing.Point(15, 77)
        Me.lblBackUpPath.Name = "lblBackUpPath"
        Me.lblBackUpPath.Size = New System.Drawing.Size(92, 18)
        Me.lblBackUpPath.TabIndex = 10
        Me.lblBackUpPath.Text = "バックアップ先"
        Me.lblBackUpPath.ToolTipText = Nothing
        '
        'txtBackup
        '
        Me.txtBackup.BackColor = System.Drawing.Color.White
        Me.txtBackup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBackup.ColumnName = "バックアップ先"
        Me.txtBackup.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtBackup.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.DateTime
        Me.txtBackup.DBColumn = ""
        Me.txtBackup.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtBackup.InitValue = Nothing
        Me.txtBackup.Location = New System.Drawing.Point(113, 74)
        Me.txtBackup.Name = "txtBackup"
        Me.txtBackup.NotInitialize = False
        Me.txtBackup.ReadOnly = True
        Me.txtBackup.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtBackup.Size = New System.Drawing.Size(500, 25)
        Me.txtBackup.String_Type = AsysExtendControl.AecTextBox.emStringType.NoneAndSpecialChr
        Me.txtBackup.TabIndex = 9
        Me.txtBackup.ToolTipText = Nothing
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.BackColor = System.Drawing.Color.Transparent
        Me.btnExecute.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnExecute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExecute.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnExecute.ForeColor = System.Drawing.Color.White
        Me.btnExecute.Image = My.Resources.Resources.icon_replace
        Me.btnExecute.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExecute.Location = New System.Drawing.Point(578, 7)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(60, 56)
        Me.btnExecute.TabIndex = 4
        Me.btnExecute.Text = "実行"
        Me.btnExecute.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExecute.ToolTipText = Nothing
        Me.btnExecute.UseVisualStyleBackColor = False
        '
        'pnDisplaySetting
        '
        Me.pnDisplaySetting.Controls.Add(Me.gbListMax)
        Me.pnDisplaySetting.Controls.Add(Me.gbListCharSize)
        Me.pnDisplaySetting.Controls.Add(Me.gbSearchEasy)
        Me.pnDisplaySetting.Controls.Add(Me.gbSearchNormal)
        Me.pnDisplaySetting.Controls.Add(Me.gbImportButton)
        Me.pnDisplaySetting.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnDisplaySetting.Location = New System.Drawing.Point(201, 73)
        Me.pnDisplaySetting.Name = "pnDisplaySetting"
        Me.pnDisplaySetting.Size = New System.Drawing.Size(710, 472)
        Me.pnDisplaySetting.TabIndex = 14
        Me.pnDisplaySetting.ToolTipText = Nothing
        '
        'gbListMax
        '
        Me.gbListMax.Controls.Add(Me.udListMaxPrintRirekiList)
        Me.gbListMax.Controls.Add(Me.udListMaxMasterList)
        Me.gbListMax.Controls.Add(Me.udListMaxGenkoList)
        Me.gbListMax.Controls.Add(Me.AecLabel7)
        Me.gbListMax.Controls.Add(Me.AecLabel8)
        Me.gbListMax.Controls.Add(Me.AecLabel9)
        Me.gbListMax.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbListMax.Location = New System.Drawing.Point(364, 18)
        Me.gbListMax.Name = "gbListMax"
        Me.gbListMax.Size = New System.Drawing.Size(280, 122)
        Me.gbListMax.TabIndex = 37
        Me.gbListMax.TabStop = False
        Me.gbListMax.Text = "一覧最大件数"
        Me.gbListMax.ToolTipText = Nothing
        '
        'udListMaxPrintRirekiList
        '
        Me.udListMaxPrintRirekiList.BackColor = System.Drawing.Color.White
        Me.udListMaxPrintRirekiList.DBColumn = "ListMaxPrintRirekiList"
        Me.udListMaxPrintRirekiList.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.udListMaxPrintRirekiList.Increment = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.udListMaxPrintRirekiList.Location = New System.Drawing.Point(128, 89)
        Me.udListMaxPrintRirekiList.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.udListMaxPrintRirekiList.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.udListMaxPrintRirekiList.Name = "udListMaxPrintRirekiList"
        Me.udListMaxPrintRirekiList.ReadOnly = True
        Me.udListMaxPrintRirekiList.Size = New System.Drawing.Size(66, 25)
        Me.udListMaxPrintRirekiList.TabIndex = 37
        Me.udListMaxPrintRirekiList.ToolTipText = Nothing
        Me.udListMaxPrintRirekiList.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'udListMaxMasterList
        '
        Me.udListMaxMasterList.BackColor = System.Drawing.Color.White
        Me.udListMaxMasterList.DBColumn = "ListMaxMasterList"
        Me.udListMaxMasterList.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.udListMaxMasterList.Increment = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.udListMaxMasterList.Location = New System.Drawing.Point(128, 58)
        Me.udListMaxMasterList.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.udListMaxMasterList.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.udListMaxMasterList.Name = "udListMaxMasterList"
        Me.udListMaxMasterList.ReadOnly = True
        Me.udListMaxMasterList.Size = New System.Drawing.Size(66, 25)
        Me.udListMaxMasterList.TabIndex = 36
        Me.udListMaxMasterList.ToolTipText = Nothing
        Me.udListMaxMasterList.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'udListMaxGenkoList
        '
        Me.udListMaxGenkoList.BackColor = System.Drawing.Color.White
        Me.udListMaxGenkoList.DBColumn = "ListMaxGenkoList"
        Me.udListMaxGenkoList.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.udListMaxGenkoList.Increment = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.udListMaxGenkoList.Location = New System.Drawing.Point(128, 27)
        Me.udListMaxGenkoList.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.udListMaxGenkoList.Minimum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.udListMaxGenkoList.Name = "udListMaxGenkoList"
        Me.udListMaxGenkoList.ReadOnly = True
        Me.udListMaxGenkoList.Size = New System.Drawing.Size(66, 25)
        Me.udListMaxGenkoList.TabIndex = 35
        Me.udListMaxGenkoList.ToolTipText = Nothing
        Me.udListMaxGenkoList.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'AecLabel7
        '
        Me.AecLabel7.AutoSize = True
        Me.AecLabel7.DBColumn = Nothing
        Me.AecLabel7.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel7.Location = New System.Drawing.Point(32, 91)
        Me.AecLabel7.Name = "AecLabel7"
        Me.AecLabel7.Size = New System.Drawing.Size(80, 18)
        Me.AecLabel7.TabIndex = 29
        Me.AecLabel7.Text = "印刷履歴一覧"
        Me.AecLabel7.ToolTipText = Nothing
        '
        'AecLabel8
        '
        Me.AecLabel8.AutoSize = True
        Me.AecLabel8.DBColumn = Nothing
        Me.AecLabel8.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel8.Location = New System.Drawing.Point(44, 60)
        Me.AecLabel8.Name = "AecLabel8"
        Me.AecLabel8.Size = New System.Drawing.Size(68, 18)
        Me.AecLabel8.TabIndex = 28
        Me.AecLabel8.Text = "マスタ一覧"
        Me.AecLabel8.ToolTipText = Nothing
        '
        'AecLabel9
        '
        Me.AecLabel9.AutoSize = True
        Me.AecLabel9.DBColumn = Nothing
        Me.AecLabel9.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel9.Location = New System.Drawing.Point(56, 29)
        Me.AecLabel9.Name = "AecLabel9"
        Me.AecLabel9.Size = New System.Drawing.Size(56, 18)
        Me.AecLabel9.TabIndex = 27
        Me.AecLabel9.Text = "原稿一覧"
        Me.AecLabel9.ToolTipText = Nothing
        '
        'gbListCharSize
        '
        Me.gbListCharSize.Controls.Add(Me.udCharSizeGenkoList_Easy)
        Me.gbListCharSize.Controls.Add(Me.udCharSizePrintRireki)
        Me.gbListCharSize.Controls.Add(Me.udCharSizeMasterList)
        Me.gbListCharSize.Controls.Add(Me.udCharSizeGenkoList)
        Me.gbListCharSize.Controls.Add(Me.lblListFontSizeGenkoEasy)
        Me.gbListCharSize.Controls.Add(Me.lblListFontSizeRireki)
        Me.gbListCharSize.Controls.Add(Me.lblListFontSizeMaster)
        Me.gbListCharSize.Controls.Add(Me.lblListFontSizeGenko)
        Me.gbListCharSize.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbListCharSize.Location = New System.Drawing.Point(29, 18)
        Me.gbListCharSize.Name = "gbListCharSize"
        Me.gbListCharSize.Size = New System.Drawing.Size(329, 122)
        Me.gbListCharSize.TabIndex = 36
        Me.gbListCharSize.TabStop = False
        Me.gbListCharSize.Text = "一覧文字サイズ"
        Me.gbListCharSize.ToolTipText = Nothing
        '
        'udCharSizeGenkoList_Easy
        '
        Me.udCharSizeGenkoList_Easy.BackColor = System.Drawing.Color.White
        Me.udCharSizeGenkoList_Easy.DBColumn = "GenkoList_Easy"
        Me.udCharSizeGenkoList_Easy.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.udCharSizeGenkoList_Easy.Location = New System.Drawing.Point(259, 27)
        Me.udCharSizeGenkoList_Easy.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.udCharSizeGenkoList_Easy.Minimum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.udCharSizeGenkoList_Easy.Name = "udCharSizeGenkoList_Easy"
        Me.udCharSizeGenkoList_Easy.ReadOnly = True
        Me.udCharSizeGenkoList_Easy.Size = New System.Drawing.Size(45, 25)
        Me.udCharSizeGenkoList_Easy.TabIndex = 34
        Me.udCharSizeGenkoList_Easy.ToolTipText = Nothing
        Me.udCharSizeGenkoList_Easy.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'udCharSizePrintRireki
        '
        Me.udCharSizePrintRireki.BackColor = System.Drawing.Color.White
        Me.udCharSizePrintRireki.DBColumn = "PrintHistoryList"
        Me.udCharSizePrintRireki.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.udCharSizePrintRireki.Location = New System.Drawing.Point(128, 89)
        Me.udCharSizePrintRireki.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.udCharSizePrintRireki.Minimum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.udCharSizePrintRireki.Name = "udCharSizePrintRireki"
        Me.udCharSizePrintRireki.ReadOnly = True
        Me.udCharSizePrintRireki.Size = New System.Drawing.Size(45, 25)
        Me.udCharSizePrintRireki.TabIndex = 33
        Me.udCharSizePrintRireki.ToolTipText = Nothing
        Me.udCharSizePrintRireki.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'udCharSizeMasterList
        '
        Me.udCharSizeMasterList.BackColor = System.Drawing.Color.White
        Me.udCharSizeMasterList.DBColumn = "MasterList"
        Me.udCharSizeMasterList.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.udCharSizeMasterList.Location = New System.Drawing.Point(128, 58)
        Me.udCharSizeMasterList.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.udCharSizeMasterList.Minimum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.udCharSizeMasterList.Name = "udCharSizeMasterList"
        Me.udCharSizeMasterList.ReadOnly = True
        Me.udCharSizeMasterList.Size = New System.Drawing.Size(45, 25)
        Me.udCharSizeMasterList.TabIndex = 32
        Me.udCharSizeMasterList.ToolTipText = Nothing
        Me.udCharSizeMasterList.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'udCharSizeGenkoList
        '
        Me.udCharSizeGenkoList.BackColor = System.Drawing.Color.White
        Me.udCharSizeGenkoList.DBColumn = "GenkoList"
        Me.udCharSizeGenkoList.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.udCharSizeGenkoList.Location = New System.Drawing.Point(128, 27)
        Me.udCharSizeGenkoList.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.udCharSizeGenkoList.Minimum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.udCharSizeGenkoList.Name = "udCharSizeGenkoList"
        Me.udCharSizeGenkoList.ReadOnly = True
        Me.udCharSizeGenkoList.Size = New System.Drawing.Size(45, 25)
        Me.udCharSizeGenkoList.TabIndex = 31
        Me.udCharSizeGenkoList.ToolTipText = Nothing
        Me.udCharSizeGenkoList.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'lblListFontSizeGenkoEasy
        '
        Me.lblListFontSizeGenkoEasy.AutoSize = True
        Me.lblListFontSizeGenkoEasy.DBColumn = Nothing
        Me.lblListFontSizeGenkoEasy.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblListFontSizeGenkoEasy.Location = New System.Drawing.Point(194, 30)
        Me.lblListFontSizeGenkoEasy.Name = "lblListFontSizeGenkoEasy"
        Me.lblListFontSizeGenkoEasy.Size = New System.Drawing.Size(56, 18)
        Me.lblListFontSizeGenkoEasy.TabIndex = 30
        Me.lblListFontSizeGenkoEasy.Text = "簡易画面"
        Me.lblListFontSizeGenkoEasy.ToolTipText = Nothing
        '
        'lblListFontSizeRireki
        '
        Me.lblListFontSizeRireki.AutoSize = True
        Me.lblListFontSizeRireki.DBColumn = Nothing
        Me.lblListFontSizeRireki.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblListFontSizeRireki.Location = New System.Drawing.Point(32, 91)
        Me.lblListFontSizeRireki.Name = "lblListFontSizeRireki"
        Me.lblListFontSizeRireki.Size = New System.Drawing.Size(80, 18)
        Me.lblListFontSizeRireki.TabIndex = 29
        Me.lblListFontSizeRireki.Text = "印刷履歴一覧"
        Me.lblListFontSizeRireki.ToolTipText = Nothing
        '
        'lblListFontSizeMaster
        '
        Me.lblListFontSizeMaster.AutoSize = True
        Me.lblListFontSizeMaster.DBColumn = Nothing
        Me.lblListFontSizeMaster.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblListFontSizeMaster.Location = New System.Drawing.Point(44, 60)
        Me.lblListFontSizeMaster.Name = "lblListFontSizeMaster"
        Me.lblListFontSizeMaster.Size = New System.Drawing.Size(68, 18)
        Me.lblListFontSizeMaster.TabIndex = 28
        Me.lblListFontSizeMaster.Text = "マスタ一覧"
        Me.lblListFontSizeMaster.ToolTipText = Nothing
        '
        'lblListFontSizeGenko
        '
        Me.lblListFontSizeGenko.AutoSize = True
        Me.lblListFontSizeGenko.DBColumn = Nothing
        Me.lblListFontSizeGenko.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblListFontSizeGenko.Location = New System.Drawing.Point(56, 29)
        Me.lblListFontSizeGenko.Name = "lblListFontSizeGenko"
        Me.lblListFontSizeGenko.Size = New System.Drawing.Size(56, 18)
        Me.lblListFontSizeGenko.TabIndex = 27
        Me.lblListFontSizeGenko.Text = "原稿一覧"
        Me.lblListFontSizeGenko.ToolTipText = Nothing
        '
        'gbSearchEasy
        '
        Me.gbSearchEasy.Controls.Add(Me.rbSearchEasyNormal)
        Me.gbSearchEasy.Controls.Add(Me.rbSearchEasyEasy)
        Me.gbSearchEasy.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbSearchEasy.Location = New System.Drawing.Point(220, 218)
        Me.gbSearchEasy.Name = "gbSearchEasy"
        Me.gbSearchEasy.Size = New System.Drawing.Size(174, 47)
        Me.gbSearchEasy.TabIndex = 31
        Me.gbSearchEasy.TabStop = False
        Me.gbSearchEasy.Text = "検索画面（簡易版）"
        Me.gbSearchEasy.ToolTipText = Nothing
        Me.gbSearchEasy.Visible = False
        '
        'rbSearchEasyNormal
        '
        Me.rbSearchEasyNormal.AutoSize = True
        Me.rbSearchEasyNormal.Checked = True
        Me.rbSearchEasyNormal.DBColumn = "GenkoSearchMode_Easy"
        Me.rbSearchEasyNormal.DBValue = "1"
        Me.rbSearchEasyNormal.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbSearchEasyNormal.InitValue = True
        Me.rbSearchEasyNormal.Location = New System.Drawing.Point(7, 16)
        Me.rbSearchEasyNormal.Name = "rbSearchEasyNormal"
        Me.rbSearchEasyNormal.NotInitialize = False
        Me.rbSearchEasyNormal.Size = New System.Drawing.Size(50, 22)
        Me.rbSearchEasyNormal.TabIndex = 30
        Me.rbSearchEasyNormal.TabStop = True
        Me.rbSearchEasyNormal.Text = "通常"
        Me.rbSearchEasyNormal.ToolTipText = ""
        Me.rbSearchEasyNormal.UseVisualStyleBackColor = True
        '
        'rbSearchEasyEasy
        '
        Me.rbSearchEasyEasy.AutoSize = True
        Me.rbSearchEasyEasy.DBColumn = "GenkoSearchMode_Easy"
        Me.rbSearchEasyEasy.DBValue = "2"
        Me.rbSearchEasyEasy.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbSearchEasyEasy.InitValue = False
        Me.rbSearchEasyEasy.Location = New System.Drawing.Point(72, 16)
        Me.rbSearchEasyEasy.Name = "rbSearchEasyEasy"
        Me.rbSearchEasyEasy.NotInitialize = False
        Me.rbSearchEasyEasy.Size = New System.Drawing.Size(50, 22)
        Me.rbSearchEasyEasy.TabIndex = 29
        Me.rbSearchEasyEasy.Text = "簡単"
        Me.rbSearchEasyEasy.ToolTipText = ""
        Me.rbSearchEasyEasy.UseVisualStyleBackColor = True
        '
        'gbSearchNormal
        '
        Me.gbSearchNormal.Controls.Add(Me.rbSearchAdvance)
        Me.gbSearchNormal.Controls.Add(Me.rbSearchNormal)
        Me.gbSearchNormal.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbSearchNormal.Location = New System.Drawing.Point(28, 218)
        Me.gbSearchNormal.Name = "gbSearchNormal"
        Me.gbSearchNormal.Size = New System.Drawing.Size(174, 47)
        Me.gbSearchNormal.TabIndex = 29
        Me.gbSearchNormal.TabStop = False
        Me.gbSearchNormal.Text = "検索画面"
        Me.gbSearchNormal.ToolTipText = Nothing
        '
        'rbSearchAdvance
        '
        Me.rbSearchAdvance.AutoSize = True
        Me.rbSearchAdvance.DBColumn = "GenkoSearchMode"
        Me.rbSearchAdvance.DBValue = "2"
        Me.rbSearchAdvance.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbSearchAdvance.InitValue = False
        Me.rbSearchAdvance.Location = New System.Drawing.Point(70, 16)
        Me.rbSearchAdvance.Name = "rbSearchAdvance"
        Me.rbSearchAdvance.NotInitialize = False
        Me.rbSearchAdvance.Size = New System.Drawing.Size(86, 22)
        Me.rbSearchAdvance.TabIndex = 30
        Me.rbSearchAdvance.Text = "上級者向け"
        Me.rbSearchAdvance.ToolTipText = ""
        Me.rbSearchAdvance.UseVisualStyleBackColor = True
        '
        'rbSearchNormal
        '
        Me.rbSearchNormal.AutoSize = True
        Me.rbSearchNormal.Checked = True
        Me.rbSearchNormal.DBColumn = "GenkoSearchMode"
        Me.rbSearchNormal.DBValue = "1"
        Me.rbSearchNormal.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbSearchNormal.InitValue = True
        Me.rbSearchNormal.Location = New System.Drawing.Point(8, 16)
        Me.rbSearchNormal.Name = "rbSearchNormal"
        Me.rbSearchNormal.NotInitialize = False
        Me.rbSearchNormal.Size = New System.Drawing.Size(50, 22)
        Me.rbSearchNormal.TabIndex = 29
        Me.rbSearchNormal.TabStop = True
        Me.rbSearchNormal.Text = "通常"
        Me.rbSearchNormal.ToolTipText = ""
        Me.rbSearchNormal.UseVisualStyleBackColor = True
        '
        'gbImportButton
        '
        Me.gbImportButton.Controls.Add(Me.rbMailImport)
        Me.gbImportButton.Controls.Add(Me.rbWebImport)
        Me.gbImportButton.Controls.Add(Me.rbCSVImport)
        Me.gbImportButton.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbImportButton.Location = New System.Drawing.Point(29, 160)
        Me.gbImportButton.Name = "gbImportButton"
        Me.gbImportButton.Size = New System.Drawing.Size(329, 40)
        Me.gbImportButton.TabIndex = 15
        Me.gbImportButton.TabStop = False
        Me.gbImportButton.Text = "原稿一覧　取込ボタン表示"
        Me.gbImportButton.ToolTipText = Nothing
        '
        'rbMailImport
        '
        Me.rbMailImport.AutoSize = True
        Me.rbMailImport.DBColumn = "ImportButton"
        Me.rbMailImport.DBValue = "2"
        Me.rbMailImport.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbMailImport.InitValue = False
        Me.rbMailImport.Location = New System.Drawing.Point(166, 14)
        Me.rbMailImport.Name = "rbMailImport"
        Me.rbMailImport.NotInitialize = False
        Me.rbMailImport.Size = New System.Drawing.Size(86, 22)
        Me.rbMailImport.TabIndex = 2
        Me.rbMailImport.Text = "メール受信"
        Me.rbMailImport.ToolTipText = Nothing
        Me.rbMailImport.UseVisualStyleBackColor = True
        '
        'rbWebImport
        '
        Me.rbWebImport.AutoSize = True
        Me.rbWebImport.DBColumn = "ImportButton"
        Me.rbWebImport.DBValue = "1"
        Me.rbWebImport.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbWebImport.InitValue = False
        Me.rbWebImport.Location = New System.Drawing.Point(83, 14)
        Me.rbWebImport.Name = "rbWebImport"
        Me.rbWebImport.NotInitialize = False
        Me.rbWebImport.Size = New System.Drawing.Size(77, 22)
        Me.rbWebImport.TabIndex = 1
        Me.rbWebImport.Text = "WEB取込"
        Me.rbWebImport.ToolTipText = Nothing
        Me.rbWebImport.UseVisualStyleBackColor = True
        '
        'rbCSVImport
        '
        Me.rbCSVImport.AutoSize = True
        Me.rbCSVImport.Checked = True
        Me.rbCSVImport.DBColumn = "ImportButton"
        Me.rbCSVImport.DBValue = "0"
        Me.rbCSVImport.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbCSVImport.InitValue = False
        Me.rbCSVImport.Location = New System.Drawing.Point(6, 14)
        Me.rbCSVImport.Name = "rbCSVImport"
        Me.rbCSVImport.NotInitialize = False
        Me.rbCSVImport.Size = New System.Drawing.Size(74, 22)
        Me.rbCSVImport.TabIndex = 0
        Me.rbCSVImport.TabStop = True
        Me.rbCSVImport.Text = "CSV取込"
        Me.rbCSVImport.ToolTipText = Nothing
        Me.rbCSVImport.UseVisualStyleBackColor = True
        '
        'pnFooter
        '
        Me.pnFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnFooter.BackColor = System.Drawing.Color.White
        Me.pnFooter.Controls.Add(Me.btnClose)
        Me.pnFooter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnFooter.Location = New System.Drawing.Point(0, 544)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(912, 48)
        Me.pnFooter.TabIndex = 3
        Me.pnFooter.ToolTipText = Nothing
        '
        'pnMenu
        '
        Me.pnMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.pnMenu.Controls.Add(Me.lblSettingName)
        Me.pnMenu.Controls.Add(Me.btnSave)
        Me.pnMenu.Controls.Add(Me.btnExecute)
        Me.pnMenu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnMenu.Location = New System.Drawing.Point(200, 0)
        Me.pnMenu.Name = "pnMenu"
        Me.pnMenu.Size = New System.Drawing.Size(712, 73)
        Me.pnMenu.TabIndex = 1
        Me.pnMenu.ToolTipText = Nothing
        '
        'lblSettingName
        '
        Me.lblSettingName.AutoSize = True
        Me.lblSettingName.DBColumn = Nothing
        Me.lblSettingName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSettingName.ForeColor = System.Drawing.Color.White
        Me.lblSettingName.Location = New System.Drawing.Point(27, 29)
        Me.lblSettingName.Name = "lblSettingName"
        Me.lblSettingName.Size = New System.Drawing.Size(56, 18)
        Me.lblSettingName.TabIndex = 0
        Me.lblSettingName.Text = "設定名称"
        Me.lblSettingName.ToolTipText = Nothing
        '
        'pnDataConvert
        '
        Me.pnDataConvert.Controls.Add(Me.AecGroupBox2)
        Me.pnDataConvert.Controls.Add(Me.AecGroupBox1)
        Me.pnDataConvert.Controls.Add(Me.lblFileConvertComment)
        Me.pnDataConvert.Controls.Add(Me.chkNotOutputLog)
        Me.pnDataConvert.Controls.Add(Me.lblDBName)
        Me.pnDataConvert.Controls.Add(Me.txtDatabase)
        Me.pnDataConvert.Controls.Add(Me.lblPass)
        Me.pnDataConvert.Controls.Add(Me.txtPass)
        Me.pnDataConvert.Controls.Add(Me.lblID)
        Me.pnDataConvert.Controls.Add(Me.txtID)
        Me.pnDataConvert.Controls.Add(Me.lblOldDBServer)
        Me.pnDataConvert.Controls.Add(Me.txtDBServer)
        Me.pnDataConvert.Controls.Add(Me.txtResult)
        Me.pnDataConvert.Controls.Add(Me.btnRefOldBCPPath)
        Me.pnDataConvert.Controls.Add(Me.lblOldBizCardPath)
        Me.pnDataConvert.Controls.Add(Me.txtOldBizCardPath)
        Me.pnDataConvert.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnDataConvert.Location = New System.Drawing.Point(201, 73)
        Me.pnDataConvert.Name = "pnDataConvert"
        Me.pnDataConvert.Size = New System.Drawing.Size(710, 472)
        Me.pnDataConvert.TabIndex = 2
        Me.pnDataConvert.ToolTipText = Nothing
        '
        'AecGroupBox2
        '
        Me.AecGroupBox2.Controls.Add(Me.chkPriceTable)
        Me.AecGroupBox2.Controls.Add(Me.chkSpaceCut)
        Me.AecGroupBox2.Controls.Add(Me.chkDBDenpyoNo)
        Me.AecGroupBox2.Controls.Add(Me.chkDBDaicho)
        Me.AecGroupBox2.Controls.Add(Me.chkDBAllCheck)
        Me.AecGroupBox2.Controls.Add(Me.chkDBOrder)
        Me.AecGroupBox2.Controls.Add(Me.chkDBEPOCH)
        Me.AecGroupBox2.Controls.Add(Me.AecLabel3)
        Me.AecGroupBox2.Controls.Add(Me.chkDBRireki)
        Me.AecGroupBox2.Controls.Add(Me.chkDBOffset)
        Me.AecGroupBox2.Controls.Add(Me.chkDBInyo)
        Me.AecGroupBox2.Controls.Add(Me.chkDBSeisakuTanto)
        Me.AecGroupBox2.Controls.Add(Me.AecLabel2)
        Me.AecGroupBox2.Controls.Add(Me.AecLabel1)
        Me.AecGroupBox2.Controls.Add(Me.chkDBPattern)
        Me.AecGroupBox2.Controls.Add(Me.chkDBPartsFile)
        Me.AecGroupBox2.Controls.Add(Me.chkDBMoskm)
        Me.AecGroupBox2.Controls.Add(Me.chkDBMentsuke)
        Me.AecGroupBox2.Controls.Add(Me.chkDBGenkoGaiji)
        Me.AecGroupBox2.Controls.Add(Me.chkDBGenko)
        Me.AecGroupBox2.Controls.Add(Me.chkDBGaiji)
        Me.AecGroupBox2.Controls.Add(Me.chkDBCSVImport)
        Me.AecGroupBox2.Controls.Add(Me.chkDBBunrui2)
        Me.AecGroupBox2.Controls.Add(Me.chkDBBunrui1)
        Me.AecGroupBox2.Controls.Add(Me.chkDBAddress)
        Me.AecGroupBox2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecGroupBox2.Location = New System.Drawing.Point(14, 114)
        Me.AecGroupBox2.Name = "AecGroupBox2"
        Me.AecGroupBox2.Size = New System.Drawing.Size(313, 344)
        Me.AecGroupBox2.TabIndex = 78
        Me.AecGroupBox2.TabStop = False
        Me.AecGroupBox2.Text = "データベース"
        Me.AecGroupBox2.ToolTipText = Nothing
        '
        'chkSpaceCut
        '
        Me.chkSpaceCut.AutoSize = True
        Me.chkSpaceCut.Checked = True
        Me.chkSpaceCut.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSpaceCut.DBColumn = ""
        Me.chkSpaceCut.DBValue = Nothing
        Me.chkSpaceCut.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkSpaceCut.InitValue = True
        Me.chkSpaceCut.Location = New System.Drawing.Point(142, 33)
        Me.chkSpaceCut.Name = "chkSpaceCut"
        Me.chkSpaceCut.Size = New System.Drawing.Size(135, 22)
        Me.chkSpaceCut.TabIndex = 96
        Me.chkSpaceCut.Text = "スペースカットする"
        Me.chkSpaceCut.ToolTipText = "V3はスペースカットが標準でmeishi.iniにSpaceCut=ONが指定されていたらスペースカットしない"
        Me.chkSpaceCut.UseVisualStyleBackColor = True
        '
        'chkDBDenpyoNo
        '
        Me.chkDBDenpyoNo.AutoSize = True
        Me.chkDBDenpyoNo.Checked = True
        Me.chkDBDenpyoNo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDBDenpyoNo.DBColumn = ""
        Me.chkDBDenpyoNo.DBValue = Nothing
        Me.chkDBDenpyoNo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkDBDenpyoNo.InitValue = True
        Me.chkDBDenpyoNo.Location = New System.Drawing.Point(8, 312)
        Me.chkDBDenpyoNo.Name = "chkDBDenpyoNo"
        Me.chkDBDenpyoNo.Size = New System.Drawing.Size(102, 22)
        Me.chkDBDenpyoNo.TabIndex = 95
        Me.chkDBDenpyoNo.Text = "tblDenpyoNo"
        Me.chkDBDenpyoNo.ToolTipText = Nothing
        Me.chkDBDenpyoNo.UseVisualStyleBackColor = True
        '
        'chkDBDaicho
        '
        Me.chkDBDaicho.AutoSize = True
        Me.chkDBDaicho.Checked = True
        Me.chkDBDaicho.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDBDaicho.DBColumn = ""
        Me.chkDBDaicho.DBValue = Nothing
        Me.chkDBDaicho.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkDBDaicho.InitValue = True
        Me.chkDBDaicho.Location = New System.Drawing.Point(8, 295)
        Me.chkDBDaicho.Name = "chkDBDaicho"
        Me.chkDBDaicho.Size = New System.Drawing.Size(81, 22)
        Me.chkDBDaicho.TabIndex = 94
        Me.chkDBDaicho.Text = "tblDaicho"
        Me.chkDBDaicho.ToolTipText = Nothing
        Me.chkDBDaicho.UseVisualStyleBackColor = True
        '
        'chkDBAllCheck
        '
        Me.chkDBAllCheck.AutoSize = True
        Me.chkDBAllCheck.Checked = True
        Me.chkDBAllCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDBAllCheck.DBColumn = ""
        Me.chkDBAllCheck.DBValue = Nothing
        Me.chkDBAllCheck.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkDBAllCheck.InitValue = True
        Me.chkDBAllCheck.Location = New System.Drawing.Point(142, 16)
        Me.chkDBAllCheck.Name = "chkDBAllCheck"
        Me.chkDBAllCheck.Size = New System.Drawing.Size(87, 22)
        Me.chkDBAllCheck.TabIndex = 93
        Me.chkDBAllCheck.Text = "全チェック"
        Me.chkDBAllCheck.ToolTipText = Nothing
        Me.chkDBAllCheck.UseVisualStyleBackColor = True
        '
        'chkDBOrder
        '
        Me.chkDBOrder.AutoSize = True
        Me.chkDBOrder.Checked = True
        Me.chkDBOrder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDBOrder.DBColumn = ""
        Me.chkDBOrder.DBValue = Nothing
        Me.chkDBOrder.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkDBOrder.InitValue = True
        Me.chkDBOrder.Location = New System.Drawing.Point(147, 277)
        Me.chkDBOrder.Name = "chkDBOrder"
        Me.chkDBOrder.Size = New System.Drawing.Size(121, 22)
        Me.chkDBOrder.TabIndex = 92
        Me.chkDBOrder.Text = "tblOrder(明細書)"
        Me.chkDBOrder.ToolTipText = Nothing
        Me.chkDBOrder.UseVisualStyleBackColor = True
        '
        'chkDBEPOCH
        '
        Me.chkDBEPOCH.AutoSize = True
        Me.chkDBEPOCH.Checked = True
        Me.chkDBEPOCH.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDBEPOCH.DBColumn = ""
        Me.chkDBEPOCH.DBValue = Nothing
        Me.chkDBEPOCH.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkDBEPOCH.InitValue = True
        Me.chkDBEPOCH.Location = New System.Drawing.Point(8, 277)
        Me.chkDBEPOCH.Name = "chkDBEPOCH"
        Me.chkDBEPOCH.Size = New System.Drawing.Size(139, 22)
        Me.chkDBEPOCH.TabIndex = 91
        Me.chkDBEPOCH.Text = "tblEPOCH(PBS封筒)"
        Me.chkDBEPOCH.ToolTipText = Nothing
        Me.chkDBEPOCH.UseVisualStyleBackColor = True
        '
        'AecLabel3
        '
        Me.AecLabel3.AutoSize = True
        Me.AecLabel3.DBColumn = Nothing
        Me.AecLabel3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AecLabel3.Location = New System.Drawing.Point(6, 212)
        Me.AecLabel3.Name = "AecLabel3"
        Me.AecLabel3.Size = New System.Drawing.Size(56, 18)
        Me.AecLabel3.TabIndex = 90
        Me.AecLabel3.Text = "■その他"
        Me.AecLabel3.ToolTipText = Nothing
        '
        'chkDBRireki
        '
        Me.chkDBRireki.AutoSize = True
        Me.chkDBRireki.Checked = True
        Me.chkDBRireki.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDBRireki.DBColumn = ""
        Me.chkDBRireki.DBValue = Nothing
        Me.chkDBRireki.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkDBRireki.InitValue = True
        Me.chkDBRireki.Location = New System.Drawing.Point(8, 260)
        Me.chkDBRireki.Name = "chkDBRireki"
        Me.chkDBRireki.Size = New System.Drawing.Size(109, 22)
        Me.chkDBRireki.TabIndex = 89
        Me.chkDBRireki.Text = "tblRireki(履歴)"
        Me.chkDBRireki.ToolTipText = Nothing
        Me.chkDBRireki.UseVisualStyleBackColor = True
        '
        'chkDBOffset
        '
        Me.chkDBOffset.AutoSize = True
        Me.chkDBOffset.Checked = True
        Me.chkDBOffset.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDBOffset.DBColumn = ""
        Me.chkDBOffset.DBValue = Nothing
        Me.chkDBOffset.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkDBOffset.InitValue = True
        Me.chkDBOffset.Location = New System.Drawing.Point(8, 243)
        Me.chkDBOffset.Name = "chkDBOffset"
        Me.chkDBOffset.Size = New System.Drawing.Size(147, 22)
        Me.chkDBOffset.TabIndex = 88
        Me.chkDBOffset.Text = "tblOffset(オフセット)"
        Me.chkDBOffset.ToolTipText = Nothing
        Me.chkDBOffset.UseVisualStyleBackColor = True
        '
        'chkDBInyo
        '
        Me.chkDBInyo.AutoSize = True
        Me.chkDBInyo.Checked = True
        Me.chkDBInyo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDBInyo.DBColumn = ""
        Me.chkDBInyo.DBValue = Nothing
        Me.chkDBInyo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkDBInyo.InitValue = True
        Me.chkDBInyo.Location = New System.Drawing.Point(142, 154)
        Me.chkDBInyo.Name = "chkDBInyo"
        Me.chkDBInyo.Size = New System.Drawing.Size(102, 22)
        Me.chkDBInyo.TabIndex = 87
        Me.chkDBInyo.Text = "tblInyo(引用)"
        Me.chkDBInyo.ToolTipText = Nothing
        Me.chkDBInyo.UseVisualStyleBackColor = True
        '
        'chkDBSeisakuTanto
        '
        Me.chkDBSeisakuTanto.AutoSize = True
        Me.chkDBSeisakuTanto.Checked = True
        Me.chkDBSeisakuTanto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDBSeisakuTanto.DBColumn = ""
        Me.chkDBSeisakuTanto.DBValue = Nothing
        Me.chkDBSeisakuTanto.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkDBSeisakuTanto.InitValue = True
        Me.chkDBSeisakuTanto.Location = New System.Drawing.Point(9, 189)
        Me.chkDBSeisakuTanto.Name = "chkDBSeisakuTanto"
        Me.chkDBSeisakuTanto.Size = New System.Drawing.Size(178, 22)
        Me.chkDBSeisakuTanto.TabIndex = 86
        Me.chkDBSeisakuTanto.Text = "tblSeisakuTanto(制作担当)"
        Me.chkDBSeisakuTanto.ToolTipText = Nothing
        Me.chkDBSeisakuTanto.UseVisualStyleBackColor = True
        '
        'AecLabel2
        '
        Me.AecLabel2.AutoSize = True
        Me.AecLabel2.DBColumn = Nothing
        Me.AecLabel2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AecLabel2.Location = New System.Drawing.Point(6, 124)
        Me.AecLabel2.Name = "AecLabel2"
        Me.AecLabel2.Size = New System.Drawing.Size(56, 18)
        Me.AecLabel2.TabIndex = 85
        Me.AecLabel2.Text = "■マスタ"
        Me.AecLabel2.ToolTipText = Nothing
        '
        'AecLabel1
        '
        Me.AecLabel1.AutoSize = True
        Me.AecLabel1.DBColumn = Nothing
        Me.AecLabel1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AecLabel1.Location = New System.Drawing.Point(6, 17)
        Me.AecLabel1.Name = "AecLabel1"
        Me.AecLabel1.Size = New System.Drawing.Size(80, 18)
        Me.AecLabel1.TabIndex = 84
        Me.AecLabel1.Text = "■名刺データ"
        Me.AecLabel1.ToolTipText = Nothing
        '
        'chkDBPattern
        '
        Me.chkDBPattern.AutoSize = True
        Me.chkDBPattern.Checked = True
        Me.chkDBPattern.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDBPattern.DBColumn = ""
        Me.chkDBPattern.DBValue = Nothing
        Me.chkDBPattern.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkDBPattern.InitValue = True
        Me.chkDBPattern.Location = New System.Drawing.Point(142, 137)
        Me.chkDBPattern.Name = "chkDBPattern"
        Me.chkDBPattern.Size = New System.Drawing.Size(143, 22)
        Me.chkDBPattern.TabIndex = 83
        Me.chkDBPattern.Text = "tblPattern(パターン)"
        Me.chkDBPattern.ToolTipText = Nothing
        Me.chkDBPattern.UseVisualStyleBackColor = True
        '
        'chkDBPartsFile
        '
        Me.chkDBPartsFile.AutoSize = True
        Me.chkDBPartsFile.Checked = True
        Me.chkDBPartsFile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDBPartsFile.DBColumn = ""
        Me.chkDBPartsFile.DBValue = Nothing
        Me.chkDBPartsFile.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkDBPartsFile.InitValue = True
        Me.chkDBPartsFile.Location = New System.Drawing.Point(9, 99)
        Me.chkDBPartsFile.Name = "chkDBPartsFile"
        Me.chkDBPartsFile.Size = New System.Drawing.Size(92, 22)
        Me.chkDBPartsFile.TabIndex = 82
        Me.chkDBPartsFile.Text = "tblPartsFile"
        Me.chkDBPartsFile.ToolTipText = Nothing
        Me.chkDBPartsFile.UseVisualStyleBackColor = True
        '
        'chkDBMoskm
        '
        Me.chkDBMoskm.AutoSize = True
        Me.chkDBMoskm.Checked = True
        Me.chkDBMoskm.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDBMoskm.DBColumn = ""
        Me.chkDBMoskm.DBValue = Nothing
        Me.chkDBMoskm.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkDBMoskm.InitValue = True
        Me.chkDBMoskm.Location = New System.Drawing.Point(9, 82)
        Me.chkDBMoskm.Name = "chkDBMoskm"
        Me.chkDBMoskm.Size = New System.Drawing.Size(84, 22)
        Me.chkDBMoskm.TabIndex = 81
        Me.chkDBMoskm.Text = "tblMoskm"
        Me.chkDBMoskm.ToolTipText = Nothing
        Me.chkDBMoskm.UseVisualStyleBackColor = True
        '
        'chkDBMentsuke
        '
        Me.chkDBMentsuke.AutoSize = True
        Me.chkDBMentsuke.Checked = True
        Me.chkDBMentsuke.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDBMentsuke.DBColumn = ""
        Me.chkDBMentsuke.DBValue = Nothing
        Me.chkDBMentsuke.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkDBMentsuke.InitValue = True
        Me.chkDBMentsuke.Location = New System.Drawing.Point(9, 172)
        Me.chkDBMentsuke.Name = "chkDBMentsuke"
        Me.chkDBMentsuke.Size = New System.Drawing.Size(132, 22)
        Me.chkDBMentsuke.TabIndex = 80
        Me.chkDBMentsuke.Text = "tblMentsuke(面付)"
        Me.chkDBMentsuke.ToolTipText = Nothing
        Me.chkDBMentsuke.UseVisualStyleBackColor = True
        '
        'chkDBGenkoGaiji
        '
        Me.chkDBGenkoGaiji.AutoSize = True
        Me.chkDBGenkoGaiji.Checked = True
        Me.chkDBGenkoGaiji.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDBGenkoGaiji.DBColumn = ""
        Me.chkDBGenkoGaiji.DBValue = Nothing
        Me.chkDBGenkoGaiji.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkDBGenkoGaiji.InitValue = True
        Me.chkDBGenkoGaiji.Location = New System.Drawing.Point(9, 65)
        Me.chkDBGenkoGaiji.Name = "chkDBGenkoGaiji"
        Me.chkDBGenkoGaiji.Size = New System.Drawing.Size(105, 22)
        Me.chkDBGenkoGaiji.TabIndex = 79
        Me.chkDBGenkoGaiji.Text = "tblGenkoGaiji"
        Me.chkDBGenkoGaiji.ToolTipText = Nothing
        Me.chkDBGenkoGaiji.UseVisualStyleBackColor = True
        '
        'chkDBGenko
        '
        Me.chkDBGenko.AutoSize = True
        Me.chkDBGenko.Checked = True
        Me.chkDBGenko.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDBGenko.DBColumn = ""
        Me.chkDBGenko.DBValue = Nothing
        Me.chkDBGenko.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkDBGenko.InitValue = True
        Me.chkDBGenko.Location = New System.Drawing.Point(9, 48)
        Me.chkDBGenko.Name = "chkDBGenko"
        Me.chkDBGenko.Size = New System.Drawing.Size(79, 22)
        Me.chkDBGenko.TabIndex = 78
        Me.chkDBGenko.Text = "tblGenko"
        Me.chkDBGenko.ToolTipText = Nothing
        Me.chkDBGenko.UseVisualStyleBackColor = True
        '
        'chkDBGaiji
        '
        Me.chkDBGaiji.AutoSize = True
        Me.chkDBGaiji.Checked = True
        Me.chkDBGaiji.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDBGaiji.DBColumn = ""
        Me.chkDBGaiji.DBValue = Nothing
        Me.chkDBGaiji.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkDBGaiji.InitValue = True
        Me.chkDBGaiji.Location = New System.Drawing.Point(142, 172)
        Me.chkDBGaiji.Name = "chkDBGaiji"
        Me.chkDBGaiji.Size = New System.Drawing.Size(102, 22)
        Me.chkDBGaiji.TabIndex = 77
        Me.chkDBGaiji.Text = "tblGaiji(外字)"
        Me.chkDBGaiji.ToolTipText = Nothing
        Me.chkDBGaiji.UseVisualStyleBackColor = True
        '
        'chkDBCSVImport
        '
        Me.chkDBCSVImport.AutoSize = True
        Me.chkDBCSVImport.Checked = True
        Me.chkDBCSVImport.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDBCSVImport.DBColumn = ""
        Me.chkDBCSVImport.DBValue = Nothing
        Me.chkDBCSVImport.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkDBCSVImport.InitValue = True
        Me.chkDBCSVImport.Location = New System.Drawing.Point(8, 226)
        Me.chkDBCSVImport.Name = "chkDBCSVImport"
        Me.chkDBCSVImport.Size = New System.Drawing.Size(221, 22)
        Me.chkDBCSVImport.TabIndex = 76
        Me.chkDBCSVImport.Text = "tblCSVImportDef(インポート定義)"
        Me.chkDBCSVImport.ToolTipText = Nothing
        Me.chkDBCSVImport.UseVisualStyleBackColor = True
        '
        'chkDBBunrui2
        '
        Me.chkDBBunrui2.AutoSize = True
        Me.chkDBBunrui2.Checked = True
        Me.chkDBBunrui2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDBBunrui2.DBColumn = ""
        Me.chkDBBunrui2.DBValue = Nothing
        Me.chkDBBunrui2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkDBBunrui2.InitValue = True
        Me.chkDBBunrui2.Location = New System.Drawing.Point(9, 155)
        Me.chkDBBunrui2.Name = "chkDBBunrui2"
        Me.chkDBBunrui2.Size = New System.Drawing.Size(127, 22)
        Me.chkDBBunrui2.TabIndex = 75
        Me.chkDBBunrui2.Text = "tblBunrui2(分類2)"
        Me.chkDBBunrui2.ToolTipText = Nothing
        Me.chkDBBunrui2.UseVisualStyleBackColor = True
        '
        'chkDBBunrui1
        '
        Me.chkDBBunrui1.AutoSize = True
        Me.chkDBBunrui1.Checked = True
        Me.chkDBBunrui1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDBBunrui1.DBColumn = ""
        Me.chkDBBunrui1.DBValue = Nothing
        Me.chkDBBunrui1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkDBBunrui1.InitValue = True
        Me.chkDBBunrui1.Location = New System.Drawing.Point(9, 138)
        Me.chkDBBunrui1.Name = "chkDBBunrui1"
        Me.chkDBBunrui1.Size = New System.Drawing.Size(127, 22)
        Me.chkDBBunrui1.TabIndex = 74
        Me.chkDBBunrui1.Text = "tblBunrui1(分類1)"
        Me.chkDBBunrui1.ToolTipText = Nothing
        Me.chkDBBunrui1.UseVisualStyleBackColor = True
        '
        'chkDBAddress
        '
        Me.chkDBAddress.AutoSize = True
        Me.chkDBAddress.Checked = True
        Me.chkDBAddress.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDBAddress.DBColumn = ""
        Me.chkDBAddress.DBValue = Nothing
        Me.chkDBAddress.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkDBAddress.InitValue = True
        Me.chkDBAddress.Location = New System.Drawing.Point(9, 31)
        Me.chkDBAddress.Name = "chkDBAddress"
        Me.chkDBAddress.Size = New System.Drawing.Size(88, 22)
        Me.chkDBAddress.TabIndex = 73
        Me.chkDBAddress.Text = "tblAddress"
        Me.chkDBAddress.ToolTipText = Nothing
        Me.chkDBAddress.UseVisualStyleBackColor = True
        '
        'AecGroupBox1
        '
        Me.AecGroupBox1.Controls.Add(Me.chkFileAllCheck)
        Me.AecGroupBox1.Controls.Add(Me.chkFileGaijiImage)
        Me.AecGroupBox1.Controls.Add(Me.chkFileMentsuke)
        Me.AecGroupBox1.Controls.Add(Me.chkFileFontRule)
        Me.AecGroupBox1.Controls.Add(Me.chkFilePattern)
        Me.AecGroupBox1.Controls.Add(Me.chkFileImage)
        Me.AecGroupBox1.Controls.Add(Me.chkFileFTF)
        Me.AecGroupBox1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecGroupBox1.Location = New System.Drawing.Point(333, 114)
        Me.AecGroupBox1.Name = "AecGroupBox1"
        Me.AecGroupBox1.Size = New System.Drawing.Size(134, 344)
        Me.AecGroupBox1.TabIndex = 73
        Me.AecGroupBox1.TabStop = False
        Me.AecGroupBox1.Text = "ファイル"
        Me.AecGroupBox1.ToolTipText = Nothing
        '
        'chkFileAllCheck
        '
        Me.chkFileAllCheck.AutoSize = True
        Me.chkFileAllCheck.Checked = True
        Me.chkFileAllCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFileAllCheck.DBColumn = ""
        Me.chkFileAllCheck.DBValue = Nothing
        Me.chkFileAllCheck.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkFileAllCheck.InitValue = True
        Me.chkFileAllCheck.Location = New System.Drawing.Point(12, 22)
        Me.chkFileAllCheck.Name = "chkFileAllCheck"
        Me.chkFileAllCheck.Size = New System.Drawing.Size(87, 22)
        Me.chkFileAllCheck.TabIndex = 78
        Me.chkFileAllCheck.Text = "全チェック"
        Me.chkFileAllCheck.ToolTipText = Nothing
        Me.chkFileAllCheck.UseVisualStyleBackColor = True
        '
        'chkFileGaijiImage
        '
        Me.chkFileGaijiImage.AutoSize = True
        Me.chkFileGaijiImage.Checked = True
        Me.chkFileGaijiImage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFileGaijiImage.DBColumn = ""
        Me.chkFileGaijiImage.DBValue = Nothing
        Me.chkFileGaijiImage.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkFileGaijiImage.InitValue = True
        Me.chkFileGaijiImage.Location = New System.Drawing.Point(11, 149)
        Me.chkFileGaijiImage.Name = "chkFileGaijiImage"
        Me.chkFileGaijiImage.Size = New System.Drawing.Size(75, 22)
        Me.chkFileGaijiImage.TabIndex = 77
        Me.chkFileGaijiImage.Text = "外字画像"
        Me.chkFileGaijiImage.ToolTipText = Nothing
        Me.chkFileGaijiImage.UseVisualStyleBackColor = True
        '
        'chkFileMentsuke
        '
        Me.chkFileMentsuke.AutoSize = True
        Me.chkFileMentsuke.Checked = True
        Me.chkFileMentsuke.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFileMentsuke.DBColumn = ""
        Me.chkFileMentsuke.DBValue = Nothing
        Me.chkFileMentsuke.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkFileMentsuke.InitValue = True
        Me.chkFileMentsuke.Location = New System.Drawing.Point(11, 132)
        Me.chkFileMentsuke.Name = "chkFileMentsuke"
        Me.chkFileMentsuke.Size = New System.Drawing.Size(87, 22)
        Me.chkFileMentsuke.TabIndex = 76
        Me.chkFileMentsuke.Text = "面付、字取"
        Me.chkFileMentsuke.ToolTipText = Nothing
        Me.chkFileMentsuke.UseVisualStyleBackColor = True
        '
        'chkFileFontRule
        '
        Me.chkFileFontRule.AutoSize = True
        Me.chkFileFontRule.Checked = True
        Me.chkFileFontRule.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFileFontRule.DBColumn = ""
        Me.chkFileFontRule.DBValue = Nothing
        Me.chkFileFontRule.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkFileFontRule.InitValue = True
        Me.chkFileFontRule.Location = New System.Drawing.Point(11, 115)
        Me.chkFileFontRule.Name = "chkFileFontRule"
        Me.chkFileFontRule.Size = New System.Drawing.Size(111, 22)
        Me.chkFileFontRule.TabIndex = 75
        Me.chkFileFontRule.Text = "フォントルール"
        Me.chkFileFontRule.ToolTipText = Nothing
        Me.chkFileFontRule.UseVisualStyleBackColor = True
        '
        'chkFilePattern
        '
        Me.chkFilePattern.AutoSize = True
        Me.chkFilePattern.Checked = True
        Me.chkFilePattern.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFilePattern.DBColumn = ""
        Me.chkFilePattern.DBValue = Nothing
        Me.chkFilePattern.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkFilePattern.InitValue = True
        Me.chkFilePattern.Location = New System.Drawing.Point(11, 98)
        Me.chkFilePattern.Name = "chkFilePattern"
        Me.chkFilePattern.Size = New System.Drawing.Size(75, 22)
        Me.chkFilePattern.TabIndex = 74
        Me.chkFilePattern.Text = "パターン"
        Me.chkFilePattern.ToolTipText = Nothing
        Me.chkFilePattern.UseVisualStyleBackColor = True
        '
        'chkFileImage
        '
        Me.chkFileImage.AutoSize = True
        Me.chkFileImage.Checked = True
        Me.chkFileImage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFileImage.DBColumn = ""
        Me.chkFileImage.DBValue = Nothing
        Me.chkFileImage.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkFileImage.InitValue = True
        Me.chkFileImage.Location = New System.Drawing.Point(11, 81)
        Me.chkFileImage.Name = "chkFileImage"
        Me.chkFileImage.Size = New System.Drawing.Size(51, 22)
        Me.chkFileImage.TabIndex = 73
        Me.chkFileImage.Text = "画像"
        Me.chkFileImage.ToolTipText = Nothing
        Me.chkFileImage.UseVisualStyleBackColor = True
        '
        'chkFileFTF
        '
        Me.chkFileFTF.AutoSize = True
        Me.chkFileFTF.Checked = True
        Me.chkFileFTF.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFileFTF.DBColumn = ""
        Me.chkFileFTF.DBValue = Nothing
        Me.chkFileFTF.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkFileFTF.InitValue = True
        Me.chkFileFTF.Location = New System.Drawing.Point(12, 63)
        Me.chkFileFTF.Name = "chkFileFTF"
        Me.chkFileFTF.Size = New System.Drawing.Size(49, 22)
        Me.chkFileFTF.TabIndex = 72
        Me.chkFileFTF.Text = "FTF"
        Me.chkFileFTF.ToolTipText = Nothing
        Me.chkFileFTF.UseVisualStyleBackColor = True
        '
        'lblFileConvertComment
        '
        Me.lblFileConvertComment.AutoSize = True
        Me.lblFileConvertComment.DBColumn = Nothing
        Me.lblFileConvertComment.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFileConvertComment.Location = New System.Drawing.Point(107, 94)
        Me.lblFileConvertComment.Name = "lblFileConvertComment"
        Me.lblFileConvertComment.Size = New System.Drawing.Size(346, 17)
        Me.lblFileConvertComment.TabIndex = 45
        Me.lblFileConvertComment.Text = "※ファイルを移行しない場合は、旧BizCardパスは空にして下さい。"
        Me.lblFileConvertComment.ToolTipText = Nothing
        '
        'chkNotOutputLog
        '
        Me.chkNotOutputLog.AutoSize = True
        Me.chkNotOutputLog.DBColumn = ""
        Me.chkNotOutputLog.DBValue = Nothing
        Me.chkNotOutputLog.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkNotOutputLog.InitValue = True
        Me.chkNotOutputLog.Location = New System.Drawing.Point(481, 8)
        Me.chkNotOutputLog.Name = "chkNotOutputLog"
        Me.chkNotOutputLog.Size = New System.Drawing.Size(111, 22)
        Me.chkNotOutputLog.TabIndex = 44
        Me.chkNotOutputLog.Text = "ログ出力しない"
        Me.chkNotOutputLog.ToolTipText = Nothing
        Me.chkNotOutputLog.UseVisualStyleBackColor = True
        '
        'lblDBName
        '
        Me.lblDBName.AutoSize = True
        Me.lblDBName.DBColumn = Nothing
        Me.lblDBName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblDBName.Location = New System.Drawing.Point(12, 41)
        Me.lblDBName.Name = "lblDBName"
        Me.lblDBName.Size = New System.Drawing.Size(92, 18)
        Me.lblDBName.TabIndex = 2
        Me.lblDBName.Text = "データベース名"
        Me.lblDBName.ToolTipText = Nothing
        '
        'txtDatabase
        '
        Me.txtDatabase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDatabase.ColumnName = "データベース名"
        Me.txtDatabase.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDatabase.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.DateTime
        Me.txtDatabase.DBColumn = ""
        Me.txtDatabase.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDatabase.InitValue = Nothing
        Me.txtDatabase.Location = New System.Drawing.Point(110, 38)
        Me.txtDatabase.Name = "txtDatabase"
        Me.txtDatabase.NotInitialize = False
        Me.txtDatabase.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtDatabase.Size = New System.Drawing.Size(155, 25)
        Me.txtDatabase.String_Type = AsysExtendControl.AecTextBox.emStringType.NonDBSpecialChr
        Me.txtDatabase.TabIndex = 3
        Me.txtDatabase.Text = "BizCardV3"
        Me.txtDatabase.ToolTipText = Nothing
        '
        'lblPass
        '
        Me.lblPass.AutoSize = True
        Me.lblPass.DBColumn = Nothing
        Me.lblPass.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPass.Location = New System.Drawing.Point(270, 41)
        Me.lblPass.Name = "lblPass"
        Me.lblPass.Size = New System.Drawing.Size(34, 18)
        Me.lblPass.TabIndex = 6
        Me.lblPass.Text = "Pass"
        Me.lblPass.ToolTipText = Nothing
        '
        'txtPass
        '
        Me.txtPass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPass.ColumnName = "Pass"
        Me.txtPass.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPass.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.DateTime
        Me.txtPass.DBColumn = ""
        Me.txtPass.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPass.InitValue = Nothing
        Me.txtPass.Location = New System.Drawing.Point(312, 38)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.NotInitialize = False
        Me.txtPass.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtPass.Size = New System.Drawing.Size(155, 25)
        Me.txtPass.String_Type = AsysExtendControl.AecTextBox.emStringType.NonDBSpecialChr
        Me.txtPass.TabIndex = 7
        Me.txtPass.Text = "YOUR_DB_PASSWORD"
        Me.txtPass.ToolTipText = Nothing
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.DBColumn = Nothing
        Me.lblID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblID.Location = New System.Drawing.Point(272, 13)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(22, 18)
        Me.lblID.TabIndex = 4
        Me.lblID.Text = "ID"
        Me.lblID.ToolTipText = Nothing
        '
        'txtID
        '
        Me.txtID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtID.ColumnName = "ID"
        Me.txtID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtID.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.DateTime
        Me.txtID.DBColumn = ""
        Me.txtID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtID.InitValue = Nothing
        Me.txtID.Location = New System.Drawing.Point(312, 10)
        Me.txtID.Name = "txtID"
        Me.txtID.NotInitialize = False
        Me.txtID.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtID.Size = New System.Drawing.Size(155, 25)
        Me.txtID.String_Type = AsysExtendControl.AecTextBox.emStringType.NonDBSpecialChr
        Me.txtID.TabIndex = 5
        Me.txtID.Text = "sa"
        Me.txtID.ToolTipText = Nothing
        '
        'lblOldDBServer
        '
        Me.lblOldDBServer.AutoSize = True
        Me.lblOldDBServer.DBColumn = Nothing
        Me.lblOldDBServer.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOldDBServer.Location = New System.Drawing.Point(12, 13)
        Me.lblOldDBServer.Name = "lblOldDBServer"
        Me.lblOldDBServer.Size = New System.Drawing.Size(85, 18)
        Me.lblOldDBServer.TabIndex = 0
        Me.lblOldDBServer.Text = "旧DBサーバー"
        Me.lblOldDBServer.ToolTipText = Nothing
        '
        'txtDBServer
        '
        Me.txtDBServer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDBServer.ColumnName = "旧DBサーバー"
        Me.txtDBServer.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDBServer.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.DateTime
        Me.txtDBServer.DBColumn = ""
        Me.txtDBServer.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDBServer.InitValue = Nothing
        Me.txtDBServer.Location = New System.Drawing.Point(110, 10)
        Me.txtDBServer.Name = "txtDBServer"
        Me.txtDBServer.NotInitialize = False
        Me.txtDBServer.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtDBServer.Size = New System.Drawing.Size(155, 25)
        Me.txtDBServer.String_Type = AsysExtendControl.AecTextBox.emStringType.NonDBSpecialChr
        Me.txtDBServer.TabIndex = 1
        Me.txtDBServer.ToolTipText = Nothing
        '
        'txtResult
        '
        Me.txtResult.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResult.ColumnName = ""
        Me.txtResult.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtResult.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.DateTime
        Me.txtResult.DBColumn = ""
        Me.txtResult.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtResult.InitValue = Nothing
        Me.txtResult.Location = New System.Drawing.Point(481, 31)
        Me.txtResult.Multiline = True
        Me.txtResult.Name = "txtResult"
        Me.txtResult.NotInitialize = False
        Me.txtResult.ReadOnly = True
        Me.txtResult.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtResult.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtResult.Size = New System.Drawing.Size(222, 434)
        Me.txtResult.String_Type = AsysExtendControl.AecTextBox.emStringType.NoneAndSpecialChr
        Me.txtResult.TabIndex = 11
        Me.txtResult.ToolTipText = Nothing
        '
        'btnRefOldBCPPath
        '
        Me.btnRefOldBCPPath.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnRefOldBCPPath.Location = New System.Drawing.Point(425, 65)
        Me.btnRefOldBCPPath.Name = "btnRefOldBCPPath"
        Me.btnRefOldBCPPath.Size = New System.Drawing.Size(42, 23)
        Me.btnRefOldBCPPath.TabIndex = 10
        Me.btnRefOldBCPPath.Text = "参照"
        Me.btnRefOldBCPPath.ToolTipText = Nothing
        Me.btnRefOldBCPPath.UseVisualStyleBackColor = True
        '
        'lblOldBizCardPath
        '
        Me.lblOldBizCardPath.AutoSize = True
        Me.lblOldBizCardPath.DBColumn = Nothing
        Me.lblOldBizCardPath.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOldBizCardPath.Location = New System.Drawing.Point(11, 70)
        Me.lblOldBizCardPath.Name = "lblOldBizCardPath"
        Me.lblOldBizCardPath.Size = New System.Drawing.Size(88, 18)
        Me.lblOldBizCardPath.TabIndex = 8
        Me.lblOldBizCardPath.Text = "旧BizCardパス"
        Me.lblOldBizCardPath.ToolTipText = Nothing
        '
        'txtOldBizCardPath
        '
        Me.txtOldBizCardPath.BackColor = System.Drawing.Color.White
        Me.txtOldBizCardPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOldBizCardPath.ColumnName = "旧BizCardパス"
        Me.txtOldBizCardPath.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOldBizCardPath.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.DateTime
        Me.txtOldBizCardPath.DBColumn = ""
        Me.txtOldBizCardPath.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOldBizCardPath.InitValue = Nothing
        Me.txtOldBizCardPath.Location = New System.Drawing.Point(110, 65)
        Me.txtOldBizCardPath.Name = "txtOldBizCardPath"
        Me.txtOldBizCardPath.NotInitialize = False
        Me.txtOldBizCardPath.ReadOnly = True
        Me.txtOldBizCardPath.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtOldBizCardPath.Size = New System.Drawing.Size(309, 25)
        Me.txtOldBizCardPath.String_Type = AsysExtendControl.AecTextBox.emStringType.NoneAndSpecialChr
        Me.txtOldBizCardPath.TabIndex = 9
        Me.txtOldBizCardPath.ToolTipText = Nothing
        '
        'pnPDFOutput
        '
        Me.pnPDFOutput.Controls.Add(Me.chkExplorerOpen)
        Me.pnPDFOutput.Controls.Add(Me.lblFolder)
        Me.pnPDFOutput.Controls.Add(Me.txtFolder)
        Me.pnPDFOutput.Controls.Add(Me.btnReferenceFolder)
        Me.pnPDFOutput.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnPDFOutput.Location = New System.Drawing.Point(201, 73)
        Me.pnPDFOutput.Name = "pnPDFOutput"
        Me.pnPDFOutput.Size = New System.Drawing.Size(710, 472)
        Me.pnPDFOutput.TabIndex = 15
        Me.pnPDFOutput.ToolTipText = Nothing
        '
        'chkExplorerOpen
        '
        Me.chkExplorerOpen.AutoSize = True
        Me.chkExplorerOpen.DBColumn = "PDFOutputExplorerOpen"
        Me.chkExplorerOpen.DBValue = ""
        Me.chkExplorerOpen.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkExplorerOpen.InitValue = False
        Me.chkExplorerOpen.Location = New System.Drawing.Point(35, 77)
        Me.chkExplorerOpen.Name = "chkExplorerOpen"
        Me.chkExplorerOpen.Size = New System.Drawing.Size(230, 22)
        Me.chkExplorerOpen.TabIndex = 14
        Me.chkExplorerOpen.Text = "PDF出力後にエクスプローラーを開く"
        Me.chkExplorerOpen.ToolTipText = ""
        Me.chkExplorerOpen.UseVisualStyleBackColor = True
        '
        'lblFolder
        '
        Me.lblFolder.AutoSize = True
        Me.lblFolder.DBColumn = Nothing
        Me.lblFolder.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblFolder.Location = New System.Drawing.Point(32, 28)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.Size = New System.Drawing.Size(151, 18)
        Me.lblFolder.TabIndex = 11
        Me.lblFolder.Text = "PDF出力フォルダ（名刺）"
        Me.lblFolder.ToolTipText = Nothing
        '
        'txtFolder
        '
        Me.txtFolder.BackColor = System.Drawing.Color.White
        Me.txtFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFolder.ColumnName = ""
        Me.txtFolder.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtFolder.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.DateTime
        Me.txtFolder.DBColumn = "PDFOutputFolder"
        Me.txtFolder.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtFolder.InitValue = Nothing
        Me.txtFolder.Location = New System.Drawing.Point(35, 49)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.NotInitialize = False
        Me.txtFolder.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtFolder.Size = New System.Drawing.Size(584, 25)
        Me.txtFolder.String_Type = AsysExtendControl.AecTextBox.emStringType.NoneAndSpecialChr
        Me.txtFolder.TabIndex = 12
        Me.txtFolder.ToolTipText = Nothing
        '
        'btnReferenceFolder
        '
        Me.btnReferenceFolder.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReferenceFolder.Location = New System.Drawing.Point(625, 49)
        Me.btnReferenceFolder.Name = "btnReferenceFolder"
        Me.btnReferenceFolder.Size = New System.Drawing.Size(52, 23)
        Me.btnReferenceFolder.TabIndex = 13
        Me.btnReferenceFolder.Text = "参照"
        Me.btnReferenceFolder.ToolTipText = Nothing
        Me.btnReferenceFolder.UseVisualStyleBackColor = True
        '
        'chkPriceTable
        '
        Me.chkPriceTable.AutoSize = True
        Me.chkPriceTable.Checked = True
        Me.chkPriceTable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPriceTable.DBColumn = ""
        Me.chkPriceTable.DBValue = Nothing
        Me.chkPriceTable.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkPriceTable.InitValue = True
        Me.chkPriceTable.Location = New System.Drawing.Point(185, 189)
        Me.chkPriceTable.Name = "chkPriceTable"
        Me.chkPriceTable.Size = New System.Drawing.Size(134, 22)
        Me.chkPriceTable.TabIndex = 97
        Me.chkPriceTable.Text = "tblPriceTable(価格)"
        Me.chkPriceTable.ToolTipText = Nothing
        Me.chkPriceTable.UseVisualStyleBackColor = True
        Me.chkPriceTable.Visible = False
        '
        'frmSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(912, 592)
        Me.Controls.Add(Me.pnDataConvert)
        Me.Controls.Add(Me.pnGenkoList)
        Me.Controls.Add(Me.pnDisplaySetting)
        Me.Controls.Add(Me.pnMail)
        Me.Controls.Add(Me.pnPDFOutput)
        Me.Controls.Add(Me.pnBackup)
        Me.Controls.Add(Me.pnMenu)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.lstSetting)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetting"
        Me.ShowInTaskbar = False
        Me.Text = "環境設定"
        Me.pnGenkoList.ResumeLayout(False)
        CType(Me.dgvViewList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnMail.ResumeLayout(False)
        Me.pnMail.PerformLayout()
        Me.gbMailRecieveTime.ResumeLayout(False)
        Me.gbMailRecieveTime.PerformLayout()
        CType(Me.udMailRecvInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCRAM.ResumeLayout(False)
        Me.gbCRAM.PerformLayout()
        Me.gbAPOP.ResumeLayout(False)
        Me.gbAPOP.PerformLayout()
        Me.gbSSL.ResumeLayout(False)
        Me.gbSSL.PerformLayout()
        Me.gbRecvType.ResumeLayout(False)
        Me.gbRecvType.PerformLayout()
        Me.pnBackup.ResumeLayout(False)
        Me.pnBackup.PerformLayout()
        Me.pnDisplaySetting.ResumeLayout(False)
        Me.gbListMax.ResumeLayout(False)
        Me.gbListMax.PerformLayout()
        CType(Me.udListMaxPrintRirekiList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udListMaxMasterList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udListMaxGenkoList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbListCharSize.ResumeLayout(False)
        Me.gbListCharSize.PerformLayout()
        CType(Me.udCharSizeGenkoList_Easy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCharSizePrintRireki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCharSizeMasterList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCharSizeGenkoList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSearchEasy.ResumeLayout(False)
        Me.gbSearchEasy.PerformLayout()
        Me.gbSearchNormal.ResumeLayout(False)
        Me.gbSearchNormal.PerformLayout()
        Me.gbImportButton.ResumeLayout(False)
        Me.gbImportButton.PerformLayout()
        Me.pnFooter.ResumeLayout(False)
        Me.pnMenu.ResumeLayout(False)
        Me.pnMenu.PerformLayout()
        Me.pnDataConvert.ResumeLayout(False)
        Me.pnDataConvert.PerformLayout()
        Me.AecGroupBox2.ResumeLayout(False)
        Me.AecGroupBox2.PerformLayout()
        Me.AecGroupBox1.ResumeLayout(False)
        Me.AecGroupBox1.PerformLayout()
        Me.pnPDFOutput.ResumeLayout(False)
        Me.pnPDFOutput.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
