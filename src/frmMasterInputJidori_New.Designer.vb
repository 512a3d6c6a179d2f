Imports AsysExtendControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMasterInputJidori_New
    Inherits AefBase

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnFooter = New AsysExtendControl.AecPanel()
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.lblMei1 = New AsysExtendControl.AecLabel()
        Me.lblSei2 = New AsysExtendControl.AecLabel()
        Me.lblSei1 = New AsysExtendControl.AecLabel()
        Me.gbDisplayType = New AsysExtendControl.AecGroupBox()
        Me.rbPercent = New AsysExtendControl.AecRadioButton()
        Me.btnSizeChange = New AsysExtendControl.AecButton()
        Me.lblCharSize = New AsysExtendControl.AecLabel()
        Me.txtBaseSize = New AsysExtendControl.AecTextBox()
        Me.rbSize = New AsysExtendControl.AecRadioButton()
        Me.rbChar = New AsysExtendControl.AecRadioButton()
        Me.lblOverName44 = New AsysExtendControl.AecLabel()
        Me.cbJidoriMei = New AsysExtendControl.AecComboBox()
        Me.cbJidoriSeiAndMei = New AsysExtendControl.AecComboBox()
        Me.cbJidoriSei = New AsysExtendControl.AecComboBox()
        Me.txtJidoriName = New AsysExtendControl.AecTextBox()
        Me.lblName = New AsysExtendControl.AecLabel()
        Me.txtJidoriID = New AsysExtendControl.AecTextBox()
        Me.lblID = New AsysExtendControl.AecLabel()
        Me.pnMenu = New AsysExtendControl.AecPanel()
        Me.lblMasterName = New AsysExtendControl.AecLabel()
        Me.btnSave = New AsysExtendControl.AecButton()
        Me.dgvJidori = New AsysExtendControl.AecDataGridView()
        Me.lblMei2 = New AsysExtendControl.AecLabel()
        Me.txtJidoriSei = New AsysExtendControl.AecTextBox()
        Me.txtJidoriSeiAndMei = New AsysExtendControl.AecTextBox()
        Me.txtJidoriMei = New AsysExtendControl.AecTextBox()
        Me.lblSetting = New AsysExtendControl.AecLabel()
        Me.pnFooter.SuspendLayout()
        Me.gbDisplayType.SuspendLayout()
        Me.pnMenu.SuspendLayout()
        CType(Me.dgvJidori, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnFooter
        '
        Me.pnFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnFooter.BackColor = System.Drawing.Color.White
        Me.pnFooter.Controls.Add(Me.btnClose)
        Me.pnFooter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnFooter.Location = New System.Drawing.Point(0, 616)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(821, 48)
        Me.pnFooter.TabIndex = 205
        Me.pnFooter.ToolTipText = Nothing
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnClose.Image = Global.BizCardPro.My.Resources.Resources.btn_close
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.Location = New System.Drawing.Point(763, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'lblMei1
        '
        Me.lblMei1.AutoSize = True
        Me.lblMei1.DBColumn = Nothing
        Me.lblMei1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMei1.ForeColor = System.Drawing.Color.Black
        Me.lblMei1.Location = New System.Drawing.Point(253, 505)
        Me.lblMei1.Name = "lblMei1"
        Me.lblMei1.Size = New System.Drawing.Size(20, 18)
        Me.lblMei1.TabIndex = 204
        Me.lblMei1.Text = "名"
        Me.lblMei1.ToolTipText = Nothing
        '
        'lblSei2
        '
        Me.lblSei2.AutoSize = True
        Me.lblSei2.DBColumn = Nothing
        Me.lblSei2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSei2.ForeColor = System.Drawing.Color.Black
        Me.lblSei2.Location = New System.Drawing.Point(200, 505)
        Me.lblSei2.Name = "lblSei2"
        Me.lblSei2.Size = New System.Drawing.Size(20, 18)
        Me.lblSei2.TabIndex = 202
        Me.lblSei2.Text = "姓"
        Me.lblSei2.ToolTipText = Nothing
        '
        'lblSei1
        '
        Me.lblSei1.AutoSize = True
        Me.lblSei1.DBColumn = Nothing
        Me.lblSei1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSei1.ForeColor = System.Drawing.Color.Black
        Me.lblSei1.Location = New System.Drawing.Point(153, 505)
        Me.lblSei1.Name = "lblSei1"
        Me.lblSei1.Size = New System.Drawing.Size(20, 18)
        Me.lblSei1.TabIndex = 200
        Me.lblSei1.Text = "姓"
        Me.lblSei1.ToolTipText = Nothing
        '
        'gbDisplayType
        '
        Me.gbDisplayType.Controls.Add(Me.rbPercent)
        Me.gbDisplayType.Controls.Add(Me.btnSizeChange)
        Me.gbDisplayType.Controls.Add(Me.lblCharSize)
        Me.gbDisplayType.Controls.Add(Me.txtBaseSize)
        Me.gbDisplayType.Controls.Add(Me.rbSize)
        Me.gbDisplayType.Controls.Add(Me.rbChar)
        Me.gbDisplayType.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbDisplayType.Location = New System.Drawing.Point(604, 505)
        Me.gbDisplayType.Name = "gbDisplayType"
        Me.gbDisplayType.Size = New System.Drawing.Size(191, 47)
        Me.gbDisplayType.TabIndex = 108
        Me.gbDisplayType.TabStop = False
        Me.gbDisplayType.Text = "表示形式"
        Me.gbDisplayType.ToolTipText = Nothing
        '
        'rbPercent
        '
        Me.rbPercent.AutoSize = True
        Me.rbPercent.DBColumn = ""
        Me.rbPercent.DBValue = Nothing
        Me.rbPercent.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbPercent.InitValue = False
        Me.rbPercent.Location = New System.Drawing.Point(75, 19)
        Me.rbPercent.Name = "rbPercent"
        Me.rbPercent.NotInitialize = False
        Me.rbPercent.Size = New System.Drawing.Size(38, 22)
        Me.rbPercent.TabIndex = 5
        Me.rbPercent.Text = "%"
        Me.rbPercent.ToolTipText = Nothing
        Me.rbPercent.UseVisualStyleBackColor = True
        '
        'btnSizeChange
        '
        Me.btnSizeChange.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnSizeChange.Location = New System.Drawing.Point(197, 47)
        Me.btnSizeChange.Name = "btnSizeChange"
        Me.btnSizeChange.Size = New System.Drawing.Size(66, 23)
        Me.btnSizeChange.TabIndex = 4
        Me.btnSizeChange.Text = "表示変更"
        Me.btnSizeChange.ToolTipText = Nothing
        Me.btnSizeChange.UseVisualStyleBackColor = True
        Me.btnSizeChange.Visible = False
        '
        'lblCharSize
        '
        Me.lblCharSize.AutoSize = True
        Me.lblCharSize.DBColumn = Nothing
        Me.lblCharSize.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblCharSize.Location = New System.Drawing.Point(69, 50)
        Me.lblCharSize.Name = "lblCharSize"
        Me.lblCharSize.Size = New System.Drawing.Size(73, 18)
        Me.lblCharSize.TabIndex = 2
        Me.lblCharSize.Text = "1文字(mm)"
        Me.lblCharSize.ToolTipText = Nothing
        Me.lblCharSize.Visible = False
        '
        'txtBaseSize
        '
        Me.txtBaseSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBaseSize.ColumnName = ""
        Me.txtBaseSize.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtBaseSize.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.All
        Me.txtBaseSize.DBColumn = ""
        Me.txtBaseSize.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtBaseSize.InitValue = Nothing
        Me.txtBaseSize.Location = New System.Drawing.Point(142, 47)
        Me.txtBaseSize.Name = "txtBaseSize"
        Me.txtBaseSize.NotInitialize = False
        Me.txtBaseSize.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtBaseSize.Size = New System.Drawing.Size(50, 25)
        Me.txtBaseSize.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtBaseSize.TabIndex = 3
        Me.txtBaseSize.ToolTipText = Nothing
        Me.txtBaseSize.Visible = False
        '
        'rbSize
        '
        Me.rbSize.AutoSize = True
        Me.rbSize.DBColumn = ""
        Me.rbSize.DBValue = Nothing
        Me.rbSize.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbSize.InitValue = False
        Me.rbSize.Location = New System.Drawing.Point(119, 19)
        Me.rbSize.Name = "rbSize"
        Me.rbSize.NotInitialize = False
        Me.rbSize.Size = New System.Drawing.Size(50, 22)
        Me.rbSize.TabIndex = 1
        Me.rbSize.Text = "mm"
        Me.rbSize.ToolTipText = Nothing
        Me.rbSize.UseVisualStyleBackColor = True
        '
        'rbChar
        '
        Me.rbChar.AutoSize = True
        Me.rbChar.Checked = True
        Me.rbChar.DBColumn = ""
        Me.rbChar.DBValue = Nothing
        Me.rbChar.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbChar.InitValue = False
        Me.rbChar.Location = New System.Drawing.Point(7, 19)
        Me.rbChar.Name = "rbChar"
        Me.rbChar.NotInitialize = False
        Me.rbChar.Size = New System.Drawing.Size(62, 22)
        Me.rbChar.TabIndex = 0
        Me.rbChar.TabStop = True
        Me.rbChar.Text = "文字数"
        Me.rbChar.ToolTipText = Nothing
        Me.rbChar.UseVisualStyleBackColor = True
        '
        'lblOverName44
        '
        Me.lblOverName44.AutoSize = True
        Me.lblOverName44.DBColumn = Nothing
        Me.lblOverName44.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOverName44.Location = New System.Drawing.Point(29, 529)
        Me.lblOverName44.Name = "lblOverName44"
        Me.lblOverName44.Size = New System.Drawing.Size(118, 18)
        Me.lblOverName44.TabIndex = 195
        Me.lblOverName44.Text = "姓4名4を超える場合"
        Me.lblOverName44.ToolTipText = Nothing
        '
        'cbJidoriMei
        '
        Me.cbJidoriMei.BackColor = System.Drawing.SystemColors.Window
        Me.cbJidoriMei.BorderColor = System.Drawing.Color.LightGray
        Me.cbJidoriMei.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbJidoriMei.BorderWidth = 1
        Me.cbJidoriMei.ColumnName = ""
        Me.cbJidoriMei.DBColumn = ""
        Me.cbJidoriMei.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbJidoriMei.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbJidoriMei.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbJidoriMei.FormattingEnabled = True
        Me.cbJidoriMei.InitValue = Nothing
        Me.cbJidoriMei.Location = New System.Drawing.Point(264, 526)
        Me.cbJidoriMei.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Enable
        Me.cbJidoriMei.Name = "cbJidoriMei"
        Me.cbJidoriMei.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.None
        Me.cbJidoriMei.Size = New System.Drawing.Size(45, 26)
        Me.cbJidoriMei.TabIndex = 198
        Me.cbJidoriMei.ToolTipText = Nothing
        '
        'cbJidoriSeiAndMei
        '
        Me.cbJidoriSeiAndMei.BackColor = System.Drawing.Color.LightYellow
        Me.cbJidoriSeiAndMei.BorderColor = System.Drawing.Color.LightGray
        Me.cbJidoriSeiAndMei.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbJidoriSeiAndMei.BorderWidth = 1
        Me.cbJidoriSeiAndMei.ColumnName = ""
        Me.cbJidoriSeiAndMei.DBColumn = ""
        Me.cbJidoriSeiAndMei.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbJidoriSeiAndMei.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbJidoriSeiAndMei.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbJidoriSeiAndMei.FormattingEnabled = True
        Me.cbJidoriSeiAndMei.InitValue = Nothing
        Me.cbJidoriSeiAndMei.Location = New System.Drawing.Point(213, 526)
        Me.cbJidoriSeiAndMei.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Enable
        Me.cbJidoriSeiAndMei.Name = "cbJidoriSeiAndMei"
        Me.cbJidoriSeiAndMei.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.None
        Me.cbJidoriSeiAndMei.Size = New System.Drawing.Size(45, 26)
        Me.cbJidoriSeiAndMei.TabIndex = 197
        Me.cbJidoriSeiAndMei.ToolTipText = Nothing
        '
        'cbJidoriSei
        '
        Me.cbJidoriSei.BackColor = System.Drawing.SystemColors.Window
        Me.cbJidoriSei.BorderColor = System.Drawing.Color.LightGray
        Me.cbJidoriSei.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbJidoriSei.BorderWidth = 1
        Me.cbJidoriSei.ColumnName = ""
        Me.cbJidoriSei.DBColumn = ""
        Me.cbJidoriSei.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbJidoriSei.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbJidoriSei.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbJidoriSei.FormattingEnabled = True
        Me.cbJidoriSei.InitValue = Nothing
        Me.cbJidoriSei.Location = New System.Drawing.Point(162, 526)
        Me.cbJidoriSei.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Enable
        Me.cbJidoriSei.Name = "cbJidoriSei"
        Me.cbJidoriSei.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.None
        Me.cbJidoriSei.Size = New System.Drawing.Size(45, 26)
        Me.cbJidoriSei.TabIndex = 196
        Me.cbJidoriSei.ToolTipText = Nothing
        '
        'txtJidoriName
        '
        Me.txtJidoriName.BackColor = System.Drawing.Color.White
        Me.txtJidoriName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJidoriName.ColumnName = "名称"
        Me.txtJidoriName.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtJidoriName.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.All
        Me.txtJidoriName.DBColumn = "sData"
        Me.txtJidoriName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtJidoriName.InitValue = Nothing
        Me.txtJidoriName.Location = New System.Drawing.Point(78, 105)
        Me.txtJidoriName.MaxLength = 100
        Me.txtJidoriName.Name = "txtJidoriName"
        Me.txtJidoriName.NotInitialize = False
        Me.txtJidoriName.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Necessaly
        Me.txtJidoriName.Size = New System.Drawing.Size(717, 25)
        Me.txtJidoriName.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtJidoriName.TabIndex = 107
        Me.txtJidoriName.ToolTipText = Nothing
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.DBColumn = Nothing
        Me.lblName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblName.Location = New System.Drawing.Point(28, 108)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(32, 18)
        Me.lblName.TabIndex = 106
        Me.lblName.Text = "名称"
        Me.lblName.ToolTipText = Nothing
        '
        'txtJidoriID
        '
        Me.txtJidoriID.BackColor = System.Drawing.Color.White
        Me.txtJidoriID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJidoriID.ColumnName = "ID"
        Me.txtJidoriID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtJidoriID.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.All
        Me.txtJidoriID.DBColumn = "sData"
        Me.txtJidoriID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtJidoriID.InitValue = Nothing
        Me.txtJidoriID.Location = New System.Drawing.Point(78, 74)
        Me.txtJidoriID.Name = "txtJidoriID"
        Me.txtJidoriID.NotInitialize = False
        Me.txtJidoriID.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Necessaly
        Me.txtJidoriID.Size = New System.Drawing.Size(50, 25)
        Me.txtJidoriID.String_Type = AsysExtendControl.AecTextBox.emStringType.Number
        Me.txtJidoriID.TabIndex = 105
        Me.txtJidoriID.ToolTipText = Nothing
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.DBColumn = Nothing
        Me.lblID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblID.Location = New System.Drawing.Point(28, 77)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(22, 18)
        Me.lblID.TabIndex = 104
        Me.lblID.Text = "ID"
        Me.lblID.ToolTipText = Nothing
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
        Me.pnMenu.Size = New System.Drawing.Size(821, 63)
        Me.pnMenu.TabIndex = 103
        Me.pnMenu.ToolTipText = Nothing
        '
        'lblMasterName
        '
        Me.lblMasterName.AutoSize = True
        Me.lblMasterName.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.lblMasterName.DBColumn = Nothing
        Me.lblMasterName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMasterName.ForeColor = System.Drawing.Color.White
        Me.lblMasterName.Location = New System.Drawing.Point(28, 23)
        Me.lblMasterName.Name = "lblMasterName"
        Me.lblMasterName.Size = New System.Drawing.Size(44, 18)
        Me.lblMasterName.TabIndex = 0
        Me.lblMasterName.Text = "字取り"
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
        Me.btnSave.Image = Global.BizCardPro.My.Resources.Resources.icon_save
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.Location = New System.Drawing.Point(751, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(60, 56)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "保存"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSave.ToolTipText = Nothing
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'dgvJidori
        '
        Me.dgvJidori.AllowUserToAddRows = False
        Me.dgvJidori.AllowUserToResizeColumns = False
        Me.dgvJidori.AllowUserToResizeRows = False
        Me.dgvJidori.BackgroundColor = System.Drawing.Color.White
        Me.dgvJidori.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvJidori.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.dgvJidori.Location = New System.Drawing.Point(32, 152)
        Me.dgvJidori.Name = "dgvJidori"
        Me.dgvJidori.RowTemplate.Height = 21
        Me.dgvJidori.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvJidori.Size = New System.Drawing.Size(763, 339)
        Me.dgvJidori.TabIndex = 206
        Me.dgvJidori.ToolTipText = Nothing
        '
        'lblMei2
        '
        Me.lblMei2.AutoSize = True
        Me.lblMei2.DBColumn = Nothing
        Me.lblMei2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMei2.ForeColor = System.Drawing.Color.Black
        Me.lblMei2.Location = New System.Drawing.Point(300, 505)
        Me.lblMei2.Name = "lblMei2"
        Me.lblMei2.Size = New System.Drawing.Size(20, 18)
        Me.lblMei2.TabIndex = 207
        Me.lblMei2.Text = "名"
        Me.lblMei2.ToolTipText = Nothing
        '
        'txtJidoriSei
        '
        Me.txtJidoriSei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJidoriSei.ColumnName = ""
        Me.txtJidoriSei.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtJidoriSei.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.All
        Me.txtJidoriSei.DBColumn = ""
        Me.txtJidoriSei.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtJidoriSei.InitValue = ""
        Me.txtJidoriSei.Location = New System.Drawing.Point(162, 526)
        Me.txtJidoriSei.Name = "txtJidoriSei"
        Me.txtJidoriSei.NotInitialize = False
        Me.txtJidoriSei.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtJidoriSei.Size = New System.Drawing.Size(45, 25)
        Me.txtJidoriSei.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtJidoriSei.TabIndex = 208
        Me.txtJidoriSei.ToolTipText = ""
        '
        'txtJidoriSeiAndMei
        '
        Me.txtJidoriSeiAndMei.BackColor = System.Drawing.Color.LightYellow
        Me.txtJidoriSeiAndMei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJidoriSeiAndMei.ColumnName = ""
        Me.txtJidoriSeiAndMei.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtJidoriSeiAndMei.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.All
        Me.txtJidoriSeiAndMei.DBColumn = ""
        Me.txtJidoriSeiAndMei.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtJidoriSeiAndMei.InitValue = ""
        Me.txtJidoriSeiAndMei.Location = New System.Drawing.Point(213, 526)
        Me.txtJidoriSeiAndMei.Name = "txtJidoriSeiAndMei"
        Me.txtJidoriSeiAndMei.NotInitialize = False
        Me.txtJidoriSeiAndMei.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtJidoriSeiAndMei.Size = New System.Drawing.Size(45, 25)
        Me.txtJidoriSeiAndMei.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtJidoriSeiAndMei.TabIndex = 209
        Me.txtJidoriSeiAndMei.ToolTipText = ""
        '
        'txtJidoriMei
        '
        Me.txtJidoriMei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJidoriMei.ColumnName = ""
        Me.txtJidoriMei.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtJidoriMei.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.All
        Me.txtJidoriMei.DBColumn = ""
        Me.txtJidoriMei.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtJidoriMei.InitValue = ""
        Me.txtJidoriMei.Location = New System.Drawing.Point(264, 526)
        Me.txtJidoriMei.Name = "txtJidoriMei"
        Me.txtJidoriMei.NotInitialize = False
        Me.txtJidoriMei.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtJidoriMei.Size = New System.Drawing.Size(45, 25)
        Me.txtJidoriMei.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtJidoriMei.TabIndex = 210
        Me.txtJidoriMei.ToolTipText = ""
        '
        'lblSetting
        '
        Me.lblSetting.AutoSize = True
        Me.lblSetting.DBColumn = Nothing
        Me.lblSetting.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSetting.Location = New System.Drawing.Point(326, 505)
        Me.lblSetting.Name = "lblSetting"
        Me.lblSetting.Size = New System.Drawing.Size(32, 18)
        Me.lblSetting.TabIndex = 211
        Me.lblSetting.Text = "説明"
        Me.lblSetting.ToolTipText = Nothing
        '
        'frmMasterInputJidori_New
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(821, 664)
        Me.Controls.Add(Me.lblSetting)
        Me.Controls.Add(Me.txtJidoriMei)
        Me.Controls.Add(Me.txtJidoriSeiAndMei)
        Me.Controls.Add(Me.txtJidoriSei)
        Me.Controls.Add(Me.lblMei2)
        Me.Controls.Add(Me.dgvJidori)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.lblMei1)
        Me.Controls.Add(Me.lblSei2)
        Me.Controls.Add(Me.lblSei1)
        Me.Controls.Add(Me.gbDisplayType)
        Me.Controls.Add(Me.lblOverName44)
        Me.Controls.Add(Me.cbJidoriMei)
        Me.Controls.Add(Me.cbJidoriSeiAndMei)
        Me.Controls.Add(Me.cbJidoriSei)
        Me.Controls.Add(Me.txtJidoriName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtJidoriID)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.pnMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmMasterInputJidori_New"
        Me.ShowInTaskbar = False
        Me.Text = "マスタ登録"
        Me.pnFooter.ResumeLayout(False)
        Me.gbDisplayType.ResumeLayout(False)
        Me.gbDisplayType.PerformLayout()
        Me.pnMenu.ResumeLayout(False)
        Me.pnMenu.PerformLayout()
        CType(Me.dgvJidori, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnFooter As AsysExtendControl.AecPanel
    Friend WithEvents btnClose As AsysExtendControl.AecButton
    Friend WithEvents lblMei1 As AsysExtendControl.AecLabel
    Friend WithEvents lblSei2 As AsysExtendControl.AecLabel
    Friend WithEvents lblSei1 As AsysExtendControl.AecLabel
    Friend WithEvents gbDisplayType As AsysExtendControl.AecGroupBox
    Friend WithEvents btnSizeChange As AsysExtendControl.AecButton
    Friend WithEvents lblCharSize As AsysExtendControl.AecLabel
    Friend WithEvents txtBaseSize As AsysExtendControl.AecTextBox
    Friend WithEvents rbSize As AsysExtendControl.AecRadioButton
    Friend WithEvents rbChar As AsysExtendControl.AecRadioButton
    Friend WithEvents lblOverName44 As AsysExtendControl.AecLabel
    Friend WithEvents cbJidoriMei As AsysExtendControl.AecComboBox
    Friend WithEvents cbJidoriSeiAndMei As AsysExtendControl.AecComboBox
    Friend WithEvents cbJidoriSei As AsysExtendControl.AecComboBox
    Friend WithEvents txtJidoriName As AsysExtendControl.AecTextBox
    Friend WithEvents lblName As AsysExtendControl.AecLabel
    Friend WithEvents txtJidoriID As AsysExtendControl.AecTextBox
    Friend WithEvents lblID As AsysExtendControl.AecLabel
    Friend WithEvents pnMenu As AsysExtendControl.AecPanel
    Friend WithEvents lblMasterName As AsysExtendControl.AecLabel
    Friend WithEvents btnSave As AsysExtendControl.AecButton
    Friend WithEvents dgvJidori As AsysExtendControl.AecDataGridView
    Friend WithEvents lblMei2 As AsysExtendControl.AecLabel
    Friend WithEvents rbPercent As AsysExtendControl.AecRadioButton
    Friend WithEvents txtJidoriSei As AsysExtendControl.AecTextBox
    Friend WithEvents txtJidoriSeiAndMei As AsysExtendControl.AecTextBox
    Friend WithEvents txtJidoriMei As AsysExtendControl.AecTextBox
    Friend WithEvents lblSetting As AsysExtendControl.AecLabel
End Class
