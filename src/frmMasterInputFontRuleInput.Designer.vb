<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterInputFontRuleInput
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
        lblWabun = New AsysExtendControl.AecLabel()
        txtWabunSize = New AsysExtendControl.AecTextBox()
        lblSize = New AsysExtendControl.AecLabel()
        lblBaseLine = New AsysExtendControl.AecLabel()
        txtWabunBaseLine = New AsysExtendControl.AecTextBox()
        txtObunBaseLine = New AsysExtendControl.AecTextBox()
        txtObunSize = New AsysExtendControl.AecTextBox()
        lblObun = New AsysExtendControl.AecLabel()
        txtNumBaseLine = New AsysExtendControl.AecTextBox()
        txtNumSize = New AsysExtendControl.AecTextBox()
        lblNumber = New AsysExtendControl.AecLabel()
        txtCharSpace = New AsysExtendControl.AecTextBox()
        lblHenkei = New AsysExtendControl.AecLabel()
        txtHenkei = New AsysExtendControl.AecTextBox()
        lblCharSpace = New AsysExtendControl.AecLabel()
        gbHenkei = New AsysExtendControl.AecGroupBox()
        rbHeitai = New AsysExtendControl.AecRadioButton()
        rbChotai = New AsysExtendControl.AecRadioButton()
        rbNon = New AsysExtendControl.AecRadioButton()
        btnClose = New AsysExtendControl.AecButton()
        btnSave = New AsysExtendControl.AecButton()
        pnFooter = New AsysExtendControl.AecPanel()
        pnMenu = New AsysExtendControl.AecPanel()
        lblRuleCharNum = New AsysExtendControl.AecLabel()
        txtRuleByte = New AsysExtendControl.AecTextBox()
        gbHenkei.SuspendLayout()
        pnFooter.SuspendLayout()
        pnMenu.SuspendLayout()
        SuspendLayout()
        ' 
        ' lblWabun
        ' 
        lblWabun.AutoSize = True
        lblWabun.DBColumn = Nothing
        lblWabun.Font = New Font("メイリオ", 9F)
        lblWabun.Location = New Point(58, 166)
        lblWabun.Name = "lblWabun"
        lblWabun.Size = New Size(66, 18)
        lblWabun.TabIndex = 3
        lblWabun.Text = "和文(mm)"
        lblWabun.ToolTipText = Nothing
        ' 
        ' txtWabunSize
        ' 
        txtWabunSize.BorderStyle = BorderStyle.FixedSingle
        txtWabunSize.ColumnName = "和文サイズ"
        txtWabunSize.CustomBorderColor = Color.LightGray
        txtWabunSize.DBColumn = ""
        txtWabunSize.Font = New Font("メイリオ", 9F)
        txtWabunSize.ImeMode = ImeMode.Off
        txtWabunSize.InitValue = Nothing
        txtWabunSize.Location = New Point(134, 164)
        txtWabunSize.Name = "txtWabunSize"
        txtWabunSize.NotInitialize = False
        txtWabunSize.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Required
        txtWabunSize.Size = New Size(50, 25)
        txtWabunSize.String_Type = AsysExtendControl.AecTextBox.emStringType.Numeric
        txtWabunSize.TabIndex = 6
        txtWabunSize.ToolTipText = Nothing
        ' 
        ' lblSize
        ' 
        lblSize.AutoSize = True
        lblSize.DBColumn = Nothing
        lblSize.Font = New Font("メイリオ", 9F)
        lblSize.Location = New Point(137, 143)
        lblSize.Name = "lblSize"
        lblSize.Size = New Size(44, 18)
        lblSize.TabIndex = 4
        lblSize.Text = "サイズ"
        lblSize.ToolTipText = Nothing
        ' 
        ' lblBaseLine
        ' 
        lblBaseLine.AutoSize = True
        lblBaseLine.DBColumn = Nothing
        lblBaseLine.Font = New Font("メイリオ", 9F)
        lblBaseLine.Location = New Point(197, 143)
        lblBaseLine.Name = "lblBaseLine"
        lblBaseLine.Size = New Size(80, 18)
        lblBaseLine.TabIndex = 5
        lblBaseLine.Text = "ベースライン"
        lblBaseLine.ToolTipText = Nothing
        ' 
        ' txtWabunBaseLine
        ' 
        txtWabunBaseLine.BorderStyle = BorderStyle.FixedSingle
        txtWabunBaseLine.ColumnName = "和文ベースライン"
        txtWabunBaseLine.CustomBorderColor = Color.LightGray
        txtWabunBaseLine.DBColumn = ""
        txtWabunBaseLine.Font = New Font("メイリオ", 9F)
        txtWabunBaseLine.ImeMode = ImeMode.Off
        txtWabunBaseLine.InitValue = Nothing
        txtWabunBaseLine.Location = New Point(209, 165)
        txtWabunBaseLine.Name = "txtWabunBaseLine"
        txtWabunBaseLine.NotInitialize = False
        txtWabunBaseLine.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Required
        txtWabunBaseLine.Size = New Size(50, 25)
        txtWabunBaseLine.String_Type = AsysExtendControl.AecTextBox.emStringType.Numeric
        txtWabunBaseLine.TabIndex = 7
        txtWabunBaseLine.ToolTipText = Nothing
        ' 
        ' txtObunBaseLine
        ' 
        txtObunBaseLine.BorderStyle = BorderStyle.FixedSingle
        txtObunBaseLine.ColumnName = "欧文ベースライン"
        txtObunBaseLine.CustomBorderColor = Color.LightGray
        txtObunBaseLine.DBColumn = ""
        txtObunBaseLine.Font = New Font("メイリオ", 9F)
        txtObunBaseLine.ImeMode = ImeMode.Off
        txtObunBaseLine.InitValue = Nothing
        txtObunBaseLine.Location = New Point(209, 197)
        txtObunBaseLine.Name = "txtObunBaseLine"
        txtObunBaseLine.NotInitialize = False
        txtObunBaseLine.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Required
        txtObunBaseLine.Size = New Size(50, 25)
        txtObunBaseLine.String_Type = AsysExtendControl.AecTextBox.emStringType.Numeric
        txtObunBaseLine.TabIndex = 10
        txtObunBaseLine.ToolTipText = Nothing
        ' 
        ' txtObunSize
        ' 
        txtObunSize.BorderStyle = BorderStyle.FixedSingle
        txtObunSize.ColumnName = "欧文サイズ"
        txtObunSize.CustomBorderColor = Color.LightGray
        txtObunSize.DBColumn = ""
        txtObunSize.Font = New Font("メイリオ", 9F)
        txtObunSize.ImeMode = ImeMode.Off
        txtObunSize.InitValue = Nothing
        txtObunSize.Location = New Point(134, 196)
        txtObunSize.Name = "txtObunSize"
        txtObunSize.NotInitialize = False
        txtObunSize.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Required
        txtObunSize.Size = New Size(50, 25)
        txtObunSize.String_Type = AsysExtendControl.AecTextBox.emStringType.Numeric
        txtObunSize.TabIndex = 9
        txtObunSize.ToolTipText = Nothing
        ' 
        ' lblObun
        ' 
        lblObun.AutoSize = True
        lblObun.DBColumn = Nothing
        lblObun.Font = New Font("メイリオ", 9F)
        lblObun.Location = New Point(58, 198)
        lblObun.Name = "lblObun"
        lblObun.Size = New Size(66, 18)
        lblObun.TabIndex = 8
        lblObun.Text = "欧文(mm)"
        lblObun.ToolTipText = Nothing
        ' 
        ' txtNumBaseLine
        ' 
        txtNumBaseLine.BorderStyle = BorderStyle.FixedSingle
        txtNumBaseLine.ColumnName = "数字ベースライン"
        txtNumBaseLine.CustomBorderColor = Color.LightGray
        txtNumBaseLine.DBColumn = ""
        txtNumBaseLine.Font = New Font("メイリオ", 9F)
        txtNumBaseLine.ImeMode = ImeMode.Off
        txtNumBaseLine.InitValue = Nothing
        txtNumBaseLine.Location = New Point(209, 231)
        txtNumBaseLine.Name = "txtNumBaseLine"
        txtNumBaseLine.NotInitialize = False
        txtNumBaseLine.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Required
        txtNumBaseLine.Size = New Size(50, 25)
        txtNumBaseLine.String_Type = AsysExtendControl.AecTextBox.emStringType.Numeric
        txtNumBaseLine.TabIndex = 13
        txtNumBaseLine.ToolTipText = Nothing
        ' 
        ' txtNumSize
        ' 
        txtNumSize.BorderStyle = BorderStyle.FixedSingle
        txtNumSize.ColumnName = "数字サイズ"
        txtNumSize.CustomBorderColor = Color.LightGray
        txtNumSize.DBColumn = ""
        txtNumSize.Font = New Font("メイリオ", 9F)
        txtNumSize.ImeMode = ImeMode.Off
        txtNumSize.InitValue = Nothing
        txtNumSize.Location = New Point(134, 230)
        txtNumSize.Name = "txtNumSize"
        txtNumSize.NotInitialize = False
        txtNumSize.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Required
        txtNumSize.Size = New Size(50, 25)
        txtNumSize.String_Type = AsysExtendControl.AecTextBox.emStringType.Numeric
        txtNumSize.TabIndex = 12
        txtNumSize.ToolTipText = Nothing
        ' 
        ' lblNumber
        ' 
        lblNumber.AutoSize = True
        lblNumber.DBColumn = Nothing
        lblNumber.Font = New Font("メイリオ", 9F)
        lblNumber.Location = New Point(58, 232)
        lblNumber.Name = "lblNumber"
        lblNumber.Size = New Size(66, 18)
        lblNumber.TabIndex = 11
        lblNumber.Text = "数字(mm)"
        lblNumber.ToolTipText = Nothing
        ' 
        ' txtCharSpace
        ' 
        txtCharSpace.BorderStyle = BorderStyle.FixedSingle
        txtCharSpace.ColumnName = "文字間隔"
        txtCharSpace.CustomBorderColor = Color.LightGray
        txtCharSpace.DBColumn = ""
        txtCharSpace.Font = New Font("メイリオ", 9F)
        txtCharSpace.ImeMode = ImeMode.Off
        txtCharSpace.InitValue = Nothing
        txtCharSpace.Location = New Point(134, 349)
        txtCharSpace.Name = "txtCharSpace"
        txtCharSpace.NotInitialize = False
        txtCharSpace.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Required
        txtCharSpace.Size = New Size(50, 25)
        txtCharSpace.String_Type = AsysExtendControl.AecTextBox.emStringType.Numeric
        txtCharSpace.TabIndex = 17
        txtCharSpace.ToolTipText = Nothing
        ' 
        ' lblHenkei
        ' 
        lblHenkei.AutoSize = True
        lblHenkei.DBColumn = Nothing
        lblHenkei.Font = New Font("メイリオ", 9F)
        lblHenkei.Location = New Point(70, 278)
        lblHenkei.Name = "lblHenkei"
        lblHenkei.Size = New Size(54, 18)
        lblHenkei.TabIndex = 14
        lblHenkei.Text = "変形(%)"
        lblHenkei.ToolTipText = Nothing
        ' 
        ' txtHenkei
        ' 
        txtHenkei.BorderStyle = BorderStyle.FixedSingle
        txtHenkei.ColumnName = "sHenkei"
        txtHenkei.CustomBorderColor = Color.LightGray
        txtHenkei.DBColumn = "sHenkei"
        txtHenkei.Font = New Font("メイリオ", 9F)
        txtHenkei.ImeMode = ImeMode.Off
        txtHenkei.InitValue = Nothing
        txtHenkei.Location = New Point(9, 39)
        txtHenkei.Name = "txtHenkei"
        txtHenkei.NotInitialize = False
        txtHenkei.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NotRequired
        txtHenkei.Size = New Size(50, 25)
        txtHenkei.String_Type = AsysExtendControl.AecTextBox.emStringType.Numeric
        txtHenkei.TabIndex = 3
        txtHenkei.ToolTipText = Nothing
        ' 
        ' lblCharSpace
        ' 
        lblCharSpace.AutoSize = True
        lblCharSpace.DBColumn = Nothing
        lblCharSpace.Font = New Font("メイリオ", 9F)
        lblCharSpace.Location = New Point(34, 351)
        lblCharSpace.Name = "lblCharSpace"
        lblCharSpace.Size = New Size(90, 18)
        lblCharSpace.TabIndex = 16
        lblCharSpace.Text = "文字間隔(mm)"
        lblCharSpace.ToolTipText = Nothing
        ' 
        ' gbHenkei
        ' 
        gbHenkei.Controls.Add(rbHeitai)
        gbHenkei.Controls.Add(rbChotai)
        gbHenkei.Controls.Add(rbNon)
        gbHenkei.Controls.Add(txtHenkei)
        gbHenkei.Font = New Font("メイリオ", 9F)
        gbHenkei.Location = New Point(134, 261)
        gbHenkei.Name = "gbHenkei"
        gbHenkei.Size = New Size(177, 70)
        gbHenkei.TabIndex = 15
        gbHenkei.TabStop = False
        gbHenkei.ToolTipText = Nothing
        ' 
        ' rbHeitai
        ' 
        rbHeitai.AutoSize = True
        rbHeitai.DBColumn = ""
        rbHeitai.DBValue = Nothing
        rbHeitai.Font = New Font("メイリオ", 9F)
        rbHeitai.InitValue = False
        rbHeitai.Location = New Point(118, 15)
        rbHeitai.Name = "rbHeitai"
        rbHeitai.NotInitialize = False
        rbHeitai.Size = New Size(50, 22)
        rbHeitai.TabIndex = 2
        rbHeitai.Text = "平体"
        rbHeitai.ToolTipText = Nothing
        rbHeitai.UseVisualStyleBackColor = True
        ' 
        ' rbChotai
        ' 
        rbChotai.AutoSize = True
        rbChotai.DBColumn = ""
        rbChotai.DBValue = Nothing
        rbChotai.Font = New Font("メイリオ", 9F)
        rbChotai.InitValue = False
        rbChotai.Location = New Point(62, 15)
        rbChotai.Name = "rbChotai"
        rbChotai.NotInitialize = False
        rbChotai.Size = New Size(50, 22)
        rbChotai.TabIndex = 1
        rbChotai.Text = "長体"
        rbChotai.ToolTipText = Nothing
        rbChotai.UseVisualStyleBackColor = True
        ' 
        ' rbNon
        ' 
        rbNon.AutoSize = True
        rbNon.Checked = True
        rbNon.DBColumn = ""
        rbNon.DBValue = Nothing
        rbNon.Font = New Font("メイリオ", 9F)
        rbNon.InitValue = True
        rbNon.Location = New Point(6, 15)
        rbNon.Name = "rbNon"
        rbNon.NotInitialize = False
        rbNon.Size = New Size(50, 22)
        rbNon.TabIndex = 0
        rbNon.TabStop = True
        rbNon.Text = "なし"
        rbNon.ToolTipText = Nothing
        rbNon.UseVisualStyleBackColor = True
        ' 
        ' btnClose
        ' 
        btnClose.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnClose.BackColor = Color.Transparent
        btnClose.FlatAppearance.BorderColor = Color.White
        btnClose.FlatStyle = FlatStyle.Flat
        btnClose.Font = New Font("メイリオ", 9F)
        btnClose.Image = My.Resources.Resources.btn_close
        btnClose.ImageAlign = ContentAlignment.TopCenter
        btnClose.Location = New Point(269, 2)
        btnClose.Name = "btnClose"
        btnClose.Size = New Size(56, 44)
        btnClose.TabIndex = 0
        btnClose.Text = "閉じる"
        btnClose.TextAlign = ContentAlignment.BottomCenter
        btnClose.ToolTipText = Nothing
        btnClose.UseVisualStyleBackColor = False
        ' 
        ' btnSave
        ' 
        btnSave.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        btnSave.BackColor = Color.Transparent
        btnSave.FlatAppearance.BorderColor = Color.FromArgb(CByte(52), CByte(55), CByte(54))
        btnSave.FlatStyle = FlatStyle.Flat
        btnSave.Font = New Font("メイリオ", 9F)
        btnSave.ForeColor = Color.White
        btnSave.Image = My.Resources.Resources.icon_save
        btnSave.ImageAlign = ContentAlignment.TopCenter
        btnSave.Location = New Point(262, 7)
        btnSave.Name = "btnSave"
        btnSave.Size = New Size(60, 56)
        btnSave.TabIndex = 0
        btnSave.Text = "保存"
        btnSave.TextAlign = ContentAlignment.BottomCenter
        btnSave.ToolTipText = Nothing
        btnSave.UseVisualStyleBackColor = False
        ' 
        ' pnFooter
        ' 
        pnFooter.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        pnFooter.BackColor = Color.White
        pnFooter.Controls.Add(btnClose)
        pnFooter.Font = New Font("メイリオ", 9F)
        pnFooter.Location = New Point(0, 395)
        pnFooter.Name = "pnFooter"
        pnFooter.Size = New Size(325, 48)
        pnFooter.TabIndex = 18
        pnFooter.ToolTipText = Nothing
        ' 
        ' pnMenu
        ' 
        pnMenu.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        pnMenu.BackColor = Color.FromArgb(CByte(52), CByte(55), CByte(54))
        pnMenu.Controls.Add(btnSave)
        pnMenu.Font = New Font("メイリオ", 9F)
        pnMenu.Location = New Point(0, 0)
        pnMenu.Name = "pnMenu"
        pnMenu.Size = New Size(325, 73)
        pnMenu.TabIndex = 0
        pnMenu.ToolTipText = Nothing
        ' 
        ' lblRuleCharNum
        ' 
        lblRuleCharNum.AutoSize = True
        lblRuleCharNum.DBColumn = Nothing
        lblRuleCharNum.Font = New Font("メイリオ", 9F)
        lblRuleCharNum.Location = New Point(12, 94)
        lblRuleCharNum.Name = "lblRuleCharNum"
        lblRuleCharNum.Size = New Size(116, 18)
        lblRuleCharNum.TabIndex = 1
        lblRuleCharNum.Text = "ルール適用バイト数"
        lblRuleCharNum.ToolTipText = Nothing
        ' 
        ' txtRuleByte
        ' 
        txtRuleByte.BorderStyle = BorderStyle.FixedSingle
        txtRuleByte.ColumnName = "ルール適用バイト数"
        txtRuleByte.CustomBorderColor = Color.LightGray
        txtRuleByte.DBColumn = ""
        txtRuleByte.Font = New Font("メイリオ", 9F)
        txtRuleByte.ImeMode = ImeMode.Off
        txtRuleByte.InitValue = "10"
        txtRuleByte.Location = New Point(134, 92)
        txtRuleByte.Name = "txtRuleByte"
        txtRuleByte.NotInitialize = False
        txtRuleByte.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Required
        txtRuleByte.Size = New Size(50, 25)
        txtRuleByte.String_Type = AsysExtendControl.AecTextBox.emStringType.HalfSizeNumber
        txtRuleByte.TabIndex = 2
        txtRuleByte.ToolTipText = Nothing
        ' 
        ' frmMasterInputFontRuleInput
        ' 
        AutoScaleDimensions = New SizeF(6F, 12F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.WhiteSmoke
        ClientSize = New Size(324, 443)
        Controls.Add(txtRuleByte)
        Controls.Add(lblRuleCharNum)
        Controls.Add(pnMenu)
        Controls.Add(pnFooter)
        Controls.Add(gbHenkei)
        Controls.Add(lblCharSpace)
        Controls.Add(txtCharSpace)
        Controls.Add(lblHenkei)
        Controls.Add(txtNumBaseLine)
        Controls.Add(txtNumSize)
        Controls.Add(lblNumber)
        Controls.Add(txtObunBaseLine)
        Controls.Add(txtObunSize)
        Controls.Add(lblObun)
        Controls.Add(lblBaseLine)
        Controls.Add(txtWabunBaseLine)
        Controls.Add(lblSize)
        Controls.Add(txtWabunSize)
        Controls.Add(lblWabun)
        MaximizeBox = False
        MinimizeBox = False
        Name = "frmMasterInputFontRuleInput"
        ShowInTaskbar = False
        Text = "フォントルール設定"
        gbHenkei.ResumeLayout(False)
        gbHenkei.PerformLayout()
        pnFooter.ResumeLayout(False)
        pnMenu.ResumeLayout(False)
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents lblWabun As AsysExtendControl.AecLabel
    Friend WithEvents txtWabunSize As AsysExtendControl.AecTextBox
    Friend WithEvents lblSize As AsysExtendControl.AecLabel
    Friend WithEvents lblBaseLine As AsysExtendControl.AecLabel
    Friend WithEvents txtWabunBaseLine As AsysExtendControl.AecTextBox
    Friend WithEvents txtObunBaseLine As AsysExtendControl.AecTextBox
    Friend WithEvents txtObunSize As AsysExtendControl.AecTextBox
    Friend WithEvents lblObun As AsysExtendControl.AecLabel
    Friend WithEvents txtNumBaseLine As AsysExtendControl.AecTextBox
    Friend WithEvents txtNumSize As AsysExtendControl.AecTextBox
    Friend WithEvents lblNumber As AsysExtendControl.AecLabel
    Friend WithEvents txtCharSpace As AsysExtendControl.AecTextBox
    Friend WithEvents lblHenkei As AsysExtendControl.AecLabel
    Friend WithEvents txtHenkei As AsysExtendControl.AecTextBox
    Friend WithEvents lblCharSpace As AsysExtendControl.AecLabel
    Friend WithEvents gbHenkei As AsysExtendControl.AecGroupBox
    Friend WithEvents rbHeitai As AsysExtendControl.AecRadioButton
    Friend WithEvents rbChotai As AsysExtendControl.AecRadioButton
    Friend WithEvents rbNon As AsysExtendControl.AecRadioButton
    Friend WithEvents btnClose As AsysExtendControl.AecButton
    Friend WithEvents btnSave As AsysExtendControl.AecButton
    Friend WithEvents pnFooter As AsysExtendControl.AecPanel
    Friend WithEvents pnMenu As AsysExtendControl.AecPanel
    Friend WithEvents lblRuleCharNum As AsysExtendControl.AecLabel
    Friend WithEvents txtRuleByte As AsysExtendControl.AecTextBox
End Class
