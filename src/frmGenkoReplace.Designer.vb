<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenkoReplace
    Inherits ZendaroExtendControl.AefBase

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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnClose = New ZendaroExtendControl.AecButton()
        Me.btnReplace = New ZendaroExtendControl.AecButton()
        Me.cbGenko = New ZendaroExtendControl.AecComboBox()
        Me.txtReplaceStr = New ZendaroExtendControl.AecTextBox()
        Me.lblColumn = New ZendaroExtendControl.AecLabel()
        Me.lblValue = New ZendaroExtendControl.AecLabel()
        Me.pnMenu = New ZendaroExtendControl.AecPanel()
        Me.pnFooter = New ZendaroExtendControl.AecPanel()
        Me.txtDate = New ZendaroExtendControl.AecTextBox()
        Me.txtTime = New ZendaroExtendControl.AecTextBox()
        Me.gbPattern = New ZendaroExtendControl.AecGroupBox()
        Me.cbPattern = New ZendaroExtendControl.AecComboBox()
        Me.cbBunrui2 = New ZendaroExtendControl.AecComboBox()
        Me.cbBunrui1 = New ZendaroExtendControl.AecComboBox()
        Me.chkNotPrint = New ZendaroExtendControl.AecCheckBox()
        Me.cbDropDownList = New ZendaroExtendControl.AecComboBox()
        Me.pnMenu.SuspendLayout()
        Me.pnFooter.SuspendLayout()
        Me.gbPattern.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.Color.White
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnClose.Image = My.Resources.Resources.btn_close
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.Location = New System.Drawing.Point(542, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(65, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnReplace
        '
        Me.btnReplace.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReplace.BackColor = System.Drawing.Color.Transparent
        Me.btnReplace.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnReplace.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReplace.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReplace.ForeColor = System.Drawing.Color.White
        Me.btnReplace.Image = My.Resources.Resources.icon_replace
        Me.btnReplace.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnReplace.Location = New System.Drawing.Point(536, 7)
        Me.btnReplace.Name = "btnReplace"
        Me.btnReplace.Size = New System.Drawing.Size(65, 56)
        Me.btnReplace.TabIndex = 0
        Me.btnReplace.Text = "置換"
        Me.btnReplace.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnReplace.ToolTipText = Nothing
        Me.btnReplace.UseVisualStyleBackColor = False
        '
        'cbGenko
        '
        Me.cbGenko.BorderColor = System.Drawing.Color.LightGray
        Me.cbGenko.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbGenko.BorderWidth = 1
        Me.cbGenko.ColumnName = "置換項目"
        Me.cbGenko.DBColumn = ""
        Me.cbGenko.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGenko.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbGenko.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbGenko.FormattingEnabled = True
        Me.cbGenko.InitValue = Nothing
        Me.cbGenko.Location = New System.Drawing.Point(90, 96)
        Me.cbGenko.Name = "cbGenko"
        Me.cbGenko.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.Input_Prohibition
        Me.cbGenko.Size = New System.Drawing.Size(200, 26)
        Me.cbGenko.TabIndex = 2
        Me.cbGenko.ToolTipText = Nothing
        '
        'txtReplaceStr
        '
        Me.txtReplaceStr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReplaceStr.ColumnName = ""
        Me.txtReplaceStr.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtReplaceStr.DBColumn = ""
        Me.txtReplaceStr.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtReplaceStr.InitValue = Nothing
        Me.txtReplaceStr.Location = New System.Drawing.Point(90, 128)
        Me.txtReplaceStr.Name = "txtReplaceStr"
        Me.txtReplaceStr.NotInitialize = False
        Me.txtReplaceStr.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.Non_Input_Prohibition
        Me.txtReplaceStr.Size = New System.Drawing.Size(500, 25)
        Me.txtReplaceStr.String_Type = ZendaroExtendControl.AecTextBox.emStringType.非制限
        Me.txtReplaceStr.TabIndex = 4
        Me.txtReplaceStr.ToolTipText = Nothing
        '
        'lblColumn
        '
        Me.lblColumn.AutoSize = True
        Me.lblColumn.DBColumn = Nothing
        Me.lblColumn.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblColumn.Location = New System.Drawing.Point(18, 99)
        Me.lblColumn.Name = "lblColumn"
        Me.lblColumn.Size = New System.Drawing.Size(56, 18)
        Me.lblColumn.TabIndex = 1
        Me.lblColumn.Text = "置換項目"
        Me.lblColumn.ToolTipText = Nothing
        '
        'lblValue
        '
        Me.lblValue.AutoSize = True
        Me.lblValue.DBColumn = Nothing
        Me.lblValue.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblValue.Location = New System.Drawing.Point(18, 131)
        Me.lblValue.Name = "lblValue"
        Me.lblValue.Size = New System.Drawing.Size(56, 18)
        Me.lblValue.TabIndex = 3
        Me.lblValue.Text = "置換内容"
        Me.lblValue.ToolTipText = Nothing
        '
        'pnMenu
        '
        Me.pnMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.pnMenu.Controls.Add(Me.btnReplace)
        Me.pnMenu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnMenu.Name = "pnMenu"
        Me.pnMenu.Size = New System.Drawing.Size(609, 73)
        Me.pnMenu.TabIndex = 0
        Me.pnMenu.ToolTipText = Nothing
        '
        'pnFooter
        '
        Me.pnFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnFooter.BackColor = System.Drawing.Color.White
        Me.pnFooter.Controls.Add(Me.btnClose)
        Me.pnFooter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnFooter.Location = New System.Drawing.Point(0, 223)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(609, 48)
        Me.pnFooter.TabIndex = 7
        Me.pnFooter.ToolTipText = Nothing
        '
        'txtDate
        '
        Me.txtDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDate.ColumnName = "日付"
        Me.txtDate.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDate.DBColumn = "dMoskmDate"
        Me.txtDate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDate.InitValue = Nothing
        Me.txtDate.Location = New System.Drawing.Point(90, 159)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.NotInitialize = False
        Me.txtDate.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.Non_Input_Prohibition
        Me.txtDate.Size = New System.Drawing.Size(80, 25)
        Me.txtDate.String_Type = ZendaroExtendControl.AecTextBox.emStringType.日付
        Me.txtDate.TabIndex = 5
        Me.txtDate.ToolTipText = Nothing
        '
        'txtTime
        '
        Me.txtTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTime.ColumnName = "注文日"
        Me.txtTime.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtTime.DBColumn = ""
        Me.txtTime.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtTime.InitValue = "00:00"
        Me.txtTime.Location = New System.Drawing.Point(177, 159)
        Me.txtTime.Name = "txtTime"
        Me.txtTime.NotInitialize = False
        Me.txtTime.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.Non_Input_Prohibition
        Me.txtTime.Size = New System.Drawing.Size(50, 25)
        Me.txtTime.String_Type = ZendaroExtendControl.AecTextBox.emStringType.時間
        Me.txtTime.TabIndex = 6
        Me.txtTime.Text = "00:00"
        Me.txtTime.ToolTipText = Nothing
        '
        'gbPattern
        '
        Me.gbPattern.Controls.Add(Me.cbPattern)
        Me.gbPattern.Controls.Add(Me.cbBunrui2)
        Me.gbPattern.Controls.Add(Me.cbBunrui1)
        Me.gbPattern.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbPattern.Location = New System.Drawing.Point(90, 190)
        Me.gbPattern.Name = "gbPattern"
        Me.gbPattern.Size = New System.Drawing.Size(500, 84)
        Me.gbPattern.TabIndex = 11
        Me.gbPattern.TabStop = False
        Me.gbPattern.ToolTipText = Nothing
        '
        'cbPattern
        '
        Me.cbPattern.BorderColor = System.Drawing.Color.LightGray
        Me.cbPattern.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbPattern.BorderWidth = 1
        Me.cbPattern.ColumnName = "パターン"
        Me.cbPattern.DBColumn = ""
        Me.cbPattern.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPattern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbPattern.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbPattern.FormattingEnabled = True
        Me.cbPattern.InitValue = Nothing
        Me.cbPattern.Location = New System.Drawing.Point(0, 58)
        Me.cbPattern.Name = "cbPattern"
        Me.cbPattern.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.Non_Input_Prohibition
        Me.cbPattern.Size = New System.Drawing.Size(500, 26)
        Me.cbPattern.TabIndex = 13
        Me.cbPattern.ToolTipText = Nothing
        '
        'cbBunrui2
        '
        Me.cbBunrui2.BorderColor = System.Drawing.Color.LightGray
        Me.cbBunrui2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbBunrui2.BorderWidth = 1
        Me.cbBunrui2.ColumnName = ""
        Me.cbBunrui2.DBColumn = ""
        Me.cbBunrui2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBunrui2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbBunrui2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbBunrui2.FormattingEnabled = True
        Me.cbBunrui2.InitValue = Nothing
        Me.cbBunrui2.Location = New System.Drawing.Point(0, 29)
        Me.cbBunrui2.Name = "cbBunrui2"
        Me.cbBunrui2.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.Non_Input_Prohibition
        Me.cbBunrui2.Size = New System.Drawing.Size(500, 26)
        Me.cbBunrui2.TabIndex = 12
        Me.cbBunrui2.ToolTipText = Nothing
        '
        'cbBunrui1
        '
        Me.cbBunrui1.BorderColor = System.Drawing.Color.LightGray
        Me.cbBunrui1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbBunrui1.BorderWidth = 1
        Me.cbBunrui1.ColumnName = "分類１"
        Me.cbBunrui1.DBColumn = ""
        Me.cbBunrui1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBunrui1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbBunrui1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbBunrui1.FormattingEnabled = True
        Me.cbBunrui1.InitValue = Nothing
        Me.cbBunrui1.Location = New System.Drawing.Point(0, 0)
        Me.cbBunrui1.Name = "cbBunrui1"
        Me.cbBunrui1.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.Non_Input_Prohibition
        Me.cbBunrui1.Size = New System.Drawing.Size(500, 26)
        Me.cbBunrui1.TabIndex = 11
        Me.cbBunrui1.ToolTipText = Nothing
        '
        'chkNotPrint
        '
        Me.chkNotPrint.AutoSize = True
        Me.chkNotPrint.DBColumn = ""
        Me.chkNotPrint.DBValue = ""
        Me.chkNotPrint.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkNotPrint.InitValue = False
        Me.chkNotPrint.Location = New System.Drawing.Point(233, 162)
        Me.chkNotPrint.Name = "chkNotPrint"
        Me.chkNotPrint.Size = New System.Drawing.Size(99, 22)
        Me.chkNotPrint.TabIndex = 12
        Me.chkNotPrint.Text = "未出力にする"
        Me.chkNotPrint.ToolTipText = ""
        Me.chkNotPrint.UseVisualStyleBackColor = True
        '
        'cbDropDownList
        '
        Me.cbDropDownList.BorderColor = System.Drawing.Color.LightGray
        Me.cbDropDownList.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbDropDownList.BorderWidth = 1
        Me.cbDropDownList.ColumnName = ""
        Me.cbDropDownList.DBColumn = ""
        Me.cbDropDownList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDropDownList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDropDownList.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbDropDownList.FormattingEnabled = True
        Me.cbDropDownList.InitValue = ""
        Me.cbDropDownList.Location = New System.Drawing.Point(90, 280)
        Me.cbDropDownList.Name = "cbDropDownList"
        Me.cbDropDownList.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.Non_Input_Prohibition
        Me.cbDropDownList.Size = New System.Drawing.Size(500, 26)
        Me.cbDropDownList.TabIndex = 13
        Me.cbDropDownList.ToolTipText = ""
        '
        'frmGenkoReplace
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(609, 271)
        Me.Controls.Add(Me.cbDropDownList)
        Me.Controls.Add(Me.chkNotPrint)
        Me.Controls.Add(Me.txtDate)
        Me.Controls.Add(Me.txtTime)
        Me.Controls.Add(Me.pnMenu)
        Me.Controls.Add(Me.lblValue)
        Me.Controls.Add(Me.lblColumn)
        Me.Controls.Add(Me.txtReplaceStr)
        Me.Controls.Add(Me.cbGenko)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.gbPattern)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGenkoReplace"
        Me.ShowInTaskbar = False
        Me.Text = "置換"
        Me.pnMenu.ResumeLayout(False)
        Me.pnFooter.ResumeLayout(False)
        Me.gbPattern.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As ZendaroExtendControl.AecButton
    Friend WithEvents btnReplace As ZendaroExtendControl.AecButton
    Friend WithEvents cbGenko As ZendaroExtendControl.AecComboBox
    Friend WithEvents txtReplaceStr As ZendaroExtendControl.AecTextBox
    Friend WithEvents lblColumn As ZendaroExtendControl.AecLabel
    Friend WithEvents lblValue As ZendaroExtendControl.AecLabel
    Friend WithEvents pnMenu As ZendaroExtendControl.AecPanel
    Friend WithEvents pnFooter As ZendaroExtendControl.AecPanel
    Friend WithEvents txtDate As ZendaroExtendControl.AecTextBox
    Friend WithEvents txtTime As ZendaroExtendControl.AecTextBox
    Friend WithEvents gbPattern As ZendaroExtendControl.AecGroupBox
    Friend WithEvents cbPattern As ZendaroExtendControl.AecComboBox
    Friend WithEvents cbBunrui2 As ZendaroExtendControl.AecComboBox
    Friend WithEvents cbBunrui1 As ZendaroExtendControl.AecComboBox
    Friend WithEvents chkNotPrint As ZendaroExtendControl.AecCheckBox
    Friend WithEvents cbDropDownList As ZendaroExtendControl.AecComboBox
End Class
