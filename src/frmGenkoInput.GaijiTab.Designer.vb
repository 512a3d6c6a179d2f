Partial Class frmGenkoInput
    Inherits AsysExtendControl.AefBase

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Me.txtOrderNo.ToolTipText = Nothing
        Me.tbGaiji.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbGaiji.Controls.Add(Me.pcGaiji10)
        Me.tbGaiji.Controls.Add(Me.pcGaiji9)
        Me.tbGaiji.Controls.Add(Me.pcGaiji8)
        Me.tbGaiji.Controls.Add(Me.pcGaiji7)
        Me.tbGaiji.Controls.Add(Me.pcGaiji6)
        Me.tbGaiji.Controls.Add(Me.pcGaiji5)
        Me.tbGaiji.Controls.Add(Me.pcGaiji4)
        Me.tbGaiji.Controls.Add(Me.pcGaiji3)
        Me.tbGaiji.Controls.Add(Me.pcGaiji2)
        Me.tbGaiji.Controls.Add(Me.pcGaiji1)
        Me.tbGaiji.Controls.Add(Me.udGaijiCharNum10)
        Me.tbGaiji.Controls.Add(Me.udGaijiCharNum9)
        Me.tbGaiji.Controls.Add(Me.udGaijiCharNum8)
        Me.tbGaiji.Controls.Add(Me.udGaijiCharNum7)
        Me.tbGaiji.Controls.Add(Me.udGaijiCharNum6)
        Me.tbGaiji.Controls.Add(Me.udGaijiCharNum5)
        Me.tbGaiji.Controls.Add(Me.udGaijiCharNum4)
        Me.tbGaiji.Controls.Add(Me.udGaijiCharNum3)
        Me.tbGaiji.Controls.Add(Me.udGaijiCharNum2)
        Me.tbGaiji.Controls.Add(Me.udGaijiCharNum1)
        Me.tbGaiji.Controls.Add(Me.lblGaijiChar10)
        Me.tbGaiji.Controls.Add(Me.cbGaiji10)
        Me.tbGaiji.Controls.Add(Me.lblGaiji10)
        Me.tbGaiji.Controls.Add(Me.txtGaijiStr10)
        Me.tbGaiji.Controls.Add(Me.lblGaijiChar9)
        Me.tbGaiji.Controls.Add(Me.cbGaiji9)
        Me.tbGaiji.Controls.Add(Me.lblGaiji9)
        Me.tbGaiji.Controls.Add(Me.txtGaijiStr9)
        Me.tbGaiji.Controls.Add(Me.lblGaijiChar8)
        Me.tbGaiji.Controls.Add(Me.cbGaiji8)
        Me.tbGaiji.Controls.Add(Me.lblGaiji8)
        Me.tbGaiji.Controls.Add(Me.txtGaijiStr8)
        Me.tbGaiji.Controls.Add(Me.lblGaijiChar7)
        Me.tbGaiji.Controls.Add(Me.cbGaiji7)
        Me.tbGaiji.Controls.Add(Me.lblGaiji7)
        Me.tbGaiji.Controls.Add(Me.txtGaijiStr7)
        Me.tbGaiji.Controls.Add(Me.lblGaijiChar6)
        Me.tbGaiji.Controls.Add(Me.cbGaiji6)
        Me.tbGaiji.Controls.Add(Me.lblGaiji6)
        Me.tbGaiji.Controls.Add(Me.txtGaijiStr6)
        Me.tbGaiji.Controls.Add(Me.lblGaijiChar5)
        Me.tbGaiji.Controls.Add(Me.cbGaiji5)
        Me.tbGaiji.Controls.Add(Me.lblGaiji5)
        Me.tbGaiji.Controls.Add(Me.txtGaijiStr5)
        Me.tbGaiji.Controls.Add(Me.lblGaijiChar4)
        Me.tbGaiji.Controls.Add(Me.cbGaiji4)
        Me.tbGaiji.Controls.Add(Me.lblGaiji4)
        Me.tbGaiji.Controls.Add(Me.txtGaijiStr4)
        Me.tbGaiji.Controls.Add(Me.lblGaijiChar3)
        Me.tbGaiji.Controls.Add(Me.cbGaiji3)
        Me.tbGaiji.Controls.Add(Me.lblGaiji3)
        Me.tbGaiji.Controls.Add(Me.txtGaijiStr3)
        Me.tbGaiji.Controls.Add(Me.lblGaijiChar2)
        Me.tbGaiji.Controls.Add(Me.cbGaiji2)
        Me.tbGaiji.Controls.Add(Me.lblGaiji2)
        Me.tbGaiji.Controls.Add(Me.txtGaijiStr2)
        Me.tbGaiji.Controls.Add(Me.lblGaijiChar1)
        Me.tbGaiji.Controls.Add(Me.cbGaiji1)
        Me.tbGaiji.Controls.Add(Me.lblGaiji1)
        Me.tbGaiji.Controls.Add(Me.txtGaijiStr1)
        Me.tbGaiji.Location = New System.Drawing.Point(4, 27)
        Me.tbGaiji.Name = "tbGaiji"
        Me.tbGaiji.Padding = New System.Windows.Forms.Padding(3)
        Me.tbGaiji.Size = New System.Drawing.Size(717, 594)
        Me.tbGaiji.TabIndex = 5
        Me.tbGaiji.Text = "外字"
        '
        'pcGaiji10
        '
        Me.pcGaiji10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pcGaiji10.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pcGaiji10.Location = New System.Drawing.Point(675, 556)
        Me.pcGaiji10.Name = "pcGaiji10"
        Me.pcGaiji10.Size = New System.Drawing.Size(27, 27)
        Me.pcGaiji10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pcGaiji10.TabIndex = 139
        Me.pcGaiji10.TabStop = False
        Me.pcGaiji10.ToolTipText = Nothing
        '
        'pcGaiji9
        '
        Me.pcGaiji9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pcGaiji9.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pcGaiji9.Location = New System.Drawing.Point(675, 501)
        Me.pcGaiji9.Name = "pcGaiji9"
        Me.pcGaiji9.Size = New System.Drawing.Size(27, 27)
        Me.pcGaiji9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pcGaiji9.TabIndex = 138
        Me.pcGaiji9.TabStop = False
        Me.pcGaiji9.ToolTipText = Nothing
        '
        'pcGaiji8
        '
        Me.pcGaiji8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pcGaiji8.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pcGaiji8.Location = New System.Drawing.Point(675, 442)
        Me.pcGaiji8.Name = "pcGaiji8"
        Me.pcGaiji8.Size = New System.Drawing.Size(27, 27)
        Me.pcGaiji8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pcGaiji8.TabIndex = 137
        Me.pcGaiji8.TabStop = False
        Me.pcGaiji8.ToolTipText = Nothing
        '
        'pcGaiji7
        '
        Me.pcGaiji7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pcGaiji7.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pcGaiji7.Location = New System.Drawing.Point(675, 385)
        Me.pcGaiji7.Name = "pcGaiji7"
        Me.pcGaiji7.Size = New System.Drawing.Size(27, 27)
        Me.pcGaiji7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pcGaiji7.TabIndex = 136
        Me.pcGaiji7.TabStop = False
        Me.pcGaiji7.ToolTipText = Nothing
        '
        'pcGaiji6
        '
        Me.pcGaiji6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pcGaiji6.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pcGaiji6.Location = New System.Drawing.Point(675, 328)
        Me.pcGaiji6.Name = "pcGaiji6"
        Me.pcGaiji6.Size = New System.Drawing.Size(27, 27)
        Me.pcGaiji6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pcGaiji6.TabIndex = 135
        Me.pcGaiji6.TabStop = False
        Me.pcGaiji6.ToolTipText = Nothing
        '
        'pcGaiji5
        '
        Me.pcGaiji5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pcGaiji5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pcGaiji5.Location = New System.Drawing.Point(675, 271)
        Me.pcGaiji5.Name = "pcGaiji5"
        Me.pcGaiji5.Size = New System.Drawing.Size(27, 27)
        Me.pcGaiji5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pcGaiji5.TabIndex = 134
        Me.pcGaiji5.TabStop = False
        Me.pcGaiji5.ToolTipText = Nothing
        '
        'pcGaiji4
        '
        Me.pcGaiji4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pcGaiji4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pcGaiji4.Location = New System.Drawing.Point(675, 214)
        Me.pcGaiji4.Name = "pcGaiji4"
        Me.pcGaiji4.Size = New System.Drawing.Size(27, 27)
        Me.pcGaiji4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pcGaiji4.TabIndex = 133
        Me.pcGaiji4.TabStop = False
        Me.pcGaiji4.ToolTipText = Nothing
        '
        'pcGaiji3
        '
        Me.pcGaiji3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pcGaiji3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pcGaiji3.Location = New System.Drawing.Point(675, 159)
        Me.pcGaiji3.Name = "pcGaiji3"
        Me.pcGaiji3.Size = New System.Drawing.Size(27, 27)
        Me.pcGaiji3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pcGaiji3.TabIndex = 132
        Me.pcGaiji3.TabStop = False
        Me.pcGaiji3.ToolTipText = Nothing
        '
        'pcGaiji2
        '
        Me.pcGaiji2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pcGaiji2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pcGaiji2.Location = New System.Drawing.Point(675, 102)
        Me.pcGaiji2.Name = "pcGaiji2"
        Me.pcGaiji2.Size = New System.Drawing.Size(27, 27)
        Me.pcGaiji2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pcGaiji2.TabIndex = 131
        Me.pcGaiji2.TabStop = False
        Me.pcGaiji2.ToolTipText = Nothing
        '
        'pcGaiji1
        '
        Me.pcGaiji1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pcGaiji1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pcGaiji1.Location = New System.Drawing.Point(675, 43)
        Me.pcGaiji1.Name = "pcGaiji1"
        Me.pcGaiji1.Size = New System.Drawing.Size(27, 27)
        Me.pcGaiji1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pcGaiji1.TabIndex = 130
        Me.pcGaiji1.TabStop = False
        Me.pcGaiji1.ToolTipText = Nothing
        '
        'udGaijiCharNum10
        '
        Me.udGaijiCharNum10.DBColumn = ""
        Me.udGaijiCharNum10.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.udGaijiCharNum10.Location = New System.Drawing.Point(577, 558)
        Me.udGaijiCharNum10.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udGaijiCharNum10.Name = "udGaijiCharNum10"
        Me.udGaijiCharNum10.ReadOnly = True
        Me.udGaijiCharNum10.Size = New System.Drawing.Size(40, 25)
        Me.udGaijiCharNum10.TabIndex = 129
        Me.udGaijiCharNum10.ToolTipText = Nothing
        Me.udGaijiCharNum10.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'udGaijiCharNum9
        '
        Me.udGaijiCharNum9.DBColumn = ""
        Me.udGaijiCharNum9.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.udGaijiCharNum9.Location = New System.Drawing.Point(577, 501)
        Me.udGaijiCharNum9.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udGaijiCharNum9.Name = "udGaijiCharNum9"
        Me.udGaijiCharNum9.ReadOnly = True
        Me.udGaijiCharNum9.Size = New System.Drawing.Size(40, 25)
        Me.udGaijiCharNum9.TabIndex = 128
        Me.udGaijiCharNum9.ToolTipText = Nothing
        Me.udGaijiCharNum9.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'udGaijiCharNum8
        '
        Me.udGaijiCharNum8.DBColumn = ""
        Me.udGaijiCharNum8.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.udGaijiCharNum8.Location = New System.Drawing.Point(577, 444)
        Me.udGaijiCharNum8.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udGaijiCharNum8.Name = "udGaijiCharNum8"
        Me.udGaijiCharNum8.ReadOnly = True
        Me.udGaijiCharNum8.Size = New System.Drawing.Size(40, 25)
        Me.udGaijiCharNum8.TabIndex = 127
        Me.udGaijiCharNum8.ToolTipText = Nothing
        Me.udGaijiCharNum8.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'udGaijiCharNum7
        '
        Me.udGaijiCharNum7.DBColumn = ""
        Me.udGaijiCharNum7.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.udGaijiCharNum7.Location = New System.Drawing.Point(577, 387)
        Me.udGaijiCharNum7.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udGaijiCharNum7.Name = "udGaijiCharNum7"
        Me.udGaijiCharNum7.ReadOnly = True
        Me.udGaijiCharNum7.Size = New System.Drawing.Size(40, 25)
        Me.udGaijiCharNum7.TabIndex = 126
        Me.udGaijiCharNum7.ToolTipText = Nothing
        Me.udGaijiCharNum7.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'udGaijiCharNum6
        '
        Me.udGaijiCharNum6.DBColumn = ""
        Me.udGaijiCharNum6.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.udGaijiCharNum6.Location = New System.Drawing.Point(577, 330)
        Me.udGaijiCharNum6.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udGaijiCharNum6.Name = "udGaijiCharNum6"
        Me.udGaijiCharNum6.ReadOnly = True
        Me.udGaijiCharNum6.Size = New System.Drawing.Size(40, 25)
        Me.udGaijiCharNum6.TabIndex = 125
        Me.udGaijiCharNum6.ToolTipText = Nothing
        Me.udGaijiCharNum6.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'udGaijiCharNum5
        '
        Me.udGaijiCharNum5.DBColumn = ""
        Me.udGaijiCharNum5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.udGaijiCharNum5.Location = New System.Drawing.Point(577, 273)
        Me.udGaijiCharNum5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udGaijiCharNum5.Name = "udGaijiCharNum5"
        Me.udGaijiCharNum5.ReadOnly = True
        Me.udGaijiCharNum5.Size = New System.Drawing.Size(40, 25)
        Me.udGaijiCharNum5.TabIndex = 124
        Me.udGaijiCharNum5.ToolTipText = Nothing
        Me.udGaijiCharNum5.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'udGaijiCharNum4
        '
        Me.udGaijiCharNum4.DBColumn = ""
        Me.udGaijiCharNum4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.udGaijiCharNum4.Location = New System.Drawing.Point(577, 216)
        Me.udGaijiCharNum4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udGaijiCharNum4.Name = "udGaijiCharNum4"
        Me.udGaijiCharNum4.ReadOnly = True
        Me.udGaijiCharNum4.Size = New System.Drawing.Size(40, 25)
        Me.udGaijiCharNum4.TabIndex = 123
        Me.udGaijiCharNum4.ToolTipText = Nothing
        Me.udGaijiCharNum4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'udGaijiCharNum3
        '
        Me.udGaijiCharNum3.DBColumn = ""
        Me.udGaijiCharNum3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.udGaijiCharNum3.Location = New System.Drawing.Point(577, 159)
        Me.udGaijiCharNum3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udGaijiCharNum3.Name = "udGaijiCharNum3"
        Me.udGaijiCharNum3.ReadOnly = True
        Me.udGaijiCharNum3.Size = New System.Drawing.Size(40, 25)
        Me.udGaijiCharNum3.TabIndex = 122
        Me.udGaijiCharNum3.ToolTipText = Nothing
        Me.udGaijiCharNum3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'udGaijiCharNum2
        '
        Me.udGaijiCharNum2.DBColumn = ""
        Me.udGaijiCharNum2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.udGaijiCharNum2.Location = New System.Drawing.Point(577, 102)
        Me.udGaijiCharNum2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udGaijiCharNum2.Name = "udGaijiCharNum2"
        Me.udGaijiCharNum2.ReadOnly = True
        Me.udGaijiCharNum2.Size = New System.Drawing.Size(40, 25)
        Me.udGaijiCharNum2.TabIndex = 121
        Me.udGaijiCharNum2.ToolTipText = Nothing
        Me.udGaijiCharNum2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'udGaijiCharNum1
        '
        Me.udGaijiCharNum1.DBColumn = ""
        Me.udGaijiCharNum1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.udGaijiCharNum1.Location = New System.Drawing.Point(577, 44)
        Me.udGaijiCharNum1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udGaijiCharNum1.Name = "udGaijiCharNum1"
        Me.udGaijiCharNum1.ReadOnly = True
        Me.udGaijiCharNum1.Size = New System.Drawing.Size(40, 25)
        Me.udGaijiCharNum1.TabIndex = 120
        Me.udGaijiCharNum1.ToolTipText = Nothing
        Me.udGaijiCharNum1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblGaijiChar10
        '
        Me.lblGaijiChar10.AutoSize = True
        Me.lblGaijiChar10.DBColumn = Nothing
        Me.lblGaijiChar10.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaijiChar10.Location = New System.Drawing.Point(621, 561)
        Me.lblGaijiChar10.Name = "lblGaijiChar10"
        Me.lblGaijiChar10.Size = New System.Drawing.Size(44, 18)
        Me.lblGaijiChar10.TabIndex = 49
        Me.lblGaijiChar10.Text = "文字目"
        Me.lblGaijiChar10.ToolTipText = Nothing
        '
        'cbGaiji10
        '
        Me.cbGaiji10.BorderColor = System.Drawing.Color.LightGray
        Me.cbGaiji10.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbGaiji10.BorderWidth = 1
        Me.cbGaiji10.ColumnName = ""
        Me.cbGaiji10.DBColumn = ""
        Me.cbGaiji10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGaiji10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbGaiji10.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbGaiji10.FormattingEnabled = True
        Me.cbGaiji10.InitValue = Nothing
        Me.cbGaiji10.Location = New System.Drawing.Point(68, 530)
        Me.cbGaiji10.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.enable
        Me.cbGaiji10.Name = "cbGaiji10"
        Me.cbGaiji10.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.not_require
        Me.cbGaiji10.Size = New System.Drawing.Size(200, 26)
        Me.cbGaiji10.TabIndex = 46
        Me.cbGaiji10.ToolTipText = Nothing
        '
        'lblGaiji10
        '
        Me.lblGaiji10.AutoSize = True
        Me.lblGaiji10.DBColumn = Nothing
        Me.lblGaiji10.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaiji10.Location = New System.Drawing.Point(25, 533)
        Me.lblGaiji10.Name = "lblGaiji10"
        Me.lblGaiji10.Size = New System.Drawing.Size(32, 18)
        Me.lblGaiji10.TabIndex = 45
        Me.lblGaiji10.Text = "１０"
        Me.lblGaiji10.ToolTipText = Nothing
        '
        'txtGaijiStr10
        '
        Me.txtGaijiStr10.BackColor = System.Drawing.Color.White
        Me.txtGaijiStr10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGaijiStr10.ColumnName = ""
        Me.txtGaijiStr10.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtGaijiStr10.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Standard_Type
        Me.txtGaijiStr10.DBColumn = ""
        Me.txtGaijiStr10.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtGaijiStr10.InitValue = Nothing
        Me.txtGaijiStr10.Location = New System.Drawing.Point(68, 558)
        Me.txtGaijiStr10.Name = "txtGaijiStr10"
        Me.txtGaijiStr10.NotInitialize = False
        Me.txtGaijiStr10.ReadOnly = True
        Me.txtGaijiStr10.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.not_require
        Me.txtGaijiStr10.Size = New System.Drawing.Size(500, 25)
        Me.txtGaijiStr10.String_Type = AsysExtendControl.AecTextBox.emStringType.Ordinary_Character
        Me.txtGaijiStr10.TabIndex = 47
        Me.txtGaijiStr10.ToolTipText = Nothing
        '
        'lblGaijiChar9
        '
        Me.lblGaijiChar9.AutoSize = True
        Me.lblGaijiChar9.DBColumn = Nothing
        Me.lblGaijiChar9.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaijiChar9.Location = New System.Drawing.Point(621, 505)
        Me.lblGaijiChar9.Name = "lblGaijiChar9"
        Me.lblGaijiChar9.Size = New System.Drawing.Size(44, 18)
        Me.lblGaijiChar9.TabIndex = 44
        Me.lblGaijiChar9.Text = "文字目"
        Me.lblGaijiChar9.ToolTipText = Nothing
        '
        'cbGaiji9
        '
        Me.cbGaiji9.BorderColor = System.Drawing.Color.LightGray
        Me.cbGaiji9.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbGaiji9.BorderWidth = 1
        Me.cbGaiji9.ColumnName = ""
        Me.cbGaiji9.DBColumn = ""
        Me.cbGaiji9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGaiji9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbGaiji9.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbGaiji9.FormattingEnabled = True
        Me.cbGaiji9.InitValue = Nothing
        Me.cbGaiji9.Location = New System.Drawing.Point(68, 473)
        Me.cbGaiji9.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.enable
        Me.cbGaiji9.Name = "cbGaiji9"
        Me.cbGaiji9.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.not_require
        Me.cbGaiji9.Size = New System.Drawing.Size(200, 26)
        Me.cbGaiji9.TabIndex = 41
        Me.cbGaiji9.ToolTipText = Nothing
        '
        'lblGaiji9
        '
        Me.lblGaiji9.AutoSize = True
        Me.lblGaiji9.DBColumn = Nothing
        Me.lblGaiji9.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaiji9.Location = New System.Drawing.Point(37, 476)
        Me.lblGaiji9.Name = "lblGaiji9"
        Me.lblGaiji9.Size = New System.Drawing.Size(20, 18)
        Me.lblGaiji9.TabIndex = 40
        Me.lblGaiji9.Text = "９"
        Me.lblGaiji9.ToolTipText = Nothing
        '
        'txtGaijiStr9
        '
        Me.txtGaijiStr9.BackColor = System.Drawing.Color.White
        Me.txtGaijiStr9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGaijiStr9.ColumnName = ""
        Me.txtGaijiStr9.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtGaijiStr9.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Standard_Type
        Me.txtGaijiStr9.DBColumn = ""
        Me.txtGaijiStr9.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtGaijiStr9.InitValue = Nothing
        Me.txtGaijiStr9.Location = New System.Drawing.Point(68, 501)
        Me.txtGaijiStr9.Name = "txtGaijiStr9"
        Me.txtGaijiStr9.NotInitialize = False
        Me.txtGaijiStr9.ReadOnly = True
        Me.txtGaijiStr9.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.not_require
        Me.txtGaijiStr9.Size = New System.Drawing.Size(500, 25)
        Me.txtGaijiStr9.String_Type = AsysExtendControl.AecTextBox.emStringType.Ordinary_Character
        Me.txtGaijiStr9.TabIndex = 42
        Me.txtGaijiStr9.ToolTipText = Nothing
        '
        'lblGaijiChar8
        '
        Me.lblGaijiChar8.AutoSize = True
        Me.lblGaijiChar8.DBColumn = Nothing
        Me.lblGaijiChar8.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaijiChar8.Location = New System.Drawing.Point(621, 448)
        Me.lblGaijiChar8.Name = "lblGaijiChar8"
        Me.lblGaijiChar8.Size = New System.Drawing.Size(44, 18)
        Me.lblGaijiChar8.TabIndex = 39
        Me.lblGaijiChar8.Text = "文字目"
        Me.lblGaijiChar8.ToolTipText = Nothing
        '
        'cbGaiji8
        '
        Me.cbGaiji8.BorderColor = System.Drawing.Color.LightGray
        Me.cbGaiji8.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbGaiji8.BorderWidth = 1
        Me.cbGaiji8.ColumnName = ""
        Me.cbGaiji8.DBColumn = ""
        Me.cbGaiji8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGaiji8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbGaiji8.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbGaiji8.FormattingEnabled = True
        Me.cbGaiji8.InitValue = Nothing
        Me.cbGaiji8.Location = New System.Drawing.Point(68, 416)
        Me.cbGaiji8.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.enable
        Me.cbGaiji8.Name = "cbGaiji8"
        Me.cbGaiji8.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.not_require
        Me.cbGaiji8.Size = New System.Drawing.Size(200, 26)
        Me.cbGaiji8.TabIndex = 36
        Me.cbGaiji8.ToolTipText = Nothing
        '
        'lblGaiji8
        '
        Me.lblGaiji8.AutoSize = True
        Me.lblGaiji8.DBColumn = Nothing
        Me.lblGaiji8.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaiji8.Location = New System.Drawing.Point(37, 419)
        Me.lblGaiji8.Name = "lblGaiji8"
        Me.lblGaiji8.Size = New System.Drawing.Size(20, 18)
        Me.lblGaiji8.TabIndex = 35
        Me.lblGaiji8.Text = "８"
        Me.lblGaiji8.ToolTipText = Nothing
        '
        'txtGaijiStr8
        '
        Me.txtGaijiStr8.BackColor = System.Drawing.Color.White
        Me.txtGaijiStr8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGaijiStr8.ColumnName = ""
        Me.txtGaijiStr8.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtGaijiStr8.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Standard_Type
        Me.txtGaijiStr8.DBColumn = ""
        Me.txtGaijiStr8.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtGaijiStr8.InitValue = Nothing
        Me.txtGaijiStr8.Location = New System.Drawing.Point(68, 444)
        Me.txtGaijiStr8.Name = "txtGaijiStr8"
        Me.txtGaijiStr8.NotInitialize = False
        Me.txtGaijiStr8.ReadOnly = True
        Me.txtGaijiStr8.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.not_require
        Me.txtGaijiStr8.Size = New System.Drawing.Size(500, 25)
        Me.txtGaijiStr8.String_Type = AsysExtendControl.AecTextBox.emStringType.Ordinary_Character
        Me.txtGaijiStr8.TabIndex = 37
        Me.txtGaijiStr8.ToolTipText = Nothing
        '
        'lblGaijiChar7
        '
        Me.lblGaijiChar7.AutoSize = True
        Me.lblGaijiChar7.DBColumn = Nothing
        Me.lblGaijiChar7.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaijiChar7.Location = New System.Drawing.Point(621, 391)
        Me.lblGaijiChar7.Name = "lblGaijiChar7"
        Me.lblGaijiChar7.Size = New System.Drawing.Size(44, 18)
        Me.lblGaijiChar7.TabIndex = 34
        Me.lblGaijiChar7.Text = "文字目"
        Me.lblGaijiChar7.ToolTipText = Nothing
        '
        'cbGaiji7
        '
        Me.cbGaiji7.BorderColor = System.Drawing.Color.LightGray
        Me.cbGaiji7.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbGaiji7.BorderWidth = 1
        Me.cbGaiji7.ColumnName = ""
        Me.cbGaiji7.DBColumn = ""
        Me.cbGaiji7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGaiji7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbGaiji7.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbGaiji7.FormattingEnabled = True
        Me.cbGaiji7.InitValue = Nothing
        Me.cbGaiji7.Location = New System.Drawing.Point(68, 359)
        Me.cbGaiji7.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.enable
        Me.cbGaiji7.Name = "cbGaiji7"
        Me.cbGaiji7.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.not_require
        Me.cbGaiji7.Size = New System.Drawing.Size(200, 26)
        Me.cbGaiji7.TabIndex = 31
        Me.cbGaiji7.ToolTipText = Nothing
        '
        'lblGaiji7
        '
        Me.lblGaiji7.AutoSize = True
        Me.lblGaiji7.DBColumn = Nothing
        Me.lblGaiji7.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaiji7.Location = New System.Drawing.Point(37, 362)
        Me.lblGaiji7.Name = "lblGaiji7"
        Me.lblGaiji7.Size = New System.Drawing.Size(20, 18)
        Me.lblGaiji7.TabIndex = 30
        Me.lblGaiji7.Text = "７"
        Me.lblGaiji7.ToolTipText = Nothing
        '
        'txtGaijiStr7
        '
        Me.txtGaijiStr7.BackColor = System.Drawing.Color.White
        Me.txtGaijiStr7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGaijiStr7.ColumnName = ""
        Me.txtGaijiStr7.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtGaijiStr7.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Standard_Type
        Me.txtGaijiStr7.DBColumn = ""
        Me.txtGaijiStr7.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtGaijiStr7.InitValue = Nothing
        Me.txtGaijiStr7.Location = New System.Drawing.Point(68, 387)
        Me.txtGaijiStr7.Name = "txtGaijiStr7"
        Me.txtGaijiStr7.NotInitialize = False
        Me.txtGaijiStr7.ReadOnly = True
        Me.txtGaijiStr7.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.not_require
        Me.txtGaijiStr7.Size = New System.Drawing.Size(500, 25)
        Me.txtGaijiStr7.String_Type = AsysExtendControl.AecTextBox.emStringType.Ordinary_Character
        Me.txtGaijiStr7.TabIndex = 32
        Me.txtGaijiStr7.ToolTipText = Nothing
        '
        'lblGaijiChar6
        '
        Me.lblGaijiChar6.AutoSize = True
        Me.lblGaijiChar6.DBColumn = Nothing
        Me.lblGaijiChar6.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaijiChar6.Location = New System.Drawing.Point(621, 334)
        Me.lblGaijiChar6.Name = "lblGaijiChar6"
        Me.lblGaijiChar6.Size = New System.Drawing.Size(44, 18)
        Me.lblGaijiChar6.TabIndex = 29
        Me.lblGaijiChar6.Text = "文字目"
        Me.lblGaijiChar6.ToolTipText = Nothing
        '
        'cbGaiji6
        '
        Me.cbGaiji6.BorderColor = System.Drawing.Color.LightGray
        Me.cbGaiji6.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbGaiji6.BorderWidth = 1
        Me.cbGaiji6.ColumnName = ""
        Me.cbGaiji6.DBColumn = ""
        Me.cbGaiji6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGaiji6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbGaiji6.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbGaiji6.FormattingEnabled = True
        Me.cbGaiji6.InitValue = Nothing
        Me.cbGaiji6.Location = New System.Drawing.Point(68, 302)
        Me.cbGaiji6.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.enable
        Me.cbGaiji6.Name = "cbGaiji6"
        Me.cbGaiji6.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.not_require
        Me.cbGaiji6.Size = New System.Drawing.Size(200, 26)
        Me.cbGaiji6.TabIndex = 26
        Me.cbGaiji6.ToolTipText = Nothing
        '
        'lblGaiji6
        '
        Me.lblGaiji6.AutoSize = True
        Me.lblGaiji6.DBColumn = Nothing
        Me.lblGaiji6.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaiji6.Location = New System.Drawing.Point(37, 305)
        Me.lblGaiji6.Name = "lblGaiji6"
        Me.lblGaiji6.Size = New System.Drawing.Size(20, 18)
        Me.lblGaiji6.TabIndex = 25
        Me.lblGaiji6.Text = "６"
        Me.lblGaiji6.ToolTipText = Nothing
        '
        'txtGaijiStr6
        '
        Me.txtGaijiStr6.BackColor = System.Drawing.Color.White
        Me.txtGaijiStr6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGaijiStr6.ColumnName = ""
        Me.txtGaijiStr6.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtGaijiStr6.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Standard_Type
        Me.txtGaijiStr6.DBColumn = ""
        Me.txtGaijiStr6.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtGaijiStr6.InitValue = Nothing
        Me.txtGaijiStr6.Location = New System.Drawing.Point(68, 330)
        Me.txtGaijiStr6.Name = "txtGaijiStr6"
        Me.txtGaijiStr6.NotInitialize = False
        Me.txtGaijiStr6.ReadOnly = True
        Me.txtGaijiStr6.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.not_require
        Me.txtGaijiStr6.Size = New System.Drawing.Size(500, 25)
        Me.txtGaijiStr6.String_Type = AsysExtendControl.AecTextBox.emStringType.Ordinary_Character
        Me.txtGaijiStr6.TabIndex = 27
        Me.txtGaijiStr6.ToolTipText = Nothing
        '
        'lblGaijiChar5
        '
        Me.lblGaijiChar5.AutoSize = True
        Me.lblGaijiChar5.DBColumn = Nothing
        Me.lblGaijiChar5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaijiChar5.Location = New System.Drawing.Point(621, 276)
        Me.lblGaijiChar5.Name = "lblGaijiChar5"
        Me.lblGaijiChar5.Size = New System.Drawing.Size(44, 18)
        Me.lblGaijiChar5.TabIndex = 24
        Me.lblGaijiChar5.Text = "文字目"
        Me.lblGaijiChar5.ToolTipText = Nothing
        '
        'cbGaiji5
        '
        Me.cbGaiji5.BorderColor = System.Drawing.Color.LightGray
        Me.cbGaiji5.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbGaiji5.BorderWidth = 1
        Me.cbGaiji5.ColumnName = ""
        Me.cbGaiji5.DBColumn = ""
        Me.cbGaiji5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGaiji5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbGaiji5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbGaiji5.FormattingEnabled = True
        Me.cbGaiji5.InitValue = Nothing
        Me.cbGaiji5.Location = New System.Drawing.Point(68, 245)
        Me.cbGaiji5.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.enable
        Me.cbGaiji5.Name = "cbGaiji5"
        Me.cbGaiji5.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.not_require
        Me.cbGaiji5.Size = New System.Drawing.Size(200, 26)
        Me.cbGaiji5.TabIndex = 21
        Me.cbGaiji5.ToolTipText = Nothing
        '
        'lblGaiji5
        '
        Me.lblGaiji5.AutoSize = True
        Me.lblGaiji5.DBColumn = Nothing
        Me.lblGaiji5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaiji5.Location = New System.Drawing.Point(37, 248)
        Me.lblGaiji5.Name = "lblGaiji5"
        Me.lblGaiji5.Size = New System.Drawing.Size(20, 18)
        Me.lblGaiji5.TabIndex = 20
        Me.lblGaiji5.Text = "５"
        Me.lblGaiji5.ToolTipText = Nothing
        '
        'txtGaijiStr5
        '
        Me.txtGaijiStr5.BackColor = System.Drawing.Color.White
        Me.txtGaijiStr5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGaijiStr5.ColumnName = ""
        Me.txtGaijiStr5.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtGaijiStr5.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Standard_Type
        Me.txtGaijiStr5.DBColumn = ""
        Me.txtGaijiStr5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtGaijiStr5.InitValue = Nothing
        Me.txtGaijiStr5.Location = New System.Drawing.Point(68, 273)
        Me.txtGaijiStr5.Name = "txtGaijiStr5"
        Me.txtGaijiStr5.NotInitialize = False
        Me.txtGaijiStr5.ReadOnly = True
        Me.txtGaijiStr5.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.not_require
        Me.txtGaijiStr5.Size = New System.Drawing.Size(500, 25)
        Me.txtGaijiStr5.String_Type = AsysExtendControl.AecTextBox.emStringType.Ordinary_Character
        Me.txtGaijiStr5.TabIndex = 22
        Me.txtGaijiStr5.ToolTipText = Nothing
        '
        'lblGaijiChar4
        '
        Me.lblGaijiChar4.AutoSize = True
        Me.lblGaijiChar4.DBColumn = Nothing
        Me.lblGaijiChar4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaijiChar4.Location = New System.Drawing.Point(621, 220)
        Me.lblGaijiChar4.Name = "lblGaijiChar4"
        Me.lblGaijiChar4.Size = New System.Drawing.Size(44, 18)
        Me.lblGaijiChar4.TabIndex = 19
        Me.lblGaijiChar4.Text = "文字目"
        Me.lblGaijiChar4.ToolTipText = Nothing
        '
        'cbGaiji4
        '
        Me.cbGaiji4.BorderColor = System.Drawing.Color.LightGray
        Me.cbGaiji4.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbGaiji4.BorderWidth = 1
        Me.cbGaiji4.ColumnName = ""
        Me.cbGaiji4.DBColumn = ""
        Me.cbGaiji4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGaiji4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbGaiji4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbGaiji4.FormattingEnabled = True
        Me.cbGaiji4.InitValue = Nothing
        Me.cbGaiji4.Location = New System.Drawing.Point(68, 188)
        Me.cbGaiji4.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.enable
        Me.cbGaiji4.Name = "cbGaiji4"
        Me.cbGaiji4.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.not_require
        Me.cbGaiji4.Size = New System.Drawing.Size(200, 26)
        Me.cbGaiji4.TabIndex = 16
        Me.cbGaiji4.ToolTipText = Nothing
        '
        'lblGaiji4
        '
        Me.lblGaiji4.AutoSize = True
        Me.lblGaiji4.DBColumn = Nothing
        Me.lblGaiji4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaiji4.Location = New System.Drawing.Point(37, 191)
        Me.lblGaiji4.Name = "lblGaiji4"
        Me.lblGaiji4.Size = New System.Drawing.Size(20, 18)
        Me.lblGaiji4.TabIndex = 15
        Me.lblGaiji4.Text = "４"
        Me.lblGaiji4.ToolTipText = Nothing
        '
        'txtGaijiStr4
        '
        Me.txtGaijiStr4.BackColor = System.Drawing.Color.White
        Me.txtGaijiStr4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGaijiStr4.ColumnName = ""
        Me.txtGaijiStr4.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtGaijiStr4.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Standard_Type
        Me.txtGaijiStr4.DBColumn = ""
        Me.txtGaijiStr4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtGaijiStr4.InitValue = Nothing
        Me.txtGaijiStr4.Location = New System.Drawing.Point(68, 216)
        Me.txtGaijiStr4.Name = "txtGaijiStr4"
        Me.txtGaijiStr4.NotInitialize = False
        Me.txtGaijiStr4.ReadOnly = True
        Me.txtGaijiStr4.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.not_require
        Me.txtGaijiStr4.Size = New System.Drawing.Size(500, 25)
        Me.txtGaijiStr4.String_Type = AsysExtendControl.AecTextBox.emStringType.Ordinary_Character
        Me.txtGaijiStr4.TabIndex = 17
        Me.txtGaijiStr4.ToolTipText = Nothing
        '
        'lblGaijiChar3
        '
        Me.lblGaijiChar3.AutoSize = True
        Me.lblGaijiChar3.DBColumn = Nothing
        Me.lblGaijiChar3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaijiChar3.Location = New System.Drawing.Point(621, 163)
        Me.lblGaijiChar3.Name = "lblGaijiChar3"
        Me.lblGaijiChar3.Size = New System.Drawing.Size(44, 18)
        Me.lblGaijiChar3.TabIndex = 14
        Me.lblGaijiChar3.Text = "文字目"
        Me.lblGaijiChar3.ToolTipText = Nothing
        '
        'cbGaiji3
        '
        Me.cbGaiji3.BorderColor = System.Drawing.Color.LightGray
        Me.cbGaiji3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbGaiji3.BorderWidth = 1
        Me.cbGaiji3.ColumnName = ""
        Me.cbGaiji3.DBColumn = ""
        Me.cbGaiji3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGaiji3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbGaiji3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbGaiji3.FormattingEnabled = True
        Me.cbGaiji3.InitValue = Nothing
        Me.cbGaiji3.Location = New System.Drawing.Point(68, 131)
        Me.cbGaiji3.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.enable
        Me.cbGaiji3.Name = "cbGaiji3"
        Me.cbGaiji3.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.not_require
        Me.cbGaiji3.Size = New System.Drawing.Size(200, 26)
        Me.cbGaiji3.TabIndex = 11
        Me.cbGaiji3.ToolTipText = Nothing
        '
        'lblGaiji3
        '
        Me.lblGaiji3.AutoSize = True
        Me.lblGaiji3.DBColumn = Nothing
        Me.lblGaiji3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaiji3.Location = New System.Drawing.Point(37, 134)
        Me.lblGaiji3.Name = "lblGaiji3"
        Me.lblGaiji3.Size = New System.Drawing.Size(20, 18)
        Me.lblGaiji3.TabIndex = 10
        Me.lblGaiji3.Text = "３"
        Me.lblGaiji3.ToolTipText = Nothing
        '
        'txtGaijiStr3
        '
        Me.txtGaijiStr3.BackColor = System.Drawing.Color.White
        Me.txtGaijiStr3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGaijiStr3.ColumnName = ""
        Me.txtGaijiStr3.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtGaijiStr3.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Standard_Type
        Me.txtGaijiStr3.DBColumn = ""
        Me.txtGaijiStr3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtGaijiStr3.InitValue = Nothing
        Me.txtGaijiStr3.Location = New System.Drawing.Point(68, 159)
        Me.txtGaijiStr3.Name = "txtGaijiStr3"
        Me.txtGaijiStr3.NotInitialize = False
        Me.txtGaijiStr3.ReadOnly = True
        Me.txtGaijiStr3.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.not_require
        Me.txtGaijiStr3.Size = New System.Drawing.Size(500, 25)
        Me.txtGaijiStr3.String_Type = AsysExtendControl.AecTextBox.emStringType.Ordinary_Character
        Me.txtGaijiStr3.TabIndex = 12
        Me.txtGaijiStr3.ToolTipText = Nothing
        '
        'lblGaijiChar2
        '
        Me.lblGaijiChar2.AutoSize = True
        Me.lblGaijiChar2.DBColumn = Nothing
        Me.lblGaijiChar2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaijiChar2.Location = New System.Drawing.Point(621, 106)
        Me.lblGaijiChar2.Name = "lblGaijiChar2"
        Me.lblGaijiChar2.Size = New System.Drawing.Size(44, 18)
        Me.lblGaijiChar2.TabIndex = 9
        Me.lblGaijiChar2.Text = "文字目"
        Me.lblGaijiChar2.ToolTipText = Nothing
        '
        'cbGaiji2
        '
        Me.cbGaiji2.BorderColor = System.Drawing.Color.LightGray
        Me.cbGaiji2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbGaiji2.BorderWidth = 1
        Me.cbGaiji2.ColumnName = ""
        Me.cbGaiji2.DBColumn = ""
        Me.cbGaiji2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGaiji2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbGaiji2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbGaiji2.FormattingEnabled = True
        Me.cbGaiji2.InitValue = Nothing
        Me.cbGaiji2.Location = New System.Drawing.Point(68, 74)
        Me.cbGaiji2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.enable
        Me.cbGaiji2.Name = "cbGaiji2"
        Me.cbGaiji2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.not_require
        Me.cbGaiji2.Size = New System.Drawing.Size(200, 26)
        Me.cbGaiji2.TabIndex = 6
        Me.cbGaiji2.ToolTipText = Nothing
        '
        'lblGaiji2
        '
        Me.lblGaiji2.AutoSize = True
        Me.lblGaiji2.DBColumn = Nothing
        Me.lblGaiji2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaiji2.Location = New System.Drawing.Point(37, 77)
        Me.lblGaiji2.Name = "lblGaiji2"
        Me.lblGaiji2.Size = New System.Drawing.Size(20, 18)
        Me.lblGaiji2.TabIndex = 5
        Me.lblGaiji2.Text = "２"
        Me.lblGaiji2.ToolTipText = Nothing
        '
        'txtGaijiStr2
        '
        Me.txtGaijiStr2.BackColor = System.Drawing.Color.White
        Me.txtGaijiStr2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGaijiStr2.ColumnName = ""
        Me.txtGaijiStr2.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtGaijiStr2.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Standard_Type
        Me.txtGaijiStr2.DBColumn = ""
        Me.txtGaijiStr2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtGaijiStr2.InitValue = Nothing
        Me.txtGaijiStr2.Location = New System.Drawing.Point(68, 102)
        Me.txtGaijiStr2.Name = "txtGaijiStr2"
        Me.txtGaijiStr2.NotInitialize = False
        Me.txtGaijiStr2.ReadOnly = True
        Me.txtGaijiStr2.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.not_require
        Me.txtGaijiStr2.Size = New System.Drawing.Size(500, 25)
        Me.txtGaijiStr2.String_Type = AsysExtendControl.AecTextBox.emStringType.Ordinary_Character
        Me.txtGaijiStr2.TabIndex = 7
        Me.txtGaijiStr2.ToolTipText = Nothing
        '
        'lblGaijiChar1
        '
        Me.lblGaijiChar1.AutoSize = True
        Me.lblGaijiChar1.DBColumn = Nothing
        Me.lblGaijiChar1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblGaijiChar1.Location = New System.Drawing.Point(621, 48)
        Me.lblGaijiChar1.Name = "lblGaijiChar1"
        Me.lblGaijiChar1.Size = New System.Drawing.Size(44, 18)
        Me.lblGaijiChar1.TabIndex = 4
        Me.lblGaijiChar1.Text = "文字目"
        Me.lblGaijiChar1.ToolTipText = Nothing
        '
        'cbGaiji1
        '
        Me.cbGaiji1.BorderColor = System.Drawing.Color.LightGray
        Me.cbGaiji1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbGaiji1.BorderWidth = 1
        Me.cbGaiji1.ColumnName = ""
        Me.cbGaiji1.DBColumn = ""
        Me.cbGaiji1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGaiji1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbGaiji1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbGaiji1.FormattingEnabled = True
        Me.cbGaiji1.InitValue = Nothing
        Me.cbGaiji1.Location = New System.Drawing.Point(68, 17)
        Me.cbGaiji1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.enable
        Me.cbGaiji1.Name = "cbGaiji1"
        Me.cbGaiji1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.not_require
        Me.cbGaiji1.Size = New System.Drawing.Size(200, 26)
        Me.cbGaiji1.TabIndex = 1
    End Sub

End Class
