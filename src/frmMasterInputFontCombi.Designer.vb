<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterInputFontCombi
    Inherits AsysExtendControl.AefBase

    'Form は dispose をオーバーライドして、コンポーネントの一覧をクリーンアップします。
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
        Me.cbFontNum = New AsysExtendControl.AecComboBox()
        Me.lblNumber = New AsysExtendControl.AecLabel()
        Me.cbFontObun = New AsysExtendControl.AecComboBox()
        Me.lblObun = New AsysExtendControl.AecLabel()
        Me.cbFontWabun = New AsysExtendControl.AecComboBox()
        Me.lblWabun = New AsysExtendControl.AecLabel()
        Me.txtCombiName = New AsysExtendControl.AecTextBox()
        Me.lblName = New AsysExtendControl.AecLabel()
        Me.txtCombiID = New AsysExtendControl.AecTextBox()
        Me.lblFontNo = New AsysExtendControl.AecLabel()
        Me.pnFooter = New AsysExtendControl.AecPanel()
        Me.btnClose = New AsysExtendControl.AecButton()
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
        Me.pnMenu.Size = New System.Drawing.Size(530, 73)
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
        Me.lblMasterName.Size = New System.Drawing.Size(128, 18)
        Me.lblMasterName.TabIndex = 0
        Me.lblMasterName.Text = "フォント　組み合わせ"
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
        Me.btnSave.Location = New System.Drawing.Point(460, 7)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(60, 56)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "保存"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSave.ToolTipText = Nothing
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'cbFontNum
        '
        Me.cbFontNum.BorderColor = System.Drawing.Color.LightGray
        Me.cbFontNum.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbFontNum.BorderWidth = 1
        Me.cbFontNum.ColumnName = "数字"
        Me.cbFontNum.DBColumn = ""
        Me.cbFontNum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFontNum.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFontNum.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbFontNum.FormattingEnabled = True
        Me.cbFontNum.InitValue = Nothing
        Me.cbFontNum.Location = New System.Drawing.Point(73, 220)
        Me.cbFontNum.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Enable
        Me.cbFontNum.Name = "cbFontNum"
        Me.cbFontNum.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Required
        Me.cbFontNum.Size = New System.Drawing.Size(427, 26)
        Me.cbFontNum.TabIndex = 10
        Me.cbFontNum.ToolTipText = Nothing
        '
        'lblNumber
        '
        Me.lblNumber.AutoSize = True
        Me.lblNumber.DBColumn = Nothing
        Me.lblNumber.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblNumber.Location = New System.Drawing.Point(28, 223)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(32, 18)
        Me.lblNumber.TabIndex = 9
        Me.lblNumber.Text = "数字"
        Me.lblNumber.ToolTipText = Nothing
        '
        'cbFontObun
        '
        Me.cbFontObun.BorderColor = System.Drawing.Color.LightGray
        Me.cbFontObun.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbFontObun.BorderWidth = 1
        Me.cbFontObun.ColumnName = "欧文"
        Me.cbFontObun.DBColumn = ""
        Me.cbFontObun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFontObun.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFontObun.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbFontObun.FormattingEnabled = True
        Me.cbFontObun.InitValue = Nothing
        Me.cbFontObun.Location = New System.Drawing.Point(73, 188)
        Me.cbFontObun.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Enable
        Me.cbFontObun.Name = "cbFontObun"
        Me.cbFontObun.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Required
        Me.cbFontObun.Size = New System.Drawing.Size(427, 26)
        Me.cbFontObun.TabIndex = 8
        Me.cbFontObun.ToolTipText = Nothing
        '
        'lblObun
        '
        Me.lblObun.AutoSize = True
        Me.lblObun.DBColumn = Nothing
        Me.lblObun.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblObun.Location = New System.Drawing.Point(28, 191)
        Me.lblObun.Name = "lblObun"
        Me.lblObun.Size = New System.Drawing.Size(32, 18)
        Me.lblObun.TabIndex = 7
        Me.lblObun.Text = "欧文"
        Me.lblObun.ToolTipText = Nothing
        '
        'cbFontWabun
        '
        Me.cbFontWabun.BorderColor = System.Drawing.Color.LightGray
        Me.cbFontWabun.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbFontWabun.BorderWidth = 1
        Me.cbFontWabun.ColumnName = "和文"
        Me.cbFontWabun.DBColumn = ""
        Me.cbFontWabun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFontWabun.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFontWabun.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbFontWabun.FormattingEnabled = True
        Me.cbFontWabun.InitValue = Nothing
        Me.cbFontWabun.Location = New System.Drawing.Point(73, 156)
        Me.cbFontWabun.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Enable
        Me.cbFontWabun.Name = "cbFontWabun"
        Me.cbFontWabun.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Required
        Me.cbFontWabun.Size = New System.Drawing.Size(427, 26)
        Me.cbFontWabun.TabIndex = 6
        Me.cbFontWabun.ToolTipText = Nothing
        '
        'lblWabun
        '
        Me.lblWabun.AutoSize = True
        Me.lblWabun.DBColumn = Nothing
        Me.lblWabun.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblWabun.Location = New System.Drawing.Point(28, 159)
        Me.lblWabun.Name = "lblWabun"
        Me.lblWabun.Size = New System.Drawing.Size(32, 18)
        Me.lblWabun.TabIndex = 5
        Me.lblWabun.Text = "和文"
        Me.lblWabun.ToolTipText = Nothing
        '
        'txtCombiName
        '
        Me.txtCombiName.BackColor = System.Drawing.Color.White
        Me.txtCombiName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCombiName.ColumnName = "名称"
        Me.txtCombiName.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtCombiName.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtCombiName.DBColumn = "sName"
        Me.txtCombiName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtCombiName.InitValue = Nothing
        Me.txtCombiName.Location = New System.Drawing.Point(73, 125)
        Me.txtCombiName.MaxLength = 100
        Me.txtCombiName.Name = "txtCombiName"
        Me.txtCombiName.NotInitialize = False
        Me.txtCombiName.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Required
        Me.txtCombiName.Size = New System.Drawing.Size(427, 25)
        Me.txtCombiName.String_Type = AsysExtendControl.AecTextBox.emStringType.None
        Me.txtCombiName.TabIndex = 4
        Me.txtCombiName.ToolTipText = Nothing
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.DBColumn = Nothing
        Me.lblName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblName.Location = New System.Drawing.Point(28, 128)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(32, 18)
        Me.lblName.TabIndex = 3
        Me.lblName.Text = "名称"
        Me.lblName.ToolTipText = Nothing
        '
        'txtCombiID
        '
        Me.txtCombiID.BackColor = System.Drawing.Color.White
        Me.txtCombiID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCombiID.ColumnName = "フォント番号"
        Me.txtCombiID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtCombiID.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtCombiID.DBColumn = "lID"
        Me.txtCombiID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtCombiID.InitValue = Nothing
        Me.txtCombiID.Location = New System.Drawing.Point(73, 94)
        Me.txtCombiID.Name = "txtCombiID"
        Me.txtCombiID.NotInitialize = False
        Me.txtCombiID.ReadOnly = True
        Me.txtCombiID.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Required
        Me.txtCombiID.Size = New System.Drawing.Size(50, 25)
        Me.txtCombiID.String_Type = AsysExtendControl.AecTextBox.emStringType.Number
        Me.txtCombiID.TabIndex = 2
        Me.txtCombiID.ToolTipText = Nothing
        '
        'lblFontNo
        '
        Me.lblFontNo.AutoSize = True
        Me.lblFontNo.DBColumn = Nothing
        Me.lblFontNo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblFontNo.Location = New System.Drawing.Point(38, 96)
        Me.lblFontNo.Name = "lblFontNo"
        Me.lblFontNo.Size = New System.Drawing.Size(22, 18)
        Me.lblFontNo.TabIndex = 1
        Me.lblFontNo.Text = "ID"
        Me.lblFontNo.ToolTipText = Nothing
        '
        'pnFooter
        '
        Me.pnFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnFooter.BackColor = System.Drawing.Color.White
        Me.pnFooter.Controls.Add(Me.btnClose)
        Me.pnFooter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnFooter.Location = New System.Drawing.Point(0, 272)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(530, 48)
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
        Me.btnClose.Image = My.Resources.Resources.btn_close
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.Location = New System.Drawing.Point(472, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'frmMasterInputFontCombi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(530, 320)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.cbFontNum)
        Me.Controls.Add(Me.lblNumber)
        Me.Controls.Add(Me.cbFontObun)
        Me.Controls.Add(Me.lblObun)
        Me.Controls.Add(Me.cbFontWabun)
        Me.Controls.Add(Me.lblWabun)
        Me.Controls.Add(Me.txtCombiName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtCombiID)
        Me.Controls.Add(Me.lblFontNo)
        Me.Controls.Add(Me.pnMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMasterInputFontCombi"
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
    Friend WithEvents cbFontNum As AsysExtendControl.AecComboBox
    Friend WithEvents lblNumber As AsysExtendControl.AecLabel
    Friend WithEvents cbFontObun As AsysExtendControl.AecComboBox
    Friend WithEvents lblObun As AsysExtendControl.AecLabel
    Friend WithEvents cbFontWabun As AsysExtendControl.AecComboBox
    Friend WithEvents lblWabun As AsysExtendControl.AecLabel
    Friend WithEvents txtCombiName As AsysExtendControl.AecTextBox
    Friend WithEvents lblName As AsysExtendControl.AecLabel
    Friend WithEvents txtCombiID As AsysExtendControl.AecTextBox
    Friend WithEvents lblFontNo As AsysExtendControl.AecLabel
    Friend WithEvents pnFooter As AsysExtendControl.AecPanel
    Friend WithEvents btnClose As AsysExtendControl.AecButton
End Class
