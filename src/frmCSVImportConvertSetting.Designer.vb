<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCSVImportConvertSetting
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
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.rbInitValue = New AsysExtendControl.AecRadioButton()
        Me.rbConvert = New AsysExtendControl.AecRadioButton()
        Me.txtInit = New AsysExtendControl.AecTextBox()
        Me.lblInitValue = New AsysExtendControl.AecLabel()
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.dgvConvert = New AsysExtendControl.AecDataGridView()
        Me.txtBeforeConvert = New AsysExtendControl.AecTextBox()
        Me.lblConvertBefore = New AsysExtendControl.AecLabel()
        Me.lblConvertAfter = New AsysExtendControl.AecLabel()
        Me.txtAfterCovert = New AsysExtendControl.AecTextBox()
        Me.btnUp = New AsysExtendControl.AecButton()
        Me.btnDown = New AsysExtendControl.AecButton()
        Me.btnSample = New AsysExtendControl.AecButton()
        Me.btnConvert = New AsysExtendControl.AecButton()
        Me.btnSave = New AsysExtendControl.AecButton()
        Me.pnFooter = New AsysExtendControl.AecPanel()
        Me.pnMenu = New AsysExtendControl.AecPanel()
        CType(Me.dgvConvert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnFooter.SuspendLayout()
        Me.pnMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'rbInitValue
        '
        Me.rbInitValue.AutoSize = True
        Me.rbInitValue.DBColumn = ""
        Me.rbInitValue.DBValue = Nothing
        Me.rbInitValue.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbInitValue.InitValue = False
        Me.rbInitValue.Location = New System.Drawing.Point(29, 343)
        Me.rbInitValue.Name = "rbInitValue"
        Me.rbInitValue.NotInitialize = False
        Me.rbInitValue.Size = New System.Drawing.Size(62, 22)
        Me.rbInitValue.TabIndex = 11
        Me.rbInitValue.Text = "初期値"
        Me.rbInitValue.ToolTipText = Nothing
        Me.rbInitValue.UseVisualStyleBackColor = True
        '
        'rbConvert
        '
        Me.rbConvert.AutoSize = True
        Me.rbConvert.Checked = True
        Me.rbConvert.DBColumn = ""
        Me.rbConvert.DBValue = Nothing
        Me.rbConvert.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbConvert.InitValue = False
        Me.rbConvert.Location = New System.Drawing.Point(29, 78)
        Me.rbConvert.Name = "rbConvert"
        Me.rbConvert.NotInitialize = False
        Me.rbConvert.Size = New System.Drawing.Size(50, 22)
        Me.rbConvert.TabIndex = 1
        Me.rbConvert.TabStop = True
        Me.rbConvert.Text = "変換"
        Me.rbConvert.ToolTipText = Nothing
        Me.rbConvert.UseVisualStyleBackColor = True
        '
        'txtInit
        '
        Me.txtInit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInit.ColumnName = ""
        Me.txtInit.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtInit.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtInit.DBColumn = ""
        Me.txtInit.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtInit.InitValue = Nothing
        Me.txtInit.Location = New System.Drawing.Point(106, 372)
        Me.txtInit.MaxLength = 100
        Me.txtInit.Name = "txtInit"
        Me.txtInit.NotInitialize = False
        Me.txtInit.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtInit.Size = New System.Drawing.Size(500, 25)
        Me.txtInit.String_Type = AsysExtendControl.AecTextBox.emStringType.None
        Me.txtInit.TabIndex = 13
        Me.txtInit.ToolTipText = Nothing
        '
        'lblInitValue
        '
        Me.lblInitValue.AutoSize = True
        Me.lblInitValue.DBColumn = Nothing
        Me.lblInitValue.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblInitValue.Location = New System.Drawing.Point(45, 375)
        Me.lblInitValue.Name = "lblInitValue"
        Me.lblInitValue.Size = New System.Drawing.Size(44, 18)
        Me.lblInitValue.TabIndex = 12
        Me.lblInitValue.Text = "初期値"
        Me.lblInitValue.ToolTipText = Nothing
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
        Me.btnClose.Location = New System.Drawing.Point(695, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'dgvConvert
        '
        Me.dgvConvert.AllowUserToAddRows = False
        Me.dgvConvert.AllowUserToResizeRows = False
        Me.dgvConvert.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvConvert.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvConvert.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvConvert.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.dgvConvert.Location = New System.Drawing.Point(48, 130)
        Me.dgvConvert.MultiSelect = False
        Me.dgvConvert.Name = "dgvConvert"
        Me.dgvConvert.RowTemplate.Height = 21
        Me.dgvConvert.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvConvert.Size = New System.Drawing.Size(680, 115)
        Me.dgvConvert.TabIndex = 4
        Me.dgvConvert.ToolTipText = Nothing
        '
        'txtBeforeConvert
        '
        Me.txtBeforeConvert.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBeforeConvert.ColumnName = ""
        Me.txtBeforeConvert.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtBeforeConvert.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtBeforeConvert.DBColumn = ""
        Me.txtBeforeConvert.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtBeforeConvert.InitValue = Nothing
        Me.txtBeforeConvert.Location = New System.Drawing.Point(106, 251)
        Me.txtBeforeConvert.Name = "txtBeforeConvert"
        Me.txtBeforeConvert.NotInitialize = False
        Me.txtBeforeConvert.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtBeforeConvert.Size = New System.Drawing.Size(500, 25)
        Me.txtBeforeConvert.String_Type = AsysExtendControl.AecTextBox.emStringType.None
        Me.txtBeforeConvert.TabIndex = 6
        Me.txtBeforeConvert.ToolTipText = Nothing
        '
        'lblConvertBefore
        '
        Me.lblConvertBefore.AutoSize = True
        Me.lblConvertBefore.DBColumn = Nothing
        Me.lblConvertBefore.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblConvertBefore.Location = New System.Drawing.Point(47, 254)
        Me.lblConvertBefore.Name = "lblConvertBefore"
        Me.lblConvertBefore.Size = New System.Drawing.Size(44, 18)
        Me.lblConvertBefore.TabIndex = 5
        Me.lblConvertBefore.Text = "変換前"
        Me.lblConvertBefore.ToolTipText = Nothing
        '
        'lblConvertAfter
        '
        Me.lblConvertAfter.AutoSize = True
        Me.lblConvertAfter.DBColumn = Nothing
        Me.lblConvertAfter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblConvertAfter.Location = New System.Drawing.Point(47, 285)
        Me.lblConvertAfter.Name = "lblConvertAfter"
        Me.lblConvertAfter.Size = New System.Drawing.Size(44, 18)
        Me.lblConvertAfter.TabIndex = 8
        Me.lblConvertAfter.Text = "変換後"
        Me.lblConvertAfter.ToolTipText = Nothing
        '
        'txtAfterCovert
        '
        Me.txtAfterCovert.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAfterCovert.ColumnName = ""
        Me.txtAfterCovert.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtAfterCovert.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtAfterCovert.DBColumn = ""
        Me.txtAfterCovert.Enabled = False
        Me.txtAfterCovert.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtAfterCovert.InitValue = Nothing
        Me.txtAfterCovert.Location = New System.Drawing.Point(106, 281)
        Me.txtAfterCovert.Name = "txtAfterCovert"
        Me.txtAfterCovert.NotInitialize = False
        Me.txtAfterCovert.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtAfterCovert.Size = New System.Drawing.Size(500, 25)
        Me.txtAfterCovert.String_Type = AsysExtendControl.AecTextBox.emStringType.None
        Me.txtAfterCovert.TabIndex = 9
        Me.txtAfterCovert.ToolTipText = Nothing
        '
        'btnUp
        '
        Me.btnUp.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnUp.Location = New System.Drawing.Point(48, 101)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(35, 23)
        Me.btnUp.TabIndex = 2
        Me.btnUp.Text = "▲"
        Me.btnUp.ToolTipText = Nothing
        Me.btnUp.UseVisualStyleBackColor = True
        '
        'btnDown
        '
        Me.btnDown.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnDown.Location = New System.Drawing.Point(89, 101)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(35, 23)
        Me.btnDown.TabIndex = 3
        Me.btnDown.Text = "▼"
        Me.btnDown.ToolTipText = Nothing
        Me.btnDown.UseVisualStyleBackColor = True
        '
        'btnSample
        '
        Me.btnSample.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnSample.Location = New System.Drawing.Point(613, 251)
        Me.btnSample.Name = "btnSample"
        Me.btnSample.Size = New System.Drawing.Size(65, 23)
        Me.btnSample.TabIndex = 7
        Me.btnSample.Text = "サンプル"
        Me.btnSample.ToolTipText = Nothing
        Me.btnSample.UseVisualStyleBackColor = True
        '
        'btnConvert
        '
        Me.btnConvert.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnConvert.Location = New System.Drawing.Point(613, 283)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.Size = New System.Drawing.Size(65, 23)
        Me.btnConvert.TabIndex = 10
        Me.btnConvert.Text = "変換"
        Me.btnConvert.ToolTipText = Nothing
        Me.btnConvert.UseVisualStyleBackColor = True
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
        Me.btnSave.Location = New System.Drawing.Point(688, 7)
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
        Me.pnFooter.Location = New System.Drawing.Point(0, 415)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(754, 48)
        Me.pnFooter.TabIndex = 14
        Me.pnFooter.ToolTipText = Nothing
        '
        'pnMenu
        '
        Me.pnMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.pnMenu.Controls.Add(Me.btnSave)
        Me.pnMenu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnMenu.Name = "pnMenu"
        Me.pnMenu.Size = New System.Drawing.Size(754, 73)
        Me.pnMenu.TabIndex = 0
        Me.pnMenu.ToolTipText = Nothing
        '
        'frmCSVImportConvertSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(754, 463)
        Me.Controls.Add(Me.pnMenu)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.btnConvert)
        Me.Controls.Add(Me.btnSample)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.lblConvertAfter)
        Me.Controls.Add(Me.txtAfterCovert)
        Me.Controls.Add(Me.lblConvertBefore)
        Me.Controls.Add(Me.txtBeforeConvert)
        Me.Controls.Add(Me.dgvConvert)
        Me.Controls.Add(Me.lblInitValue)
        Me.Controls.Add(Me.txtInit)
        Me.Controls.Add(Me.rbConvert)
        Me.Controls.Add(Me.rbInitValue)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCSVImportConvertSetting"
        Me.ShowInTaskbar = False
        Me.Text = "変換設定"
        CType(Me.dgvConvert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnFooter.ResumeLayout(False)
        Me.pnMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents rbInitValue As AsysExtendControl.AecRadioButton
    Friend WithEvents rbConvert As AsysExtendControl.AecRadioButton
    Friend WithEvents txtInit As AsysExtendControl.AecTextBox
    Friend WithEvents lblInitValue As AsysExtendControl.AecLabel
    Friend WithEvents btnClose As AsysExtendControl.AecButton
    Friend WithEvents dgvConvert As AsysExtendControl.AecDataGridView
    Friend WithEvents txtBeforeConvert As AsysExtendControl.AecTextBox
    Friend WithEvents lblConvertBefore As AsysExtendControl.AecLabel
    Friend WithEvents lblConvertAfter As AsysExtendControl.AecLabel
    Friend WithEvents txtAfterCovert As AsysExtendControl.AecTextBox
    Friend WithEvents btnUp As AsysExtendControl.AecButton
    Friend WithEvents btnDown As AsysExtendControl.AecButton
    Friend WithEvents btnSample As AsysExtendControl.AecButton
    Friend WithEvents btnConvert As AsysExtendControl.AecButton
    Friend WithEvents btnSave As AsysExtendControl.AecButton
    Friend WithEvents pnFooter As AsysExtendControl.AecPanel
    Friend WithEvents pnMenu As AsysExtendControl.AecPanel
End Class
