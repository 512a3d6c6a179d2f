Partial Class frmMasterInputMentsuke
    Inherits ZendaroExtendControl.AefBase

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnMenu = New ZendaroExtendControl.AecPanel
        Me.lblMasterName = New ZendaroExtendControl.AecLabel
        Me.btnSave = New ZendaroExtendControl.AecButton
        Me.pnFooter = New ZendaroExtendControl.AecPanel
        Me.btnClose = New ZendaroExtendControl.AecButton
        Me.lblMentsukeList = New ZendaroExtendControl.AecLabel
        Me.clstBox = New ZendaroExtendControl.AecCheckedListBox
        Me.gbPreview = New ZendaroExtendControl.AecGroupBox
        Me.picMentsuke = New System.Windows.Forms.PictureBox
        Me.gbMentsuke = New ZendaroExtendControl.AecGroupBox
        Me.cbTanmenSize = New ZendaroExtendControl.AecComboBox
        Me.gbDobu = New ZendaroExtendControl.AecGroupBox
        Me.txtDobuYoko7 = New ZendaroExtendControl.AecTextBox
        Me.lblDobuYoko = New ZendaroExtendControl.AecLabel
        Me.txtDobuTate7 = New ZendaroExtendControl.AecTextBox
        Me.lblDobuTate = New ZendaroExtendControl.AecLabel
        Me.txtMenTate = New ZendaroExtendControl.AecTextBox
        Me.txtMenYoko = New ZendaroExtendControl.AecTextBox
        Me.btnDobuYokoDown = New ZendaroExtendControl.AecButton
        Me.btnDobuYokoUp = New ZendaroExtendControl.AecButton
        Me.btnDobuTateDown = New ZendaroExtendControl.AecButton
        Me.btnDobuTateUp = New ZendaroExtendControl.AecButton
        Me.txtDobuYoko6 = New ZendaroExtendControl.AecTextBox
        Me.txtDobuTate6 = New ZendaroExtendControl.AecTextBox
        Me.txtDobuYoko5 = New ZendaroExtendControl.AecTextBox
        Me.txtDobuYoko4 = New ZendaroExtendControl.AecTextBox
        Me.txtDobuYoko3 = New ZendaroExtendControl.AecTextBox
        Me.txtDobuYoko2 = New ZendaroExtendControl.AecTextBox
        Me.txtDobuYoko1 = New ZendaroExtendControl.AecTextBox
        Me.txtDobuTate1 = New ZendaroExtendControl.AecTextBox
        Me.txtDobuTate2 = New ZendaroExtendControl.AecTextBox
        Me.txtDobuTate3 = New ZendaroExtendControl.AecTextBox
        Me.txtDobuTate4 = New ZendaroExtendControl.AecTextBox
        Me.txtDobuTate5 = New ZendaroExtendControl.AecTextBox
        Me.gbSenserMark = New ZendaroExtendControl.AecGroupBox
        Me.cbMarkTemplate = New ZendaroExtendControl.AecComboBox
        Me.lblSenserMarkBottom = New ZendaroExtendControl.AecLabel
        Me.rbMarkOff = New ZendaroExtendControl.AecRadioButton
        Me.txtMarkBottom = New ZendaroExtendControl.AecTextBox
        Me.rbMarkOn = New ZendaroExtendControl.AecRadioButton
        Me.lblSenserMarkLeft = New ZendaroExtendControl.AecLabel
        Me.txtMarkWidth = New ZendaroExtendControl.AecTextBox
        Me.txtMarkLeft = New ZendaroExtendControl.AecTextBox
        Me.lblSenserMarkWidth = New ZendaroExtendControl.AecLabel
        Me.lblSenserMarkHeight = New ZendaroExtendControl.AecLabel
        Me.txtMarkHeight = New ZendaroExtendControl.AecTextBox
        Me.gbTombo = New ZendaroExtendControl.AecGroupBox
        Me.rbTonboOff = New ZendaroExtendControl.AecRadioButton
        Me.rbTonboOn = New ZendaroExtendControl.AecRadioButton
        Me.lblStartPositionBottom = New ZendaroExtendControl.AecLabel
        Me.txtPrintStartBottom = New ZendaroExtendControl.AecTextBox
        Me.lblStartPositionLeft = New ZendaroExtendControl.AecLabel
        Me.txtPrintStartLeft = New ZendaroExtendControl.AecTextBox
        Me.lblStartPosition = New ZendaroExtendControl.AecLabel
        Me.lblPaperHeight = New ZendaroExtendControl.AecLabel
        Me.txtPaperSizeHeight = New ZendaroExtendControl.AecTextBox
        Me.lblPaperWidth = New ZendaroExtendControl.AecLabel
        Me.txtPaperSizeWidth = New ZendaroExtendControl.AecTextBox
        Me.cbPaperSize = New ZendaroExtendControl.AecComboBox
        Me.lblPaperSize = New ZendaroExtendControl.AecLabel
        Me.lblTanmenHeight = New ZendaroExtendControl.AecLabel
        Me.txtPrintSizeHeight = New ZendaroExtendControl.AecTextBox
        Me.lblTanmenWidth = New ZendaroExtendControl.AecLabel
        Me.txtPrintSizeWidth = New ZendaroExtendControl.AecTextBox
        Me.lblTanmenSize = New ZendaroExtendControl.AecLabel
        Me.btnPreviewMentsuke = New ZendaroExtendControl.AecButton
        Me.cbLotate = New ZendaroExtendControl.AecComboBox
        Me.txtMentsukeName = New ZendaroExtendControl.AecTextBox
        Me.lblMentsukeName = New ZendaroExtendControl.AecLabel
        Me.cbMentsuke = New ZendaroExtendControl.AecComboBox
        Me.lblMentsukeNum = New ZendaroExtendControl.AecLabel
        Me.gbUraMentsuke = New ZendaroExtendControl.AecGroupBox
        Me.cbUraRotateAngle = New ZendaroExtendControl.AecComboBox
        Me.cbUraMentsuke = New ZendaroExtendControl.AecComboBox
        Me.pnMenu.SuspendLayout()
        Me.pnFooter.SuspendLayout()
        Me.gbPreview.SuspendLayout()
        CType(Me.picMentsuke, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMentsuke.SuspendLayout()
        Me.gbDobu.SuspendLayout()
        Me.gbSenserMark.SuspendLayout()
        Me.gbTombo.SuspendLayout()
        Me.gbUraMentsuke.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnMenu
        '
        Me.pnMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.pnMenu.Controls.Add(Me.lblMasterName)
        Me.pnMenu.Controls.Add(Me.btnSave)
        Me.pnMenu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnMenu.Name = "pnMenu"
        Me.pnMenu.Size = New System.Drawing.Size(1042, 66)
        Me.pnMenu.TabIndex = 0
        Me.pnMenu.ToolTipText = Nothing
        '
        'lblMasterName
        '
        Me.lblMasterName.AutoSize = True
        Me.lblMasterName.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.lblMasterName.DBColumn = Nothing
        Me.lblMasterName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMasterName.ForeColor = System.Drawing.Color.White
        Me.lblMasterName.Location = New System.Drawing.Point(28, 24)
        Me.lblMasterName.Name = "lblMasterName"
        Me.lblMasterName.Size = New System.Drawing.Size(32, 18)
        Me.lblMasterName.TabIndex = 0
        Me.lblMasterName.Text = "面付"
        Me.lblMasterName.ToolTipText = Nothing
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
        Me.btnSave.Location = New System.Drawing.Point(972, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(60, 56)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "保存"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSave.ToolTipText = Nothing
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'pnFooter
        '
        Me.pnFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnFooter.BackColor = System.Drawing.Color.White
        Me.pnFooter.Controls.Add(Me.btnClose)
        Me.pnFooter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnFooter.Location = New System.Drawing.Point(0, 582)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(1042, 48)
        Me.pnFooter.TabIndex = 10
        Me.pnFooter.ToolTipText = Nothing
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
        Me.btnClose.Location = New System.Drawing.Point(984, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'lblMentsukeList
        '
        Me.lblMentsukeList.AutoSize = True
        Me.lblMentsukeList.DBColumn = Nothing
        Me.lblMentsukeList.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMentsukeList.Location = New System.Drawing.Point(360, 83)
        Me.lblMentsukeList.Name = "lblMentsukeList"
        Me.lblMentsukeList.Size = New System.Drawing.Size(80, 18)
        Me.lblMentsukeList.TabIndex = 6
        Me.lblMentsukeList.Text = "出力面付表示"
        Me.lblMentsukeList.ToolTipText = Nothing
        '
        'clstBox
        '
        Me.clstBox.CheckOnClick = True
        Me.clstBox.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.clstBox.FormattingEnabled = True
        Me.clstBox.Location = New System.Drawing.Point(361, 101)
        Me.clstBox.Name = "clstBox"
        Me.clstBox.Size = New System.Drawing.Size(131, 64)
        Me.clstBox.TabIndex = 7
        Me.clstBox.ToolTipText = Nothing
        '
        'gbPreview
        '
        Me.gbPreview.Controls.Add(Me.picMentsuke)
        Me.gbPreview.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbPreview.Location = New System.Drawing.Point(523, 81)
        Me.gbPreview.Name = "gbPreview"
        Me.gbPreview.Size = New System.Drawing.Size(480, 490)
        Me.gbPreview.TabIndex = 9
        Me.gbPreview.TabStop = False
        Me.gbPreview.Text = "プレビュー領域"
        Me.gbPreview.ToolTipText = Nothing
        '
        'picMentsuke
        '
        Me.picMentsuke.Location = New System.Drawing.Point(6, 20)
        Me.picMentsuke.Name = "picMentsuke"
        Me.picMentsuke.Size = New System.Drawing.Size(450, 450)
        Me.picMentsuke.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMentsuke.TabIndex = 42
        Me.picMentsuke.TabStop = False
        Me.picMentsuke.WaitOnLoad = True
        '
        'gbMentsuke
        '
        Me.gbMentsuke.Controls.Add(Me.cbTanmenSize)
        Me.gbMentsuke.Controls.Add(Me.gbDobu)
        Me.gbMentsuke.Controls.Add(Me.gbSenserMark)
        Me.gbMentsuke.Controls.Add(Me.gbTombo)
        Me.gbMentsuke.Controls.Add(Me.lblStartPositionBottom)
        Me.gbMentsuke.Controls.Add(Me.txtPrintStartBottom)
        Me.gbMentsuke.Controls.Add(Me.lblStartPositionLeft)
        Me.gbMentsuke.Controls.Add(Me.txtPrintStartLeft)
        Me.gbMentsuke.Controls.Add(Me.lblStartPosition)
        Me.gbMentsuke.Controls.Add(Me.lblPaperHeight)
        Me.gbMentsuke.Controls.Add(Me.txtPaperSizeHeight)
        Me.gbMentsuke.Controls.Add(Me.lblPaperWidth)
        Me.gbMentsuke.Controls.Add(Me.txtPaperSizeWidth)
        Me.gbMentsuke.Controls.Add(Me.cbPaperSize)
        Me.gbMentsuke.Controls.Add(Me.lblPaperSize)
        Me.gbMentsuke.Controls.Add(Me.lblTanmenHeight)
        Me.gbMentsuke.Controls.Add(Me.txtPrintSizeHeight)
        Me.gbMentsuke.Controls.Add(Me.lblTanmenWidth)
        Me.gbMentsuke.Controls.Add(Me.txtPrintSizeWidth)
        Me.gbMentsuke.Controls.Add(Me.lblTanmenSize)
        Me.gbMentsuke.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbMentsuke.Location = New System.Drawing.Point(31, 174)
        Me.gbMentsuke.Name = "gbMentsuke"
        Me.gbMentsuke.Size = New System.Drawing.Size(486, 368)
        Me.gbMentsuke.TabIndex = 8
        Me.gbMentsuke.TabStop = False
        Me.gbMentsuke.Text = "面付設定（数値の単位 mm）"
        Me.gbMentsuke.ToolTipText = Nothing
        '
        'cbTanmenSize
        '
        Me.cbTanmenSize.BorderColor = System.Drawing.Color.LightGray
        Me.cbTanmenSize.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbTanmenSize.BorderWidth = 1
        Me.cbTanmenSize.ColumnName = ""
        Me.cbTanmenSize.DBColumn = ""
        Me.cbTanmenSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTanmenSize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbTanmenSize.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbTanmenSize.FormattingEnabled = True
        Me.cbTanmenSize.InitValue = Nothing
        Me.cbTanmenSize.Location = New System.Drawing.Point(139, 22)
        Me.cbTanmenSize.MouseScroll = ZendaroExtendControl.AecComboBox.emMouseScroll.イベント
        Me.cbTanmenSize.Name = "cbTanmenSize"
        Me.cbTanmenSize.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.無効
        Me.cbTanmenSize.Size = New System.Drawing.Size(140, 26)
        Me.cbTanmenSize.TabIndex = 1
        Me.cbTanmenSize.ToolTipText = Nothing
        '
        'gbDobu
        '
        Me.gbDobu.Controls.Add(Me.txtDobuYoko7)
        Me.gbDobu.Controls.Add(Me.lblDobuYoko)
        Me.gbDobu.Controls.Add(Me.txtDobuTate7)
        Me.gbDobu.Controls.Add(Me.lblDobuTate)
        Me.gbDobu.Controls.Add(Me.txtMenTate)
        Me.gbDobu.Controls.Add(Me.txtMenYoko)
        Me.gbDobu.Controls.Add(Me.btnDobuYokoDown)
        Me.gbDobu.Controls.Add(Me.btnDobuYokoUp)
        Me.gbDobu.Controls.Add(Me.btnDobuTateDown)
        Me.gbDobu.Controls.Add(Me.btnDobuTateUp)
        Me.gbDobu.Controls.Add(Me.txtDobuYoko6)
        Me.gbDobu.Controls.Add(Me.txtDobuTate6)
        Me.gbDobu.Controls.Add(Me.txtDobuYoko5)
        Me.gbDobu.Controls.Add(Me.txtDobuYoko4)
        Me.gbDobu.Controls.Add(Me.txtDobuYoko3)
        Me.gbDobu.Controls.Add(Me.txtDobuYoko2)
        Me.gbDobu.Controls.Add(Me.txtDobuYoko1)
        Me.gbDobu.Controls.Add(Me.txtDobuTate1)
        Me.gbDobu.Controls.Add(Me.txtDobuTate2)
        Me.gbDobu.Controls.Add(Me.txtDobuTate3)
        Me.gbDobu.Controls.Add(Me.txtDobuTate4)
        Me.gbDobu.Controls.Add(Me.txtDobuTate5)
        Me.gbDobu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbDobu.Location = New System.Drawing.Point(206, 116)
        Me.gbDobu.Name = "gbDobu"
        Me.gbDobu.Size = New System.Drawing.Size(274, 242)
        Me.gbDobu.TabIndex = 19
        Me.gbDobu.TabStop = False
        Me.gbDobu.Text = "ドブ"
        Me.gbDobu.ToolTipText = Nothing
        '
        'txtDobuYoko7
        '
        Me.txtDobuYoko7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDobuYoko7.ColumnName = "ドブ（横）"
        Me.txtDobuYoko7.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDobuYoko7.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtDobuYoko7.DBColumn = ""
        Me.txtDobuYoko7.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDobuYoko7.InitValue = "0"
        Me.txtDobuYoko7.Location = New System.Drawing.Point(227, 205)
        Me.txtDobuYoko7.Name = "txtDobuYoko7"
        Me.txtDobuYoko7.NotInitialize = False
        Me.txtDobuYoko7.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.有効
        Me.txtDobuYoko7.Size = New System.Drawing.Size(28, 25)
        Me.txtDobuYoko7.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数字
        Me.txtDobuYoko7.TabIndex = 38
        Me.txtDobuYoko7.Text = "0"
        Me.txtDobuYoko7.ToolTipText = Nothing
        '
        'lblDobuYoko
        '
        Me.lblDobuYoko.AutoSize = True
        Me.lblDobuYoko.DBColumn = Nothing
        Me.lblDobuYoko.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblDobuYoko.Location = New System.Drawing.Point(114, 177)
        Me.lblDobuYoko.Name = "lblDobuYoko"
        Me.lblDobuYoko.Size = New System.Drawing.Size(20, 18)
        Me.lblDobuYoko.TabIndex = 37
        Me.lblDobuYoko.Text = "横"
        Me.lblDobuYoko.ToolTipText = Nothing
        '
        'txtDobuTate7
        '
        Me.txtDobuTate7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDobuTate7.ColumnName = "ドブ（縦）"
        Me.txtDobuTate7.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDobuTate7.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtDobuTate7.DBColumn = ""
        Me.txtDobuTate7.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDobuTate7.InitValue = "0"
        Me.txtDobuTate7.Location = New System.Drawing.Point(32, 29)
        Me.txtDobuTate7.Name = "txtDobuTate7"
        Me.txtDobuTate7.NotInitialize = False
        Me.txtDobuTate7.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.有効
        Me.txtDobuTate7.Size = New System.Drawing.Size(28, 25)
        Me.txtDobuTate7.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数字
        Me.txtDobuTate7.TabIndex = 36
        Me.txtDobuTate7.Text = "0"
        Me.txtDobuTate7.ToolTipText = Nothing
        '
        'lblDobuTate
        '
        Me.lblDobuTate.AutoSize = True
        Me.lblDobuTate.DBColumn = Nothing
        Me.lblDobuTate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblDobuTate.Location = New System.Drawing.Point(70, 94)
        Me.lblDobuTate.Name = "lblDobuTate"
        Me.lblDobuTate.Size = New System.Drawing.Size(20, 18)
        Me.lblDobuTate.TabIndex = 10
        Me.lblDobuTate.Text = "縦"
        Me.lblDobuTate.ToolTipText = Nothing
        '
        'txtMenTate
        '
        Me.txtMenTate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMenTate.ColumnName = ""
        Me.txtMenTate.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtMenTate.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtMenTate.DBColumn = ""
        Me.txtMenTate.Enabled = False
        Me.txtMenTate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtMenTate.InitValue = Nothing
        Me.txtMenTate.Location = New System.Drawing.Point(66, 114)
        Me.txtMenTate.Name = "txtMenTate"
        Me.txtMenTate.NotInitialize = False
        Me.txtMenTate.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.無効
        Me.txtMenTate.Size = New System.Drawing.Size(28, 25)
        Me.txtMenTate.String_Type = ZendaroExtendControl.AecTextBox.emStringType.文字
        Me.txtMenTate.TabIndex = 15
        Me.txtMenTate.ToolTipText = Nothing
        '
        'txtMenYoko
        '
        Me.txtMenYoko.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMenYoko.ColumnName = ""
        Me.txtMenYoko.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtMenYoko.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtMenYoko.DBColumn = ""
        Me.txtMenYoko.Enabled = False
        Me.txtMenYoko.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtMenYoko.InitValue = Nothing
        Me.txtMenYoko.Location = New System.Drawing.Point(140, 175)
        Me.txtMenYoko.Name = "txtMenYoko"
        Me.txtMenYoko.NotInitialize = False
        Me.txtMenYoko.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.無効
        Me.txtMenYoko.Size = New System.Drawing.Size(28, 25)
        Me.txtMenYoko.String_Type = ZendaroExtendControl.AecTextBox.emStringType.文字
        Me.txtMenYoko.TabIndex = 16
        Me.txtMenYoko.ToolTipText = Nothing
        '
        'btnDobuYokoDown
        '
        Me.btnDobuYokoDown.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDobuYokoDown.Location = New System.Drawing.Point(39, 217)
        Me.btnDobuYokoDown.Name = "btnDobuYokoDown"
        Me.btnDobuYokoDown.Size = New System.Drawing.Size(25, 15)
        Me.btnDobuYokoDown.TabIndex = 9
        Me.btnDobuYokoDown.Text = "▼"
        Me.btnDobuYokoDown.ToolTipText = Nothing
        Me.btnDobuYokoDown.UseVisualStyleBackColor = True
        '
        'btnDobuYokoUp
        '
        Me.btnDobuYokoUp.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDobuYokoUp.Location = New System.Drawing.Point(39, 203)
        Me.btnDobuYokoUp.Name = "btnDobuYokoUp"
        Me.btnDobuYokoUp.Size = New System.Drawing.Size(25, 15)
        Me.btnDobuYokoUp.TabIndex = 8
        Me.btnDobuYokoUp.Text = "▲"
        Me.btnDobuYokoUp.ToolTipText = Nothing
        Me.btnDobuYokoUp.UseVisualStyleBackColor = True
        '
        'btnDobuTateDown
        '
        Me.btnDobuTateDown.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDobuTateDown.Location = New System.Drawing.Point(6, 185)
        Me.btnDobuTateDown.Name = "btnDobuTateDown"
        Me.btnDobuTateDown.Size = New System.Drawing.Size(25, 15)
        Me.btnDobuTateDown.TabIndex = 7
        Me.btnDobuTateDown.Text = "▼"
        Me.btnDobuTateDown.ToolTipText = Nothing
        Me.btnDobuTateDown.UseVisualStyleBackColor = True
        '
        'btnDobuTateUp
        '
        Me.btnDobuTateUp.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDobuTateUp.Location = New System.Drawing.Point(6, 171)
        Me.btnDobuTateUp.Name = "btnDobuTateUp"
        Me.btnDobuTateUp.Size = New System.Drawing.Size(25, 15)
        Me.btnDobuTateUp.TabIndex = 5
        Me.btnDobuTateUp.Text = "▲"
        Me.btnDobuTateUp.ToolTipText = Nothing
        Me.btnDobuTateUp.UseVisualStyleBackColor = True
        '
        'txtDobuYoko6
        '
        Me.txtDobuYoko6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDobuYoko6.ColumnName = "ドブ（横）"
        Me.txtDobuYoko6.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDobuYoko6.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtDobuYoko6.DBColumn = ""
        Me.txtDobuYoko6.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDobuYoko6.InitValue = "0"
        Me.txtDobuYoko6.Location = New System.Drawing.Point(200, 205)
        Me.txtDobuYoko6.Name = "txtDobuYoko6"
        Me.txtDobuYoko6.NotInitialize = False
        Me.txtDobuYoko6.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.有効
        Me.txtDobuYoko6.Size = New System.Drawing.Size(28, 25)
        Me.txtDobuYoko6.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数字
        Me.txtDobuYoko6.TabIndex = 14
        Me.txtDobuYoko6.Text = "0"
        Me.txtDobuYoko6.ToolTipText = Nothing
        '
        'txtDobuTate6
        '
        Me.txtDobuTate6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDobuTate6.ColumnName = "ドブ（縦）"
        Me.txtDobuTate6.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDobuTate6.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtDobuTate6.DBColumn = ""
        Me.txtDobuTate6.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDobuTate6.InitValue = "0"
        Me.txtDobuTate6.Location = New System.Drawing.Point(32, 53)
        Me.txtDobuTate6.Name = "txtDobuTate6"
        Me.txtDobuTate6.NotInitialize = False
        Me.txtDobuTate6.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.有効
        Me.txtDobuTate6.Size = New System.Drawing.Size(28, 25)
        Me.txtDobuTate6.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数字
        Me.txtDobuTate6.TabIndex = 0
        Me.txtDobuTate6.Text = "0"
        Me.txtDobuTate6.ToolTipText = Nothing
        '
        'txtDobuYoko5
        '
        Me.txtDobuYoko5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDobuYoko5.ColumnName = "ドブ（横）"
        Me.txtDobuYoko5.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDobuYoko5.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtDobuYoko5.DBColumn = ""
        Me.txtDobuYoko5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDobuYoko5.InitValue = "0"
        Me.txtDobuYoko5.Location = New System.Drawing.Point(173, 205)
        Me.txtDobuYoko5.Name = "txtDobuYoko5"
        Me.txtDobuYoko5.NotInitialize = False
        Me.txtDobuYoko5.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.有効
        Me.txtDobuYoko5.Size = New System.Drawing.Size(28, 25)
        Me.txtDobuYoko5.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数字
        Me.txtDobuYoko5.TabIndex = 13
        Me.txtDobuYoko5.Text = "0"
        Me.txtDobuYoko5.ToolTipText = Nothing
        '
        'txtDobuYoko4
        '
        Me.txtDobuYoko4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDobuYoko4.ColumnName = "ドブ（横）"
        Me.txtDobuYoko4.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDobuYoko4.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtDobuYoko4.DBColumn = ""
        Me.txtDobuYoko4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDobuYoko4.InitValue = "0"
        Me.txtDobuYoko4.Location = New System.Drawing.Point(146, 205)
        Me.txtDobuYoko4.Name = "txtDobuYoko4"
        Me.txtDobuYoko4.NotInitialize = False
        Me.txtDobuYoko4.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.有効
        Me.txtDobuYoko4.Size = New System.Drawing.Size(28, 25)
        Me.txtDobuYoko4.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数字
        Me.txtDobuYoko4.TabIndex = 12
        Me.txtDobuYoko4.Text = "0"
        Me.txtDobuYoko4.ToolTipText = Nothing
        '
        'txtDobuYoko3
        '
        Me.txtDobuYoko3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDobuYoko3.ColumnName = "ドブ（横）"
        Me.txtDobuYoko3.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDobuYoko3.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtDobuYoko3.DBColumn = ""
        Me.txtDobuYoko3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDobuYoko3.InitValue = "0"
        Me.txtDobuYoko3.Location = New System.Drawing.Point(119, 205)
        Me.txtDobuYoko3.Name = "txtDobuYoko3"
        Me.txtDobuYoko3.NotInitialize = False
        Me.txtDobuYoko3.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.有効
        Me.txtDobuYoko3.Size = New System.Drawing.Size(28, 25)
        Me.txtDobuYoko3.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数字
        Me.txtDobuYoko3.TabIndex = 11
        Me.txtDobuYoko3.Text = "0"
        Me.txtDobuYoko3.ToolTipText = Nothing
        '
        'txtDobuYoko2
        '
        Me.txtDobuYoko2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDobuYoko2.ColumnName = "ドブ（横）"
        Me.txtDobuYoko2.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDobuYoko2.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtDobuYoko2.DBColumn = ""
        Me.txtDobuYoko2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDobuYoko2.InitValue = "0"
        Me.txtDobuYoko2.Location = New System.Drawing.Point(92, 205)
        Me.txtDobuYoko2.Name = "txtDobuYoko2"
        Me.txtDobuYoko2.NotInitialize = False
        Me.txtDobuYoko2.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.有効
        Me.txtDobuYoko2.Size = New System.Drawing.Size(28, 25)
        Me.txtDobuYoko2.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数字
        Me.txtDobuYoko2.TabIndex = 10
        Me.txtDobuYoko2.Text = "0"
        Me.txtDobuYoko2.ToolTipText = Nothing
        '
        'txtDobuYoko1
        '
        Me.txtDobuYoko1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDobuYoko1.ColumnName = "ドブ（横）"
        Me.txtDobuYoko1.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDobuYoko1.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtDobuYoko1.DBColumn = ""
        Me.txtDobuYoko1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDobuYoko1.InitValue = "0"
        Me.txtDobuYoko1.Location = New System.Drawing.Point(65, 205)
        Me.txtDobuYoko1.Name = "txtDobuYoko1"
        Me.txtDobuYoko1.NotInitialize = False
        Me.txtDobuYoko1.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.有効
        Me.txtDobuYoko1.Size = New System.Drawing.Size(28, 25)
        Me.txtDobuYoko1.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数字
        Me.txtDobuYoko1.TabIndex = 35
        Me.txtDobuYoko1.Text = "0"
        Me.txtDobuYoko1.ToolTipText = Nothing
        '
        'txtDobuTate1
        '
        Me.txtDobuTate1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDobuTate1.ColumnName = "ドブ（縦）"
        Me.txtDobuTate1.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDobuTate1.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtDobuTate1.DBColumn = ""
        Me.txtDobuTate1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDobuTate1.InitValue = "0"
        Me.txtDobuTate1.Location = New System.Drawing.Point(32, 173)
        Me.txtDobuTate1.Name = "txtDobuTate1"
        Me.txtDobuTate1.NotInitialize = False
        Me.txtDobuTate1.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.有効
        Me.txtDobuTate1.Size = New System.Drawing.Size(28, 25)
        Me.txtDobuTate1.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数字
        Me.txtDobuTate1.TabIndex = 6
        Me.txtDobuTate1.Text = "0"
        Me.txtDobuTate1.ToolTipText = Nothing
        '
        'txtDobuTate2
        '
        Me.txtDobuTate2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDobuTate2.ColumnName = "ドブ（縦）"
        Me.txtDobuTate2.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDobuTate2.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtDobuTate2.DBColumn = ""
        Me.txtDobuTate2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDobuTate2.InitValue = "0"
        Me.txtDobuTate2.Location = New System.Drawing.Point(32, 149)
        Me.txtDobuTate2.Name = "txtDobuTate2"
        Me.txtDobuTate2.NotInitialize = False
        Me.txtDobuTate2.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.有効
        Me.txtDobuTate2.Size = New System.Drawing.Size(28, 25)
        Me.txtDobuTate2.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数字
        Me.txtDobuTate2.TabIndex = 4
        Me.txtDobuTate2.Text = "0"
        Me.txtDobuTate2.ToolTipText = Nothing
        '
        'txtDobuTate3
        '
        Me.txtDobuTate3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDobuTate3.ColumnName = "ドブ（縦）"
        Me.txtDobuTate3.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDobuTate3.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtDobuTate3.DBColumn = ""
        Me.txtDobuTate3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDobuTate3.InitValue = "0"
        Me.txtDobuTate3.Location = New System.Drawing.Point(32, 125)
        Me.txtDobuTate3.Name = "txtDobuTate3"
        Me.txtDobuTate3.NotInitialize = False
        Me.txtDobuTate3.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.有効
        Me.txtDobuTate3.Size = New System.Drawing.Size(28, 25)
        Me.txtDobuTate3.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数字
        Me.txtDobuTate3.TabIndex = 3
        Me.txtDobuTate3.Text = "0"
        Me.txtDobuTate3.ToolTipText = Nothing
        '
        'txtDobuTate4
        '
        Me.txtDobuTate4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDobuTate4.ColumnName = "ドブ（縦）"
        Me.txtDobuTate4.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDobuTate4.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtDobuTate4.DBColumn = ""
        Me.txtDobuTate4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDobuTate4.InitValue = "0"
        Me.txtDobuTate4.Location = New System.Drawing.Point(32, 101)
        Me.txtDobuTate4.Name = "txtDobuTate4"
        Me.txtDobuTate4.NotInitialize = False
        Me.txtDobuTate4.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.有効
        Me.txtDobuTate4.Size = New System.Drawing.Size(28, 25)
        Me.txtDobuTate4.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数字
        Me.txtDobuTate4.TabIndex = 2
        Me.txtDobuTate4.Text = "0"
        Me.txtDobuTate4.ToolTipText = Nothing
        '
        'txtDobuTate5
        '
        Me.txtDobuTate5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDobuTate5.ColumnName = "ドブ（縦）"
        Me.txtDobuTate5.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDobuTate5.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtDobuTate5.DBColumn = ""
        Me.txtDobuTate5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDobuTate5.InitValue = "0"
        Me.txtDobuTate5.Location = New System.Drawing.Point(32, 77)
        Me.txtDobuTate5.Name = "txtDobuTate5"
        Me.txtDobuTate5.NotInitialize = False
        Me.txtDobuTate5.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.有効
        Me.txtDobuTate5.Size = New System.Drawing.Size(28, 25)
        Me.txtDobuTate5.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数字
        Me.txtDobuTate5.TabIndex = 1
        Me.txtDobuTate5.Text = "0"
        Me.txtDobuTate5.ToolTipText = Nothing
        '
        'gbSenserMark
        '
        Me.gbSenserMark.Controls.Add(Me.cbMarkTemplate)
        Me.gbSenserMark.Controls.Add(Me.lblSenserMarkBottom)
        Me.gbSenserMark.Controls.Add(Me.rbMarkOff)
        Me.gbSenserMark.Controls.Add(Me.txtMarkBottom)
        Me.gbSenserMark.Controls.Add(Me.rbMarkOn)
        Me.gbSenserMark.Controls.Add(Me.lblSenserMarkLeft)
        Me.gbSenserMark.Controls.Add(Me.txtMarkWidth)
        Me.gbSenserMark.Controls.Add(Me.txtMarkLeft)
        Me.gbSenserMark.Controls.Add(Me.lblSenserMarkWidth)
        Me.gbSenserMark.Controls.Add(Me.lblSenserMarkHeight)
        Me.gbSenserMark.Controls.Add(Me.txtMarkHeight)
        Me.gbSenserMark.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbSenserMark.Location = New System.Drawing.Point(20, 174)
        Me.gbSenserMark.Name = "gbSenserMark"
        Me.gbSenserMark.Size = New System.Drawing.Size(180, 184)
        Me.gbSenserMark.TabIndex = 18
        Me.gbSenserMark.TabStop = False
        Me.gbSenserMark.Text = "センサーマーク"
        Me.gbSenserMark.ToolTipText = Nothing
        '
        'cbMarkTemplate
        '
        Me.cbMarkTemplate.BorderColor = System.Drawing.Color.LightGray
        Me.cbMarkTemplate.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbMarkTemplate.BorderWidth = 1
        Me.cbMarkTemplate.ColumnName = ""
        Me.cbMarkTemplate.DBColumn = ""
        Me.cbMarkTemplate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMarkTemplate.DropDownWidth = 400
        Me.cbMarkTemplate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMarkTemplate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbMarkTemplate.FormattingEnabled = True
        Me.cbMarkTemplate.InitValue = ""
        Me.cbMarkTemplate.Location = New System.Drawing.Point(17, 56)
        Me.cbMarkTemplate.MouseScroll = ZendaroExtendControl.AecComboBox.emMouseScroll.イベント
        Me.cbMarkTemplate.Name = "cbMarkTemplate"
        Me.cbMarkTemplate.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.無効
        Me.cbMarkTemplate.Size = New System.Drawing.Size(157, 26)
        Me.cbMarkTemplate.TabIndex = 10
        Me.cbMarkTemplate.ToolTipText = ""
        '
        'lblSenserMarkBottom
        '
        Me.lblSenserMarkBottom.AutoSize = True
        Me.lblSenserMarkBottom.DBColumn = Nothing
        Me.lblSenserMarkBottom.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSenserMarkBottom.Location = New System.Drawing.Point(102, 125)
        Me.lblSenserMarkBottom.Name = "lblSenserMarkBottom"
        Me.lblSenserMarkBottom.Size = New System.Drawing.Size(20, 18)
        Me.lblSenserMarkBottom.TabIndex = 8
        Me.lblSenserMarkBottom.Text = "下"
        Me.lblSenserMarkBottom.ToolTipText = Nothing
        '
        'rbMarkOff
        '
        Me.rbMarkOff.AutoSize = True
        Me.rbMarkOff.DBColumn = ""
        Me.rbMarkOff.DBValue = Nothing
        Me.rbMarkOff.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbMarkOff.InitValue = False
        Me.rbMarkOff.Location = New System.Drawing.Point(73, 24)
        Me.rbMarkOff.Name = "rbMarkOff"
        Me.rbMarkOff.NotInitialize = False
        Me.rbMarkOff.Size = New System.Drawing.Size(50, 22)
        Me.rbMarkOff.TabIndex = 1
        Me.rbMarkOff.Text = "なし"
        Me.rbMarkOff.ToolTipText = Nothing
        Me.rbMarkOff.UseVisualStyleBackColor = True
        '
        'txtMarkBottom
        '
        Me.txtMarkBottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMarkBottom.ColumnName = "センサーマーク（下）"
        Me.txtMarkBottom.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtMarkBottom.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtMarkBottom.DBColumn = "sMarkBottom"
        Me.txtMarkBottom.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtMarkBottom.InitValue = Nothing
        Me.txtMarkBottom.Location = New System.Drawing.Point(124, 122)
        Me.txtMarkBottom.Name = "txtMarkBottom"
        Me.txtMarkBottom.NotInitialize = False
        Me.txtMarkBottom.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.無効
        Me.txtMarkBottom.Size = New System.Drawing.Size(50, 25)
        Me.txtMarkBottom.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数量
        Me.txtMarkBottom.TabIndex = 9
        Me.txtMarkBottom.Text = "0"
        Me.txtMarkBottom.ToolTipText = Nothing
        '
        'rbMarkOn
        '
        Me.rbMarkOn.AutoSize = True
        Me.rbMarkOn.Checked = True
        Me.rbMarkOn.DBColumn = ""
        Me.rbMarkOn.DBValue = Nothing
        Me.rbMarkOn.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbMarkOn.InitValue = True
        Me.rbMarkOn.Location = New System.Drawing.Point(17, 24)
        Me.rbMarkOn.Name = "rbMarkOn"
        Me.rbMarkOn.NotInitialize = False
        Me.rbMarkOn.Size = New System.Drawing.Size(50, 22)
        Me.rbMarkOn.TabIndex = 0
        Me.rbMarkOn.TabStop = True
        Me.rbMarkOn.Text = "あり"
        Me.rbMarkOn.ToolTipText = Nothing
        Me.rbMarkOn.UseVisualStyleBackColor = True
        '
        'lblSenserMarkLeft
        '
        Me.lblSenserMarkLeft.AutoSize = True
        Me.lblSenserMarkLeft.DBColumn = Nothing
        Me.lblSenserMarkLeft.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSenserMarkLeft.Location = New System.Drawing.Point(13, 125)
        Me.lblSenserMarkLeft.Name = "lblSenserMarkLeft"
        Me.lblSenserMarkLeft.Size = New System.Drawing.Size(20, 18)
        Me.lblSenserMarkLeft.TabIndex = 6
        Me.lblSenserMarkLeft.Text = "左"
        Me.lblSenserMarkLeft.ToolTipText = Nothing
        '
        'txtMarkWidth
        '
        Me.txtMarkWidth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMarkWidth.ColumnName = "センサーマーク（幅）"
        Me.txtMarkWidth.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtMarkWidth.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtMarkWidth.DBColumn = "sMarkWidth"
        Me.txtMarkWidth.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtMarkWidth.InitValue = Nothing
        Me.txtMarkWidth.Location = New System.Drawing.Point(39, 91)
        Me.txtMarkWidth.Name = "txtMarkWidth"
        Me.txtMarkWidth.NotInitialize = False
        Me.txtMarkWidth.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.無効
        Me.txtMarkWidth.Size = New System.Drawing.Size(50, 25)
        Me.txtMarkWidth.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数量
        Me.txtMarkWidth.TabIndex = 3
        Me.txtMarkWidth.Text = "0"
        Me.txtMarkWidth.ToolTipText = Nothing
        '
        'txtMarkLeft
        '
        Me.txtMarkLeft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMarkLeft.ColumnName = "センサーマーク（左）"
        Me.txtMarkLeft.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtMarkLeft.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtMarkLeft.DBColumn = "sMarkLeft"
        Me.txtMarkLeft.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtMarkLeft.InitValue = Nothing
        Me.txtMarkLeft.Location = New System.Drawing.Point(39, 122)
        Me.txtMarkLeft.Name = "txtMarkLeft"
        Me.txtMarkLeft.NotInitialize = False
        Me.txtMarkLeft.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.無効
        Me.txtMarkLeft.Size = New System.Drawing.Size(50, 25)
        Me.txtMarkLeft.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数量
        Me.txtMarkLeft.TabIndex = 7
        Me.txtMarkLeft.Text = "0"
        Me.txtMarkLeft.ToolTipText = Nothing
        '
        'lblSenserMarkWidth
        '
        Me.lblSenserMarkWidth.AutoSize = True
        Me.lblSenserMarkWidth.DBColumn = Nothing
        Me.lblSenserMarkWidth.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSenserMarkWidth.Location = New System.Drawing.Point(13, 94)
        Me.lblSenserMarkWidth.Name = "lblSenserMarkWidth"
        Me.lblSenserMarkWidth.Size = New System.Drawing.Size(20, 18)
        Me.lblSenserMarkWidth.TabIndex = 2
        Me.lblSenserMarkWidth.Text = "幅"
        Me.lblSenserMarkWidth.ToolTipText = Nothing
        '
        'lblSenserMarkHeight
        '
        Me.lblSenserMarkHeight.AutoSize = True
        Me.lblSenserMarkHeight.DBColumn = Nothing
        Me.lblSenserMarkHeight.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSenserMarkHeight.Location = New System.Drawing.Point(90, 94)
        Me.lblSenserMarkHeight.Name = "lblSenserMarkHeight"
        Me.lblSenserMarkHeight.Size = New System.Drawing.Size(32, 18)
        Me.lblSenserMarkHeight.TabIndex = 4
        Me.lblSenserMarkHeight.Text = "高さ"
        Me.lblSenserMarkHeight.ToolTipText = Nothing
        '
        'txtMarkHeight
        '
        Me.txtMarkHeight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMarkHeight.ColumnName = "センサーマーク（高さ）"
        Me.txtMarkHeight.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtMarkHeight.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtMarkHeight.DBColumn = "sMarkHeight"
        Me.txtMarkHeight.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtMarkHeight.InitValue = Nothing
        Me.txtMarkHeight.Location = New System.Drawing.Point(124, 91)
        Me.txtMarkHeight.Name = "txtMarkHeight"
        Me.txtMarkHeight.NotInitialize = False
        Me.txtMarkHeight.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.無効
        Me.txtMarkHeight.Size = New System.Drawing.Size(50, 25)
        Me.txtMarkHeight.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数量
        Me.txtMarkHeight.TabIndex = 5
        Me.txtMarkHeight.Text = "0"
        Me.txtMarkHeight.ToolTipText = Nothing
        '
        'gbTombo
        '
        Me.gbTombo.Controls.Add(Me.rbTonboOff)
        Me.gbTombo.Controls.Add(Me.rbTonboOn)
        Me.gbTombo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbTombo.Location = New System.Drawing.Point(20, 116)
        Me.gbTombo.Name = "gbTombo"
        Me.gbTombo.Size = New System.Drawing.Size(180, 52)
        Me.gbTombo.TabIndex = 17
        Me.gbTombo.TabStop = False
        Me.gbTombo.Text = "トンボ"
        Me.gbTombo.ToolTipText = Nothing
        '
        'rbTonboOff
        '
        Me.rbTonboOff.AutoSize = True
        Me.rbTonboOff.DBColumn = ""
        Me.rbTonboOff.DBValue = Nothing
        Me.rbTonboOff.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbTonboOff.InitValue = False
        Me.rbTonboOff.Location = New System.Drawing.Point(73, 24)
        Me.rbTonboOff.Name = "rbTonboOff"
        Me.rbTonboOff.NotInitialize = False
        Me.rbTonboOff.Size = New System.Drawing.Size(50, 22)
        Me.rbTonboOff.TabIndex = 1
        Me.rbTonboOff.Text = "なし"
        Me.rbTonboOff.ToolTipText = Nothing
        Me.rbTonboOff.UseVisualStyleBackColor = True
        '
        'rbTonboOn
        '
        Me.rbTonboOn.AutoSize = True
        Me.rbTonboOn.Checked = True
        Me.rbTonboOn.DBColumn = ""
        Me.rbTonboOn.DBValue = Nothing
        Me.rbTonboOn.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbTonboOn.InitValue = True
        Me.rbTonboOn.Location = New System.Drawing.Point(17, 24)
        Me.rbTonboOn.Name = "rbTonboOn"
        Me.rbTonboOn.NotInitialize = False
        Me.rbTonboOn.Size = New System.Drawing.Size(50, 22)
        Me.rbTonboOn.TabIndex = 0
        Me.rbTonboOn.TabStop = True
        Me.rbTonboOn.Text = "あり"
        Me.rbTonboOn.ToolTipText = Nothing
        Me.rbTonboOn.UseVisualStyleBackColor = True
        '
        'lblStartPositionBottom
        '
        Me.lblStartPositionBottom.AutoSize = True
        Me.lblStartPositionBottom.DBColumn = Nothing
        Me.lblStartPositionBottom.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblStartPositionBottom.Location = New System.Drawing.Point(374, 89)
        Me.lblStartPositionBottom.Name = "lblStartPositionBottom"
        Me.lblStartPositionBottom.Size = New System.Drawing.Size(20, 18)
        Me.lblStartPositionBottom.TabIndex = 15
        Me.lblStartPositionBottom.Text = "下"
        Me.lblStartPositionBottom.ToolTipText = Nothing
        '
        'txtPrintStartBottom
        '
        Me.txtPrintStartBottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrintStartBottom.ColumnName = "印刷開始位置（下）"
        Me.txtPrintStartBottom.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPrintStartBottom.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtPrintStartBottom.DBColumn = ""
        Me.txtPrintStartBottom.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPrintStartBottom.InitValue = Nothing
        Me.txtPrintStartBottom.Location = New System.Drawing.Point(411, 86)
        Me.txtPrintStartBottom.Name = "txtPrintStartBottom"
        Me.txtPrintStartBottom.NotInitialize = False
        Me.txtPrintStartBottom.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.有効
        Me.txtPrintStartBottom.Size = New System.Drawing.Size(50, 25)
        Me.txtPrintStartBottom.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数量
        Me.txtPrintStartBottom.TabIndex = 16
        Me.txtPrintStartBottom.Text = "0"
        Me.txtPrintStartBottom.ToolTipText = Nothing
        '
        'lblStartPositionLeft
        '
        Me.lblStartPositionLeft.AutoSize = True
        Me.lblStartPositionLeft.DBColumn = Nothing
        Me.lblStartPositionLeft.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblStartPositionLeft.Location = New System.Drawing.Point(294, 89)
        Me.lblStartPositionLeft.Name = "lblStartPositionLeft"
        Me.lblStartPositionLeft.Size = New System.Drawing.Size(20, 18)
        Me.lblStartPositionLeft.TabIndex = 13
        Me.lblStartPositionLeft.Text = "左"
        Me.lblStartPositionLeft.ToolTipText = Nothing
        '
        'txtPrintStartLeft
        '
        Me.txtPrintStartLeft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrintStartLeft.ColumnName = "印刷開始位置（左）"
        Me.txtPrintStartLeft.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPrintStartLeft.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtPrintStartLeft.DBColumn = ""
        Me.txtPrintStartLeft.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPrintStartLeft.InitValue = Nothing
        Me.txtPrintStartLeft.Location = New System.Drawing.Point(320, 86)
        Me.txtPrintStartLeft.Name = "txtPrintStartLeft"
        Me.txtPrintStartLeft.NotInitialize = False
        Me.txtPrintStartLeft.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.有効
        Me.txtPrintStartLeft.Size = New System.Drawing.Size(50, 25)
        Me.txtPrintStartLeft.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数量
        Me.txtPrintStartLeft.TabIndex = 14
        Me.txtPrintStartLeft.Text = "0"
        Me.txtPrintStartLeft.ToolTipText = Nothing
        '
        'lblStartPosition
        '
        Me.lblStartPosition.AutoSize = True
        Me.lblStartPosition.DBColumn = Nothing
        Me.lblStartPosition.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblStartPosition.Location = New System.Drawing.Point(17, 88)
        Me.lblStartPosition.Name = "lblStartPosition"
        Me.lblStartPosition.Size = New System.Drawing.Size(80, 18)
        Me.lblStartPosition.TabIndex = 12
        Me.lblStartPosition.Text = "印刷開始位置"
        Me.lblStartPosition.ToolTipText = Nothing
        '
        'lblPaperHeight
        '
        Me.lblPaperHeight.AutoSize = True
        Me.lblPaperHeight.DBColumn = Nothing
        Me.lblPaperHeight.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPaperHeight.Location = New System.Drawing.Point(374, 59)
        Me.lblPaperHeight.Name = "lblPaperHeight"
        Me.lblPaperHeight.Size = New System.Drawing.Size(32, 18)
        Me.lblPaperHeight.TabIndex = 10
        Me.lblPaperHeight.Text = "高さ"
        Me.lblPaperHeight.ToolTipText = Nothing
        '
        'txtPaperSizeHeight
        '
        Me.txtPaperSizeHeight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPaperSizeHeight.ColumnName = "用紙サイズ（高さ）"
        Me.txtPaperSizeHeight.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPaperSizeHeight.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtPaperSizeHeight.DBColumn = ""
        Me.txtPaperSizeHeight.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPaperSizeHeight.InitValue = Nothing
        Me.txtPaperSizeHeight.Location = New System.Drawing.Point(411, 56)
        Me.txtPaperSizeHeight.Name = "txtPaperSizeHeight"
        Me.txtPaperSizeHeight.NotInitialize = False
        Me.txtPaperSizeHeight.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.有効
        Me.txtPaperSizeHeight.Size = New System.Drawing.Size(50, 25)
        Me.txtPaperSizeHeight.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数量
        Me.txtPaperSizeHeight.TabIndex = 11
        Me.txtPaperSizeHeight.Text = "0"
        Me.txtPaperSizeHeight.ToolTipText = Nothing
        '
        'lblPaperWidth
        '
        Me.lblPaperWidth.AutoSize = True
        Me.lblPaperWidth.DBColumn = Nothing
        Me.lblPaperWidth.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPaperWidth.Location = New System.Drawing.Point(294, 59)
        Me.lblPaperWidth.Name = "lblPaperWidth"
        Me.lblPaperWidth.Size = New System.Drawing.Size(20, 18)
        Me.lblPaperWidth.TabIndex = 8
        Me.lblPaperWidth.Text = "幅"
        Me.lblPaperWidth.ToolTipText = Nothing
        '
        'txtPaperSizeWidth
        '
        Me.txtPaperSizeWidth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPaperSizeWidth.ColumnName = "用紙サイズ（幅）"
        Me.txtPaperSizeWidth.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPaperSizeWidth.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtPaperSizeWidth.DBColumn = ""
        Me.txtPaperSizeWidth.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPaperSizeWidth.InitValue = Nothing
        Me.txtPaperSizeWidth.Location = New System.Drawing.Point(320, 56)
        Me.txtPaperSizeWidth.Name = "txtPaperSizeWidth"
        Me.txtPaperSizeWidth.NotInitialize = False
        Me.txtPaperSizeWidth.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.有効
        Me.txtPaperSizeWidth.Size = New System.Drawing.Size(50, 25)
        Me.txtPaperSizeWidth.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数量
        Me.txtPaperSizeWidth.TabIndex = 9
        Me.txtPaperSizeWidth.Text = "0"
        Me.txtPaperSizeWidth.ToolTipText = Nothing
        '
        'cbPaperSize
        '
        Me.cbPaperSize.BorderColor = System.Drawing.Color.LightGray
        Me.cbPaperSize.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbPaperSize.BorderWidth = 1
        Me.cbPaperSize.ColumnName = ""
        Me.cbPaperSize.DBColumn = ""
        Me.cbPaperSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPaperSize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbPaperSize.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbPaperSize.FormattingEnabled = True
        Me.cbPaperSize.InitValue = Nothing
        Me.cbPaperSize.Location = New System.Drawing.Point(139, 54)
        Me.cbPaperSize.MouseScroll = ZendaroExtendControl.AecComboBox.emMouseScroll.イベント
        Me.cbPaperSize.Name = "cbPaperSize"
        Me.cbPaperSize.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.無効
        Me.cbPaperSize.Size = New System.Drawing.Size(140, 26)
        Me.cbPaperSize.TabIndex = 7
        Me.cbPaperSize.ToolTipText = Nothing
        '
        'lblPaperSize
        '
        Me.lblPaperSize.AutoSize = True
        Me.lblPaperSize.DBColumn = Nothing
        Me.lblPaperSize.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPaperSize.Location = New System.Drawing.Point(17, 58)
        Me.lblPaperSize.Name = "lblPaperSize"
        Me.lblPaperSize.Size = New System.Drawing.Size(68, 18)
        Me.lblPaperSize.TabIndex = 6
        Me.lblPaperSize.Text = "用紙サイズ"
        Me.lblPaperSize.ToolTipText = Nothing
        '
        'lblTanmenHeight
        '
        Me.lblTanmenHeight.AutoSize = True
        Me.lblTanmenHeight.DBColumn = Nothing
        Me.lblTanmenHeight.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTanmenHeight.Location = New System.Drawing.Point(374, 27)
        Me.lblTanmenHeight.Name = "lblTanmenHeight"
        Me.lblTanmenHeight.Size = New System.Drawing.Size(32, 18)
        Me.lblTanmenHeight.TabIndex = 4
        Me.lblTanmenHeight.Text = "高さ"
        Me.lblTanmenHeight.ToolTipText = Nothing
        '
        'txtPrintSizeHeight
        '
        Me.txtPrintSizeHeight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrintSizeHeight.ColumnName = "単面サイズ（高さ）"
        Me.txtPrintSizeHeight.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPrintSizeHeight.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtPrintSizeHeight.DBColumn = ""
        Me.txtPrintSizeHeight.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPrintSizeHeight.InitValue = Nothing
        Me.txtPrintSizeHeight.Location = New System.Drawing.Point(411, 24)
        Me.txtPrintSizeHeight.Name = "txtPrintSizeHeight"
        Me.txtPrintSizeHeight.NotInitialize = False
        Me.txtPrintSizeHeight.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.有効
        Me.txtPrintSizeHeight.Size = New System.Drawing.Size(50, 25)
        Me.txtPrintSizeHeight.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数量
        Me.txtPrintSizeHeight.TabIndex = 5
        Me.txtPrintSizeHeight.Text = "55"
        Me.txtPrintSizeHeight.ToolTipText = Nothing
        '
        'lblTanmenWidth
        '
        Me.lblTanmenWidth.AutoSize = True
        Me.lblTanmenWidth.DBColumn = Nothing
        Me.lblTanmenWidth.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTanmenWidth.Location = New System.Drawing.Point(294, 27)
        Me.lblTanmenWidth.Name = "lblTanmenWidth"
        Me.lblTanmenWidth.Size = New System.Drawing.Size(20, 18)
        Me.lblTanmenWidth.TabIndex = 2
        Me.lblTanmenWidth.Text = "幅"
        Me.lblTanmenWidth.ToolTipText = Nothing
        '
        'txtPrintSizeWidth
        '
        Me.txtPrintSizeWidth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrintSizeWidth.ColumnName = "単面サイズ（幅）"
        Me.txtPrintSizeWidth.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPrintSizeWidth.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtPrintSizeWidth.DBColumn = ""
        Me.txtPrintSizeWidth.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPrintSizeWidth.InitValue = Nothing
        Me.txtPrintSizeWidth.Location = New System.Drawing.Point(320, 24)
        Me.txtPrintSizeWidth.Name = "txtPrintSizeWidth"
        Me.txtPrintSizeWidth.NotInitialize = False
        Me.txtPrintSizeWidth.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.有効
        Me.txtPrintSizeWidth.Size = New System.Drawing.Size(50, 25)
        Me.txtPrintSizeWidth.String_Type = ZendaroExtendControl.AecTextBox.emStringType.数量
        Me.txtPrintSizeWidth.TabIndex = 3
        Me.txtPrintSizeWidth.Text = "91"
        Me.txtPrintSizeWidth.ToolTipText = Nothing
        '
        'lblTanmenSize
        '
        Me.lblTanmenSize.AutoSize = True
        Me.lblTanmenSize.DBColumn = Nothing
        Me.lblTanmenSize.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTanmenSize.Location = New System.Drawing.Point(17, 26)
        Me.lblTanmenSize.Name = "lblTanmenSize"
        Me.lblTanmenSize.Size = New System.Drawing.Size(68, 18)
        Me.lblTanmenSize.TabIndex = 0
        Me.lblTanmenSize.Text = "単面サイズ"
        Me.lblTanmenSize.ToolTipText = Nothing
        '
        'btnPreviewMentsuke
        '
        Me.btnPreviewMentsuke.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnPreviewMentsuke.Location = New System.Drawing.Point(435, 548)
        Me.btnPreviewMentsuke.Name = "btnPreviewMentsuke"
        Me.btnPreviewMentsuke.Size = New System.Drawing.Size(82, 23)
        Me.btnPreviewMentsuke.TabIndex = 20
        Me.btnPreviewMentsuke.Text = "プレビュー"
        Me.btnPreviewMentsuke.ToolTipText = Nothing
        Me.btnPreviewMentsuke.UseVisualStyleBackColor = True
        '
        'cbLotate
        '
        Me.cbLotate.BorderColor = System.Drawing.Color.LightGray
        Me.cbLotate.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbLotate.BorderWidth = 1
        Me.cbLotate.ColumnName = "方向"
        Me.cbLotate.DBColumn = ""
        Me.cbLotate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLotate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbLotate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbLotate.FormattingEnabled = True
        Me.cbLotate.InitValue = Nothing
        Me.cbLotate.Location = New System.Drawing.Point(205, 81)
        Me.cbLotate.MouseScroll = ZendaroExtendControl.AecComboBox.emMouseScroll.イベント
        Me.cbLotate.Name = "cbLotate"
        Me.cbLotate.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.有効
        Me.cbLotate.Size = New System.Drawing.Size(65, 26)
        Me.cbLotate.TabIndex = 3
        Me.cbLotate.ToolTipText = Nothing
        '
        'txtMentsukeName
        '
        Me.txtMentsukeName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMentsukeName.ColumnName = "名称"
        Me.txtMentsukeName.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtMentsukeName.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.標準
        Me.txtMentsukeName.DBColumn = ""
        Me.txtMentsukeName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtMentsukeName.InitValue = Nothing
        Me.txtMentsukeName.Location = New System.Drawing.Point(78, 113)
        Me.txtMentsukeName.MaxLength = 50
        Me.txtMentsukeName.Name = "txtMentsukeName"
        Me.txtMentsukeName.NotInitialize = False
        Me.txtMentsukeName.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.有効
        Me.txtMentsukeName.Size = New System.Drawing.Size(266, 25)
        Me.txtMentsukeName.String_Type = ZendaroExtendControl.AecTextBox.emStringType.文字
        Me.txtMentsukeName.TabIndex = 5
        Me.txtMentsukeName.ToolTipText = Nothing
        '
        'lblMentsukeName
        '
        Me.lblMentsukeName.AutoSize = True
        Me.lblMentsukeName.DBColumn = Nothing
        Me.lblMentsukeName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMentsukeName.Location = New System.Drawing.Point(28, 116)
        Me.lblMentsukeName.Name = "lblMentsukeName"
        Me.lblMentsukeName.Size = New System.Drawing.Size(32, 18)
        Me.lblMentsukeName.TabIndex = 4
        Me.lblMentsukeName.Text = "名称"
        Me.lblMentsukeName.ToolTipText = Nothing
        '
        'cbMentsuke
        '
        Me.cbMentsuke.BorderColor = System.Drawing.Color.LightGray
        Me.cbMentsuke.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbMentsuke.BorderWidth = 1
        Me.cbMentsuke.ColumnName = "面付数"
        Me.cbMentsuke.DBColumn = ""
        Me.cbMentsuke.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMentsuke.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMentsuke.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbMentsuke.FormattingEnabled = True
        Me.cbMentsuke.InitValue = Nothing
        Me.cbMentsuke.Location = New System.Drawing.Point(78, 81)
        Me.cbMentsuke.MouseScroll = ZendaroExtendControl.AecComboBox.emMouseScroll.イベント
        Me.cbMentsuke.Name = "cbMentsuke"
        Me.cbMentsuke.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.有効
        Me.cbMentsuke.Size = New System.Drawing.Size(121, 26)
        Me.cbMentsuke.TabIndex = 2
        Me.cbMentsuke.ToolTipText = Nothing
        '
        'lblMentsukeNum
        '
        Me.lblMentsukeNum.AutoSize = True
        Me.lblMentsukeNum.DBColumn = Nothing
        Me.lblMentsukeNum.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMentsukeNum.Location = New System.Drawing.Point(28, 84)
        Me.lblMentsukeNum.Name = "lblMentsukeNum"
        Me.lblMentsukeNum.Size = New System.Drawing.Size(44, 18)
        Me.lblMentsukeNum.TabIndex = 1
        Me.lblMentsukeNum.Text = "面付数"
        Me.lblMentsukeNum.ToolTipText = Nothing
        '
        'gbUraMentsuke
        '
        Me.gbUraMentsuke.Controls.Add(Me.cbUraRotateAngle)
        Me.gbUraMentsuke.Controls.Add(Me.cbUraMentsuke)
        Me.gbUraMentsuke.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbUraMentsuke.Location = New System.Drawing.Point(35, 548)
        Me.gbUraMentsuke.Name = "gbUraMentsuke"
        Me.gbUraMentsuke.Size = New System.Drawing.Size(394, 69)
        Me.gbUraMentsuke.TabIndex = 21
        Me.gbUraMentsuke.TabStop = False
        Me.gbUraMentsuke.Text = "裏面面付け設定"
        Me.gbUraMentsuke.ToolTipText = Nothing
        Me.gbUraMentsuke.Visible = False
        '
        'cbUraRotateAngle
        '
        Me.cbUraRotateAngle.BorderColor = System.Drawing.Color.Empty
        Me.cbUraRotateAngle.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbUraRotateAngle.BorderWidth = 1
        Me.cbUraRotateAngle.ColumnName = ""
        Me.cbUraRotateAngle.DBColumn = ""
        Me.cbUraRotateAngle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUraRotateAngle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbUraRotateAngle.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbUraRotateAngle.FormattingEnabled = True
        Me.cbUraRotateAngle.InitValue = ""
        Me.cbUraRotateAngle.Location = New System.Drawing.Point(245, 24)
        Me.cbUraRotateAngle.MouseScroll = ZendaroExtendControl.AecComboBox.emMouseScroll.イベント
        Me.cbUraRotateAngle.Name = "cbUraRotateAngle"
        Me.cbUraRotateAngle.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.無効
        Me.cbUraRotateAngle.Size = New System.Drawing.Size(121, 26)
        Me.cbUraRotateAngle.TabIndex = 1
        Me.cbUraRotateAngle.ToolTipText = ""
        Me.cbUraRotateAngle.Visible = False
        '
        'cbUraMentsuke
        '
        Me.cbUraMentsuke.BorderColor = System.Drawing.Color.Empty
        Me.cbUraMentsuke.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbUraMentsuke.BorderWidth = 1
        Me.cbUraMentsuke.ColumnName = ""
        Me.cbUraMentsuke.DBColumn = ""
        Me.cbUraMentsuke.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUraMentsuke.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbUraMentsuke.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbUraMentsuke.FormattingEnabled = True
        Me.cbUraMentsuke.InitValue = ""
        Me.cbUraMentsuke.Location = New System.Drawing.Point(43, 24)
        Me.cbUraMentsuke.MouseScroll = ZendaroExtendControl.AecComboBox.emMouseScroll.イベント
        Me.cbUraMentsuke.Name = "cbUraMentsuke"
        Me.cbUraMentsuke.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.無効
        Me.cbUraMentsuke.Size = New System.Drawing.Size(176, 26)
        Me.cbUraMentsuke.TabIndex = 0
        Me.cbUraMentsuke.ToolTipText = ""
        Me.cbUraMentsuke.Visible = False
        '
        'frmMasterInputMentsuke
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1042, 630)
        Me.Controls.Add(Me.gbUraMentsuke)
        Me.Controls.Add(Me.lblMentsukeList)
        Me.Controls.Add(Me.clstBox)
        Me.Controls.Add(Me.btnPreviewMentsuke)
        Me.Controls.Add(Me.gbPreview)
        Me.Controls.Add(Me.gbMentsuke)
        Me.Controls.Add(Me.cbLotate)
        Me.Controls.Add(Me.txtMentsukeName)
        Me.Controls.Add(Me.lblMentsukeName)
        Me.Controls.Add(Me.cbMentsuke)
        Me.Controls.Add(Me.lblMentsukeNum)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.pnMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMasterInputMentsuke"
        Me.ShowInTaskbar = False
        Me.Text = "マスタ登録"
        Me.pnMenu.ResumeLayout(False)
        Me.pnMenu.PerformLayout()
        Me.pnFooter.ResumeLayout(False)
        Me.gbPreview.ResumeLayout(False)
        CType(Me.picMentsuke, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMentsuke.ResumeLayout(False)
        Me.gbMentsuke.PerformLayout()
        Me.gbDobu.ResumeLayout(False)
        Me.gbDobu.PerformLayout()
        Me.gbSenserMark.ResumeLayout(False)
        Me.gbSenserMark.PerformLayout()
        Me.gbTombo.ResumeLayout(False)
        Me.gbTombo.PerformLayout()
        Me.gbUraMentsuke.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
