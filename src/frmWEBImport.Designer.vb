<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmWEBImport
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
        btnImport = New AsysExtendControl.AecButton()
        btnClose = New AsysExtendControl.AecButton()
        cbSeisakuTanto = New AsysExtendControl.AecComboBox()
        lblSeisakuTanto = New AsysExtendControl.AecLabel()
        btnReferenceFolder = New AsysExtendControl.AecButton()
        btnReferenceFile = New AsysExtendControl.AecButton()
        lblFolder = New AsysExtendControl.AecLabel()
        txtFolder = New AsysExtendControl.AecTextBox()
        lblFile = New AsysExtendControl.AecLabel()
        txtFile = New AsysExtendControl.AecTextBox()
        pnFooter = New AsysExtendControl.AecPanel()
        pnMenu = New AsysExtendControl.AecPanel()
        pnFooter.SuspendLayout()
        pnMenu.SuspendLayout()
        SuspendLayout()
        ' 
        ' btnImport
        ' 
        btnImport.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        btnImport.BackColor = System.Drawing.Color.Transparent
        btnImport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CByte(52), CByte(55), CByte(54))
        btnImport.FlatStyle = FlatStyle.Flat
        btnImport.Font = New System.Drawing.Font("メイリオ", 9F)
        btnImport.ForeColor = System.Drawing.Color.White
        btnImport.Image = My.Resources.Resources.icon_web
        btnImport.ImageAlign = ContentAlignment.TopCenter
        btnImport.Location = New System.Drawing.Point(676, 7)
        btnImport.Name = "btnImport"
        btnImport.Size = New System.Drawing.Size(80, 56)
        btnImport.TabIndex = 0
        btnImport.Text = "インポート"
        btnImport.TextAlign = ContentAlignment.BottomCenter
        btnImport.ToolTipText = Nothing
        btnImport.UseVisualStyleBackColor = False
        ' 
        ' btnClose
        ' 
        btnClose.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        btnClose.BackColor = System.Drawing.Color.Transparent
        btnClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        btnClose.FlatStyle = FlatStyle.Flat
        btnClose.Font = New System.Drawing.Font("メイリオ", 9F)
        btnClose.Image = My.Resources.Resources.btn_close
        btnClose.ImageAlign = ContentAlignment.TopCenter
        btnClose.Location = New System.Drawing.Point(696, 3)
        btnClose.Name = "btnClose"
        btnClose.Size = New System.Drawing.Size(60, 44)
        btnClose.TabIndex = 0
        btnClose.Text = "閉じる"
        btnClose.TextAlign = ContentAlignment.BottomCenter
        btnClose.ToolTipText = Nothing
        btnClose.UseVisualStyleBackColor = False
        ' 
        ' cbSeisakuTanto
        ' 
        cbSeisakuTanto.BorderColor = System.Drawing.Color.LightGray
        cbSeisakuTanto.BorderStyle = ButtonBorderStyle.Solid
        cbSeisakuTanto.BorderWidth = 1
        cbSeisakuTanto.ColumnName = ""
        cbSeisakuTanto.DBColumn = "cbSeisakuTanto"
        cbSeisakuTanto.FlatStyle = FlatStyle.Flat
        cbSeisakuTanto.Font = New System.Drawing.Font("メイリオ", 9F)
        cbSeisakuTanto.FormattingEnabled = True
        cbSeisakuTanto.InitValue = Nothing
        cbSeisakuTanto.Location = New System.Drawing.Point(106, 161)
        cbSeisakuTanto.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Ok
        cbSeisakuTanto.Name = "cbSeisakuTanto"
        cbSeisakuTanto.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.OFF
        cbSeisakuTanto.Size = New System.Drawing.Size(300, 26)
        cbSeisakuTanto.TabIndex = 8
        cbSeisakuTanto.ToolTipText = Nothing
        ' 
        ' lblSeisakuTanto
        ' 
        lblSeisakuTanto.AutoSize = True
        lblSeisakuTanto.DBColumn = Nothing
        lblSeisakuTanto.Font = New System.Drawing.Font("メイリオ", 9F)
        lblSeisakuTanto.Location = New System.Drawing.Point(21, 164)
        lblSeisakuTanto.Name = "lblSeisakuTanto"
        lblSeisakuTanto.Size = New System.Drawing.Size(68, 18)
        lblSeisakuTanto.TabIndex = 7
        lblSeisakuTanto.Text = "制作担当者"
        lblSeisakuTanto.ToolTipText = Nothing
        ' 
        ' btnReferenceFolder
        ' 
        btnReferenceFolder.Font = New System.Drawing.Font("メイリオ", 9F)
        btnReferenceFolder.Location = New System.Drawing.Point(696, 120)
        btnReferenceFolder.Name = "btnReferenceFolder"
        btnReferenceFolder.Size = New System.Drawing.Size(52, 23)
        btnReferenceFolder.TabIndex = 6
        btnReferenceFolder.Text = "参照"
        btnReferenceFolder.ToolTipText = Nothing
        btnReferenceFolder.UseVisualStyleBackColor = True
        ' 
        ' btnReferenceFile
        ' 
        btnReferenceFile.Font = New System.Drawing.Font("メイリオ", 9F)
        btnReferenceFile.Location = New System.Drawing.Point(696, 89)
        btnReferenceFile.Name = "btnReferenceFile"
        btnReferenceFile.Size = New System.Drawing.Size(52, 23)
        btnReferenceFile.TabIndex = 3
        btnReferenceFile.Text = "参照"
        btnReferenceFile.ToolTipText = Nothing
        btnReferenceFile.UseVisualStyleBackColor = True
        ' 
        ' lblFolder
        ' 
        lblFolder.AutoSize = True
        lblFolder.DBColumn = Nothing
        lblFolder.Font = New System.Drawing.Font("メイリオ", 9F)
        lblFolder.Location = New System.Drawing.Point(33, 122)
        lblFolder.Name = "lblFolder"
        lblFolder.Size = New System.Drawing.Size(56, 18)
        lblFolder.TabIndex = 4
        lblFolder.Text = "フォルダ"
        lblFolder.ToolTipText = Nothing
        ' 
        ' txtFolder
        ' 
        txtFolder.BackColor = System.Drawing.Color.White
        txtFolder.BorderStyle = BorderStyle.FixedSingle
        txtFolder.ColumnName = ""
        txtFolder.CustomBorderColor = System.Drawing.Color.LightGray
        txtFolder.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.NON
        txtFolder.DBColumn = "txtFolder"
        txtFolder.Font = New System.Drawing.Font("メイリオ", 9F)
        txtFolder.InitValue = Nothing
        txtFolder.Location = New System.Drawing.Point(106, 120)
        txtFolder.Name = "txtFolder"
        txtFolder.NotInitialize = False
        txtFolder.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.OFF
        txtFolder.Size = New System.Drawing.Size(584, 25)
        txtFolder.String_Type = AsysExtendControl.AecTextBox.emStringType.NON
        txtFolder.TabIndex = 5
        txtFolder.ToolTipText = Nothing
        ' 
        ' lblFile
        ' 
        lblFile.AutoSize = True
        lblFile.DBColumn = Nothing
        lblFile.Font = New System.Drawing.Font("メイリオ", 9F)
        lblFile.Location = New System.Drawing.Point(33, 91)
        lblFile.Name = "lblFile"
        lblFile.Size = New System.Drawing.Size(56, 18)
        lblFile.TabIndex = 1
        lblFile.Text = "ファイル"
        lblFile.ToolTipText = Nothing
        ' 
        ' txtFile
        ' 
        txtFile.BackColor = System.Drawing.Color.White
        txtFile.BorderStyle = BorderStyle.FixedSingle
        txtFile.ColumnName = ""
        txtFile.CustomBorderColor = System.Drawing.Color.LightGray
        txtFile.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.NON
        txtFile.DBColumn = "txtFile"
        txtFile.Font = New System.Drawing.Font("メイリオ", 9F)
        txtFile.InitValue = Nothing
        txtFile.Location = New System.Drawing.Point(106, 89)
        txtFile.Name = "txtFile"
        txtFile.NotInitialize = False
        txtFile.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.OFF
        txtFile.Size = New System.Drawing.Size(584, 25)
        txtFile.String_Type = AsysExtendControl.AecTextBox.emStringType.NON
        txtFile.TabIndex = 2
        txtFile.ToolTipText = Nothing
        ' 
        ' pnFooter
        ' 
        pnFooter.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right), AnchorStyles)
        pnFooter.BackColor = System.Drawing.Color.White
        pnFooter.Controls.Add(btnClose)
        pnFooter.Font = New System.Drawing.Font("メイリオ", 9F)
        pnFooter.Location = New System.Drawing.Point(0, 204)
        pnFooter.Name = "pnFooter"
        pnFooter.Size = New System.Drawing.Size(760, 48)
        pnFooter.TabIndex = 9
        pnFooter.ToolTipText = Nothing
        ' 
        ' pnMenu
        ' 
        pnMenu.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right), AnchorStyles)
        pnMenu.BackColor = System.Drawing.Color.FromArgb(CByte(52), CByte(55), CByte(54))
        pnMenu.Controls.Add(btnImport)
        pnMenu.Font = New System.Drawing.Font("メイリオ", 9F)
        pnMenu.Location = New System.Drawing.Point(0, 0)
        pnMenu.Name = "pnMenu"
        pnMenu.Size = New System.Drawing.Size(760, 73)
        pnMenu.TabIndex = 0
        pnMenu.ToolTipText = Nothing
        ' 
        ' frmWEBImport
        ' 
        AutoScaleDimensions = New SizeF(6F, 12F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = System.Drawing.Color.WhiteSmoke
        ClientSize = New System.Drawing.Size(760, 253)
        Controls.Add(pnMenu)
        Controls.Add(pnFooter)
        Controls.Add(cbSeisakuTanto)
        Controls.Add(lblSeisakuTanto)
        Controls.Add(btnReferenceFolder)
        Controls.Add(btnReferenceFile)
        Controls.Add(lblFolder)
        Controls.Add(txtFolder)
        Controls.Add(lblFile)
        Controls.Add(txtFile)
        FormBorderStyle = FormBorderStyle.FixedSingle
        MaximizeBox = False
        MinimizeBox = False
        Name = "frmWEBImport"
        ShowInTaskbar = False
        Text = "WEBインポート"
        pnFooter.ResumeLayout(False)
        pnMenu.ResumeLayout(False)
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents btnImport As AsysExtendControl.AecButton
    Friend WithEvents btnClose As AsysExtendControl.AecButton
    Friend WithEvents cbSeisakuTanto As AsysExtendControl.AecComboBox
    Friend WithEvents lblSeisakuTanto As AsysExtendControl.AecLabel
    Friend WithEvents btnReferenceFolder As AsysExtendControl.AecButton
    Friend WithEvents btnReferenceFile As AsysExtendControl.AecButton
    Friend WithEvents lblFolder As AsysExtendControl.AecLabel
    Friend WithEvents txtFolder As AsysExtendControl.AecTextBox
    Friend WithEvents lblFile As AsysExtendControl.AecLabel
    Friend WithEvents txtFile As AsysExtendControl.AecTextBox
    Friend WithEvents pnFooter As AsysExtendControl.AecPanel
    Friend WithEvents pnMenu As AsysExtendControl.AecPanel
End Class
