<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMasterInputBunrui1
    Inherits AsysExtendControl.AefBase

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pnMenu = New AsysExtendControl.AecPanel()
        Me.lblMasterName = New AsysExtendControl.AecLabel()
        Me.btnSave = New AsysExtendControl.AecButton()
        Me.pnFooter = New AsysExtendControl.AecPanel()
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.txtGaijiCode = New AsysExtendControl.AecTextBox()
        Me.txtBunrui1FontMode = New AsysExtendControl.AecTextBox()
        Me.lblFontCode = New AsysExtendControl.AecLabel()
        Me.txtBunrui1ID = New AsysExtendControl.AecTextBox()
        Me.lblID = New AsysExtendControl.AecLabel()
        Me.lblGaijiCode = New AsysExtendControl.AecLabel()
        Me.lblGaijiFontID = New AsysExtendControl.AecLabel()
        Me.txtBunrui1Name = New AsysExtendControl.AecTextBox()
        Me.lblName = New AsysExtendControl.AecLabel()
        Me.txtGaijiType = New AsysExtendControl.AecTextBox()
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
        Me.pnMenu.Size = New System.Drawing.Size(642, 73)
        Me.pnMenu.TabIndex = 9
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
        Me.lblMasterName.Size = New System.Drawing.Size(44, 18)
        Me.lblMasterName.TabIndex = 0
        Me.lblMasterName.Text = "分類１"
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
        Me.btnSave.Location = New System.Drawing.Point(572, 7)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(60, 56)
        Me.btnSave.TabIndex = 0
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
        Me.pnFooter.Location = New System.Drawing.Point(0, 271)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(642, 48)
        Me.pnFooter.TabIndex = 8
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
        Me.btnClose.Location = New System.Drawing.Point(584, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'txtGaijiCode
        '
        Me.txtGaijiCode.BackColor = System.Drawing.Color.White
        Me.txtGaijiCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGaijiCode.ColumnName = ""
        Me.txtGaijiCode.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtGaijiCode.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtGaijiCode.DBColumn = "sGaijiCode"
        Me.txtGaijiCode.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtGaijiCode.InitValue = "0"
        Me.txtGaijiCode.Location = New System.Drawing.Point(123, 198)
        Me.txtGaijiCode.Name = "txtGaijiCode"
        Me.txtGaijiCode.NotInitialize = False
        Me.txtGaijiCode.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Non
        Me.txtGaijiCode.Size = New System.Drawing.Size(50, 25)
        Me.txtGaijiCode.String_Type = AsysExtendControl.AecTextBox.emStringType.Non
        Me.txtGaijiCode.TabIndex = 5
        Me.txtGaijiCode.Text = "0"
        Me.txtGaijiCode.ToolTipText = Nothing
        Me.txtGaijiCode.Visible = False
        '
        'txtBunrui1FontMode
        '
        Me.txtBunrui1FontMode.BackColor = System.Drawing.Color.White
        Me.txtBunrui1FontMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBunrui1FontMode.ColumnName = ""
        Me.txtBunrui1FontMode.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtBunrui1FontMode.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtBunrui1FontMode.DBColumn = "lFontMode"
        Me.txtBunrui1FontMode.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtBunrui1FontMode.InitValue = "1"
        Me.txtBunrui1FontMode.Location = New System.Drawing.Point(123, 230)
        Me.txtBunrui1FontMode.Name = "txtBunrui1FontMode"
        Me.txtBunrui1FontMode.NotInitialize = False
        Me.txtBunrui1FontMode.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Non
        Me.txtBunrui1FontMode.Size = New System.Drawing.Size(50, 25)
        Me.txtBunrui1FontMode.String_Type = AsysExtendControl.AecTextBox.emStringType.Non
        Me.txtBunrui1FontMode.TabIndex = 7
        Me.txtBunrui1FontMode.Text = "1"
        Me.txtBunrui1FontMode.ToolTipText = Nothing
        Me.txtBunrui1FontMode.Visible = False
        '
        'lblFontCode
        '
        Me.lblFontCode.AutoSize = True
        Me.lblFontCode.DBColumn = Nothing
        Me.lblFontCode.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblFontCode.Location = New System.Drawing.Point(39, 232)
        Me.lblFontCode.Name = "lblFontCode"
        Me.lblFontCode.Size = New System.Drawing.Size(65, 18)
        Me.lblFontCode.TabIndex = 6
        Me.lblFontCode.Text = "FontMode"
        Me.lblFontCode.ToolTipText = Nothing
        Me.lblFontCode.Visible = False
        '
        'txtBunrui1ID
        '
        Me.txtBunrui1ID.BackColor = System.Drawing.Color.White
        Me.txtBunrui1ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBunrui1ID.ColumnName = ""
        Me.txtBunrui1ID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtBunrui1ID.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtBunrui1ID.DBColumn = "lID"
        Me.txtBunrui1ID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtBunrui1ID.InitValue = "0"
        Me.txtBunrui1ID.Location = New System.Drawing.Point(123, 91)
        Me.txtBunrui1ID.Name = "txtBunrui1ID"
        Me.txtBunrui1ID.NotInitialize = False
        Me.txtBunrui1ID.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Non
        Me.txtBunrui1ID.Size = New System.Drawing.Size(50, 25)
        Me.txtBunrui1ID.String_Type = AsysExtendControl.AecTextBox.emStringType.Number
        Me.txtBunrui1ID.TabIndex = 2
        Me.txtBunrui1ID.ToolTipText = Nothing
        Me.txtBunrui1ID.Visible = False
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.DBColumn = Nothing
        Me.lblID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblID.Location = New System.Drawing.Point(87, 93)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(22, 18)
        Me.lblID.TabIndex = 1
        Me.lblID.Text = "ID"
        Me.lblID.ToolTipText = Nothing
        Me.lblID.Visible = False
        '
        'lblGaijiCode
        '
        Me.lblGaijiCode.AutoSize = True
        Me.lblGaijiCode.DBColumn = Nothing
        Me.lblGaijiCode.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaijiCode.Location = New System.Drawing.Point(17, 201)
        Me.lblGaijiCode.Name = "lblGaijiCode"
        Me.lblGaijiCode.Size = New System.Drawing.Size(92, 18)
        Me.lblGaijiCode.TabIndex = 4
        Me.lblGaijiCode.Text = "使用外字コード"
        Me.lblGaijiCode.ToolTipText = Nothing
        Me.lblGaijiCode.Visible = False
        '
        'lblGaijiFontID
        '
        Me.lblGaijiFontID.AutoSize = True
        Me.lblGaijiFontID.DBColumn = Nothing
        Me.lblGaijiFontID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaijiFontID.Location = New System.Drawing.Point(53, 156)
        Me.lblGaijiFontID.Name = "lblGaijiFontID"
        Me.lblGaijiFontID.Size = New System.Drawing.Size(56, 18)
        Me.lblGaijiFontID.TabIndex = 2
        Me.lblGaijiFontID.Text = "外字種別"
        Me.lblGaijiFontID.ToolTipText = Nothing
        '
        'txtBunrui1Name
        '
        Me.txtBunrui1Name.BackColor = System.Drawing.Color.White
        Me.txtBunrui1Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBunrui1Name.ColumnName = "分類１名"
        Me.txtBunrui1Name.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtBunrui1Name.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtBunrui1Name.DBColumn = "sData"
        Me.txtBunrui1Name.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtBunrui1Name.InitValue = Nothing
        Me.txtBunrui1Name.Location = New System.Drawing.Point(123, 122)
        Me.txtBunrui1Name.Name = "txtBunrui1Name"
        Me.txtBunrui1Name.NotInitialize = False
        Me.txtBunrui1Name.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Must
        Me.txtBunrui1Name.Size = New System.Drawing.Size(500, 25)
        Me.txtBunrui1Name.String_Type = AsysExtendControl.AecTextBox.emStringType.Non
        Me.txtBunrui1Name.TabIndex = 1
        Me.txtBunrui1Name.ToolTipText = Nothing
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.DBColumn = Nothing
        Me.lblName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblName.Location = New System.Drawing.Point(53, 124)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(56, 18)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "分類１名"
        Me.lblName.ToolTipText = Nothing
        '
        'txtGaijiType
        '
        Me.txtGaijiType.BackColor = System.Drawing.Color.White
        Me.txtGaijiType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGaijiType.ColumnName = "外字書体"
        Me.txtGaijiType.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtGaijiType.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtGaijiType.DBColumn = "lGaijiFontID"
        Me.txtGaijiType.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtGaijiType.InitValue = "1"
        Me.txtGaijiType.Location = New System.Drawing.Point(123, 154)
        Me.txtGaijiType.Name = "txtGaijiType"
        Me.txtGaijiType.NotInitialize = False
        Me.txtGaijiType.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Must
        Me.txtGaijiType.Size = New System.Drawing.Size(50, 25)
        Me.txtGaijiType.String_Type = AsysExtendControl.AecTextBox.emStringType.Number
        Me.txtGaijiType.TabIndex = 10
        Me.txtGaijiType.Text = "0"
        Me.txtGaijiType.ToolTipText = Nothing
        '
        'frmMasterInputBunrui1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(642, 319)
        Me.Controls.Add(Me.txtGaijiType)
        Me.Controls.Add(Me.txtGaijiCode)
        Me.Controls.Add(Me.txtBunrui1FontMode)
        Me.Controls.Add(Me.lblFontCode)
        Me.Controls.Add(Me.txtBunrui1ID)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.lblGaijiCode)
        Me.Controls.Add(Me.lblGaijiFontID)
        Me.Controls.Add(Me.txtBunrui1Name)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.pnMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMasterInputBunrui1"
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
    Friend WithEvents pnFooter As AsysExtendControl.AecPanel
    Friend WithEvents btnClose As AsysExtendControl.AecButton
    Friend WithEvents txtGaijiCode As AsysExtendControl.AecTextBox
    Friend WithEvents txtBunrui1FontMode As AsysExtendControl.AecTextBox
    Friend WithEvents lblFontCode As AsysExtendControl.AecLabel
    Friend WithEvents txtBunrui1ID As AsysExtendControl.AecTextBox
    Friend WithEvents lblID As AsysExtendControl.AecLabel
    Friend WithEvents lblGaijiCode As AsysExtendControl.AecLabel
    Friend WithEvents lblGaijiFontID As AsysExtendControl.AecLabel
    Friend WithEvents txtBunrui1Name As AsysExtendControl.AecTextBox
    Friend WithEvents lblName As AsysExtendControl.AecLabel
    Friend WithEvents txtGaijiType As AsysExtendControl.AecTextBox
End Class
