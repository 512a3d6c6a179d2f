<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterInputPattern
    Inherits AsysExtendControl.AefBase

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnMenu = New AsysExtendControl.AecPanel()
        Me.btnNewJTF = New AsysExtendControl.AecButton()
        Me.btnNewDTF = New AsysExtendControl.AecButton()
        Me.lblMasterName = New AsysExtendControl.AecLabel()
        Me.btnSave = New AsysExtendControl.AecButton()
        Me.cbQR3 = New AsysExtendControl.AecComboBox()
        Me.lblQR3 = New AsysExtendControl.AecLabel()
        Me.cbQR2 = New AsysExtendControl.AecComboBox()
        Me.lblQR2 = New AsysExtendControl.AecLabel()
        Me.cbQR1 = New AsysExtendControl.AecComboBox()
        Me.lblQR1 = New AsysExtendControl.AecLabel()
        Me.btnEditPattern = New AsysExtendControl.AecButton()
        Me.btnRefPattern = New AsysExtendControl.AecButton()
        Me.txtPatternID = New AsysExtendControl.AecTextBox()
        Me.lblID = New AsysExtendControl.AecLabel()
        Me.cbPatternBunrui1 = New AsysExtendControl.AecComboBox()
        Me.cbPatternBunrui2 = New AsysExtendControl.AecComboBox()
        Me.lblPrintLotate = New AsysExtendControl.AecLabel()
        Me.lblPrintSide = New AsysExtendControl.AecLabel()
        Me.gbPrintSide = New AsysExtendControl.AecGroupBox()
        Me.rbUra = New AsysExtendControl.AecRadioButton()
        Me.rbOmote = New AsysExtendControl.AecRadioButton()
        Me.txtPatternFileName = New AsysExtendControl.AecTextBox()
        Me.lblFileName = New AsysExtendControl.AecLabel()
        Me.txtPatternName = New AsysExtendControl.AecTextBox()
        Me.lblPatternName = New AsysExtendControl.AecLabel()
        Me.lblBunrui2 = New AsysExtendControl.AecLabel()
        Me.lblBunrui1 = New AsysExtendControl.AecLabel()
        Me.pnFooter = New AsysExtendControl.AecPanel()
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.txtQRMemo1 = New AsysExtendControl.AecTextBox()
        Me.txtQRMemo2 = New AsysExtendControl.AecTextBox()
        Me.txtQRMemo3 = New AsysExtendControl.AecTextBox()
        Me.pbQR1 = New System.Windows.Forms.PictureBox()
        Me.pbQR2 = New System.Windows.Forms.PictureBox()
        Me.pbQR3 = New System.Windows.Forms.PictureBox()
        Me.cbDaishi = New AsysExtendControl.AecComboBox()
        Me.lblDaishi = New AsysExtendControl.AecLabel()
        Me.cbOutputConvert = New AsysExtendControl.AecComboBox()
        Me.lblNumChgMode = New AsysExtendControl.AecLabel()
        Me.rbYoko = New AsysExtendControl.AecRadioButton()
        Me.rbTate = New AsysExtendControl.AecRadioButton()
        Me.gbPrintLotate = New AsysExtendControl.AecGroupBox()
        Me.cbQR1Column = New AsysExtendControl.AecComboBox()
        Me.cbQR2Column = New AsysExtendControl.AecComboBox()
        Me.cbQR3Column = New AsysExtendControl.AecComboBox()
        Me.lblYubin = New AsysExtendControl.AecLabel()
        Me.cbYubinColumn1 = New AsysExtendControl.AecComboBox()
        Me.lblYubinColumn1 = New AsysExtendControl.AecLabel()
        Me.lblYubinColumn2 = New AsysExtendControl.AecLabel()
        Me.cbYubinColumn2 = New AsysExtendControl.AecComboBox()
        Me.lblYubinColumn3 = New AsysExtendControl.AecLabel()
        Me.cbYubinColumn3 = New AsysExtendControl.AecComboBox()
        Me.cbYubinColumn4 = New AsysExtendControl.AecComboBox()
        Me.lblYubinColumn4 = New AsysExtendControl.AecLabel()
        Me.pnMenu.SuspendLayout()
        Me.gbPrintSide.SuspendLayout()
        Me.pnFooter.SuspendLayout()
        CType(Me.pbQR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbQR2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbQR3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbPrintLotate.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnMenu
        '
        Me.pnMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.pnMenu.Controls.Add(Me.btnNewJTF)
        Me.pnMenu.Controls.Add(Me.btnNewDTF)
        Me.pnMenu.Controls.Add(Me.lblMasterName)
        Me.pnMenu.Controls.Add(Me.btnSave)
        Me.pnMenu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnMenu.Name = "pnMenu"
        Me.pnMenu.Size = New System.Drawing.Size(632, 73)
        Me.pnMenu.TabIndex = 42
        Me.pnMenu.ToolTipText = Nothing
        '
        'btnNewJTF
        '
        Me.btnNewJTF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNewJTF.BackColor = System.Drawing.Color.Transparent
        Me.btnNewJTF.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnNewJTF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewJTF.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnNewJTF.ForeColor = System.Drawing.Color.White
        Me.btnNewJTF.Image = My.Resources.icon_new
        Me.btnNewJTF.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNewJTF.Location = New System.Drawing.Point(432, 7)
        Me.btnNewJTF.Name = "btnNewJTF"
        Me.btnNewJTF.Size = New System.Drawing.Size(124, 56)
        Me.btnNewJTF.TabIndex = 43
        Me.btnNewJTF.Text = "条件分岐新規作成"
        Me.btnNewJTF.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNewJTF.ToolTipText = Nothing
        Me.btnNewJTF.UseVisualStyleBackColor = False
        '
        'btnNewDTF
        '
        Me.btnNewDTF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNewDTF.BackColor = System.Drawing.Color.Transparent
        Me.btnNewDTF.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnNewDTF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewDTF.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnNewDTF.ForeColor = System.Drawing.Color.White
        Me.btnNewDTF.Image = My.Resources.icon_new
        Me.btnNewDTF.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNewDTF.Location = New System.Drawing.Point(302, 7)
        Me.btnNewDTF.Name = "btnNewDTF"
        Me.btnNewDTF.Size = New System.Drawing.Size(124, 56)
        Me.btnNewDTF.TabIndex = 44
        Me.btnNewDTF.Text = "パターン新規作成"
        Me.btnNewDTF.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNewDTF.ToolTipText = Nothing
        Me.btnNewDTF.UseVisualStyleBackColor = False
        '
        'lblMasterName
        '
        Me.lblMasterName.AutoSize = True
        Me.lblMasterName.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.lblMasterName.DBColumn = Nothing
        Me.lblMasterName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMasterName.ForeColor = System.Drawing.Color.White
        Me.lblMasterName.Location = New System.Drawing.Point(28, 28)
        Me.lblMasterName.Name = "lblMasterName"
        Me.lblMasterName.Size = New System.Drawing.Size(56, 18)
        Me.lblMasterName.TabIndex = 3
        Me.lblMasterName.Text = "パターン"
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
        Me.btnSave.Image = My.Resources.icon_save
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.Location = New System.Drawing.Point(562, 7)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(60, 56)
        Me.btnSave.TabIndex = 42
        Me.btnSave.Text = "保存"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSave.ToolTipText = Nothing
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'cbQR3
        '
        Me.cbQR3.BorderColor = System.Drawing.Color.LightGray
        Me.cbQR3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbQR3.BorderWidth = 1
        Me.cbQR3.ColumnName = ""
        Me.cbQR3.DBColumn = "sQR3"
        Me.cbQR3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbQR3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbQR3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbQR3.FormattingEnabled = True
        Me.cbQR3.InitValue = Nothing
        Me.cbQR3.Location = New System.Drawing.Point(107, 583)
        Me.cbQR3.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.sNotSet
        Me.cbQR3.Name = "cbQR3"
        Me.cbQR3.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.sNotSet
        Me.cbQR3.Size = New System.Drawing.Size(100, 26)
        Me.cbQR3.TabIndex = 29
        Me.cbQR3.ToolTipText = Nothing
        '
        'lblQR3
        '
        Me.lblQR3.AutoSize = True
        Me.lblQR3.DBColumn = Nothing
        Me.lblQR3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblQR3.Location = New System.Drawing.Point(22, 588)
        Me.lblQR3.Name = "lblQR3"
        Me.lblQR3.Size = New System.Drawing.Size(73, 18)
        Me.lblQR3.TabIndex = 28
        Me.lblQR3.Text = "QRコード３"
        Me.lblQR3.ToolTipText = Nothing
        '
        'cbQR2
        '
        Me.cbQR2.BorderColor = System.Drawing.Color.LightGray
        Me.cbQR2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbQR2.BorderWidth = 1
        Me.cbQR2.ColumnName = ""
        Me.cbQR2.DBColumn = "sQR2"
        Me.cbQR2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbQR2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbQR2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbQR2.FormattingEnabled = True
        Me.cbQR2.InitValue = Nothing
        Me.cbQR2.Location = New System.Drawing.Point(107, 499)
        Me.cbQR2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.sNotSet
        Me.cbQR2.Name = "cbQR2"
        Me.cbQR2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.sNotSet
        Me.cbQR2.Size = New System.Drawing.Size(100, 26)
        Me.cbQR2.TabIndex = 25
        Me.cbQR2.ToolTipText = Nothing
        '
        'lblQR2
        '
        Me.lblQR2.AutoSize = True
        Me.lblQR2.DBColumn = Nothing
        Me.lblQR2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblQR2.Location = New System.Drawing.Point(22, 503)
        Me.lblQR2.Name = "lblQR2"
        Me.lblQR2.Size = New System.Drawing.Size(73, 18)
        Me.lblQR2.TabIndex = 24
        Me.lblQR2.Text = "QRコード２"
        Me.lblQR2.ToolTipText = Nothing
        '
        'cbQR1
        '
        Me.cbQR1.BorderColor = System.Drawing.Color.LightGray
        Me.cbQR1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbQR1.BorderWidth = 1
        Me.cbQR1.ColumnName = ""
        Me.cbQR1.DBColumn = "sQR1"
        Me.cbQR1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbQR1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbQR1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbQR1.FormattingEnabled = True
        Me.cbQR1.InitValue = Nothing
        Me.cbQR1.Location = New System.Drawing.Point(107, 415)
        Me.cbQR1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.sNotSet
        Me.cbQR1.Name = "cbQR1"
        Me.cbQR1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.sNotSet
        Me.cbQR1.Size = New System.Drawing.Size(100, 26)
        Me.cbQR1.TabIndex = 21
        Me.cbQR1.ToolTipText = Nothing
        '
        'lblQR1
        '
        Me.lblQR1.AutoSize = True
        Me.lblQR1.DBColumn = Nothing
        Me.lblQR1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblQR1.Location = New System.Drawing.Point(22, 418)
        Me.lblQR1.Name = "lblQR1"
        Me.lblQR1.Size = New System.Drawing.Size(73, 18)
        Me.lblQR1.TabIndex = 20
        Me.lblQR1.Text = "QRコード１"
        Me.lblQR1.ToolTipText = Nothing
        '
        'btnEditPattern
        '
        Me.btnEditPattern.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnEditPattern.Location = New System.Drawing.Point(497, 220)
        Me.btnEditPattern.Name = "btnEditPattern"
        Me.btnEditPattern.Size = New System.Drawing.Size(52, 23)
        Me.btnEditPattern.TabIndex = 10
        Me.btnEditPattern.Text = "編集"
        Me.btnEditPattern.ToolTipText = Nothing
        Me.btnEditPattern.UseVisualStyleBackColor = True
        '
        'btnRefPattern
        '
        Me.btnRefPattern.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnRefPattern.Location = New System.Drawing.Point(555, 220)
        Me.btnRefPattern.Name = "btnRefPattern"
        Me.btnRefPattern.Size = New System.Drawing.Size(52, 23)
        Me.btnRefPattern.TabIndex = 11
        Me.btnRefPattern.Text = "参照"
        Me.btnRefPattern.ToolTipText = Nothing
        Me.btnRefPattern.UseVisualStyleBackColor = True
        '
        'txtPatternID
        '
        Me.txtPatternID.BackColor = System.Drawing.Color.White
        Me.txtPatternID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPatternID.ColumnName = "ID"
        Me.txtPatternID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPatternID.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.sNotSet
        Me.txtPatternID.DBColumn = "lID"
        Me.txtPatternID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPatternID.InitValue = Nothing
        Me.txtPatternID.Location = New System.Drawing.Point(107, 94)
        Me.txtPatternID.Name = "txtPatternID"
        Me.txtPatternID.NotInitialize = False
        Me.txtPatternID.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.sRequire
        Me.txtPatternID.Size = New System.Drawing.Size(50, 25)
        Me.txtPatternID.String_Type = AsysExtendControl.AecTextBox.emStringType.sAlphabetNumeric
        Me.txtPatternID.TabIndex = 1
        Me.txtPatternID.ToolTipText = Nothing
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.DBColumn = Nothing
        Me.lblID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblID.Location = New System.Drawing.Point(73, 96)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(22, 18)
        Me.lblID.TabIndex = 0
        Me.lblID.Text = "ID"
        Me.lblID.ToolTipText = Nothing
        '
        'cbPatternBunrui1
        '
        Me.cbPatternBunrui1.BorderColor = System.Drawing.Color.LightGray
        Me.cbPatternBunrui1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbPatternBunrui1.BorderWidth = 1
        Me.cbPatternBunrui1.ColumnName = "分類１"
        Me.cbPatternBunrui1.DBColumn = "lBunrui1ID"
        Me.cbPatternBunrui1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPatternBunrui1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbPatternBunrui1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbPatternBunrui1.FormattingEnabled = True
        Me.cbPatternBunrui1.InitValue = Nothing
        Me.cbPatternBunrui1.Location = New System.Drawing.Point(107, 125)
        Me.cbPatternBunrui1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.sNotSet
        Me.cbPatternBunrui1.Name = "cbPatternBunrui1"
        Me.cbPatternBunrui1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.sRequire
        Me.cbPatternBunrui1.Size = New System.Drawing.Size(500, 26)
        Me.cbPatternBunrui1.TabIndex = 3
        Me.cbPatternBunrui1.ToolTipText = Nothing
        '
        'cbPatternBunrui2
        '
        Me.cbPatternBunrui2.BorderColor = System.Drawing.Color.LightGray
        Me.cbPatternBunrui2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbPatternBunrui2.BorderWidth = 1
        Me.cbPatternBunrui2.ColumnName = ""
        Me.cbPatternBunrui2.DBColumn = "lBunrui2ID"
        Me.cbPatternBunrui2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPatternBunrui2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbPatternBunrui2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbPatternBunrui2.FormattingEnabled = True
        Me.cbPatternBunrui2.InitValue = Nothing
        Me.cbPatternBunrui2.Location = New System.Drawing.Point(107, 157)
        Me.cbPatternBunrui2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.sNotSet
        Me.cbPatternBunrui2.Name = "cbPatternBunrui2"
        Me.cbPatternBunrui2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.sNotSet
        Me.cbPatternBunrui2.Size = New System.Drawing.Size(500, 26)
        Me.cbPatternBunrui2.TabIndex = 5
        Me.cbPatternBunrui2.ToolTipText = Nothing
        '
        'lblPrintLotate
        '
        Me.lblPrintLotate.AutoSize = True
        Me.lblPrintLotate.DBColumn = Nothing
        Me.lblPrintLotate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPrintLotate.Location = New System.Drawing.Point(39, 311)
        Me.lblPrintLotate.Name = "lblPrintLotate"
        Me.lblPrintLotate.Size = New System.Drawing.Size(56, 18)
        Me.lblPrintLotate.TabIndex = 14
        Me.lblPrintLotate.Text = "印字方向"
        Me.lblPrintLotate.ToolTipText = Nothing
        '
        'lblPrintSide
        '
        Me.lblPrintSide.AutoSize = True
        Me.lblPrintSide.DBColumn = Nothing
        Me.lblPrintSide.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPrintSide.Location = New System.Drawing.Point(51, 268)
        Me.lblPrintSide.Name = "lblPrintSide"
        Me.lblPrintSide.Size = New System.Drawing.Size(44, 18)
        Me.lblPrintSide.TabIndex = 12
        Me.lblPrintSide.Text = "編集面"
        Me.lblPrintSide.ToolTipText = Nothing
        '
        'gbPrintSide
        '
        Me.gbPrintSide.Controls.Add(Me.rbUra)
        Me.gbPrintSide.Controls.Add(Me.rbOmote)
        Me.gbPrintSide.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbPrintSide.Location = New System.Drawing.Point(107, 251)
        Me.gbPrintSide.Name = "gbPrintSide"
        Me.gbPrintSide.Size = New System.Drawing.Size(135, 43)
        Me.gbPrintSide.TabIndex = 13
        Me.gbPrintSide.TabStop = False
        Me.gbPrintSide.ToolTipText = Nothing
        '
        'rbUra
        '
        Me.rbUra.AutoSize = True
        Me.rbUra.DBColumn = "lPrintSide"
        Me.rbUra.DBValue = "1"
        Me.rbUra.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbUra.InitValue = False
        Me.rbUra.Location = New System.Drawing.Point(72, 15)
        Me.rbUra.Name = "rbUra"
        Me.rbUra.NotInitialize = False
        Me.rbUra.Size = New System.Drawing.Size(50, 22)
        Me.rbUra.TabIndex = 1
        Me.rbUra.Text = "うら"
        Me.rbUra.ToolTipText = Nothing
        Me.rbUra.UseVisualStyleBackColor = True
        '
        'rbOmote
        '
        Me.rbOmote.AutoSize = True
        Me.rbOmote.Checked = True
        Me.rbOmote.DBColumn = "lPrintSide"
        Me.rbOmote.DBValue = "0"
        Me.rbOmote.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbOmote.InitValue = True
        Me.rbOmote.Location = New System.Drawing.Point(6, 15)
        Me.rbOmote.Name = "rbOmote"
        Me.rbOmote.NotInitialize = False
        Me.rbOmote.Size = New System.Drawing.Size(62, 22)
        Me.rbOmote.TabIndex = 0
        Me.rbOmote.TabStop = True
        Me.rbOmote.Text = "おもて"
        Me.rbOmote.ToolTipText = Nothing
        Me.rbOmote.UseVisualStyleBackColor = True
        '
        'txtPatternFileName
        '
        Me.txtPatternFileName.BackColor = System.Drawing.Color.White
        Me.txtPatternFileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPatternFileName.ColumnName = "ファイル名"
        Me.txtPatternFileName.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPatternFileName.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.sNotSet
        Me.txtPatternFileName.DBColumn = "sFileName"
        Me.txtPatternFileName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPatternFileName.InitValue = Nothing
        Me.txtPatternFileName.Location = New System.Drawing.Point(107, 220)
        Me.txtPatternFileName.Name = "txtPatternFileName"
        Me.txtPatternFileName.NotInitialize = False
        Me.txtPatternFileName.ReadOnly = True
        Me.txtPatternFileName.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.sRequire
        Me.txtPatternFileName.Size = New System.Drawing.Size(384, 25)
        Me.txtPatternFileName.String_Type = AsysExtendControl.AecTextBox.emStringType.sNone
        Me.txtPatternFileName.TabIndex = 9
        Me.txtPatternFileName.ToolTipText = Nothing
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.DBColumn = Nothing
        Me.lblFileName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblFileName.Location = New System.Drawing.Point(27, 222)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(68, 18)
        Me.lblFileName.TabIndex = 8
        Me.lblFileName.Text = "ファイル名"
        Me.lblFileName.ToolTipText = Nothing
        '
        'txtPatternName
        '
        Me.txtPatternName.BackColor = System.Drawing.Color.White
        Me.txtPatternName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPatternName.ColumnName = "パターン名"
        Me.txtPatternName.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPatternName.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.sNotSet
        Me.txtPatternName.DBColumn = "sData"
        Me.txtPatternName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPatternName.InitValue = Nothing
        Me.txtPatternName.Location = New System.Drawing.Point(107, 189)
        Me.txtPatternName.Name = "txtPatternName"
        Me.txtPatternName.NotInitialize = False
        Me.txtPatternName.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.sRequire
        Me.txtPatternName.Size = New System.Drawing.Size(500, 25)
        Me.txtPatternName.String_Type = AsysExtendControl.AecTextBox.emStringType.sNone
        Me.txtPatternName.TabIndex = 7
        Me.txtPatternName.ToolTipText = Nothing
        '
        'lblPatternName
        '
        Me.lblPatternName.AutoSize = True
        Me.lblPatternName.DBColumn = Nothing
        Me.lblPatternName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPatternName.Location = New System.Drawing.Point(27, 191)
        Me.lblPatternName.Name = "lblPatternName"
        Me.lblPatternName.Size = New System.Drawing.Size(68, 18)
        Me.lblPatternName.TabIndex = 6
        Me.lblPatternName.Text = "パターン名"
        Me.lblPatternName.ToolTipText = Nothing
        '
        'lblBunrui2
        '
        Me.lblBunrui2.AutoSize = True
        Me.lblBunrui2.DBColumn = Nothing
        Me.lblBunrui2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblBunrui2.Location = New System.Drawing.Point(51, 160)
        Me.lblBunrui2.Name = "lblBunrui2"
        Me.lblBunrui2.Size = New System.Drawing.Size(44, 18)
        Me.lblBunrui2.TabIndex = 4
        Me.lblBunrui2.Text = "分類２"
        Me.lblBunrui2.ToolTipText = Nothing
        '
        'lblBunrui1
        '
        Me.lblBunrui1.AutoSize = True
        Me.lblBunrui1.DBColumn = Nothing
        Me.lblBunrui1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblBunrui1.Location = New System.Drawing.Point(51, 128)
        Me.lblBunrui1.Name = "lblBunrui1"
        Me.lblBunrui1.Size = New System.Drawing.Size(44, 18)
        Me.lblBunrui1.TabIndex = 2
        Me.lblBunrui1.Text = "分類１"
        Me.lblBunrui1.ToolTipText = Nothing
        '
        'pnFooter
        '
        Me.pnFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnFooter.BackColor = System.Drawing.Color.White
        Me.pnFooter.Controls.Add(Me.btnClose)
        Me.pnFooter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnFooter.Location = New System.Drawing.Point(0, 838)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(632, 48)
        Me.pnFooter.TabIndex = 41
        Me.pnFooter.ToolTipText = Nothing
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnClose.Image = My.Resources.btn_close
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.Location = New System.Drawing.Point(574, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'txtQRMemo1
        '
        Me.txtQRMemo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQRMemo1.ColumnName = ""
        Me.txtQRMemo1.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtQRMemo1.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.sNotSet
        Me.txtQRMemo1.DBColumn = "sQRMemo1"
        Me.txtQRMemo1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtQRMemo1.InitValue = Nothing
        Me.txtQRMemo1.Location = New System.Drawing.Point(107, 445)
        Me.txtQRMemo1.Multiline = True
        Me.txtQRMemo1.Name = "txtQRMemo1"
        Me.txtQRMemo1.NotInitialize = False
        Me.txtQRMemo1.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.sNotSet
        Me.txtQRMemo1.Size = New System.Drawing.Size(404, 48)
        Me.txtQRMemo1.String_Type = AsysExtendControl.AecTextBox.emStringType.sNone
        Me.txtQRMemo1.TabIndex = 23
        Me.txtQRMemo1.ToolTipText = Nothing
        '
        'txtQRMemo2
        '
        Me.txtQRMemo2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQRMemo2.ColumnName = ""
        Me.txtQRMemo2.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtQRMemo2.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.sNotSet
        Me.txtQRMemo2.DBColumn = "sQRMemo2"
        Me.txtQRMemo2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtQRMemo2.InitValue = Nothing
        Me.txtQRMemo2.Location = New System.Drawing.Point(107, 529)
        Me.txtQRMemo2.Multiline = True
        Me.txtQRMemo2.Name = "txtQRMemo2"
        Me.txtQRMemo2.NotInitialize = False
        Me.txtQRMemo2.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.sNotSet
        Me.txtQRMemo2.Size = New System.Drawing.Size(404, 48)
        Me.txtQRMemo2.String_Type = AsysExtendControl.AecTextBox.emStringType.sNone
        Me.txtQRMemo2.TabIndex = 27
        Me.txtQRMemo2.ToolTipText = Nothing
        '
        'txtQRMemo3
        '
        Me.txtQRMemo3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQRMemo3.ColumnName = ""
        Me.txtQRMemo3.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtQRMemo3.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.sNotSet
        Me.txtQRMemo3.DBColumn = "sQRMemo3"
        Me.txtQRMemo3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtQRMemo3.InitValue = Nothing
        Me.txtQRMemo3.Location = New System.Drawing.Point(107, 615)
        Me.txtQRMemo3.Multiline = True
        Me.txtQRMemo3.Name = "txtQRMemo3"
        Me.txtQRMemo3.NotInitialize = False
        Me.txtQRMemo3.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.sNotSet
        Me.txtQRMemo3.Size = New System.Drawing.Size(404, 48)
        Me.txtQRMemo3.String_Type = AsysExtendControl.AecTextBox.emStringType.sNone
        Me.txtQRMemo3.TabIndex = 31
        Me.txtQRMemo3.ToolTipText = Nothing
        '
        'pbQR1
        '
        Me.pbQR1.BackColor = System.Drawing.Color.Black
        Me.pbQR1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbQR1.Location = New System.Drawing.Point(476, 416)
        Me.pbQR1.Name = "pbQR1"
        Me.pbQR1.Size = New System.Drawing.Size(35, 25)
        Me.pbQR1.TabIndex = 88
        Me.pbQR1.TabStop = False
        '
        'pbQR2
        '
        Me.pbQR2.BackColor = System.Drawing.Color.Black
        Me.pbQR2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbQR2.Location = New System.Drawing.Point(476, 500)
        Me.pbQR2.Name = "pbQR2"
        Me.pbQR2.Size = New System.Drawing.Size(35, 25)
        Me.pbQR2.TabIndex = 89
        Me.pbQR2.TabStop = False
        '
        'pbQR3
        '
        Me.pbQR3.BackColor = System.Drawing.Color.Black
        Me.pbQR3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbQR3.Location = New System.Drawing.Point(476, 584)
        Me.pbQR3.Name = "pbQR3"
        Me.pbQR3.Size = New System.Drawing.Size(35, 25)
        Me.pbQR3.TabIndex = 90
        Me.pbQR3.TabStop = False
        '
        'cbDaishi
        '
        Me.cbDaishi.BorderColor = System.Drawing.Color.LightGray
        Me.cbDaishi.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbDaishi.BorderWidth = 1
        Me.cbDaishi.ColumnName = ""
        Me.cbDaishi.DBColumn = "lDaishiID"
        Me.cbDaishi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDaishi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDaishi.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbDaishi.FormattingEnabled = True
        Me.cbDaishi.InitValue = Nothing
        Me.cbDaishi.Location = New System.Drawing.Point(107, 375)
        Me.cbDaishi.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.sNotSet
        Me.cbDaishi.Name = "cbDaishi"
        Me.cbDaishi.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.sNotSet
        Me.cbDaishi.Size = New System.Drawing.Size(500, 26)
        Me.cbDaishi.TabIndex = 19
        Me.cbDaishi.ToolTipText = Nothing
        '
        'lblDaishi
        '
        Me.lblDaishi.AutoSize = True
        Me.lblDaishi.DBColumn = Nothing
        Me.lblDaishi.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblDaishi.Location = New System.Drawing.Point(63, 378)
        Me.lblDaishi.Name = "lblDaishi"
        Me.lblDaishi.Size = New System.Drawing.Size(32, 18)
        Me.lblDaishi.TabIndex = 18
        Me.lblDaishi.Text = "台紙"
        Me.lblDaishi.ToolTipText = Nothing
        '
        'cbOutputConvert
        '
        Me.cbOutputConvert.BorderColor = System.Drawing.Color.LightGray
        Me.cbOutputConvert.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbOutputConvert.BorderWidth = 1
        Me.cbOutputConvert.ColumnName = ""
        Me.cbOutputConvert.DBColumn = "lNumChgMode"
        Me.cbOutputConvert.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOutputConvert.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbOutputConvert.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbOutputConvert.FormattingEnabled = True
        Me.cbOutputConvert.InitValue = Nothing
        Me.cbOutputConvert.Location = New System.Drawing.Point(107, 343)
        Me.cbOutputConvert.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.sNotSet
        Me.cbOutputConvert.Name = "cbOutputConvert"
        Me.cbOutputConvert.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.sNotSet
        Me.cbOutputConvert.Size = New System.Drawing.Size(300, 26)
        Me.cbOutputConvert.TabIndex = 17
        Me.cbOutputConvert.ToolTipText = Nothing
        '
        'lblNumChgMode
        '
        Me.lblNumChgMode.AutoSize = True
        Me.lblNumChgMode.DBColumn = Nothing
        Me.lblNumChgMode.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblNumChgMode.Location = New System.Drawing.Point(15, 346)
        Me.lblNumChgMode.Name = "lblNumChgMode"
        Me.lblNumChgMode.Size = New System.Drawing.Size(80, 18)
        Me.lblNumChgMode.TabIndex = 16
        Me.lblNumChgMode.Text = "出力変換設定"
        Me.lblNumChgMode.ToolTipText = Nothing
        '
        'rbYoko
        '
        Me.rbYoko.AutoSize = True
        Me.rbYoko.Checked = True
        Me.rbYoko.DBColumn = "lWayOfWrite"
        Me.rbYoko.DBValue = "1"
        Me.rbYoko.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbYoko.InitValue = True
        Me.rbYoko.Location = New System.Drawing.Point(6, 15)
        Me.rbYoko.Name = "rbYoko"
        Me.rbYoko.NotInitialize = False
        Me.rbYoko.Size = New System.Drawing.Size(50, 22)
        Me.rbYoko.TabIndex = 0
        Me.rbYoko.TabStop = True
        Me.rbYoko.Text = "→横"
        Me.rbYoko.ToolTipText = Nothing
        Me.rbYoko.UseVisualStyleBackColor = True
        '
        'rbTate
        '
        Me.rbTate.AutoSize = True
        Me.rbTate.DBColumn = "lWayOfWrite"
        Me.rbTate.DBValue = "0"
        Me.rbTate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbTate.InitValue = False
        Me.rbTate.Location = New System.Drawing.Point(72, 15)
        Me.rbTate.Name = "rbTate"
        Me.rbTate.NotInitialize = False
        Me.rbTate.Size = New System.Drawing.Size(50, 22)
        Me.rbTate.TabIndex = 1
        Me.rbTate.Text = "↓縦"
        Me.rbTate.ToolTipText = Nothing
        Me.rbTate.UseVisualStyleBackColor = True
        '
        'gbPrintLotate
        '
        Me.gbPrintLotate.Controls.Add(Me.rbTate)
        Me.gbPrintLotate.Controls.Add(Me.rbYoko)
        Me.gbPrintLotate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbPrintLotate.Location = New System.Drawing.Point(107, 294)
        Me.gbPrintLotate.Name = "gbPrintLotate"
        Me.gbPrintLotate.Size = New System.Drawing.Size(135, 43)
        Me.gbPrintLotate.TabIndex = 15
        Me.gbPrintLotate.TabStop = False
        Me.gbPrintLotate.ToolTipText = Nothing
        '
        'cbQR1Column
        '
        Me.cbQR1Column.BorderColor = System.Drawing.Color.LightGray
        Me.cbQR1Column.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbQR1Column.BorderWidth = 1
        Me.cbQR1Column.ColumnName = ""
        Me.cbQR1Column.DBColumn = "sQRColumn1"
        Me.cbQR1Column.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbQR1Column.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbQR1Column.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbQR1Column.FormattingEnabled = True
        Me.cbQR1Column.InitValue = Nothing
        Me.cbQR1Column.Location = New System.Drawing.Point(214, 415)
        Me.cbQR1Column.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.sNotSet
        Me.cbQR1Column.Name = "cbQR1Column"
        Me.cbQR1Column.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.sNotSet
        Me.cbQR1Column.Size = New System.Drawing.Size(256, 26)
        Me.cbQR1Column.TabIndex = 22
        Me.cbQR1Column.ToolTipText = Nothing
        '
        'cbQR2Column
        '
        Me.cbQR2Column.BorderColor = System.Drawing.Color.LightGray
        Me.cbQR2Column.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbQR2Column.BorderWidth = 1
        Me.cbQR2Column.ColumnName = ""
        Me.cbQR2Column.DBColumn = "sQRColumn2"
        Me.cbQR2Column.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbQR2Column.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbQR2Column.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbQR2Column.FormattingEnabled = True
        Me.cbQR2Column.InitValue = Nothing
        Me.cbQR2Column.Location = New System.Drawing.Point(213, 499)
        Me.cbQR2Column.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.sNotSet
        Me.cbQR2Column.Name = "cbQR2Column"
        Me.cbQR2Column.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.sNotSet
        Me.cbQR2Column.Size = New System.Drawing.Size(257, 26)
        Me.cbQR2Column.TabIndex = 26
        Me.cbQR2Column.ToolTipText = Nothing
        '
        'cbQR3Column
        '
        Me.cbQR3Column.BorderColor = System.Drawing.Color.LightGray
        Me.cbQR3Column.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbQR3Column.BorderWidth = 1
        Me.cbQR3Column.ColumnName = ""
        Me.cbQR3Column.DBColumn = "sQRColumn3"
        Me.cbQR3Column.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbQR3Column.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbQR3Column.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbQR3Column.FormattingEnabled = True
        Me.cbQR3Column.InitValue = Nothing
        Me.cbQR3Column.Location = New System.Drawing.Point(213, 583)
        Me.cbQR3Column.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.sNotSet
        Me.cbQR3Column.Name = "cbQR3Column"
        Me.cbQR3Column.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.sNotSet
        Me.cbQR3Column.Size = New System.Drawing.Size(257, 26)
        Me.cbQR3Column.TabIndex = 30
        Me.cbQR3Column.ToolTipText = Nothing
        '
        'lblYubin
        '
        Me.lblYubin.AutoSize = True
        Me.lblYubin.DBColumn = Nothing
        Me.lblYubin.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblYubin.Location = New System.Drawing.Point(3, 674)
        Me.lblYubin.Name = "lblYubin"
        Me.lblYubin.Size = New System.Drawing.Size(92, 18)
        Me.lblYubin.TabIndex = 32
        Me.lblYubin.Text = "郵便バーコード"
        Me.lblYubin.ToolTipText = Nothing
        Me.lblYubin.Visible = False
        '
        'cbYubinColumn1
        '
        Me.cbYubinColumn1.BorderColor = System.Drawing.Color.LightGray
        Me.cbYubinColumn1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbYubinColumn1.BorderWidth = 1
        Me.cbYubinColumn1.ColumnName = ""
        Me.cbYubinColumn1.DBColumn = "sYubinColumn1"
        Me.cbYubinColumn1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbYubinColumn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbYubinColumn1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbYubinColumn1.FormattingEnabled = True
        Me.cbYubinColumn1.InitValue = Nothing
        Me.cbYubinColumn1.Location = New System.Drawing.Point(179, 671)
        Me.cbYubinColumn1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.sNotSet
        Me.cbYubinColumn1.Name = "cbYubinColumn1"
        Me.cbYubinColumn1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.sNotSet
        Me.cbYubinColumn1.Size = New System.Drawing.Size(332, 26)
        Me.cbYubinColumn1.TabIndex = 34
        Me.cbYubinColumn1.ToolTipText = Nothing
        Me.cbYubinColumn1.Visible = False
        '
        'lblYubinColumn1
        '
        Me.lblYubinColumn1.AutoSize = True
        Me.lblYubinColumn1.DBColumn = Nothing
        Me.lblYubinColumn1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblYubinColumn1.Location = New System.Drawing.Point(110, 674)
        Me.lblYubinColumn1.Name = "lblYubinColumn1"
        Me.lblYubinColumn1.Size = New System.Drawing.Size(56, 18)
        Me.lblYubinColumn1.TabIndex = 33
        Me.lblYubinColumn1.Text = "郵便番号"
        Me.lblYubinColumn1.ToolTipText = Nothing
        Me.lblYubinColumn1.Visible = False
        '
        'lblYubinColumn2
        '
        Me.lblYubinColumn2.AutoSize = True
        Me.lblYubinColumn2.DBColumn = Nothing
        Me.lblYubinColumn2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblYubinColumn2.Location = New System.Drawing.Point(119, 706)
        Me.lblYubinColumn2.Name = "lblYubinColumn2"
        Me.lblYubinColumn2.Size = New System.Drawing.Size(44, 18)
        Me.lblYubinColumn2.TabIndex = 35
        Me.lblYubinColumn2.Text = "住所１"
        Me.lblYubinColumn2.ToolTipText = Nothing
        Me.lblYubinColumn2.Visible = False
        '
        'cbYubinColumn2
        '
        Me.cbYubinColumn2.BorderColor = System.Drawing.Color.LightGray
        Me.cbYubinColumn2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbYubinColumn2.BorderWidth = 1
        Me.cbYubinColumn2.ColumnName = ""
        Me.cbYubinColumn2.DBColumn = "sYubinColumn2"
        Me.cbYubinColumn2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbYubinColumn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbYubinColumn2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbYubinColumn2.FormattingEnabled = True
        Me.cbYubinColumn2.InitValue = Nothing
        Me.cbYubinColumn2.Location = New System.Drawing.Point(179, 703)
        Me.cbYubinColumn2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.sNotSet
        Me.cbYubinColumn2.Name = "cbYubinColumn2"
        Me.cbYubinColumn2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.sNotSet
        Me.cbYubinColumn2.Size = New System.Drawing.Size(332, 26)
        Me.cbYubinColumn2.TabIndex = 36
        Me.cbYubinColumn2.ToolTipText = Nothing
        Me.cbYubinColumn2.Visible = False
        '
        'lblYubinColumn3
        '
        Me.lblYubinColumn3.AutoSize = True
        Me.lblYubinColumn3.DBColumn = Nothing
        Me.lblYubinColumn3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblYubinColumn3.Location = New System.Drawing.Point(119, 738)
        Me.lblYubinColumn3.Name = "lblYubinColumn3"
        Me.lblYubinColumn3.Size = New System.Drawing.Size(44, 18)
        Me.lblYubinColumn3.TabIndex = 37
        Me.lblYubinColumn3.Text = "住所２"
        Me.lblYubinColumn3.ToolTipText = Nothing
        Me.lblYubinColumn3.Visible = False
        '
        'cbYubinColumn3
        '
        Me.cbYubinColumn3.BorderColor = System.Drawing.Color.LightGray
        Me.cbYubinColumn3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbYubinColumn3.BorderWidth = 1
        Me.cbYubinColumn3.ColumnName = ""
        Me.cbYubinColumn3.DBColumn = "sYubinColumn3"
        Me.cbYubinColumn3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbYubinColumn3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbYubinColumn3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbYubinColumn3.FormattingEnabled = True
        Me.cbYubinColumn3.InitValue = Nothing
        Me.cbYubinColumn3.Location = New System.Drawing.Point(179, 735)
        Me.cbYubinColumn3.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.sNotSet
        Me.cbYubinColumn3.Name = "cbYubinColumn3"
        Me.cbYubinColumn3.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.sNotSet
        Me.cbYubinColumn3.Size = New System.Drawing.Size(332, 26)
        Me.cbYubinColumn3.TabIndex = 38
        Me.cbYubinColumn3.ToolTipText = Nothing
        Me.cbYubinColumn3.Visible = False
        '
        'cbYubinColumn4
        '
        Me.cbYubinColumn4.BorderColor = System.Drawing.Color.LightGray
        Me.cbYubinColumn4.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbYubinColumn4.BorderWidth = 1
        Me.cbYubinColumn4.ColumnName = ""
        Me.cbYubinColumn4.DBColumn = "sYubinColumn4"
        Me.cbYubinColumn4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbYubinColumn4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbYubinColumn4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbYubinColumn4.FormattingEnabled = True
        Me.cbYubinColumn4.InitValue = Nothing
        Me.cbYubinColumn4.Location = New System.Drawing.Point(179, 767)
        Me.cbYubinColumn4.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.sNotSet
        Me.cbYubinColumn4.Name = "cbYubinColumn4"
        Me.cbYubinColumn4.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.sNotSet
        Me.cbYubinColumn4.Size = New System.Drawing.Size(332, 26)
        Me.cbYubinColumn4.TabIndex = 40
        Me.cbYubinColumn4.ToolTipText = Nothing
        Me.cbYubinColumn4.Visible = False
        '
        'lblYubinColumn4
        '
        Me.lblYubinColumn4.AutoSize = True
        Me.lblYubinColumn4.DBColumn = Nothing
        Me.lblYubinColumn4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblYubinColumn4.Location = New System.Drawing.Point(119, 770)
        Me.lblYubinColumn4.Name = "lblYubinColumn4"
        Me.lblYubinColumn4.Size = New System.Drawing.Size(44, 18)
        Me.lblYubinColumn4.TabIndex = 39
        Me.lblYubinColumn4.Text = "住所３"
        Me.lblYubinColumn4.ToolTipText = Nothing
        Me.lblYubinColumn4.Visible = False
        '
        'frmMasterInputPattern
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(632, 886)
        Me.Controls.Add(Me.lblYubinColumn4)
        Me.Controls.Add(Me.cbYubinColumn4)
        Me.Controls.Add(Me.cbYubinColumn3)
        Me.Controls.Add(Me.lblYubinColumn3)
        Me.Controls.Add(Me.cbYubinColumn2)
        Me.Controls.Add(Me.lblYubinColumn2)
        Me.Controls.Add(Me.lblYubinColumn1)
        Me.Controls.Add(Me.cbYubinColumn1)
        Me.Controls.Add(Me.lblYubin)
        Me.Controls.Add(Me.cbQR3Column)
        Me.Controls.Add(Me.cbQR2Column)
        Me.Controls.Add(Me.cbQR1Column)
        Me.Controls.Add(Me.cbOutputConvert)
        Me.Controls.Add(Me.lblNumChgMode)
        Me.Controls.Add(Me.lblDaishi)
        Me.Controls.Add(Me.cbDaishi)
        Me.Controls.Add(Me.pbQR3)
        Me.Controls.Add(Me.pbQR2)
        Me.Controls.Add(Me.pbQR1)
        Me.Controls.Add(Me.txtQRMemo3)
        Me.Controls.Add(Me.txtQRMemo2)
        Me.Controls.Add(Me.txtQRMemo1)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.cbQR3)
        Me.Controls.Add(Me.lblQR3)
        Me.Controls.Add(Me.cbQR2)
        Me.Controls.Add(Me.lblQR2)
        Me.Controls.Add(Me.cbQR1)
        Me.Controls.Add(Me.lblQR1)
        Me.Controls.Add(Me.btnEditPattern)
        Me.Controls.Add(Me.btnRefPattern)
        Me.Controls.Add(Me.txtPatternID)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.cbPatternBunrui1)
        Me.Controls.Add(Me.cbPatternBunrui2)
        Me.Controls.Add(Me.gbPrintLotate)
        Me.Controls.Add(Me.lblPrintLotate)
        Me.Controls.Add(Me.lblPrintSide)
        Me.Controls.Add(Me.gbPrintSide)
        Me.Controls.Add(Me.txtPatternFileName)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.txtPatternName)
        Me.Controls.Add(Me.lblPatternName)
        Me.Controls.Add(Me.lblBunrui2)
        Me.Controls.Add(Me.lblBunrui1)
        Me.Controls.Add(Me.pnMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMasterInputPattern"
        Me.ShowInTaskbar = False
        Me.Text = "マスタ登録"
        Me.pnMenu.ResumeLayout(False)
        Me.pnMenu.PerformLayout()
        Me.gbPrintSide.ResumeLayout(False)
        Me.gbPrintSide.PerformLayout()
        Me.pnFooter.ResumeLayout(False)
        CType(Me.pbQR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbQR2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbQR3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbPrintLotate.ResumeLayout(False)
        Me.gbPrintLotate.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnMenu As AsysExtendControl.AecPanel
    Friend WithEvents lblMasterName As AsysExtendControl.AecLabel
    Friend WithEvents btnSave As AsysExtendControl.AecButton
    Friend WithEvents cbQR3 As AsysExtendControl.AecComboBox
    Friend WithEvents lblQR3 As AsysExtendControl.AecLabel
    Friend WithEvents cbQR2 As AsysExtendControl.AecComboBox
    Friend WithEvents lblQR2 As AsysExtendControl.AecLabel
    Friend WithEvents cbQR1 As AsysExtendControl.AecComboBox
    Friend WithEvents lblQR1 As AsysExtendControl.AecLabel
    Friend WithEvents btnEditPattern As AsysExtendControl.AecButton
    Friend WithEvents btnRefPattern As AsysExtendControl.AecButton
    Friend WithEvents txtPatternID As AsysExtendControl.AecTextBox
    Friend WithEvents lblID As AsysExtendControl.AecLabel
    Friend WithEvents cbPatternBunrui1 As AsysExtendControl.AecComboBox
    Friend WithEvents cbPatternBunrui2 As AsysExtendControl.AecComboBox
    Friend WithEvents lblPrintLotate As AsysExtendControl.AecLabel
    Friend WithEvents lblPrintSide As AsysExtendControl.AecLabel
    Friend WithEvents gbPrintSide As AsysExtendControl.AecGroupBox
    Friend WithEvents rbUra As AsysExtendControl.AecRadioButton
    Friend WithEvents rbOmote As AsysExtendControl.AecRadioButton
    Friend WithEvents txtPatternFileName As AsysExtendControl.AecTextBox
    Friend WithEvents lblFileName As AsysExtendControl.AecLabel
    Friend WithEvents txtPatternName As AsysExtendControl.AecTextBox
    Friend WithEvents lblPatternName As AsysExtendControl.AecLabel
    Friend WithEvents lblBunrui2 As AsysExtendControl.AecLabel
    Friend WithEvents lblBunrui1 As AsysExtendControl.AecLabel
    Friend WithEvents pnFooter As AsysExtendControl.AecPanel
    Friend WithEvents btnClose As AsysExtendControl.AecButton
    Friend WithEvents txtQRMemo1 As AsysExtendControl.AecTextBox
    Friend WithEvents txtQRMemo2 As AsysExtendControl.AecTextBox
    Friend WithEvents txtQRMemo3 As AsysExtendControl.AecTextBox
    Friend WithEvents pbQR1 As System.Windows.Forms.PictureBox
    Friend WithEvents pbQR2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbQR3 As System.Windows.Forms.PictureBox
    Friend WithEvents cbDaishi As AsysExtendControl.AecComboBox
    Friend WithEvents lblDaishi As AsysExtendControl.AecLabel
    Friend WithEvents cbOutputConvert As AsysExtendControl.AecComboBox
    Friend WithEvents lblNumChgMode As AsysExtendControl.AecLabel
    Friend WithEvents btnNewJTF As AsysExtendControl.AecButton
    Friend WithEvents btnNewDTF As AsysExtendControl.AecButton
    Friend WithEvents rbYoko As AsysExtendControl.AecRadioButton
    Friend WithEvents rbTate As AsysExtendControl.AecRadioButton
    Friend WithEvents gbPrintLotate As AsysExtendControl.AecGroupBox
    Friend WithEvents cbQR1Column As AsysExtendControl.AecComboBox
    Friend WithEvents cbQR2Column As AsysExtendControl.AecComboBox
    Friend WithEvents cbQR3Column As AsysExtendControl.AecComboBox
    Friend WithEvents lblYubin As AsysExtendControl.AecLabel
    Friend WithEvents cbYubinColumn1 As AsysExtendControl.AecComboBox
    Friend WithEvents lblYubinColumn1 As AsysExtendControl.AecLabel
    Friend WithEvents lblYubinColumn2 As AsysExtendControl.AecLabel
    Friend WithEvents cbYubinColumn2 As AsysExtendControl.AecComboBox
    Friend WithEvents lblYubinColumn3 As AsysExtendControl.AecLabel
    Friend WithEvents cbYubinColumn3 As AsysExtendControl.AecComboBox
    Friend WithEvents cbYubinColumn4 As AsysExtendControl.AecComboBox
    Friend WithEvents lblYubinColumn4 As AsysExtendControl.AecLabel
End Class
