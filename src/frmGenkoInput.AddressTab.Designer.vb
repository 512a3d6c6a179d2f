Partial Class frmGenkoInput
    Inherits AsysExtendControl.AefBase

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()

        Me.cbTelA1.Size = New System.Drawing.Size(170, 26)
        Me.cbTelA1.TabIndex = 13
        Me.cbTelA1.ToolTipText = Nothing
        '
        'cbYubin3
        '
        Me.cbYubin3.BorderColor = System.Drawing.Color.LightGray
        Me.cbYubin3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbYubin3.BorderWidth = 1
        Me.cbYubin3.ColumnName = ""
        Me.cbYubin3.DBColumn = "sYubin3"
        Me.cbYubin3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbYubin3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbYubin3.FormattingEnabled = True
        Me.cbYubin3.InitValue = Nothing
        Me.cbYubin3.Location = New System.Drawing.Point(113, 425)
        Me.cbYubin3.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Prohibition
        Me.cbYubin3.Name = "cbYubin3"
        Me.cbYubin3.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Full_Time
        Me.cbYubin3.Size = New System.Drawing.Size(100, 26)
        Me.cbYubin3.TabIndex = 51
        Me.cbYubin3.ToolTipText = Nothing
        '
        'lstZipCode3
        '
        Me.lstZipCode3.FormattingEnabled = True
        Me.lstZipCode3.ItemHeight = 18
        Me.lstZipCode3.Location = New System.Drawing.Point(270, 425)
        Me.lstZipCode3.Name = "lstZipCode3"
        Me.lstZipCode3.Size = New System.Drawing.Size(386, 76)
        Me.lstZipCode3.TabIndex = 53
        Me.lstZipCode3.Visible = False
        '
        'cbAddressC3
        '
        Me.cbAddressC3.BorderColor = System.Drawing.Color.LightGray
        Me.cbAddressC3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbAddressC3.BorderWidth = 1
        Me.cbAddressC3.ColumnName = ""
        Me.cbAddressC3.DBColumn = "sAddressC3"
        Me.cbAddressC3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAddressC3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbAddressC3.FormattingEnabled = True
        Me.cbAddressC3.InitValue = Nothing
        Me.cbAddressC3.Location = New System.Drawing.Point(113, 509)
        Me.cbAddressC3.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Prohibition
        Me.cbAddressC3.Name = "cbAddressC3"
        Me.cbAddressC3.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Full_Time
        Me.cbAddressC3.Size = New System.Drawing.Size(550, 26)
        Me.cbAddressC3.TabIndex = 59
        Me.cbAddressC3.ToolTipText = Nothing
        '
        'cbAddressB3
        '
        Me.cbAddressB3.BorderColor = System.Drawing.Color.LightGray
        Me.cbAddressB3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbAddressB3.BorderWidth = 1
        Me.cbAddressB3.ColumnName = ""
        Me.cbAddressB3.DBColumn = "sAddressB3"
        Me.cbAddressB3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAddressB3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbAddressB3.FormattingEnabled = True
        Me.cbAddressB3.InitValue = Nothing
        Me.cbAddressB3.Location = New System.Drawing.Point(113, 481)
        Me.cbAddressB3.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Prohibition
        Me.cbAddressB3.Name = "cbAddressB3"
        Me.cbAddressB3.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Full_Time
        Me.cbAddressB3.Size = New System.Drawing.Size(550, 26)
        Me.cbAddressB3.TabIndex = 57
        Me.cbAddressB3.ToolTipText = Nothing
        '
        'cbAddressA3
        '
        Me.cbAddressA3.BorderColor = System.Drawing.Color.LightGray
        Me.cbAddressA3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbAddressA3.BorderWidth = 1
        Me.cbAddressA3.ColumnName = ""
        Me.cbAddressA3.DBColumn = "sAddressA3"
        Me.cbAddressA3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAddressA3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbAddressA3.FormattingEnabled = True
        Me.cbAddressA3.InitValue = Nothing
        Me.cbAddressA3.Location = New System.Drawing.Point(113, 453)
        Me.cbAddressA3.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Prohibition
        Me.cbAddressA3.Name = "cbAddressA3"
        Me.cbAddressA3.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Full_Time
        Me.cbAddressA3.Size = New System.Drawing.Size(550, 26)
        Me.cbAddressA3.TabIndex = 55
        Me.cbAddressA3.ToolTipText = Nothing
        '
        'cbAddressNm3
        '
        Me.cbAddressNm3.BorderColor = System.Drawing.Color.LightGray
        Me.cbAddressNm3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbAddressNm3.BorderWidth = 1
        Me.cbAddressNm3.ColumnName = ""
        Me.cbAddressNm3.DBColumn = "sAddressNm3"
        Me.cbAddressNm3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAddressNm3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbAddressNm3.FormattingEnabled = True
        Me.cbAddressNm3.InitValue = Nothing
        Me.cbAddressNm3.Location = New System.Drawing.Point(113, 398)
        Me.cbAddressNm3.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Prohibition
        Me.cbAddressNm3.Name = "cbAddressNm3"
        Me.cbAddressNm3.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Full_Time
        Me.cbAddressNm3.Size = New System.Drawing.Size(550, 26)
        Me.cbAddressNm3.TabIndex = 49
        Me.cbAddressNm3.ToolTipText = Nothing
        '
        'cbYubin2
        '
        Me.cbYubin2.BorderColor = System.Drawing.Color.LightGray
        Me.cbYubin2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbYubin2.BorderWidth = 1
        Me.cbYubin2.ColumnName = ""
        Me.cbYubin2.DBColumn = "sYubin2"
        Me.cbYubin2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbYubin2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbYubin2.FormattingEnabled = True
        Me.cbYubin2.InitValue = Nothing
        Me.cbYubin2.Location = New System.Drawing.Point(113, 232)
        Me.cbYubin2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Prohibition
        Me.cbYubin2.Name = "cbYubin2"
        Me.cbYubin2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Full_Time
        Me.cbYubin2.Size = New System.Drawing.Size(100, 26)
        Me.cbYubin2.TabIndex = 27
        Me.cbYubin2.ToolTipText = Nothing
        '
        'lstZipCode2
        '
        Me.lstZipCode2.FormattingEnabled = True
        Me.lstZipCode2.ItemHeight = 18
        Me.lstZipCode2.Location = New System.Drawing.Point(270, 233)
        Me.lstZipCode2.Name = "lstZipCode2"
        Me.lstZipCode2.Size = New System.Drawing.Size(386, 76)
        Me.lstZipCode2.TabIndex = 29
        Me.lstZipCode2.Visible = False
        '
        'cbAddressC2
        '
        Me.cbAddressC2.BorderColor = System.Drawing.Color.LightGray
        Me.cbAddressC2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbAddressC2.BorderWidth = 1
        Me.cbAddressC2.ColumnName = ""
        Me.cbAddressC2.DBColumn = "sAddressC2"
        Me.cbAddressC2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAddressC2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbAddressC2.FormattingEnabled = True
        Me.cbAddressC2.InitValue = Nothing
        Me.cbAddressC2.Location = New System.Drawing.Point(113, 313)
        Me.cbAddressC2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Prohibition
        Me.cbAddressC2.Name = "cbAddressC2"
        Me.cbAddressC2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Full_Time
        Me.cbAddressC2.Size = New System.Drawing.Size(550, 26)
        Me.cbAddressC2.TabIndex = 35
        Me.cbAddressC2.ToolTipText = Nothing
        '
        'cbAddressB2
        '
        Me.cbAddressB2.BorderColor = System.Drawing.Color.LightGray
        Me.cbAddressB2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbAddressB2.BorderWidth = 1
        Me.cbAddressB2.ColumnName = ""
        Me.cbAddressB2.DBColumn = "sAddressB2"
        Me.cbAddressB2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAddressB2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbAddressB2.FormattingEnabled = True
        Me.cbAddressB2.InitValue = Nothing
        Me.cbAddressB2.Location = New System.Drawing.Point(113, 286)
        Me.cbAddressB2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Prohibition
        Me.cbAddressB2.Name = "cbAddressB2"
        Me.cbAddressB2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Full_Time
        Me.cbAddressB2.Size = New System.Drawing.Size(550, 26)
        Me.cbAddressB2.TabIndex = 33
        Me.cbAddressB2.ToolTipText = Nothing
        '
        'cbAddressA2
        '
        Me.cbAddressA2.BorderColor = System.Drawing.Color.LightGray
        Me.cbAddressA2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbAddressA2.BorderWidth = 1
        Me.cbAddressA2.ColumnName = ""
        Me.cbAddressA2.DBColumn = "sAddressA2"
        Me.cbAddressA2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAddressA2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbAddressA2.FormattingEnabled = True
        Me.cbAddressA2.InitValue = Nothing
        Me.cbAddressA2.Location = New System.Drawing.Point(113, 259)
        Me.cbAddressA2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Prohibition
        Me.cbAddressA2.Name = "cbAddressA2"
        Me.cbAddressA2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Full_Time
        Me.cbAddressA2.Size = New System.Drawing.Size(550, 26)
        Me.cbAddressA2.TabIndex = 31
        Me.cbAddressA2.ToolTipText = Nothing
        '
        'cbAddressNm2
        '
        Me.cbAddressNm2.BorderColor = System.Drawing.Color.LightGray
        Me.cbAddressNm2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbAddressNm2.BorderWidth = 1
        Me.cbAddressNm2.ColumnName = ""
        Me.cbAddressNm2.DBColumn = "sAddressNm2"
        Me.cbAddressNm2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAddressNm2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbAddressNm2.FormattingEnabled = True
        Me.cbAddressNm2.InitValue = Nothing
        Me.cbAddressNm2.Location = New System.Drawing.Point(113, 205)
        Me.cbAddressNm2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Prohibition
        Me.cbAddressNm2.Name = "cbAddressNm2"
        Me.cbAddressNm2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Full_Time
        Me.cbAddressNm2.Size = New System.Drawing.Size(550, 26)
        Me.cbAddressNm2.TabIndex = 25
        Me.cbAddressNm2.ToolTipText = Nothing
        '
        'cbYubin1
        '
        Me.cbYubin1.BorderColor = System.Drawing.Color.LightGray
        Me.cbYubin1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbYubin1.BorderWidth = 1
        Me.cbYubin1.ColumnName = ""
        Me.cbYubin1.DBColumn = "sYubin1"
        Me.cbYubin1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbYubin1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbYubin1.FormattingEnabled = True
        Me.cbYubin1.InitValue = Nothing
        Me.cbYubin1.Location = New System.Drawing.Point(113, 39)
        Me.cbYubin1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Prohibition
        Me.cbYubin1.Name = "cbYubin1"
        Me.cbYubin1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Full_Time
        Me.cbYubin1.Size = New System.Drawing.Size(100, 26)
        Me.cbYubin1.TabIndex = 3
        Me.cbYubin1.ToolTipText = Nothing
        '
        'lstZipCode1
        '
        Me.lstZipCode1.FormattingEnabled = True
        Me.lstZipCode1.ItemHeight = 18
        Me.lstZipCode1.Location = New System.Drawing.Point(270, 39)
        Me.lstZipCode1.Name = "lstZipCode1"
        Me.lstZipCode1.Size = New System.Drawing.Size(386, 76)
        Me.lstZipCode1.TabIndex = 5
        Me.lstZipCode1.Visible = False
        '
        'cbAddressC1
        '
        Me.cbAddressC1.BorderColor = System.Drawing.Color.LightGray
        Me.cbAddressC1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbAddressC1.BorderWidth = 1
        Me.cbAddressC1.ColumnName = ""
        Me.cbAddressC1.DBColumn = "sAddressC1"
        Me.cbAddressC1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAddressC1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbAddressC1.FormattingEnabled = True
        Me.cbAddressC1.InitValue = Nothing
        Me.cbAddressC1.Location = New System.Drawing.Point(113, 120)
        Me.cbAddressC1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Prohibition
        Me.cbAddressC1.Name = "cbAddressC1"
        Me.cbAddressC1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Full_Time
        Me.cbAddressC1.Size = New System.Drawing.Size(550, 26)
        Me.cbAddressC1.TabIndex = 11
        Me.cbAddressC1.ToolTipText = Nothing
        '
        'cbAddressB1
        '
        Me.cbAddressB1.BorderColor = System.Drawing.Color.LightGray
        Me.cbAddressB1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbAddressB1.BorderWidth = 1
        Me.cbAddressB1.ColumnName = ""
        Me.cbAddressB1.DBColumn = "sAddressB1"
        Me.cbAddressB1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAddressB1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbAddressB1.FormattingEnabled = True
        Me.cbAddressB1.InitValue = Nothing
        Me.cbAddressB1.Location = New System.Drawing.Point(113, 93)
        Me.cbAddressB1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Prohibition
        Me.cbAddressB1.Name = "cbAddressB1"
        Me.cbAddressB1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Full_Time
        Me.cbAddressB1.Size = New System.Drawing.Size(550, 26)
        Me.cbAddressB1.TabIndex = 9
        Me.cbAddressB1.ToolTipText = Nothing
        '
        'cbAddressA1
        '
        Me.cbAddressA1.BorderColor = System.Drawing.Color.LightGray
        Me.cbAddressA1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbAddressA1.BorderWidth = 1
        Me.cbAddressA1.ColumnName = ""
        Me.cbAddressA1.DBColumn = "sAddressA1"
        Me.cbAddressA1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAddressA1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbAddressA1.FormattingEnabled = True
        Me.cbAddressA1.InitValue = Nothing
        Me.cbAddressA1.Location = New System.Drawing.Point(113, 66)
        Me.cbAddressA1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Prohibition
        Me.cbAddressA1.Name = "cbAddressA1"
        Me.cbAddressA1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Full_Time
        Me.cbAddressA1.Size = New System.Drawing.Size(550, 26)
        Me.cbAddressA1.TabIndex = 7
        Me.cbAddressA1.ToolTipText = Nothing
        '
        'cbAddressNm1
        '
        Me.cbAddressNm1.BorderColor = System.Drawing.Color.LightGray
        Me.cbAddressNm1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbAddressNm1.BorderWidth = 1
        Me.cbAddressNm1.ColumnName = ""
        Me.cbAddressNm1.DBColumn = "sAddressNm1"
        Me.cbAddressNm1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbAddressNm1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbAddressNm1.FormattingEnabled = True
        Me.cbAddressNm1.InitValue = Nothing
        Me.cbAddressNm1.Location = New System.Drawing.Point(113, 12)
        Me.cbAddressNm1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Prohibition
        Me.cbAddressNm1.Name = "cbAddressNm1"
        Me.cbAddressNm1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Full_Time
        Me.cbAddressNm1.Size = New System.Drawing.Size(550, 26)
        Me.cbAddressNm1.TabIndex = 1
        Me.cbAddressNm1.ToolTipText = Nothing
        '
        'btnZipCode3
        '
        Me.btnZipCode3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnZipCode3.Location = New System.Drawing.Point(217, 426)
        Me.btnZipCode3.Name = "btnZipCode3"
        Me.btnZipCode3.Size = New System.Drawing.Size(52, 23)
        Me.btnZipCode3.TabIndex = 52
        Me.btnZipCode3.Text = "辞書"
        Me.btnZipCode3.ToolTipText = Nothing
        Me.btnZipCode3.UseVisualStyleBackColor = True
        '
        'btnZipCode2
        '
        Me.btnZipCode2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnZipCode2.Location = New System.Drawing.Point(217, 233)
        Me.btnZipCode2.Name = "btnZipCode2"
        Me.btnZipCode2.Size = New System.Drawing.Size(52, 23)
        Me.btnZipCode2.TabIndex = 28
        Me.btnZipCode2.Text = "辞書"
        Me.btnZipCode2.ToolTipText = Nothing
        Me.btnZipCode2.UseVisualStyleBackColor = True
        '
        'btnZipCode1
        '
        Me.btnZipCode1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnZipCode1.Location = New System.Drawing.Point(217, 40)
        Me.btnZipCode1.Name = "btnZipCode1"
        Me.btnZipCode1.Size = New System.Drawing.Size(52, 23)
        Me.btnZipCode1.TabIndex = 4
        Me.btnZipCode1.Text = "辞書"
        Me.btnZipCode1.ToolTipText = Nothing
        Me.btnZipCode1.UseVisualStyleBackColor = True
        '
        'lblTelFax3_6
        '
        Me.lblTelFax3_6.AutoSize = True
        Me.lblTelFax3_6.DBColumn = Nothing
        Me.lblTelFax3_6.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTelFax3_6.Location = New System.Drawing.Point(475, 566)
        Me.lblTelFax3_6.Name = "lblTelFax3_6"
        Me.lblTelFax3_6.Size = New System.Drawing.Size(20, 18)
        Me.lblTelFax3_6.TabIndex = 70
        Me.lblTelFax3_6.Text = "６"
        Me.lblTelFax3_6.ToolTipText = Nothing
        '
        'lblTelFax3_5
        '
        Me.lblTelFax3_5.AutoSize = True
        Me.lblTelFax3_5.DBColumn = Nothing
        Me.lblTelFax3_5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTelFax3_5.Location = New System.Drawing.Point(286, 566)
        Me.lblTelFax3_5.Name = "lblTelFax3_5"
        Me.lblTelFax3_5.Size = New System.Drawing.Size(20, 18)
        Me.lblTelFax3_5.TabIndex = 68
        Me.lblTelFax3_5.Text = "５"
        Me.lblTelFax3_5.ToolTipText = Nothing
        '
        'lblTelFax3_4
        '
        Me.lblTelFax3_4.AutoSize = True
        Me.lblTelFax3_4.DBColumn = Nothing
        Me.lblTelFax3_4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTelFax3_4.Location = New System.Drawing.Point(84, 565)
        Me.lblTelFax3_4.Name = "lblTelFax3_4"
        Me.lblTelFax3_4.Size = New System.Drawing.Size(20, 18)
        Me.lblTelFax3_4.TabIndex = 66
        Me.lblTelFax3_4.Text = "４"
        Me.lblTelFax3_4.ToolTipText = Nothing
        '
        'lblTelFax3_3
        '
        Me.lblTelFax3_3.AutoSize = True
        Me.lblTelFax3_3.DBColumn = Nothing
        Me.lblTelFax3_3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTelFax3_3.Location = New System.Drawing.Point(475, 539)
        Me.lblTelFax3_3.Name = "lblTelFax3_3"
        Me.lblTelFax3_3.Size = New System.Drawing.Size(20, 18)
        Me.lblTelFax3_3.TabIndex = 64
        Me.lblTelFax3_3.Text = "３"
        Me.lblTelFax3_3.ToolTipText = Nothing
        '
        'lblTelFax3_2
        '
        Me.lblTelFax3_2.AutoSize = True
        Me.lblTelFax3_2.DBColumn = Nothing
        Me.lblTelFax3_2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTelFax3_2.Location = New System.Drawing.Point(286, 539)
        Me.lblTelFax3_2.Name = "lblTelFax3_2"
        Me.lblTelFax3_2.Size = New System.Drawing.Size(20, 18)
        Me.lblTelFax3_2.TabIndex = 62
        Me.lblTelFax3_2.Text = "２"
        Me.lblTelFax3_2.ToolTipText = Nothing
        '
        'lblTelFax3_1
        '
        Me.lblTelFax3_1.AutoSize = True
        Me.lblTelFax3_1.DBColumn = Nothing
        Me.lblTelFax3_1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTelFax3_1.Location = New System.Drawing.Point(36, 539)
        Me.lblTelFax3_1.Name = "lblTelFax3_1"
        Me.lblTelFax3_1.Size = New System.Drawing.Size(69, 18)
        Me.lblTelFax3_1.TabIndex = 60
        Me.lblTelFax3_1.Text = "TEL/FAX１"
        Me.lblTelFax3_1.ToolTipText = Nothing
        '
        'lblAdd3_3
        '
        Me.lblAdd3_3.AutoSize = True
        Me.lblAdd3_3.DBColumn = Nothing
        Me.lblAdd3_3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblAdd3_3.Location = New System.Drawing.Point(86, 512)
        Me.lblAdd3_3.Name = "lblAdd3_3"
        Me.lblAdd3_3.Size = New System.Drawing.Size(20, 18)
        Me.lblAdd3_3.TabIndex = 58
        Me.lblAdd3_3.Text = "３"
        Me.lblAdd3_3.ToolTipText = Nothing
        '
        'lblAdd3_2
        '
        Me.lblAdd3_2.AutoSize = True
        Me.lblAdd3_2.DBColumn = Nothing
        Me.lblAdd3_2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblAdd3_2.Location = New System.Drawing.Point(86, 484)
        Me.lblAdd3_2.Name = "lblAdd3_2"
        Me.lblAdd3_2.Size = New System.Drawing.Size(20, 18)
        Me.lblAdd3_2.TabIndex = 56
        Me.lblAdd3_2.Text = "２"
        Me.lblAdd3_2.ToolTipText = Nothing
        '
        'lblAdd3_1
        '
        Me.lblAdd3_1.AutoSize = True
        Me.lblAdd3_1.DBColumn = Nothing
        Me.lblAdd3_1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblAdd3_1.Location = New System.Drawing.Point(62, 456)
        Me.lblAdd3_1.Name = "lblAdd3_1"
        Me.lblAdd3_1.Size = New System.Drawing.Size(44, 18)
        Me.lblAdd3_1.TabIndex = 54
        Me.lblAdd3_1.Text = "住所１"
        Me.lblAdd3_1.ToolTipText = Nothing
        '
        'lblYubin3
        '
        Me.lblYubin3.AutoSize = True
        Me.lblYubin3.DBColumn = Nothing
        Me.lblYubin3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblYubin3.Location = New System.Drawing.Point(39, 428)
        Me.lblYubin3.Name = "lblYubin3"
        Me.lblYubin3.Size = New System.Drawing.Size(68, 18)
        Me.lblYubin3.TabIndex = 50
        Me.lblYubin3.Text = "郵便番号３"
        Me.lblYubin3.ToolTipText = Nothing
        '
        'lblAddressNm3
        '
        Me.lblAddressNm3.AutoSize = True
        Me.lblAddressNm3.DBColumn = Nothing
        Me.lblAddressNm3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblAddressNm3.Location = New System.Drawing.Point(39, 401)
        Me.lblAddressNm3.Name = "lblAddressNm3"
        Me.lblAddressNm3.Size = New System.Drawing.Size(68, 18)
        Me.lblAddressNm3.TabIndex = 48
        Me.lblAddressNm3.Text = "住所名称３"
        Me.lblAddressNm3.ToolTipText = Nothing
        '
        'lblTelFax2_6
        '
        Me.lblTelFax2_6.AutoSize = True
        Me.lblTelFax2_6.DBColumn = Nothing
        Me.lblTelFax2_6.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTelFax2_6.Location = New System.Drawing.Point(475, 370)
        Me.lblTelFax2_6.Name = "lblTelFax2_6"
        Me.lblTelFax2_6.Size = New System.Drawing.Size(20, 18)
        Me.lblTelFax2_6.TabIndex = 46
        Me.lblTelFax2_6.Text = "６"
        Me.lblTelFax2_6.ToolTipText = Nothing
        '
        'lblTelFax2_5
        '
        Me.lblTelFax2_5.AutoSize = True
        Me.lblTelFax2_5.DBColumn = Nothing
        Me.lblTelFax2_5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTelFax2_5.Location = New System.Drawing.Point(286, 370)
        Me.lblTelFax2_5.Name = "lblTelFax2_5"
        Me.lblTelFax2_5.Size = New System.Drawing.Size(20, 18)
        Me.lblTelFax2_5.TabIndex = 44
        Me.lblTelFax2_5.Text = "５"
        Me.lblTelFax2_5.ToolTipText = Nothing
        '
        'lblTelFax2_4
        '
        Me.lblTelFax2_4.AutoSize = True
        Me.lblTelFax2_4.DBColumn = Nothing
        Me.lblTelFax2_4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTelFax2_4.Location = New System.Drawing.Point(85, 370)
        Me.lblTelFax2_4.Name = "lblTelFax2_4"
        Me.lblTelFax2_4.Size = New System.Drawing.Size(20, 18)
        Me.lblTelFax2_4.TabIndex = 42
        Me.lblTelFax2_4.Text = "４"
        Me.lblTelFax2_4.ToolTipText = Nothing
        '
        'lblTelFax2_3
        '
        Me.lblTelFax2_3.AutoSize = True
        Me.lblTelFax2_3.DBColumn = Nothing
        Me.lblTelFax2_3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTelFax2_3.Location = New System.Drawing.Point(475, 343)
        Me.lblTelFax2_3.Name = "lblTelFax2_3"
        Me.lblTelFax2_3.Size = New System.Drawing.Size(20, 18)
        Me.lblTelFax2_3.TabIndex = 40
        Me.lblTelFax2_3.Text = "３"
        Me.lblTelFax2_3.ToolTipText = Nothing
        '
        'lblTelFax2_2
        '
        Me.lblTelFax2_2.AutoSize = True
        Me.lblTelFax2_2.DBColumn = Nothing
        Me.lblTelFax2_2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTelFax2_2.Location = New System.Drawing.Point(286, 343)
        Me.lblTelFax2_2.Name = "lblTelFax2_2"
        Me.lblTelFax2_2.Size = New System.Drawing.Size(20, 18)
        Me.lblTelFax2_2.TabIndex = 38
        Me.lblTelFax2_2.Text = "２"
        Me.lblTelFax2_2.ToolTipText = Nothing
        '
        'lblTelFax2_1
        '
        Me.lblTelFax2_1.AutoSize = True
        Me.lblTelFax2_1.DBColumn = Nothing
        Me.lblTelFax2_1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTelFax2_1.Location = New System.Drawing.Point(37, 343)
        Me.lblTelFax2_1.Name = "lblTelFax2_1"
        Me.lblTelFax2_1.Size = New System.Drawing.Size(69, 18)
        Me.lblTelFax2_1.TabIndex = 36
        Me.lblTelFax2_1.Text = "TEL/FAX１"
        Me.lblTelFax2_1.ToolTipText = Nothing
        '
        'lblAdd2_3
        '
        Me.lblAdd2_3.AutoSize = True
        Me.lblAdd2_3.DBColumn = Nothing
        Me.lblAdd2_3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblAdd2_3.Location = New System.Drawing.Point(86, 316)
        Me.lblAdd2_3.Name = "lblAdd2_3"
        Me.lblAdd2_3.Size = New System.Drawing.Size(20, 18)
        Me.lblAdd2_3.TabIndex = 34
        Me.lblAdd2_3.Text = "３"
        Me.lblAdd2_3.ToolTipText = Nothing
        '
        'lblAdd2_2
        '
        Me.lblAdd2_2.AutoSize = True
        Me.lblAdd2_2.DBColumn = Nothing
        Me.lblAdd2_2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblAdd2_2.Location = New System.Drawing.Point(86, 289)
        Me.lblAdd2_2.Name = "lblAdd2_2"
        Me.lblAdd2_2.Size = New System.Drawing.Size(20, 18)
        Me.lblAdd2_2.TabIndex = 32
        Me.lblAdd2_2.Text = "２"
        Me.lblAdd2_2.ToolTipText = Nothing
        '
        'lblAdd2_1
        '
        Me.lblAdd2_1.AutoSize = True
        Me.lblAdd2_1.DBColumn = Nothing
        Me.lblAdd2_1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblAdd2_1.Location = New System.Drawing.Point(62, 262)
        Me.lblAdd2_1.Name = "lblAdd2_1"
        Me.lblAdd2_1.Size = New System.Drawing.Size(44, 18)
        Me.lblAdd2_1.TabIndex = 30
        Me.lblAdd2_1.Text = "住所１"
        Me.lblAdd2_1.ToolTipText = Nothing
        '
        'lblYubin2
        '
        Me.lblYubin2.AutoSize = True
        Me.lblYubin2.DBColumn = Nothing
        Me.lblYubin2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblYubin2.Location = New System.Drawing.Point(39, 235)
        Me.lblYubin2.Name = "lblYubin2"
        Me.lblYubin2.Size = New System.Drawing.Size(68, 18)
        Me.lblYubin2.TabIndex = 26
        Me.lblYubin2.Text = "郵便番号２"
        Me.lblYubin2.ToolTipText = Nothing
        '
        'lblAddressNm2
        '
        Me.lblAddressNm2.AutoSize = True
        Me.lblAddressNm2.DBColumn = Nothing
        Me.lblAddressNm2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblAddressNm2.Location = New System.Drawing.Point(39, 208)
        Me.lblAddressNm2.Name = "lblAddressNm2"
        Me.lblAddressNm2.Size = New System.Drawing.Size(68, 18)
        Me.lblAddressNm2.TabIndex = 24
        Me.lblAddressNm2.Text = "住所名称２"
        Me.lblAddressNm2.ToolTipText = Nothing
        '
        'lblTelFax1_6
        '
        Me.lblTelFax1_6.AutoSize = True
        Me.lblTelFax1_6.DBColumn = Nothing
        Me.lblTelFax1_6.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTelFax1_6.Location = New System.Drawing.Point(475, 177)
        Me.lblTelFax1_6.Name = "lblTelFax1_6"
        Me.lblTelFax1_6.Size = New System.Drawing.Size(20, 18)
        Me.lblTelFax1_6.TabIndex = 22
        Me.lblTelFax1_6.Text = "６"
        Me.lblTelFax1_6.ToolTipText = Nothing
        '
        'lblTelFax1_5
        '
        Me.lblTelFax1_5.AutoSize = True
        Me.lblTelFax1_5.DBColumn = Nothing
        Me.lblTelFax1_5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTelFax1_5.Location = New System.Drawing.Point(286, 177)
        Me.lblTelFax1_5.Name = "lblTelFax1_5"
        Me.lblTelFax1_5.Size = New System.Drawing.Size(20, 18)
        Me.lblTelFax1_5.TabIndex = 20
        Me.lblTelFax1_5.Text = "５"
        Me.lblTelFax1_5.ToolTipText = Nothing
        '
        'lblTelFax1_4
        '
        Me.lblTelFax1_4.AutoSize = True
        Me.lblTelFax1_4.DBColumn = Nothing
        Me.lblTelFax1_4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTelFax1_4.Location = New System.Drawing.Point(86, 174)
        Me.lblTelFax1_4.Name = "lblTelFax1_4"
        Me.lblTelFax1_4.Size = New System.Drawing.Size(20, 18)
        Me.lblTelFax1_4.TabIndex = 18
        Me.lblTelFax1_4.Text = "４"
        Me.lblTelFax1_4.ToolTipText = Nothing
        '
        'lblTelFax1_3
        '
        Me.lblTelFax1_3.AutoSize = True
        Me.lblTelFax1_3.DBColumn = Nothing
        Me.lblTelFax1_3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTelFax1_3.Location = New System.Drawing.Point(475, 150)
        Me.lblTelFax1_3.Name = "lblTelFax1_3"
        Me.lblTelFax1_3.Size = New System.Drawing.Size(20, 18)
        Me.lblTelFax1_3.TabIndex = 16
        Me.lblTelFax1_3.Text = "３"
        Me.lblTelFax1_3.ToolTipText = Nothing
        '
        'lblTelFax1_2
        '
        Me.lblTelFax1_2.AutoSize = True
        Me.lblTelFax1_2.DBColumn = Nothing
        Me.lblTelFax1_2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTelFax1_2.Location = New System.Drawing.Point(286, 150)
        Me.lblTelFax1_2.Name = "lblTelFax1_2"
        Me.lblTelFax1_2.Size = New System.Drawing.Size(20, 18)
        Me.lblTelFax1_2.TabIndex = 14
        Me.lblTelFax1_2.Text = "２"
        Me.lblTelFax1_2.ToolTipText = Nothing
        '
        'lblTelFax1_1
        '
        Me.lblTelFax1_1.AutoSize = True
        Me.lblTelFax1_1.DBColumn = Nothing
        Me.lblTelFax1_1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTelFax1_1.Location = New System.Drawing.Point(38, 150)
        Me.lblTelFax1_1.Name = "lblTelFax1_1"
        Me.lblTelFax1_1.Size = New System.Drawing.Size(69, 18)
        Me.lblTelFax1_1.TabIndex = 12
        Me.lblTelFax1_1.Text = "TEL/FAX１"
        Me.lblTelFax1_1.ToolTipText = Nothing
        '
        'lblAdd1_3
        '
        Me.lblAdd1_3.AutoSize = True
        Me.lblAdd1_3.DBColumn = Nothing
        Me.lblAdd1_3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblAdd1_3.Location = New System.Drawing.Point(87, 123)
        Me.lblAdd1_3.Name = "lblAdd1_3"
        Me.lblAdd1_3.Size = New System.Drawing.Size(20, 18)
        Me.lblAdd1_3.TabIndex = 10
        Me.lblAdd1_3.Text = "３"
        Me.lblAdd1_3.ToolTipText = Nothing
        '
        'lblAdd1_2
        '
        Me.lblAdd1_2.AutoSize = True
        Me.lblAdd1_2.DBColumn = Nothing
        Me.lblAdd1_2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblAdd1_2.Location = New System.Drawing.Point(87, 96)
        Me.lblAdd1_2.Name = "lblAdd1_2"
        Me.lblAdd1_2.Size = New System.Drawing.Size(20, 18)
        Me.lblAdd1_2.TabIndex = 8
        Me.lblAdd1_2.Text = "２"
        Me.lblAdd1_2.ToolTipText = Nothing
        '
        'lblAdd1_1
        '
        Me.lblAdd1_1.AutoSize = True
        Me.lblAdd1_1.DBColumn = Nothing
        Me.lblAdd1_1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblAdd1_1.Location = New System.Drawing.Point(63, 69)
        Me.lblAdd1_1.Name = "lblAdd1_1"
        Me.lblAdd1_1.Size = New System.Drawing.Size(44, 18)
        Me.lblAdd1_1.TabIndex = 6
        Me.lblAdd1_1.Text = "住所１"
        Me.lblAdd1_1.ToolTipText = Nothing
        '
        'lblYubin1
        '
        Me.lblYubin1.AutoSize = True
        Me.lblYubin1.DBColumn = Nothing
        Me.lblYubin1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblYubin1.Location = New System.Drawing.Point(39, 42)
        Me.lblYubin1.Name = "lblYubin1"
        Me.lblYubin1.Size = New System.Drawing.Size(68, 18)
        Me.lblYubin1.TabIndex = 2
        Me.lblYubin1.Text = "郵便番号１"
        Me.lblYubin1.ToolTipText = Nothing
        '
        'lblAddressNm1
        '
        Me.lblAddressNm1.AutoSize = True
        Me.lblAddressNm1.DBColumn = Nothing
        Me.lblAddressNm1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblAddressNm1.Location = New System.Drawing.Point(39, 15)
        Me.lblAddressNm1.Name = "lblAddressNm1"
        Me.lblAddressNm1.Size = New System.Drawing.Size(68, 18)
        Me.lblAddressNm1.TabIndex = 0
        Me.lblAddressNm1.Text = "住所名称１"
        Me.lblAddressNm1.ToolTipText = Nothing
        '
        'tbImage
        '
        Me.tbImage.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbImage.Controls.Add(Me.cbSelectImage4)
        Me.tbImage.Controls.Add(Me.lblSentakuImage4)
        Me.tbImage.Controls.Add(Me.cbSelectImage3)
        Me.tbImage.Controls.Add(Me.lblSentakuImage3)
        Me.tbImage.Controls.Add(Me.cbSelectImage2)
        Me.tbImage.Controls.Add(Me.lblSentakuImage2)
        Me.tbImage.Controls.Add(Me.cbSelectImage1)
        Me.tbImage.Controls.Add(Me.lblSentakuImage1)
        Me.tbImage.Controls.Add(Me.btnReference10)
        Me.tbImage.Controls.Add(Me.lblImage10)
        Me.tbImage.Controls.Add(Me.txtImage10)
        Me.tbImage.Controls.Add(Me.btnReference9)
        Me.tbImage.Controls.Add(Me.lblImage9)
        Me.tbImage.Controls.Add(Me.txtImage9)
        Me.tbImage.Controls.Add(Me.btnReference8)
        Me.tbImage.Controls.Add(Me.lblImage8)
        Me.tbImage.Controls.Add(Me.txtImage8)
        Me.tbImage.Controls.Add(Me.btnReference7)
        Me.tbImage.Controls.Add(Me.lblImage7)
        Me.tbImage.Controls.Add(Me.txtImage7)
        Me.tbImage.Controls.Add(Me.btnReference6)
        Me.tbImage.Controls.Add(Me.lblImage6)
        Me.tbImage.Controls.Add(Me.txtImage6)
        Me.tbImage.Controls.Add(Me.btnReference5)
        Me.tbImage.Controls.Add(Me.lblImage5)
        Me.tbImage.Controls.Add(Me.txtImage5)
        Me.tbImage.Controls.Add(Me.btnReference4)
        Me.tbImage.Controls.Add(Me.lblImage4)
        Me.tbImage.Controls.Add(Me.txtImage4)
        Me.tbImage.Controls.Add(Me.btnReference3)
        Me.tbImage.Controls.Add(Me.lblImage3)
        Me.tbImage.Controls.Add(Me.txtImage3)
        Me.tbImage.Controls.Add(Me.btnReference2)
        Me.tbImage.Controls.Add(Me.lblImage2)
        Me.tbImage.Controls.Add(Me.txtImage2)
        Me.tbImage.Controls.Add(Me.btnReference1)
        Me.tbImage.Controls.Add(Me.lblImage1)
        Me.tbImage.Controls.Add(Me.txtImage1)
        Me.tbImage.Location = New System.Drawing.Point(4, 27)
        Me.tbImage.Name = "tbImage"
        Me.tbImage.Padding = New System.Windows.Forms.Padding(3)
        Me.tbImage.Size = New System.Drawing.Size(717, 594)
        Me.tbImage.TabIndex = 2
        Me.tbImage.Text = "イメージ"
        '
        'cbSelectImage4
        '
        Me.cbSelectImage4.BorderColor = System.Drawing.Color.LightGray
        Me.cbSelectImage4.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbSelectImage4.BorderWidth = 1
        Me.cbSelectImage4.ColumnName = ""
        Me.cbSelectImage4.DBColumn = "sPartsSentaku4"
        Me.cbSelectImage4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSelectImage4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSelectImage4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbSelectImage4.FormattingEnabled = True
        Me.cbSelectImage4.InitValue = Nothing
        Me.cbSelectImage4.Location = New System.Drawing.Point(113, 399)
        Me.cbSelectImage4.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Prohibition
        Me.cbSelectImage4.Name = "cbSelectImage4"
        Me.cbSelectImage4.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Full_Time
        Me.cbSelectImage4.Size = New System.Drawing.Size(500, 26)
        Me.cbSelectImage4.TabIndex = 37
        Me.cbSelectImage4.ToolTipText = Nothing
        '
        'lblSentakuImage4
        '
        Me.lblSentakuImage4.AutoSize = True
        Me.lblSentakuImage4.DBColumn = Nothing
        Me.lblSentakuImage4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSentakuImage4.Location = New System.Drawing.Point(85, 402)
        Me.lblSentakuImage4.Name = "lblSentakuImage4"
        Me.lblSentakuImage4.Size = New System.Drawing.Size(20, 18)
        Me.lblSentakuImage4.TabIndex = 36
        Me.lblSentakuImage4.Text = "４"
        Me.lblSentakuImage4.ToolTipText = Nothing
        '
        'cbSelectImage3
        '
        Me.cbSelectImage3.BorderColor = System.Drawing.Color.LightGray
        Me.cbSelectImage3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbSelectImage3.BorderWidth = 1
        Me.cbSelectImage3.ColumnName = ""
        Me.cbSelectImage3.DBColumn = "sPartsSentaku3"
        Me.cbSelectImage3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSelectImage3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSelectImage3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbSelectImage3.FormattingEnabled = True
        Me.cbSelectImage3.InitValue = Nothing
        Me.cbSelectImage3.Location = New System.Drawing.Point(113, 371)
        Me.cbSelectImage3.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Prohibition
        Me.cbSelectImage3.Name = "cbSelectImage3"
        Me.cbSelectImage3.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Full_Time
        Me.cbSelectImage3.Size = New System.Drawing.Size(500, 26)
        Me.cbSelectImage3.TabIndex = 35
        Me.cbSelectImage3.ToolTipText = Nothing
        '
        'lblSentakuImage3
        '
        Me.lblSentakuImage3.AutoSize = True
        Me.lblSentakuImage3.DBColumn = Nothing
        Me.lblSentakuImage3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSentakuImage3.Location = New System.Drawing.Point(85, 374)
        Me.lblSentakuImage3.Name = "lblSentakuImage3"
        Me.lblSentakuImage3.Size = New System.Drawing.Size(20, 18)
        Me.lblSentakuImage3.TabIndex = 34
        Me.lblSentakuImage3.Text = "３"
        Me.lblSentakuImage3.ToolTipText = Nothing
        '
        'cbSelectImage2
        '
        Me.cbSelectImage2.BorderColor = System.Drawing.Color.LightGray
        Me.cbSelectImage2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbSelectImage2.BorderWidth = 1
        Me.cbSelectImage2.ColumnName = ""
        Me.cbSelectImage2.DBColumn = "sPartsSentaku2"
        Me.cbSelectImage2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSelectImage2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSelectImage2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbSelectImage2.FormattingEnabled = True
        Me.cbSelectImage2.InitValue = Nothing
        Me.cbSelectImage2.Location = New System.Drawing.Point(113, 343)
        Me.cbSelectImage2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Prohibition
        Me.cbSelectImage2.Name = "cbSelectImage2"
        Me.cbSelectImage2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Full_Time
        Me.cbSelectImage2.Size = New System.Drawing.Size(500, 26)
        Me.cbSelectImage2.TabIndex = 33
        Me.cbSelectImage2.ToolTipText = Nothing
        '
        'lblSentakuImage2
        '
        Me.lblSentakuImage2.AutoSize = True
        Me.lblSentakuImage2.DBColumn = Nothing
        Me.lblSentakuImage2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSentakuImage2.Location = New System.Drawing.Point(85, 346)
        Me.lblSentakuImage2.Name = "lblSentakuImage2"
        Me.lblSentakuImage2.Size = New System.Drawing.Size(20, 18)
        Me.lblSentakuImage2.TabIndex = 32
        Me.lblSentakuImage2.Text = "２"
        Me.lblSentakuImage2.ToolTipText = Nothing
        '
        'cbSelectImage1
        '
        Me.cbSelectImage1.BorderColor = System.Drawing.Color.LightGray
        Me.cbSelectImage1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbSelectImage1.BorderWidth = 1
        Me.cbSelectImage1.ColumnName = ""
        Me.cbSelectImage1.DBColumn = "sPartsSentaku1"
        Me.cbSelectImage1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSelectImage1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSelectImage1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbSelectImage1.FormattingEnabled = True
        Me.cbSelectImage1.InitValue = Nothing
        Me.cbSelectImage1.Location = New System.Drawing.Point(113, 315)
        Me.cbSelectImage1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Prohibition
        Me.cbSelectImage1.Name = "cbSelectImage1"
        Me.cbSelectImage1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Full_Time
        Me.cbSelectImage1.Size = New System.Drawing.Size(500, 26)
        Me.cbSelectImage1.TabIndex = 31
        Me.cbSelectImage1.ToolTipText = Nothing
        '
        'lblSentakuImage1
        '
        Me.lblSentakuImage1.AutoSize = True
        Me.lblSentakuImage1.DBColumn = Nothing
        Me.lblSentakuImage1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSentakuImage1.Location = New System.Drawing.Point(13, 318)
        Me.lblSentakuImage1.Name = "lblSentakuImage1"
        Me.lblSentakuImage1.Size = New System.Drawing.Size(92, 18)
        Me.lblSentakuImage1.TabIndex = 30
        Me.lblSentakuImage1.Text = "選択イメージ１"
        Me.lblSentakuImage1.ToolTipText = Nothing
        '
        'btnReference10
        '
        Me.btnReference10.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReference10.Location = New System.Drawing.Point(621, 267)
        Me.btnReference10.Name = "btnReference10"
        Me.btnReference10.Size = New System.Drawing.Size(52, 23)
        Me.btnReference10.TabIndex = 29
        Me.btnReference10.Text = "参照"
        Me.btnReference10.ToolTipText = Nothing
        Me.btnReference10.UseVisualStyleBackColor = True
        '
        'lblImage10
        '
        Me.lblImage10.AutoSize = True
        Me.lblImage10.DBColumn = Nothing
        Me.lblImage10.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblImage10.Location = New System.Drawing.Point(73, 269)
        Me.lblImage10.Name = "lblImage10"
        Me.lblImage10.Size = New System.Drawing.Size(32, 18)
        Me.lblImage10.TabIndex = 27
        Me.lblImage10.Text = "１０"
        Me.lblImage10.ToolTipText = Nothing
        '
        'txtImage10
        '
        Me.txtImage10.BackColor = System.Drawing.Color.White
        Me.txtImage10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtImage10.ColumnName = ""
        Me.txtImage10.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtImage10.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.OBJ_Invalid
        Me.txtImage10.DBColumn = "sParts10"
        Me.txtImage10.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtImage10.InitValue = Nothing
        Me.txtImage10.Location = New System.Drawing.Point(113, 266)
        Me.txtImage10.Name = "txtImage10"
        Me.txtImage10.NotInitialize = False
        Me.txtImage10.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Full_Time
        Me.txtImage10.Size = New System.Drawing.Size(500, 25)
        Me.txtImage10.String_Type = AsysExtendControl.AecTextBox.emStringType.OBJ_Invalid
        Me.txtImage10.TabIndex = 28
        Me.txtImage10.ToolTipText = Nothing
        '
        'btnReference9
        '
        Me.btnReference9.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReference9.Location = New System.Drawing.Point(621, 240)
        Me.btnReference9.Name = "btnReference9"
        Me.btnReference9.Size = New System.Drawing.Size(52, 23)
        Me.btnReference9.TabIndex = 26
        Me.btnReference9.Text = "参照"
        Me.btnReference9.ToolTipText = Nothing
        Me.btnReference9.UseVisualStyleBackColor = True
        '
        'lblImage9
        '
        Me.lblImage9.AutoSize = True
        Me.lblImage9.DBColumn = Nothing
        Me.lblImage9.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblImage9.Location = New System.Drawing.Point(85, 242)
        Me.lblImage9.Name = "lblImage9"

    End Sub
End Class
