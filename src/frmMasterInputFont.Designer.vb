<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterInputFont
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
        Me.lblMasterName = New AsysExtendControl.AecLabel()
        Me.btnSave = New AsysExtendControl.AecButton()
        Me.chkUnderline = New AsysExtendControl.AecCheckBox()
        Me.chkBold = New AsysExtendControl.AecCheckBox()
        Me.chkItalic = New AsysExtendControl.AecCheckBox()
        Me.btnLastNo = New AsysExtendControl.AecButton()
        Me.cbWindowsFont = New AsysExtendControl.AecComboBox()
        Me.lblWindowsFont = New AsysExtendControl.AecLabel()
        Me.txtFontName = New AsysExtendControl.AecTextBox()
        Me.lblName = New AsysExtendControl.AecLabel()
        Me.txtFontID = New AsysExtendControl.AecTextBox()
        Me.lblFontNo = New AsysExtendControl.AecLabel()
        Me.pnFooter = New AsysExtendControl.AecPanel()
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.txtGaijiPath = New AsysExtendControl.AecTextBox()
        Me.lblGaijiPath = New AsysExtendControl.AecLabel()
        Me.btnRefGaiji = New AsysExtendControl.AecButton()
        Me.txtPDFFontName = New AsysExtendControl.AecTextBox()
        Me.txtFontPath = New AsysExtendControl.AecTextBox()
        Me.lblFontPath = New AsysExtendControl.AecLabel()
        Me.lblGaijiRange = New AsysExtendControl.AecLabel()
        Me.txtGaijiRangeFrom = New AsysExtendControl.AecTextBox()
        Me.lblGaijiRangeFrom = New AsysExtendControl.AecLabel()
        Me.lblGaijiRangeTo = New AsysExtendControl.AecLabel()
        Me.txtGaijiRangeTo = New AsysExtendControl.AecTextBox()
        Me.pnMenu.SuspendLayout()
        Me.pnFooter.SuspendLayout()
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
        Me.pnMenu.Size = New System.Drawing.Size(757, 73)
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
        Me.lblMasterName.Location = New System.Drawing.Point(28, 28)
        Me.lblMasterName.Name = "lblMasterName"
        Me.lblMasterName.Size = New System.Drawing.Size(56, 18)
        Me.lblMasterName.TabIndex = 0
        Me.lblMasterName.Text = "フォント"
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
        Me.btnSave.Location = New System.Drawing.Point(687, 7)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(60, 56)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "保存"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSave.ToolTipText = Nothing
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'chkUnderline
        '
        Me.chkUnderline.AutoSize = True
        Me.chkUnderline.DBColumn = ""
        Me.chkUnderline.DBValue = Nothing
        Me.chkUnderline.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkUnderline.InitValue = False
        Me.chkUnderline.Location = New System.Drawing.Point(347, 101)
        Me.chkUnderline.Name = "chkUnderline"
        Me.chkUnderline.Size = New System.Drawing.Size(36, 22)
        Me.chkUnderline.TabIndex = 6
        Me.chkUnderline.Text = "U"
        Me.chkUnderline.ToolTipText = Nothing
        Me.chkUnderline.UseVisualStyleBackColor = True
        '
        'chkBold
        '
        Me.chkBold.AutoSize = True
        Me.chkBold.DBColumn = ""
        Me.chkBold.DBValue = Nothing
        Me.chkBold.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkBold.InitValue = False
        Me.chkBold.Location = New System.Drawing.Point(307, 101)
        Me.chkBold.Name = "chkBold"
        Me.chkBold.Size = New System.Drawing.Size(36, 22)
        Me.chkBold.TabIndex = 5
        Me.chkBold.Text = "B"
        Me.chkBold.ToolTipText = Nothing
        Me.chkBold.UseVisualStyleBackColor = True
        '
        'chkItalic
        '
        Me.chkItalic.AutoSize = True
        Me.chkItalic.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkItalic.DBColumn = ""
        Me.chkItalic.DBValue = Nothing
        Me.chkItalic.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkItalic.InitValue = False
        Me.chkItalic.Location = New System.Drawing.Point(269, 101)
        Me.chkItalic.Name = "chkItalic"
        Me.chkItalic.Size = New System.Drawing.Size(32, 22)
        Me.chkItalic.TabIndex = 4
        Me.chkItalic.Text = "I"
        Me.chkItalic.ToolTipText = Nothing
        Me.chkItalic.UseVisualStyleBackColor = True
        '
        'btnLastNo
        '
        Me.btnLastNo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnLastNo.Location = New System.Drawing.Point(187, 101)
        Me.btnLastNo.Name = "btnLastNo"
        Me.btnLastNo.Size = New System.Drawing.Size(67, 23)
        Me.btnLastNo.TabIndex = 3
        Me.btnLastNo.Text = "最終番号"
        Me.btnLastNo.ToolTipText = Nothing
        Me.btnLastNo.UseVisualStyleBackColor = True
        '
        'cbWindowsFont
        '
        Me.cbWindowsFont.BorderColor = System.Drawing.Color.LightGray
        Me.cbWindowsFont.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbWindowsFont.BorderWidth = 1
        Me.cbWindowsFont.ColumnName = "Windowsフォント名"
        Me.cbWindowsFont.DBColumn = ""
        Me.cbWindowsFont.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbWindowsFont.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbWindowsFont.FormattingEnabled = True
        Me.cbWindowsFont.InitValue = Nothing
        Me.cbWindowsFont.Location = New System.Drawing.Point(133, 162)
        Me.cbWindowsFont.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.None
        Me.cbWindowsFont.Name = "cbWindowsFont"
        Me.cbWindowsFont.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.TRUE
        Me.cbWindowsFont.Size = New System.Drawing.Size(592, 26)
        Me.cbWindowsFont.TabIndex = 10
        Me.cbWindowsFont.ToolTipText = Nothing
        '
        'lblWindowsFont
        '
        Me.lblWindowsFont.AutoSize = True
        Me.lblWindowsFont.DBColumn = Nothing
        Me.lblWindowsFont.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblWindowsFont.Location = New System.Drawing.Point(12, 165)
        Me.lblWindowsFont.Name = "lblWindowsFont"
        Me.lblWindowsFont.Size = New System.Drawing.Size(108, 18)
        Me.lblWindowsFont.TabIndex = 9
        Me.lblWindowsFont.Text = "Windowsフォント"
        Me.lblWindowsFont.ToolTipText = Nothing
        '
        'txtFontName
        '
        Me.txtFontName.BackColor = System.Drawing.Color.White
        Me.txtFontName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFontName.ColumnName = "名称"
        Me.txtFontName.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtFontName.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.NONE
        Me.txtFontName.DBColumn = "sName"
        Me.txtFontName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtFontName.InitValue = Nothing
        Me.txtFontName.Location = New System.Drawing.Point(133, 131)
        Me.txtFontName.MaxLength = 100
        Me.txtFontName.Name = "txtFontName"
        Me.txtFontName.NotInitialize = False
        Me.txtFontName.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.TRUE
        Me.txtFontName.Size = New System.Drawing.Size(592, 25)
        Me.txtFontName.String_Type = AsysExtendControl.AecTextBox.emStringType.NONE
        Me.txtFontName.TabIndex = 8
        Me.txtFontName.ToolTipText = Nothing
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.DBColumn = Nothing
        Me.lblName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblName.Location = New System.Drawing.Point(88, 133)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(32, 18)
        Me.lblName.TabIndex = 7
        Me.lblName.Text = "名称"
        Me.lblName.ToolTipText = Nothing
        '
        'txtFontID
        '
        Me.txtFontID.BackColor = System.Drawing.Color.White
        Me.txtFontID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFontID.ColumnName = "フォント番号"
        Me.txtFontID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtFontID.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.NONE
        Me.txtFontID.DBColumn = "lID"
        Me.txtFontID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtFontID.InitValue = Nothing
        Me.txtFontID.Location = New System.Drawing.Point(133, 100)
        Me.txtFontID.MaxLength = 10
        Me.txtFontID.Name = "txtFontID"
        Me.txtFontID.NotInitialize = False
        Me.txtFontID.ReadOnly = True
        Me.txtFontID.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.TRUE
        Me.txtFontID.Size = New System.Drawing.Size(50, 25)
        Me.txtFontID.String_Type = AsysExtendControl.AecTextBox.emStringType.NUMERIC
        Me.txtFontID.TabIndex = 2
        Me.txtFontID.ToolTipText = Nothing
        '
        'lblFontNo
        '
        Me.lblFontNo.AutoSize = True
        Me.lblFontNo.DBColumn = Nothing
        Me.lblFontNo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblFontNo.Location = New System.Drawing.Point(40, 103)
        Me.lblFontNo.Name = "lblFontNo"
        Me.lblFontNo.Size = New System.Drawing.Size(80, 18)
        Me.lblFontNo.TabIndex = 1
        Me.lblFontNo.Text = "フォント番号"
        Me.lblFontNo.ToolTipText = Nothing
        '
        'pnFooter
        '
        Me.pnFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnFooter.BackColor = System.Drawing.Color.White
        Me.pnFooter.Controls.Add(Me.btnClose)
        Me.pnFooter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnFooter.Location = New System.Drawing.Point(0, 298)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(757, 48)
        Me.pnFooter.TabIndex = 11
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
        Me.btnClose.Location = New System.Drawing.Point(699, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'txtGaijiPath
        '
        Me.txtGaijiPath.BackColor = System.Drawing.Color.White
        Me.txtGaijiPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGaijiPath.ColumnName = "外字ファイルパス"
        Me.txtGaijiPath.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtGaijiPath.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.NONE
        Me.txtGaijiPath.DBColumn = ""
        Me.txtGaijiPath.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtGaijiPath.InitValue = Nothing
        Me.txtGaijiPath.Location = New System.Drawing.Point(133, 225)
        Me.txtGaijiPath.MaxLength = 200
        Me.txtGaijiPath.Name = "txtGaijiPath"
        Me.txtGaijiPath.NotInitialize = False
        Me.txtGaijiPath.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NONE
        Me.txtGaijiPath.Size = New System.Drawing.Size(534, 25)
        Me.txtGaijiPath.String_Type = AsysExtendControl.AecTextBox.emStringType.NONE
        Me.txtGaijiPath.TabIndex = 16
        Me.txtGaijiPath.ToolTipText = Nothing
        '
        'lblGaijiPath
        '
        Me.lblGaijiPath.AutoSize = True
        Me.lblGaijiPath.DBColumn = Nothing
        Me.lblGaijiPath.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaijiPath.Location = New System.Drawing.Point(16, 227)
        Me.lblGaijiPath.Name = "lblGaijiPath"
        Me.lblGaijiPath.Size = New System.Drawing.Size(104, 18)
        Me.lblGaijiPath.TabIndex = 15
        Me.lblGaijiPath.Text = "外字ファイルパス"
        Me.lblGaijiPath.ToolTipText = Nothing
        '
        'btnRefGaiji
        '
        Me.btnRefGaiji.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnRefGaiji.Location = New System.Drawing.Point(673, 225)
        Me.btnRefGaiji.Name = "btnRefGaiji"
        Me.btnRefGaiji.Size = New System.Drawing.Size(52, 23)
        Me.btnRefGaiji.TabIndex = 17
        Me.btnRefGaiji.Text = "参照"
        Me.btnRefGaiji.ToolTipText = Nothing
        Me.btnRefGaiji.UseVisualStyleBackColor = True
        '
        'txtPDFFontName
        '
        Me.txtPDFFontName.BackColor = System.Drawing.Color.White
        Me.txtPDFFontName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPDFFontName.ColumnName = "PDFフォント名"
        Me.txtPDFFontName.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPDFFontName.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.NONE
        Me.txtPDFFontName.DBColumn = "sOutFont"
        Me.txtPDFFontName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPDFFontName.InitValue = Nothing
        Me.txtPDFFontName.Location = New System.Drawing.Point(133, 194)
        Me.txtPDFFontName.MaxLength = 100
        Me.txtPDFFontName.Name = "txtPDFFontName"
        Me.txtPDFFontName.NotInitialize = False
        Me.txtPDFFontName.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NONE
        Me.txtPDFFontName.Size = New System.Drawing.Size(592, 25)
        Me.txtPDFFontName.String_Type = AsysExtendControl.AecTextBox.emStringType.NONE
        Me.txtPDFFontName.TabIndex = 12
        Me.txtPDFFontName.ToolTipText = Nothing
        Me.txtPDFFontName.Visible = False
        '
        'txtFontPath
        '
        Me.txtFontPath.BackColor = System.Drawing.Color.White
        Me.txtFontPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFontPath.ColumnName = "フォントパス"
        Me.txtFontPath.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtFontPath.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.NONE
        Me.txtFontPath.DBColumn = ""
        Me.txtFontPath.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtFontPath.InitValue = Nothing
        Me.txtFontPath.Location = New System.Drawing.Point(133, 194)
        Me.txtFontPath.MaxLength = 200
        Me.txtFontPath.Name = "txtFontPath"
        Me.txtFontPath.NotInitialize = False
        Me.txtFontPath.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NONE
        Me.txtFontPath.Size = New System.Drawing.Size(592, 25)
        Me.txtFontPath.String_Type = AsysExtendControl.AecTextBox.emStringType.NONE
        Me.txtFontPath.TabIndex = 14
        Me.txtFontPath.ToolTipText = Nothing
        '
        'lblFontPath
        '
        Me.lblFontPath.AutoSize = True
        Me.lblFontPath.DBColumn = Nothing
        Me.lblFontPath.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblFontPath.Location = New System.Drawing.Point(39, 196)
        Me.lblFontPath.Name = "lblFontPath"
        Me.lblFontPath.Size = New System.Drawing.Size(80, 18)
        Me.lblFontPath.TabIndex = 13
        Me.lblFontPath.Text = "フォントパス"
        Me.lblFontPath.ToolTipText = Nothing
        '
        'lblGaijiRange
        '
        Me.lblGaijiRange.AutoSize = True
        Me.lblGaijiRange.DBColumn = Nothing
        Me.lblGaijiRange.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaijiRange.Location = New System.Drawing.Point(64, 259)
        Me.lblGaijiRange.Name = "lblGaijiRange"
        Me.lblGaijiRange.Size = New System.Drawing.Size(56, 18)
        Me.lblGaijiRange.TabIndex = 18
        Me.lblGaijiRange.Text = "外字範囲"
        Me.lblGaijiRange.ToolTipText = Nothing
        '
        'txtGaijiRangeFrom
        '
        Me.txtGaijiRangeFrom.BackColor = System.Drawing.Color.White
        Me.txtGaijiRangeFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGaijiRangeFrom.ColumnName = "外字範囲From"
        Me.txtGaijiRangeFrom.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtGaijiRangeFrom.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.NONE
        Me.txtGaijiRangeFrom.DBColumn = ""
        Me.txtGaijiRangeFrom.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtGaijiRangeFrom.InitValue = Nothing
        Me.txtGaijiRangeFrom.Location = New System.Drawing.Point(158, 256)
        Me.txtGaijiRangeFrom.MaxLength = 6
        Me.txtGaijiRangeFrom.Name = "txtGaijiRangeFrom"
        Me.txtGaijiRangeFrom.NotInitialize = False
        Me.txtGaijiRangeFrom.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NONE
        Me.txtGaijiRangeFrom.Size = New System.Drawing.Size(53, 25)
        Me.txtGaijiRangeFrom.String_Type = AsysExtendControl.AecTextBox.emStringType.NUMERIC_HANKAKU
        Me.txtGaijiRangeFrom.TabIndex = 19
        Me.txtGaijiRangeFrom.ToolTipText = Nothing
        '
        'lblGaijiRangeFrom
        '
        Me.lblGaijiRangeFrom.AutoSize = True
        Me.lblGaijiRangeFrom.DBColumn = Nothing
        Me.lblGaijiRangeFrom.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaijiRangeFrom.Location = New System.Drawing.Point(130, 259)
        Me.lblGaijiRangeFrom.Name = "lblGaijiRangeFrom"
        Me.lblGaijiRangeFrom.Size = New System.Drawing.Size(27, 18)
        Me.lblGaijiRangeFrom.TabIndex = 20
        Me.lblGaijiRangeFrom.Text = "U+"
        Me.lblGaijiRangeFrom.ToolTipText = Nothing
        '
        'lblGaijiRangeTo
        '
        Me.lblGaijiRangeTo.AutoSize = True
        Me.lblGaijiRangeTo.DBColumn = Nothing
        Me.lblGaijiRangeTo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaijiRangeTo.Location = New System.Drawing.Point(213, 259)
        Me.lblGaijiRangeTo.Name = "lblGaijiRangeTo"
        Me.lblGaijiRangeTo.Size = New System.Drawing.Size(51, 18)
        Me.lblGaijiRangeTo.TabIndex = 22
        Me.lblGaijiRangeTo.Text = "～　U+"
        Me.lblGaijiRangeTo.ToolTipText = Nothing
        '
        'txtGaijiRangeTo
        '
        Me.txtGaijiRangeTo.BackColor = System.Drawing.Color.White
        Me.txtGaijiRangeTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGaijiRangeTo.ColumnName = "外字範囲To"
        Me.txtGaijiRangeTo.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtGaijiRangeTo.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.NONE
        Me.txtGaijiRangeTo.DBColumn = ""
        Me.txtGaijiRangeTo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtGaijiRangeTo.InitValue = Nothing
        Me.txtGaijiRangeTo.Location = New System.Drawing.Point(265, 256)
        Me.txtGaijiRangeTo.MaxLength = 6
        Me.txtGaijiRangeTo.Name = "txtGaijiRangeTo"
        Me.txtGaijiRangeTo.NotInitialize = False
        Me.txtGaijiRangeTo.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NONE
        Me.txtGaijiRangeTo.Size = New System.Drawing.Size(53, 25)
        Me.txtGaijiRangeTo.String_Type = AsysExtendControl.AecTextBox.emStringType.NUMERIC_HANKAKU
        Me.txtGaijiRangeTo.TabIndex = 21
        Me.txtGaijiRangeTo.ToolTipText = Nothing
        '
        'frmMasterInputFont
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(755, 346)
        Me.Controls.Add(Me.lblGaijiRangeTo)
        Me.Controls.Add(Me.txtGaijiRangeTo)
        Me.Controls.Add(Me.lblGaijiRangeFrom)
        Me.Controls.Add(Me.txtGaijiRangeFrom)
        Me.Controls.Add(Me.lblGaijiRange)
        Me.Controls.Add(Me.txtFontPath)
        Me.Controls.Add(Me.lblFontPath)
        Me.Controls.Add(Me.txtPDFFontName)
        Me.Controls.Add(Me.btnRefGaiji)
        Me.Controls.Add(Me.txtGaijiPath)
        Me.Controls.Add(Me.lblGaijiPath)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.chkUnderline)
        Me.Controls.Add(Me.chkBold)
        Me.Controls.Add(Me.chkItalic)
        Me.Controls.Add(Me.btnLastNo)
        Me.Controls.Add(Me.cbWindowsFont)
        Me.Controls.Add(Me.lblWindowsFont)
        Me.Controls.Add(Me.txtFontName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtFontID)
        Me.Controls.Add(Me.lblFontNo)
        Me.Controls.Add(Me.pnMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMasterInputFont"
        Me.ShowInTaskbar = False
        Me.Text = "マスタ登録"
        Me.pnMenu.ResumeLayout(False)
        Me.pnMenu.PerformLayout()
        Me.pnFooter.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnMenu As AsysExtendControl.AecPanel
    Friend WithEvents lblMasterName As AsysExtendControl.AecLabel
    Friend WithEvents btnSave As AsysExtendControl.AecButton
    Friend WithEvents chkUnderline As AsysExtendControl.AecCheckBox
    Friend WithEvents chkBold As AsysExtendControl.AecCheckBox
    Friend WithEvents chkItalic As AsysExtendControl.AecCheckBox
    Friend WithEvents btnLastNo As AsysExtendControl.AecButton
    Friend WithEvents cbWindowsFont As AsysExtendControl.AecComboBox
    Friend WithEvents lblWindowsFont As AsysExtendControl.AecLabel
    Friend WithEvents txtFontName As AsysExtendControl.AecTextBox
    Friend WithEvents lblName As AsysExtendControl.AecLabel
    Friend WithEvents txtFontID As AsysExtendControl.AecTextBox
    Friend WithEvents lblFontNo As AsysExtendControl.AecLabel
    Friend WithEvents pnFooter As AsysExtendControl.AecPanel
    Friend WithEvents btnClose As AsysExtendControl.AecButton
    Friend WithEvents txtGaijiPath As AsysExtendControl.AecTextBox
    Friend WithEvents lblGaijiPath As AsysExtendControl.AecLabel
    Friend WithEvents btnRefGaiji As AsysExtendControl.AecButton
    Friend WithEvents txtPDFFontName As AsysExtendControl.AecTextBox
    Friend WithEvents txtFontPath As AsysExtendControl.AecTextBox
    Friend WithEvents lblFontPath As AsysExtendControl.AecLabel
    Friend WithEvents lblGaijiRange As AsysExtendControl.AecLabel
    Friend WithEvents txtGaijiRangeFrom As AsysExtendControl.AecTextBox
    Friend WithEvents lblGaijiRangeFrom As AsysExtendControl.AecLabel
    Friend WithEvents lblGaijiRangeTo As AsysExtendControl.AecLabel
    Friend WithEvents txtGaijiRangeTo As AsysExtendControl.AecTextBox
End Class
