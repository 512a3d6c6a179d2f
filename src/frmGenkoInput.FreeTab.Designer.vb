Partial Class frmGenkoInput
    Inherits ZendaroExtendControl.AefBase

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()

        Me.lblImage9.Size = New System.Drawing.Size(20, 18)
        Me.lblImage9.TabIndex = 24
        Me.lblImage9.Text = "９"
        Me.lblImage9.ToolTipText = Nothing
        '
        'txtImage9
        '
        Me.txtImage9.BackColor = System.Drawing.Color.White
        Me.txtImage9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtImage9.ColumnName = ""
        Me.txtImage9.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtImage9.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.NONE
        Me.txtImage9.DBColumn = "sParts9"
        Me.txtImage9.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtImage9.InitValue = Nothing
        Me.txtImage9.Location = New System.Drawing.Point(113, 239)
        Me.txtImage9.Name = "txtImage9"
        Me.txtImage9.NotInitialize = False
        Me.txtImage9.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.NO
        Me.txtImage9.Size = New System.Drawing.Size(500, 25)
        Me.txtImage9.String_Type = ZendaroExtendControl.AecTextBox.emStringType.NONE
        Me.txtImage9.TabIndex = 25
        Me.txtImage9.ToolTipText = Nothing
        '
        'btnReference8
        '
        Me.btnReference8.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReference8.Location = New System.Drawing.Point(621, 213)
        Me.btnReference8.Name = "btnReference8"
        Me.btnReference8.Size = New System.Drawing.Size(52, 23)
        Me.btnReference8.TabIndex = 23
        Me.btnReference8.Text = "参照"
        Me.btnReference8.ToolTipText = Nothing
        Me.btnReference8.UseVisualStyleBackColor = True
        '
        'lblImage8
        '
        Me.lblImage8.AutoSize = True
        Me.lblImage8.DBColumn = Nothing
        Me.lblImage8.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblImage8.Location = New System.Drawing.Point(85, 215)
        Me.lblImage8.Name = "lblImage8"
        Me.lblImage8.Size = New System.Drawing.Size(20, 18)
        Me.lblImage8.TabIndex = 21
        Me.lblImage8.Text = "８"
        Me.lblImage8.ToolTipText = Nothing
        '
        'txtImage8
        '
        Me.txtImage8.BackColor = System.Drawing.Color.White
        Me.txtImage8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtImage8.ColumnName = ""
        Me.txtImage8.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtImage8.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.NONE
        Me.txtImage8.DBColumn = "sParts8"
        Me.txtImage8.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtImage8.InitValue = Nothing
        Me.txtImage8.Location = New System.Drawing.Point(113, 212)
        Me.txtImage8.Name = "txtImage8"
        Me.txtImage8.NotInitialize = False
        Me.txtImage8.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.NO
        Me.txtImage8.Size = New System.Drawing.Size(500, 25)
        Me.txtImage8.String_Type = ZendaroExtendControl.AecTextBox.emStringType.NONE
        Me.txtImage8.TabIndex = 22
        Me.txtImage8.ToolTipText = Nothing
        '
        'btnReference7
        '
        Me.btnReference7.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReference7.Location = New System.Drawing.Point(621, 186)
        Me.btnReference7.Name = "btnReference7"
        Me.btnReference7.Size = New System.Drawing.Size(52, 23)
        Me.btnReference7.TabIndex = 20
        Me.btnReference7.Text = "参照"
        Me.btnReference7.ToolTipText = Nothing
        Me.btnReference7.UseVisualStyleBackColor = True
        '
        'lblImage7
        '
        Me.lblImage7.AutoSize = True
        Me.lblImage7.DBColumn = Nothing
        Me.lblImage7.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblImage7.Location = New System.Drawing.Point(85, 188)
        Me.lblImage7.Name = "lblImage7"
        Me.lblImage7.Size = New System.Drawing.Size(20, 18)
        Me.lblImage7.TabIndex = 18
        Me.lblImage7.Text = "７"
        Me.lblImage7.ToolTipText = Nothing
        '
        'txtImage7
        '
        Me.txtImage7.BackColor = System.Drawing.Color.White
        Me.txtImage7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtImage7.ColumnName = ""
        Me.txtImage7.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtImage7.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.NONE
        Me.txtImage7.DBColumn = "sParts7"
        Me.txtImage7.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtImage7.InitValue = Nothing
        Me.txtImage7.Location = New System.Drawing.Point(113, 185)
        Me.txtImage7.Name = "txtImage7"
        Me.txtImage7.NotInitialize = False
        Me.txtImage7.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.NO
        Me.txtImage7.Size = New System.Drawing.Size(500, 25)
        Me.txtImage7.String_Type = ZendaroExtendControl.AecTextBox.emStringType.NONE
        Me.txtImage7.TabIndex = 19
        Me.txtImage7.ToolTipText = Nothing
        '
        'btnReference6
        '
        Me.btnReference6.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReference6.Location = New System.Drawing.Point(621, 159)
        Me.btnReference6.Name = "btnReference6"
        Me.btnReference6.Size = New System.Drawing.Size(52, 23)
        Me.btnReference6.TabIndex = 17
        Me.btnReference6.Text = "参照"
        Me.btnReference6.ToolTipText = Nothing
        Me.btnReference6.UseVisualStyleBackColor = True
        '
        'lblImage6
        '
        Me.lblImage6.AutoSize = True
        Me.lblImage6.DBColumn = Nothing
        Me.lblImage6.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblImage6.Location = New System.Drawing.Point(85, 161)
        Me.lblImage6.Name = "lblImage6"
        Me.lblImage6.Size = New System.Drawing.Size(20, 18)
        Me.lblImage6.TabIndex = 15
        Me.lblImage6.Text = "６"
        Me.lblImage6.ToolTipText = Nothing
        '
        'txtImage6
        '
        Me.txtImage6.BackColor = System.Drawing.Color.White
        Me.txtImage6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtImage6.ColumnName = ""
        Me.txtImage6.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtImage6.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.NONE
        Me.txtImage6.DBColumn = "sParts6"
        Me.txtImage6.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtImage6.InitValue = Nothing
        Me.txtImage6.Location = New System.Drawing.Point(113, 158)
        Me.txtImage6.Name = "txtImage6"
        Me.txtImage6.NotInitialize = False
        Me.txtImage6.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.NO
        Me.txtImage6.Size = New System.Drawing.Size(500, 25)
        Me.txtImage6.String_Type = ZendaroExtendControl.AecTextBox.emStringType.NONE
        Me.txtImage6.TabIndex = 16
        Me.txtImage6.ToolTipText = Nothing
        '
        'btnReference5
        '
        Me.btnReference5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReference5.Location = New System.Drawing.Point(621, 132)
        Me.btnReference5.Name = "btnReference5"
        Me.btnReference5.Size = New System.Drawing.Size(52, 23)
        Me.btnReference5.TabIndex = 14
        Me.btnReference5.Text = "参照"
        Me.btnReference5.ToolTipText = Nothing
        Me.btnReference5.UseVisualStyleBackColor = True
        '
        'lblImage5
        '
        Me.lblImage5.AutoSize = True
        Me.lblImage5.DBColumn = Nothing
        Me.lblImage5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblImage5.Location = New System.Drawing.Point(85, 134)
        Me.lblImage5.Name = "lblImage5"
        Me.lblImage5.Size = New System.Drawing.Size(20, 18)
        Me.lblImage5.TabIndex = 12
        Me.lblImage5.Text = "５"
        Me.lblImage5.ToolTipText = Nothing
        '
        'txtImage5
        '
        Me.txtImage5.BackColor = System.Drawing.Color.White
        Me.txtImage5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtImage5.ColumnName = ""
        Me.txtImage5.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtImage5.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.NONE
        Me.txtImage5.DBColumn = "sParts5"
        Me.txtImage5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtImage5.InitValue = Nothing
        Me.txtImage5.Location = New System.Drawing.Point(113, 131)
        Me.txtImage5.Name = "txtImage5"
        Me.txtImage5.NotInitialize = False
        Me.txtImage5.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.NO
        Me.txtImage5.Size = New System.Drawing.Size(500, 25)
        Me.txtImage5.String_Type = ZendaroExtendControl.AecTextBox.emStringType.NONE
        Me.txtImage5.TabIndex = 13
        Me.txtImage5.ToolTipText = Nothing
        '
        'btnReference4
        '
        Me.btnReference4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReference4.Location = New System.Drawing.Point(621, 105)
        Me.btnReference4.Name = "btnReference4"
        Me.btnReference4.Size = New System.Drawing.Size(52, 23)
        Me.btnReference4.TabIndex = 11
        Me.btnReference4.Text = "参照"
        Me.btnReference4.ToolTipText = Nothing
        Me.btnReference4.UseVisualStyleBackColor = True
        '
        'lblImage4
        '
        Me.lblImage4.AutoSize = True
        Me.lblImage4.DBColumn = Nothing
        Me.lblImage4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblImage4.Location = New System.Drawing.Point(85, 107)
        Me.lblImage4.Name = "lblImage4"
        Me.lblImage4.Size = New System.Drawing.Size(20, 18)
        Me.lblImage4.TabIndex = 9
        Me.lblImage4.Text = "４"
        Me.lblImage4.ToolTipText = Nothing
        '
        'txtImage4
        '
        Me.txtImage4.BackColor = System.Drawing.Color.White
        Me.txtImage4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtImage4.ColumnName = ""
        Me.txtImage4.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtImage4.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.NONE
        Me.txtImage4.DBColumn = "sParts4"
        Me.txtImage4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtImage4.InitValue = Nothing
        Me.txtImage4.Location = New System.Drawing.Point(113, 104)
        Me.txtImage4.Name = "txtImage4"
        Me.txtImage4.NotInitialize = False
        Me.txtImage4.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.NO
        Me.txtImage4.Size = New System.Drawing.Size(500, 25)
        Me.txtImage4.String_Type = ZendaroExtendControl.AecTextBox.emStringType.NONE
        Me.txtImage4.TabIndex = 10
        Me.txtImage4.ToolTipText = Nothing
        '
        'btnReference3
        '
        Me.btnReference3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReference3.Location = New System.Drawing.Point(621, 78)
        Me.btnReference3.Name = "btnReference3"
        Me.btnReference3.Size = New System.Drawing.Size(52, 23)
        Me.btnReference3.TabIndex = 8
        Me.btnReference3.Text = "参照"
        Me.btnReference3.ToolTipText = Nothing
        Me.btnReference3.UseVisualStyleBackColor = True
        '
        'lblImage3
        '
        Me.lblImage3.AutoSize = True
        Me.lblImage3.DBColumn = Nothing
        Me.lblImage3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblImage3.Location = New System.Drawing.Point(85, 80)
        Me.lblImage3.Name = "lblImage3"
        Me.lblImage3.Size = New System.Drawing.Size(20, 18)
        Me.lblImage3.TabIndex = 6
        Me.lblImage3.Text = "３"
        Me.lblImage3.ToolTipText = Nothing
        '
        'txtImage3
        '
        Me.txtImage3.BackColor = System.Drawing.Color.White
        Me.txtImage3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtImage3.ColumnName = ""
        Me.txtImage3.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtImage3.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.NONE
        Me.txtImage3.DBColumn = "sParts3"
        Me.txtImage3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtImage3.InitValue = Nothing
        Me.txtImage3.Location = New System.Drawing.Point(113, 77)
        Me.txtImage3.Name = "txtImage3"
        Me.txtImage3.NotInitialize = False
        Me.txtImage3.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.NO
        Me.txtImage3.Size = New System.Drawing.Size(500, 25)
        Me.txtImage3.String_Type = ZendaroExtendControl.AecTextBox.emStringType.NONE
        Me.txtImage3.TabIndex = 7
        Me.txtImage3.ToolTipText = Nothing
        '
        'btnReference2
        '
        Me.btnReference2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReference2.Location = New System.Drawing.Point(621, 51)
        Me.btnReference2.Name = "btnReference2"
        Me.btnReference2.Size = New System.Drawing.Size(52, 23)
        Me.btnReference2.TabIndex = 5
        Me.btnReference2.Text = "参照"
        Me.btnReference2.ToolTipText = Nothing
        Me.btnReference2.UseVisualStyleBackColor = True
        '
        'lblImage2
        '
        Me.lblImage2.AutoSize = True
        Me.lblImage2.DBColumn = Nothing
        Me.lblImage2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblImage2.Location = New System.Drawing.Point(85, 53)
        Me.lblImage2.Name = "lblImage2"
        Me.lblImage2.Size = New System.Drawing.Size(20, 18)
        Me.lblImage2.TabIndex = 3
        Me.lblImage2.Text = "２"
        Me.lblImage2.ToolTipText = Nothing
        '
        'txtImage2
        '
        Me.txtImage2.BackColor = System.Drawing.Color.White
        Me.txtImage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtImage2.ColumnName = ""
        Me.txtImage2.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtImage2.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.NONE
        Me.txtImage2.DBColumn = "sParts2"
        Me.txtImage2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtImage2.InitValue = Nothing
        Me.txtImage2.Location = New System.Drawing.Point(113, 50)
        Me.txtImage2.Name = "txtImage2"
        Me.txtImage2.NotInitialize = False
        Me.txtImage2.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.NO
        Me.txtImage2.Size = New System.Drawing.Size(500, 25)
        Me.txtImage2.String_Type = ZendaroExtendControl.AecTextBox.emStringType.NONE
        Me.txtImage2.TabIndex = 4
        Me.txtImage2.ToolTipText = Nothing
        '
        'btnReference1
        '
        Me.btnReference1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReference1.Location = New System.Drawing.Point(621, 24)
        Me.btnReference1.Name = "btnReference1"
        Me.btnReference1.Size = New System.Drawing.Size(52, 23)
        Me.btnReference1.TabIndex = 2
        Me.btnReference1.Text = "参照"
        Me.btnReference1.ToolTipText = Nothing
        Me.btnReference1.UseVisualStyleBackColor = True
        '
        'lblImage1
        '
        Me.lblImage1.AutoSize = True
        Me.lblImage1.DBColumn = Nothing
        Me.lblImage1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblImage1.Location = New System.Drawing.Point(37, 26)
        Me.lblImage1.Name = "lblImage1"
        Me.lblImage1.Size = New System.Drawing.Size(68, 18)
        Me.lblImage1.TabIndex = 0
        Me.lblImage1.Text = "イメージ１"
        Me.lblImage1.ToolTipText = Nothing
        '
        'txtImage1
        '
        Me.txtImage1.BackColor = System.Drawing.Color.White
        Me.txtImage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtImage1.ColumnName = ""
        Me.txtImage1.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtImage1.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.NONE
        Me.txtImage1.DBColumn = "sParts1"
        Me.txtImage1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtImage1.InitValue = Nothing
        Me.txtImage1.Location = New System.Drawing.Point(113, 23)
        Me.txtImage1.Name = "txtImage1"
        Me.txtImage1.NotInitialize = False
        Me.txtImage1.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.NO
        Me.txtImage1.Size = New System.Drawing.Size(500, 25)
        Me.txtImage1.String_Type = ZendaroExtendControl.AecTextBox.emStringType.NONE
        Me.txtImage1.TabIndex = 1
        Me.txtImage1.ToolTipText = Nothing
        '
        'tbFree
        '
        Me.tbFree.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbFree.Controls.Add(Me.lblBusho)
        Me.tbFree.Controls.Add(Me.txtBushoCode)
        Me.tbFree.Controls.Add(Me.cbPasoID)
        Me.tbFree.Controls.Add(Me.cbVoiceMail)
        Me.tbFree.Controls.Add(Me.cbFree10)
        Me.tbFree.Controls.Add(Me.cbFree9)
        Me.tbFree.Controls.Add(Me.cbFree8)
        Me.tbFree.Controls.Add(Me.cbFree7)
        Me.tbFree.Controls.Add(Me.cbFree6)
        Me.tbFree.Controls.Add(Me.cbFree5)
        Me.tbFree.Controls.Add(Me.cbFree4)
        Me.tbFree.Controls.Add(Me.cbFree3)
        Me.tbFree.Controls.Add(Me.cbFree2)
        Me.tbFree.Controls.Add(Me.cbFree1)
        Me.tbFree.Controls.Add(Me.lblBiko)
        Me.tbFree.Controls.Add(Me.txtBiko)
        Me.tbFree.Controls.Add(Me.lblSeisakuBiko)
        Me.tbFree.Controls.Add(Me.txtSeisakuBiko)
        Me.tbFree.Controls.Add(Me.cbSeisakuTanto)
        Me.tbFree.Controls.Add(Me.lblSeisakuTanto)
        Me.tbFree.Controls.Add(Me.lblPasoID)
        Me.tbFree.Controls.Add(Me.lblVmail)
        Me.tbFree.Controls.Add(Me.lblFree10)
        Me.tbFree.Controls.Add(Me.lblFree9)
        Me.tbFree.Controls.Add(Me.lblFree8)
        Me.tbFree.Controls.Add(Me.lblFree7)
        Me.tbFree.Controls.Add(Me.lblFree6)
        Me.tbFree.Controls.Add(Me.lblFree5)
        Me.tbFree.Controls.Add(Me.lblFree4)
        Me.tbFree.Controls.Add(Me.lblFree3)
        Me.tbFree.Controls.Add(Me.lblFree2)
        Me.tbFree.Controls.Add(Me.lblFree1)
        Me.tbFree.Location = New System.Drawing.Point(4, 27)
        Me.tbFree.Name = "tbFree"
        Me.tbFree.Padding = New System.Windows.Forms.Padding(3)
        Me.tbFree.Size = New System.Drawing.Size(717, 598)
        Me.tbFree.TabIndex = 3
        Me.tbFree.Text = "自由定義その他"
        '
        'lblBusho
        '
        Me.lblBusho.AutoSize = True
        Me.lblBusho.DBColumn = Nothing
        Me.lblBusho.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblBusho.Location = New System.Drawing.Point(34, 368)
        Me.lblBusho.Name = "lblBusho"
        Me.lblBusho.Size = New System.Drawing.Size(68, 18)
        Me.lblBusho.TabIndex = 30
        Me.lblBusho.Text = "部署コード"
        Me.lblBusho.ToolTipText = Nothing
        '
        'txtBushoCode
        '
        Me.txtBushoCode.BackColor = System.Drawing.Color.White
        Me.txtBushoCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBushoCode.ColumnName = ""
        Me.txtBushoCode.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtBushoCode.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.NONE
        Me.txtBushoCode.DBColumn = "sBusho"
        Me.txtBushoCode.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtBushoCode.InitValue = Nothing
        Me.txtBushoCode.Location = New System.Drawing.Point(113, 366)
        Me.txtBushoCode.Name = "txtBushoCode"
        Me.txtBushoCode.NotInitialize = False
        Me.txtBushoCode.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.NO
        Me.txtBushoCode.Size = New System.Drawing.Size(150, 25)
        Me.txtBushoCode.String_Type = ZendaroExtendControl.AecTextBox.emStringType.NONE
        Me.txtBushoCode.TabIndex = 31
        Me.txtBushoCode.ToolTipText = Nothing
        '
        'cbPasoID
        '
        Me.cbPasoID.BorderColor = System.Drawing.Color.LightGray
        Me.cbPasoID.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbPasoID.BorderWidth = 1
        Me.cbPasoID.ColumnName = ""
        Me.cbPasoID.DBColumn = "sPasoID"
        Me.cbPasoID.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbPasoID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbPasoID.FormattingEnabled = True
        Me.cbPasoID.InitValue = Nothing
        Me.cbPasoID.Location = New System.Drawing.Point(113, 334)
        Me.cbPasoID.MouseScroll = ZendaroExtendControl.AecComboBox.emMouseScroll.ON
        Me.cbPasoID.Name = "cbPasoID"
        Me.cbPasoID.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.NO
        Me.cbPasoID.Size = New System.Drawing.Size(150, 26)
        Me.cbPasoID.TabIndex = 23
        Me.cbPasoID.ToolTipText = Nothing
        '
        'cbVoiceMail
        '
        Me.cbVoiceMail.BorderColor = System.Drawing.Color.LightGray
        Me.cbVoiceMail.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbVoiceMail.BorderWidth = 1
        Me.cbVoiceMail.ColumnName = ""
        Me.cbVoiceMail.DBColumn = "sVmail"
        Me.cbVoiceMail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbVoiceMail.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbVoiceMail.FormattingEnabled = True
        Me.cbVoiceMail.InitValue = Nothing
        Me.cbVoiceMail.Location = New System.Drawing.Point(113, 307)
        Me.cbVoiceMail.MouseScroll = ZendaroExtendControl.AecComboBox.emMouseScroll.ON
        Me.cbVoiceMail.Name = "cbVoiceMail"
        Me.cbVoiceMail.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.NO
        Me.cbVoiceMail.Size = New System.Drawing.Size(150, 26)
        Me.cbVoiceMail.TabIndex = 21
        Me.cbVoiceMail.ToolTipText = Nothing
        '
        'cbFree10
        '
        Me.cbFree10.BorderColor = System.Drawing.Color.LightGray
        Me.cbFree10.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbFree10.BorderWidth = 1
        Me.cbFree10.ColumnName = ""
        Me.cbFree10.DBColumn = "sFree10"
        Me.cbFree10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFree10.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbFree10.FormattingEnabled = True
        Me.cbFree10.InitValue = Nothing
        Me.cbFree10.Location = New System.Drawing.Point(113, 266)
        Me.cbFree10.MouseScroll = ZendaroExtendControl.AecComboBox.emMouseScroll.ON
        Me.cbFree10.Name = "cbFree10"
        Me.cbFree10.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.NO
        Me.cbFree10.Size = New System.Drawing.Size(550, 26)
        Me.cbFree10.TabIndex = 19
        Me.cbFree10.ToolTipText = Nothing
        '
        'cbFree9
        '
        Me.cbFree9.BorderColor = System.Drawing.Color.LightGray
        Me.cbFree9.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbFree9.BorderWidth = 1
        Me.cbFree9.ColumnName = ""
        Me.cbFree9.DBColumn = "sFree9"
        Me.cbFree9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFree9.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbFree9.FormattingEnabled = True
        Me.cbFree9.InitValue = Nothing
        Me.cbFree9.Location = New System.Drawing.Point(113, 239)
        Me.cbFree9.MouseScroll = ZendaroExtendControl.AecComboBox.emMouseScroll.ON
        Me.cbFree9.Name = "cbFree9"
        Me.cbFree9.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.NO
        Me.cbFree9.Size = New System.Drawing.Size(550, 26)
        Me.cbFree9.TabIndex = 17
        Me.cbFree9.ToolTipText = Nothing
        '
        'cbFree8
        '
        Me.cbFree8.BorderColor = System.Drawing.Color.LightGray
        Me.cbFree8.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbFree8.BorderWidth = 1
        Me.cbFree8.ColumnName = ""
        Me.cbFree8.DBColumn = "sFree8"
        Me.cbFree8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFree8.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbFree8.FormattingEnabled = True
        Me.cbFree8.InitValue = Nothing
        Me.cbFree8.Location = New System.Drawing.Point(113, 212)
        Me.cbFree8.MouseScroll = ZendaroExtendControl.AecComboBox.emMouseScroll.ON
        Me.cbFree8.Name = "cbFree8"
        Me.cbFree8.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.NO
        Me.cbFree8.Size = New System.Drawing.Size(550, 26)
        Me.cbFree8.TabIndex = 15
        Me.cbFree8.ToolTipText = Nothing
        '
        'cbFree7
        '
        Me.cbFree7.BorderColor = System.Drawing.Color.LightGray
        Me.cbFree7.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbFree7.BorderWidth = 1
        Me.cbFree7.ColumnName = ""
        Me.cbFree7.DBColumn = "sFree7"
        Me.cbFree7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFree7.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbFree7.FormattingEnabled = True
        Me.cbFree7.InitValue = Nothing
        Me.cbFree7.Location = New System.Drawing.Point(113, 185)
        Me.cbFree7.MouseScroll = ZendaroExtendControl.AecComboBox.emMouseScroll.ON
        Me.cbFree7.Name = "cbFree7"
        Me.cbFree7.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.NO
        Me.cbFree7.Size = New System.Drawing.Size(550, 26)
        Me.cbFree7.TabIndex = 13
        Me.cbFree7.ToolTipText = Nothing
        '
        'cbFree6
        '
        Me.cbFree6.BorderColor = System.Drawing.Color.LightGray
        Me.cbFree6.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbFree6.BorderWidth = 1
        Me.cbFree6.ColumnName = ""
        Me.cbFree6.DBColumn = "sFree6"
        Me.cbFree6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFree6.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbFree6.FormattingEnabled = True
        Me.cbFree6.InitValue = Nothing
        Me.cbFree6.Location = New System.Drawing.Point(113, 158)
        Me.cbFree6.MouseScroll = ZendaroExtendControl.AecComboBox.emMouseScroll.ON
        Me.cbFree6.Name = "cbFree6"
        Me.cbFree6.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.NO
        Me.cbFree6.Size = New System.Drawing.Size(550, 26)
        Me.cbFree6.TabIndex = 11
        Me.cbFree6.ToolTipText = Nothing
        '
        'cbFree5
        '
        Me.cbFree5.BorderColor = System.Drawing.Color.LightGray
        Me.cbFree5.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbFree5.BorderWidth = 1
        Me.cbFree5.ColumnName = ""
        Me.cbFree5.DBColumn = "sFree5"
        Me.cbFree5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFree5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbFree5.FormattingEnabled = True
        Me.cbFree5.InitValue = Nothing
        Me.cbFree5.Location = New System.Drawing.Point(113, 131)
        Me.cbFree5.MouseScroll = ZendaroExtendControl.AecComboBox.emMouseScroll.ON
        Me.cbFree5.Name = "cbFree5"
        Me.cbFree5.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.NO
        Me.cbFree5.Size = New System.Drawing.Size(550, 26)
        Me.cbFree5.TabIndex = 9
        Me.cbFree5.ToolTipText = Nothing
        '
        'cbFree4
        '
        Me.cbFree4.BorderColor = System.Drawing.Color.LightGray
        Me.cbFree4.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbFree4.BorderWidth = 1
        Me.cbFree4.ColumnName = ""
        Me.cbFree4.DBColumn = "sFree4"
        Me.cbFree4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFree4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbFree4.FormattingEnabled = True
        Me.cbFree4.InitValue = Nothing
        Me.cbFree4.Location = New System.Drawing.Point(113, 104)
        Me.cbFree4.MouseScroll = ZendaroExtendControl.AecComboBox.emMouseScroll.ON
        Me.cbFree4.Name = "cbFree4"
        Me.cbFree4.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.NO
        Me.cbFree4.Size = New System.Drawing.Size(550, 26)
        Me.cbFree4.TabIndex = 7
        Me.cbFree4.ToolTipText = Nothing
        '
        'cbFree3
        '
        Me.cbFree3.BorderColor = System.Drawing.Color.LightGray
        Me.cbFree3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbFree3.BorderWidth = 1
        Me.cbFree3.ColumnName = ""
        Me.cbFree3.DBColumn = "sFree3"
        Me.cbFree3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFree3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbFree3.FormattingEnabled = True
        Me.cbFree3.InitValue = Nothing
        Me.cbFree3.Location = New System.Drawing.Point(113, 77)
        Me.cbFree3.MouseScroll = ZendaroExtendControl.AecComboBox.emMouseScroll.ON
        Me.cbFree3.Name = "cbFree3"
        Me.cbFree3.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.NO
        Me.cbFree3.Size = New System.Drawing.Size(550, 26)
        Me.cbFree3.TabIndex = 5
        Me.cbFree3.ToolTipText = Nothing
        '
        'cbFree2
        '
        Me.cbFree2.BorderColor = System.Drawing.Color.LightGray
        Me.cbFree2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbFree2.BorderWidth = 1
        Me.cbFree2.ColumnName = ""
        Me.cbFree2.DBColumn = "sFree2"
        Me.cbFree2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFree2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbFree2.FormattingEnabled = True
        Me.cbFree2.InitValue = Nothing
        Me.cbFree2.Location = New System.Drawing.Point(113, 50)
        Me.cbFree2.MouseScroll = ZendaroExtendControl.AecComboBox.emMouseScroll.ON
        Me.cbFree2.Name = "cbFree2"
        Me.cbFree2.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.NO
        Me.cbFree2.Size = New System.Drawing.Size(550, 26)
        Me.cbFree2.TabIndex = 3
        Me.cbFree2.ToolTipText = Nothing
        '
        'cbFree1
        '
        Me.cbFree1.BorderColor = System.Drawing.Color.LightGray
        Me.cbFree1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbFree1.BorderWidth = 1
        Me.cbFree1.ColumnName = ""
        Me.cbFree1.DBColumn = "sFree1"
        Me.cbFree1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFree1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbFree1.FormattingEnabled = True
        Me.cbFree1.InitValue = Nothing
        Me.cbFree1.Location = New System.Drawing.Point(113, 23)
        Me.cbFree1.MouseScroll = ZendaroExtendControl.AecComboBox.emMouseScroll.ON
        Me.cbFree1.Name = "cbFree1"
        Me.cbFree1.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.NO
        Me.cbFree1.Size = New System.Drawing.Size(550, 26)
        Me.cbFree1.TabIndex = 1
        Me.cbFree1.ToolTipText = Nothing
        '
        'lblBiko
        '
        Me.lblBiko.AutoSize = True
        Me.lblBiko.DBColumn = Nothing
        Me.lblBiko.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblBiko.Location = New System.Drawing.Point(70, 454)
        Me.lblBiko.Name = "lblBiko"
        Me.lblBiko.Size = New System.Drawing.Size(32, 18)
        Me.lblBiko.TabIndex = 28
        Me.lblBiko.Text = "備考"
        Me.lblBiko.ToolTipText = Nothing
        '
        'txtBiko
        '
        Me.txtBiko.BackColor = System.Drawing.Color.White
        Me.txtBiko.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBiko.ColumnName = ""
        Me.txtBiko.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtBiko.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.NONE
        Me.txtBiko.DBColumn = "sBiko"
        Me.txtBiko.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtBiko.InitValue = Nothing
        Me.txtBiko.Location = New System.Drawing.Point(113, 452)
        Me.txtBiko.Name = "txtBiko"
        Me.txtBiko.NotInitialize = False
        Me.txtBiko.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.NO
        Me.txtBiko.Size = New System.Drawing.Size(550, 25)
        Me.txtBiko.String_Type = ZendaroExtendControl.AecTextBox.emStringType.NONE
        Me.txtBiko.TabIndex = 29
        Me.txtBiko.ToolTipText = Nothing
        '
        'lblSeisakuBiko
        '
        Me.lblSeisakuBiko.AutoSize = True
        Me.lblSeisakuBiko.DBColumn = Nothing
        Me.lblSeisakuBiko.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSeisakuBiko.Location = New System.Drawing.Point(46, 427)
        Me.lblSeisakuBiko.Name = "lblSeisakuBiko"
        Me.lblSeisakuBiko.Size = New System.Drawing.Size(56, 18)
        Me.lblSeisakuBiko.TabIndex = 26
        Me.lblSeisakuBiko.Text = "制作備考"
        Me.lblSeisakuBiko.ToolTipText = Nothing
        '
        'txtSeisakuBiko
        '
        Me.txtSeisakuBiko.BackColor = System.Drawing.Color.White
        Me.txtSeisakuBiko.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSeisakuBiko.ColumnName = ""
        Me.txtSeisakuBiko.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtSeisakuBiko.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.NONE
        Me.txtSeisakuBiko.DBColumn = "sBikoSeisaku"
        Me.txtSeisakuBiko.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtSeisakuBiko.InitValue = Nothing
        Me.txtSeisakuBiko.Location = New System.Drawing.Point(113, 425)
        Me.txtSeisakuBiko.Name = "txtSeisakuBiko"
        Me.txtSeisakuBiko.NotInitialize = False
        Me.txtSeisakuBiko.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.NO
        Me.txtSeisakuBiko.Size = New System.Drawing.Size(550, 25)
        Me.txtSeisakuBiko.String_Type = ZendaroExtendControl.AecTextBox.emStringType.NONE
        Me.txtSeisakuBiko.TabIndex = 27
        Me.txtSeisakuBiko.ToolTipText = Nothing
        '
        'cbSeisakuTanto
        '
        Me.cbSeisakuTanto.BorderColor = System.Drawing.Color.LightGray
        Me.cbSeisakuTanto.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbSeisakuTanto.BorderWidth = 1
        Me.cbSeisakuTanto.ColumnName = ""
        Me.cbSeisakuTanto.DBColumn = "sSeisakuTanto"
        Me.cbSeisakuTanto.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSeisakuTanto.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbSeisakuTanto.FormattingEnabled = True
        Me.cbSeisakuTanto.InitValue = Nothing
        Me.cbSeisakuTanto.Location = New System.Drawing.Point(113, 397)
        Me.cbSeisakuTanto.MouseScroll = ZendaroExtendControl.AecComboBox.emMouseScroll.ON
        Me.cbSeisakuTanto.Name = "cbSeisakuTanto"
        Me.cbSeisakuTanto.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.NO
        Me.cbSeisakuTanto.Size = New System.Drawing.Size(300, 26)
        Me.cbSeisakuTanto.TabIndex = 25
        Me.cbSeisakuTanto.ToolTipText = Nothing
        '
        'lblSeisakuTanto
        '
        Me.lblSeisakuTanto.AutoSize = True
        Me.lblSeisakuTanto.DBColumn = Nothing
        Me.lblSeisakuTanto.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSeisakuTanto.Location = New System.Drawing.Point(34, 400)
        Me.lblSeisakuTanto.Name = "lblSeisakuTanto"
        Me.lblSeisakuTanto.Size = New System.Drawing.Size(68, 18)
        Me.lblSeisakuTanto.TabIndex = 24
        Me.lblSeisakuTanto.Text = "制作担当者"
        Me.lblSeisakuTanto.ToolTipText = Nothing
        '
        'lblPasoID
        '
        Me.lblPasoID.AutoSize = True
        Me.lblPasoID.DBColumn = Nothing
        Me.lblPasoID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPasoID.Location = New System.Drawing.Point(44, 337)
        Me.lblPasoID.Name = "lblPasoID"
        Me.lblPasoID.Size = New System.Drawing.Size(58, 18)
        Me.lblPasoID.TabIndex = 22
        Me.lblPasoID.Text = "パソ通ID"
        Me.lblPasoID.ToolTipText = Nothing
        '
        'lblVmail
        '
        Me.lblVmail.AutoSize = True
        Me.lblVmail.DBColumn = Nothing
        Me.lblVmail.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblVmail.Location = New System.Drawing.Point(22, 310)
        Me.lblVmail.Name = "lblVmail"
        Me.lblVmail.Size = New System.Drawing.Size(80, 18)
        Me.lblVmail.TabIndex = 20
        Me.lblVmail.Text = "ボイスメール"
        Me.lblVmail.ToolTipText = Nothing
        '
        'lblFree10
        '
        Me.lblFree10.AutoSize = True
        Me.lblFree10.DBColumn = Nothing
        Me.lblFree10.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblFree10.Location = New System.Drawing.Point(70, 269)
        Me.lblFree10.Name = "lblFree10"
        Me.lblFree10.Size = New System.Drawing.Size(32, 18)
        Me.lblFree10.TabIndex = 18
        Me.lblFree10.Text = "１０"
        Me.lblFree10.ToolTipText = Nothing
        '
        'lblFree9
        '
        Me.lblFree9.AutoSize = True
        Me.lblFree9.DBColumn = Nothing
        Me.lblFree9.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblFree9.Location = New System.Drawing.Point(82, 242)
        Me.lblFree9.Name = "lblFree9"
        Me.lblFree9.Size = New System.Drawing.Size(20, 18)
        Me.lblFree9.TabIndex = 16
        Me.lblFree9.Text = "９"
        Me.lblFree9.ToolTipText = Nothing
        '
        'lblFree8
        '
        Me.lblFree8.AutoSize = True
        Me.lblFree8.DBColumn = Nothing
        Me.lblFree8.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblFree8.Location = New System.Drawing.Point(82, 215)
        Me.lblFree8.Name = "lblFree8"
        Me.lblFree8.Size = New System.Drawing.Size(20, 18)
        Me.lblFree8.TabIndex = 14
        Me.lblFree8.Text = "８"
        Me.lblFree8.ToolTipText = Nothing
        '
        'lblFree7
        '
        Me.lblFree7.AutoSize = True
        Me.lblFree7.DBColumn = Nothing
        Me.lblFree7.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblFree7.Location = New System.Drawing.Point(82, 188)
        Me.lblFree7.Name = "lblFree7"
        Me.lblFree7.Size = New System.Drawing.Size(20, 18)
        Me.lblFree7.TabIndex = 12
        Me.lblFree7.Text = "７"
        Me.lblFree7.ToolTipText = Nothing
        '
        'lblFree6
        '
        Me.lblFree6.AutoSize = True
        Me.lblFree6.DBColumn = Nothing
        Me.lblFree6.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblFree6.Location = New System.Drawing.Point(82, 161)
        Me.lblFree6.Name = "lblFree6"
        Me.lblFree6.Size = New System.Drawing.Size(20, 18)
        Me.lblFree6.TabIndex = 10
        Me.lblFree6.Text = "６"
        Me.lblFree6.ToolTipText = Nothing
        '
        'lblFree5
        '
        Me.lblFree5.AutoSize = True
        Me.lblFree5.DBColumn = Nothing
        Me.lblFree5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblFree5.Location = New System.Drawing.Point(82, 134)
        Me.lblFree5.Name = "lblFree5"
        Me.lblFree5.Size = New System.Drawing.Size(20, 18)
        Me.lblFree5.TabIndex = 8
        Me.lblFree5.Text = "５"
        Me.lblFree5.ToolTipText = Nothing
        '
        'lblFree4
        '
        Me.lblFree4.AutoSize = True
        Me.lblFree4.DBColumn = Nothing
        Me.lblFree4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblFree4.Location = New System.Drawing.Point(82, 107)
        Me.lblFree4.Name = "lblFree4"
        Me.lblFree4.Size = New System.Drawing.Size(20, 18)
        Me.lblFree4.TabIndex = 6
        Me.lblFree4.Text = "４"
        Me.lblFree4.ToolTipText = Nothing
        '
        'lblFree3
        '
        Me.lblFree3.AutoSize = True
        Me.lblFree3.DBColumn = Nothing
        Me.lblFree3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblFree3.Location = New System.Drawing.Point(82, 80)
        Me.lblFree3.Name = "lblFree3"
        Me.lblFree3.Size = New System.Drawing.Size(20, 18)
        Me.lblFree3.TabIndex = 4
        Me.lblFree3.Text = "３"
        Me.lblFree3.ToolTipText = Nothing
        '
        'lblFree2
        '
        Me.lblFree2.AutoSize = True
        Me.lblFree2.DBColumn = Nothing
        Me.lblFree2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblFree2.Location = New System.Drawing.Point(82, 53)
        Me.lblFree2.Name = "lblFree2"
        Me.lblFree2.Size = New System.Drawing.Size(20, 18)
        Me.lblFree2.TabIndex = 2
        Me.lblFree2.Text = "２"
        Me.lblFree2.ToolTipText = Nothing
        '
        'lblFree1
        '
        Me.lblFree1.AutoSize = True
        Me.lblFree1.DBColumn = Nothing
        Me.lblFree1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblFree1.Location = New System.Drawing.Point(34, 26)
        Me.lblFree1.Name = "lblFree1"
        Me.lblFree1.Size = New System.Drawing.Size(68, 18)
        Me.lblFree1.TabIndex = 0
        Me.lblFree1.Text = "自由定義１"
        Me.lblFree1.ToolTipText = Nothing
        '
        'tbOrder
        '
        Me.tbOrder.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbOrder.Controls.Add(Me.cbDeliveryType)
        Me.tbOrder.Controls.Add(Me.lblDeliveryType)
        Me.tbOrder.Controls.Add(Me.txtSeikyuContact)
        Me.tbOrder.Controls.Add(Me.lblSeikyuContact)
        Me.tbOrder.Controls.Add(Me.txtSeikyuName3)
        Me.tbOrder.Controls.Add(Me.lblSeikyuName3)
        Me.tbOrder.Controls.Add(Me.txtSeikyuName2)
        Me.tbOrder.Controls.Add(Me.lblSeikyuName2)
        Me.tbOrder.Controls.Add(Me.txtSeikyuName1)
        Me.tbOrder.Controls.Add(Me.lblSeikyuName1)
        Me.tbOrder.Controls.Add(Me.txtSeikyuCode)
        Me.tbOrder.Controls.Add(Me.lblSeikyuCode)
        Me.tbOrder.Controls.Add(Me.cbHaisoType)
        Me.tbOrder.Controls.Add(Me.lblHaisoType)
        Me.tbOrder.Controls.Add(Me.lblPrice)
        Me.tbOrder.Controls.Add(Me.txtPrice)
        Me.tbOrder.Controls.Add(Me.txtHasoDate)
        Me.tbOrder.Controls.Add(Me.txtHasoTime)
        Me.tbOrder.Controls.Add(Me.lblHasoDate)
        Me.tbOrder.Controls.Add(Me.lblOrderBushoNm)
        Me.tbOrder.Controls.Add(Me.txtOrderBusyoNm)
        Me.tbOrder.Controls.Add(Me.lblOrderComName)
        Me.tbOrder.Controls.Add(Me.txtOrderKaisyaNm)
        Me.tbOrder.Controls.Add(Me.txtOrderTantoMei)
        Me.tbOrder.Controls.Add(Me.txtOrderTantoSei)
        Me.tbOrder.Controls.Add(Me.lblHaisoContact)
        Me.tbOrder.Controls.Add(Me.txtHaisoContact)
        Me.tbOrder.Controls.Add(Me.lblSeikyuName)
        Me.tbOrder.Controls.Add(Me.txtSeikyuName)
        Me.tbOrder.Controls.Add(Me.lblSeikyuID)
        Me.tbOrder.Controls.Add(Me.txtSeikyuID)
        Me.tbOrder.Controls.Add(Me.lblHaisoAdd3)
        Me.tbOrder.Controls.Add(Me.txtHaisoAdd3)
        Me.tbOrder.Controls.Add(Me.lblHaisoAdd2)
        Me.tbOrder.Controls.Add(Me.txtHaisoAdd2)
        Me.tbOrder.Controls.Add(Me.lblHaisoAdd1)
        Me.tbOrder.Controls.Add(Me.txtHaisoAdd1)
        Me.tbOrder.Controls.Add(Me.lblHaisoYubin)
        Me.tbOrder.Controls.Add(Me.txtHaisoYubin)
        Me.tbOrder.Controls.Add(Me.lblHaisoAtesaki)
        Me.tbOrder.Controls.Add(Me.txtHaisoAtesaki)
        Me.tbOrder.Controls.Add(Me.lblHaisoName)
        Me.tbOrder.Controls.Add(Me.txtHaisoName)
        Me.tbOrder.Controls.Add(Me.txtOrderDate)
        Me.tbOrder.Controls.Add(Me.txtOrderTime)
        Me.tbOrder.Controls.Add(Me.lblHaisoID)
        Me.tbOrder.Controls.Add(Me.txtHaisoID)
        Me.tbOrder.Controls.Add(Me.lblHacchuBiko)
        Me.tbOrder.Controls.Add(Me.txtOrderBiko)
        Me.tbOrder.Controls.Add(Me.lblOrderTantoName)
        Me.tbOrder.Controls.Add(Me.lblMeishiNo)
        Me.tbOrder.Controls.Add(Me.txtMeishiNo)
        Me.tbOrder.Controls.Add(Me.lblSyainNo)
        Me.tbOrder.Controls.Add(Me.txtSyainNo)
        Me.tbOrder.Controls.Add(Me.lblOrgaID)
        Me.tbOrder.Controls.Add(Me.txtOrgaID)
        Me.tbOrder.Controls.Add(Me.lblOrderNum)
        Me.tbOrder.Controls.Add(Me.txtOrderNum)
        Me.tbOrder.Controls.Add(Me.lblOrderDate)
        Me.tbOrder.Controls.Add(Me.lblOrderNo)
        Me.tbOrder.Controls.Add(Me.txtOrderNo)
        Me.tbOrder.Location = New System.Drawing.Point(4, 27)
        Me.tbOrder.Name = "tbOrder"
        Me.tbOrder.Padding = New System.Windows.Forms.Padding(3)
        Me.tbOrder.Size = New System.Drawing.Size(717, 594)
        Me.tbOrder.TabIndex = 4
        Me.tbOrder.Text = "注文情報"
        '
        'txtSeikyuContact
        '
        Me.txtSeikyuContact.BackColor = System.Drawing.Color.White
        Me.txtSeikyuContact.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    End Sub

End Class
