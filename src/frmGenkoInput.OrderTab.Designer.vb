Partial Class frmGenkoInput
    Inherits AsysExtendControl.AefBase

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'txtSeikyuContact
        '
        Me.txtSeikyuContact.ColumnName = ""
        Me.txtSeikyuContact.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtSeikyuContact.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtSeikyuContact.DBColumn = ""
        Me.txtSeikyuContact.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtSeikyuContact.InitValue = Nothing
        Me.txtSeikyuContact.Location = New System.Drawing.Point(386, 598)
        Me.txtSeikyuContact.Name = "txtSeikyuContact"
        Me.txtSeikyuContact.NotInitialize = False
        Me.txtSeikyuContact.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtSeikyuContact.Size = New System.Drawing.Size(227, 25)
        Me.txtSeikyuContact.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtSeikyuContact.TabIndex = 60
        Me.txtSeikyuContact.ToolTipText = Nothing
        Me.txtSeikyuContact.Visible = False
        '
        'lblSeikyuContact
        '
        Me.lblSeikyuContact.AutoSize = True
        Me.lblSeikyuContact.DBColumn = Nothing
        Me.lblSeikyuContact.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSeikyuContact.Location = New System.Drawing.Point(336, 600)
        Me.lblSeikyuContact.Name = "lblSeikyuContact"
        Me.lblSeikyuContact.Size = New System.Drawing.Size(44, 18)
        Me.lblSeikyuContact.TabIndex = 59
        Me.lblSeikyuContact.Text = "連絡先"
        Me.lblSeikyuContact.ToolTipText = Nothing
        Me.lblSeikyuContact.Visible = False
        '
        'txtSeikyuName3
        '
        Me.txtSeikyuName3.BackColor = System.Drawing.Color.White
        Me.txtSeikyuName3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSeikyuName3.ColumnName = ""
        Me.txtSeikyuName3.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtSeikyuName3.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtSeikyuName3.DBColumn = ""
        Me.txtSeikyuName3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtSeikyuName3.InitValue = Nothing
        Me.txtSeikyuName3.Location = New System.Drawing.Point(113, 598)
        Me.txtSeikyuName3.Name = "txtSeikyuName3"
        Me.txtSeikyuName3.NotInitialize = False
        Me.txtSeikyuName3.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtSeikyuName3.Size = New System.Drawing.Size(205, 25)
        Me.txtSeikyuName3.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtSeikyuName3.TabIndex = 58
        Me.txtSeikyuName3.ToolTipText = Nothing
        Me.txtSeikyuName3.Visible = False
        '
        'lblSeikyuName3
        '
        Me.lblSeikyuName3.AutoSize = True
        Me.lblSeikyuName3.DBColumn = Nothing
        Me.lblSeikyuName3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSeikyuName3.Location = New System.Drawing.Point(53, 600)
        Me.lblSeikyuName3.Name = "lblSeikyuName3"
        Me.lblSeikyuName3.Size = New System.Drawing.Size(44, 18)
        Me.lblSeikyuName3.TabIndex = 57
        Me.lblSeikyuName3.Text = "担当者"
        Me.lblSeikyuName3.ToolTipText = Nothing
        Me.lblSeikyuName3.Visible = False
        '
        'txtSeikyuName2
        '
        Me.txtSeikyuName2.BackColor = System.Drawing.Color.White
        Me.txtSeikyuName2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSeikyuName2.ColumnName = ""
        Me.txtSeikyuName2.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtSeikyuName2.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtSeikyuName2.DBColumn = ""
        Me.txtSeikyuName2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtSeikyuName2.InitValue = Nothing
        Me.txtSeikyuName2.Location = New System.Drawing.Point(386, 572)
        Me.txtSeikyuName2.Name = "txtSeikyuName2"
        Me.txtSeikyuName2.NotInitialize = False
        Me.txtSeikyuName2.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtSeikyuName2.Size = New System.Drawing.Size(227, 25)
        Me.txtSeikyuName2.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtSeikyuName2.TabIndex = 56
        Me.txtSeikyuName2.ToolTipText = Nothing
        Me.txtSeikyuName2.Visible = False
        '
        'lblSeikyuName2
        '
        Me.lblSeikyuName2.AutoSize = True
        Me.lblSeikyuName2.DBColumn = Nothing
        Me.lblSeikyuName2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSeikyuName2.Location = New System.Drawing.Point(324, 577)
        Me.lblSeikyuName2.Name = "lblSeikyuName2"
        Me.lblSeikyuName2.Size = New System.Drawing.Size(56, 18)
        Me.lblSeikyuName2.TabIndex = 55
        Me.lblSeikyuName2.Text = "部名課名"
        Me.lblSeikyuName2.ToolTipText = Nothing
        Me.lblSeikyuName2.Visible = False
        '
        'txtSeikyuName1
        '
        Me.txtSeikyuName1.BackColor = System.Drawing.Color.White
        Me.txtSeikyuName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSeikyuName1.ColumnName = ""
        Me.txtSeikyuName1.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtSeikyuName1.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtSeikyuName1.DBColumn = ""
        Me.txtSeikyuName1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtSeikyuName1.InitValue = Nothing
        Me.txtSeikyuName1.Location = New System.Drawing.Point(113, 572)
        Me.txtSeikyuName1.Name = "txtSeikyuName1"
        Me.txtSeikyuName1.NotInitialize = False
        Me.txtSeikyuName1.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtSeikyuName1.Size = New System.Drawing.Size(205, 25)
        Me.txtSeikyuName1.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtSeikyuName1.TabIndex = 54
        Me.txtSeikyuName1.ToolTipText = Nothing
        Me.txtSeikyuName1.Visible = False
        '
        'lblSeikyuName1
        '
        Me.lblSeikyuName1.AutoSize = True
        Me.lblSeikyuName1.DBColumn = Nothing
        Me.lblSeikyuName1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSeikyuName1.Location = New System.Drawing.Point(41, 577)
        Me.lblSeikyuName1.Name = "lblSeikyuName1"
        Me.lblSeikyuName1.Size = New System.Drawing.Size(56, 18)
        Me.lblSeikyuName1.TabIndex = 53
        Me.lblSeikyuName1.Text = "事業所名"
        Me.lblSeikyuName1.ToolTipText = Nothing
        Me.lblSeikyuName1.Visible = False
        '
        'txtSeikyuCode
        '
        Me.txtSeikyuCode.BackColor = System.Drawing.Color.White
        Me.txtSeikyuCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSeikyuCode.ColumnName = ""
        Me.txtSeikyuCode.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtSeikyuCode.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtSeikyuCode.DBColumn = ""
        Me.txtSeikyuCode.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtSeikyuCode.InitValue = Nothing
        Me.txtSeikyuCode.Location = New System.Drawing.Point(113, 546)
        Me.txtSeikyuCode.Name = "txtSeikyuCode"
        Me.txtSeikyuCode.NotInitialize = False
        Me.txtSeikyuCode.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtSeikyuCode.Size = New System.Drawing.Size(150, 25)
        Me.txtSeikyuCode.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtSeikyuCode.TabIndex = 52
        Me.txtSeikyuCode.ToolTipText = Nothing
        Me.txtSeikyuCode.Visible = False
        '
        'lblSeikyuCode
        '
        Me.lblSeikyuCode.AutoSize = True
        Me.lblSeikyuCode.DBColumn = Nothing
        Me.lblSeikyuCode.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSeikyuCode.Location = New System.Drawing.Point(29, 548)
        Me.lblSeikyuCode.Name = "lblSeikyuCode"
        Me.lblSeikyuCode.Size = New System.Drawing.Size(68, 18)
        Me.lblSeikyuCode.TabIndex = 51
        Me.lblSeikyuCode.Text = "請求コード"
        Me.lblSeikyuCode.ToolTipText = Nothing
        Me.lblSeikyuCode.Visible = False
        '
        'cbHaisoType
        '
        Me.cbHaisoType.BorderColor = System.Drawing.Color.LightGray
        Me.cbHaisoType.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbHaisoType.BorderWidth = 1
        Me.cbHaisoType.ColumnName = ""
        Me.cbHaisoType.DBColumn = "lHaisoType"
        Me.cbHaisoType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbHaisoType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbHaisoType.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbHaisoType.FormattingEnabled = True
        Me.cbHaisoType.InitValue = ""
        Me.cbHaisoType.Location = New System.Drawing.Point(335, 121)
        Me.cbHaisoType.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.CannotScroll
        Me.cbHaisoType.Name = "cbHaisoType"
        Me.cbHaisoType.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.[Nothing]
        Me.cbHaisoType.Size = New System.Drawing.Size(150, 26)
        Me.cbHaisoType.TabIndex = 50
        Me.cbHaisoType.ToolTipText = ""
        '
        'lblHaisoType
        '
        Me.lblHaisoType.AutoSize = True
        Me.lblHaisoType.DBColumn = Nothing
        Me.lblHaisoType.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblHaisoType.Location = New System.Drawing.Point(273, 124)
        Me.lblHaisoType.Name = "lblHaisoType"
        Me.lblHaisoType.Size = New System.Drawing.Size(56, 18)
        Me.lblHaisoType.TabIndex = 49
        Me.lblHaisoType.Text = "配送種別"
        Me.lblHaisoType.ToolTipText = Nothing
        '
        'lblPrice
        '
        Me.lblPrice.AutoSize = True
        Me.lblPrice.DBColumn = Nothing
        Me.lblPrice.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPrice.Location = New System.Drawing.Point(525, 124)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(32, 18)
        Me.lblPrice.TabIndex = 47
        Me.lblPrice.Text = "価格"
        Me.lblPrice.ToolTipText = Nothing
        '
        'txtPrice
        '
        Me.txtPrice.BackColor = System.Drawing.Color.White
        Me.txtPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrice.ColumnName = "価格"
        Me.txtPrice.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPrice.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtPrice.DBColumn = "lPrice"
        Me.txtPrice.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPrice.InitValue = Nothing
        Me.txtPrice.Location = New System.Drawing.Point(563, 121)
        Me.txtPrice.MaxLength = 6
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.NotInitialize = False
        Me.txtPrice.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtPrice.Size = New System.Drawing.Size(50, 25)
        Me.txtPrice.String_Type = AsysExtendControl.AecTextBox.emStringType.NumberOnly
        Me.txtPrice.TabIndex = 48
        Me.txtPrice.ToolTipText = Nothing
        '
        'txtHasoDate
        '
        Me.txtHasoDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHasoDate.ColumnName = "注文日"
        Me.txtHasoDate.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtHasoDate.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Date
        Me.txtHasoDate.DBColumn = "dHasoDate"
        Me.txtHasoDate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtHasoDate.InitValue = Nothing
        Me.txtHasoDate.Location = New System.Drawing.Point(113, 122)
        Me.txtHasoDate.Name = "txtHasoDate"
        Me.txtHasoDate.NotInitialize = False
        Me.txtHasoDate.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtHasoDate.Size = New System.Drawing.Size(80, 25)
        Me.txtHasoDate.String_Type = AsysExtendControl.AecTextBox.emStringType.Date
        Me.txtHasoDate.TabIndex = 45
        Me.txtHasoDate.ToolTipText = Nothing
        '
        'txtHasoTime
        '
        Me.txtHasoTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHasoTime.ColumnName = "発送予定時間"
        Me.txtHasoTime.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtHasoTime.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Time
        Me.txtHasoTime.DBColumn = "dHasoDate"
        Me.txtHasoTime.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtHasoTime.InitValue = "00:00"
        Me.txtHasoTime.Location = New System.Drawing.Point(200, 122)
        Me.txtHasoTime.Name = "txtHasoTime"
        Me.txtHasoTime.NotInitialize = False
        Me.txtHasoTime.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtHasoTime.Size = New System.Drawing.Size(50, 25)
        Me.txtHasoTime.String_Type = AsysExtendControl.AecTextBox.emStringType.Time
        Me.txtHasoTime.TabIndex = 46
        Me.txtHasoTime.Text = "00:00"
        Me.txtHasoTime.ToolTipText = Nothing
        '
        'lblHasoDate
        '
        Me.lblHasoDate.AutoSize = True
        Me.lblHasoDate.DBColumn = "dHasoDate"
        Me.lblHasoDate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblHasoDate.Location = New System.Drawing.Point(27, 124)
        Me.lblHasoDate.Name = "lblHasoDate"
        Me.lblHasoDate.Size = New System.Drawing.Size(68, 18)
        Me.lblHasoDate.TabIndex = 44
        Me.lblHasoDate.Text = "発送予定日"
        Me.lblHasoDate.ToolTipText = Nothing
        '
        'lblOrderBushoNm
        '
        Me.lblOrderBushoNm.AutoSize = True
        Me.lblOrderBushoNm.DBColumn = Nothing
        Me.lblOrderBushoNm.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOrderBushoNm.Location = New System.Drawing.Point(27, 187)
        Me.lblOrderBushoNm.Name = "lblOrderBushoNm"
        Me.lblOrderBushoNm.Size = New System.Drawing.Size(68, 18)
        Me.lblOrderBushoNm.TabIndex = 17
        Me.lblOrderBushoNm.Text = "申込部署名"
        Me.lblOrderBushoNm.ToolTipText = Nothing
        '
        'txtOrderBusyoNm
        '
        Me.txtOrderBusyoNm.BackColor = System.Drawing.Color.White
        Me.txtOrderBusyoNm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderBusyoNm.ColumnName = ""
        Me.txtOrderBusyoNm.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOrderBusyoNm.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtOrderBusyoNm.DBColumn = "sMoskmKaisyaBusyo"
        Me.txtOrderBusyoNm.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOrderBusyoNm.InitValue = Nothing
        Me.txtOrderBusyoNm.Location = New System.Drawing.Point(113, 184)
        Me.txtOrderBusyoNm.Name = "txtOrderBusyoNm"
        Me.txtOrderBusyoNm.NotInitialize = False
        Me.txtOrderBusyoNm.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtOrderBusyoNm.Size = New System.Drawing.Size(500, 25)
        Me.txtOrderBusyoNm.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtOrderBusyoNm.TabIndex = 18
        Me.txtOrderBusyoNm.ToolTipText = Nothing
        '
        'lblOrderComName
        '
        Me.lblOrderComName.AutoSize = True
        Me.lblOrderComName.DBColumn = Nothing
        Me.lblOrderComName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOrderComName.Location = New System.Drawing.Point(27, 159)
        Me.lblOrderComName.Name = "lblOrderComName"
        Me.lblOrderComName.Size = New System.Drawing.Size(68, 18)
        Me.lblOrderComName.TabIndex = 15
        Me.lblOrderComName.Text = "申込会社名"
        Me.lblOrderComName.ToolTipText = Nothing
        '
        'txtOrderKaisyaNm
        '
        Me.txtOrderKaisyaNm.BackColor = System.Drawing.Color.White
        Me.txtOrderKaisyaNm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderKaisyaNm.ColumnName = ""
        Me.txtOrderKaisyaNm.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOrderKaisyaNm.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtOrderKaisyaNm.DBColumn = "sMoskmKaisyaNm"
        Me.txtOrderKaisyaNm.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOrderKaisyaNm.InitValue = Nothing
        Me.txtOrderKaisyaNm.Location = New System.Drawing.Point(113, 156)
        Me.txtOrderKaisyaNm.Name = "txtOrderKaisyaNm"
        Me.txtOrderKaisyaNm.NotInitialize = False
        Me.txtOrderKaisyaNm.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtOrderKaisyaNm.Size = New System.Drawing.Size(500, 25)
        Me.txtOrderKaisyaNm.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtOrderKaisyaNm.TabIndex = 16
        Me.txtOrderKaisyaNm.ToolTipText = Nothing
        '
        'txtOrderTantoMei
        '
        Me.txtOrderTantoMei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderTantoMei.ColumnName = ""
        Me.txtOrderTantoMei.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOrderTantoMei.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtOrderTantoMei.DBColumn = "sMoskmNameMei"
        Me.txtOrderTantoMei.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOrderTantoMei.InitValue = Nothing
        Me.txtOrderTantoMei.Location = New System.Drawing.Point(319, 212)
        Me.txtOrderTantoMei.Name = "txtOrderTantoMei"
        Me.txtOrderTantoMei.NotInitialize = False
        Me.txtOrderTantoMei.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtOrderTantoMei.Size = New System.Drawing.Size(200, 25)
        Me.txtOrderTantoMei.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtOrderTantoMei.TabIndex = 21
        Me.txtOrderTantoMei.ToolTipText = Nothing
        '
        'txtOrderTantoSei
        '
        Me.txtOrderTantoSei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderTantoSei.ColumnName = ""
        Me.txtOrderTantoSei.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOrderTantoSei.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtOrderTantoSei.DBColumn = "sMoskmNameSei"
        Me.txtOrderTantoSei.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOrderTantoSei.InitValue = Nothing
        Me.txtOrderTantoSei.Location = New System.Drawing.Point(113, 212)
        Me.txtOrderTantoSei.Name = "txtOrderTantoSei"
        Me.txtOrderTantoSei.NotInitialize = False
        Me.txtOrderTantoSei.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtOrderTantoSei.Size = New System.Drawing.Size(200, 25)
        Me.txtOrderTantoSei.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtOrderTantoSei.TabIndex = 20
        Me.txtOrderTantoSei.ToolTipText = Nothing
        '
        'lblHaisoContact
        '
        Me.lblHaisoContact.AutoSize = True
        Me.lblHaisoContact.DBColumn = Nothing
        Me.lblHaisoContact.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblHaisoContact.Location = New System.Drawing.Point(51, 462)
        Me.lblHaisoContact.Name = "lblHaisoContact"
        Me.lblHaisoContact.Size = New System.Drawing.Size(44, 18)
        Me.lblHaisoContact.TabIndex = 38
        Me.lblHaisoContact.Text = "連絡先"
        Me.lblHaisoContact.ToolTipText = Nothing
        '
        'txtHaisoContact
        '
        Me.txtHaisoContact.BackColor = System.Drawing.Color.White
        Me.txtHaisoContact.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHaisoContact.ColumnName = ""
        Me.txtHaisoContact.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtHaisoContact.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtHaisoContact.DBColumn = "sHaisoContact"
        Me.txtHaisoContact.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtHaisoContact.InitValue = Nothing
        Me.txtHaisoContact.Location = New System.Drawing.Point(113, 460)
        Me.txtHaisoContact.Name = "txtHaisoContact"
        Me.txtHaisoContact.NotInitialize = False
        Me.txtHaisoContact.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtHaisoContact.Size = New System.Drawing.Size(170, 25)
        Me.txtHaisoContact.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtHaisoContact.TabIndex = 39
        Me.txtHaisoContact.ToolTipText = Nothing
        '
        'lblSeikyuName
        '
        Me.lblSeikyuName.AutoSize = True
        Me.lblSeikyuName.DBColumn = Nothing
        Me.lblSeikyuName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSeikyuName.Location = New System.Drawing.Point(63, 517)
        Me.lblSeikyuName.Name = "lblSeikyuName"
        Me.lblSeikyuName.Size = New System.Drawing.Size(32, 18)
        Me.lblSeikyuName.TabIndex = 42
        Me.lblSeikyuName.Text = "名称"
        Me.lblSeikyuName.ToolTipText = Nothing
        '
        'txtSeikyuName
        '
        Me.txtSeikyuName.BackColor = System.Drawing.Color.White
        Me.txtSeikyuName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSeikyuName.ColumnName = ""
        Me.txtSeikyuName.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtSeikyuName.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtSeikyuName.DBColumn = "sSeikyuName"
        Me.txtSeikyuName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtSeikyuName.InitValue = Nothing
        Me.txtSeikyuName.Location = New System.Drawing.Point(113, 515)
        Me.txtSeikyuName.Name = "txtSeikyuName"
        Me.txtSeikyuName.NotInitialize = False
        Me.txtSeikyuName.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtSeikyuName.Size = New System.Drawing.Size(500, 25)
        Me.txtSeikyuName.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtSeikyuName.TabIndex = 43
        Me.txtSeikyuName.ToolTipText = Nothing
        '
        'lblSeikyuID
        '
        Me.lblSeikyuID.AutoSize = True
        Me.lblSeikyuID.DBColumn = Nothing
        Me.lblSeikyuID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSeikyuID.Location = New System.Drawing.Point(25, 490)
        Me.lblSeikyuID.Name = "lblSeikyuID"
        Me.lblSeikyuID.Size = New System.Drawing.Size(70, 18)
        Me.lblSeikyuID.TabIndex = 40
        Me.lblSeikyuID.Text = "請求先　ID"
        Me.lblSeikyuID.ToolTipText = Nothing
        '
        'txtSeikyuID
        '
        Me.txtSeikyuID.BackColor = System.Drawing.Color.White
        Me.txtSeikyuID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSeikyuID.ColumnName = ""
        Me.txtSeikyuID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtSeikyuID.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtSeikyuID.DBColumn = "sSeikyuID"
        Me.txtSeikyuID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtSeikyuID.InitValue = Nothing
        Me.txtSeikyuID.Location = New System.Drawing.Point(113, 488)
        Me.txtSeikyuID.Name = "txtSeikyuID"
        Me.txtSeikyuID.NotInitialize = False
        Me.txtSeikyuID.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtSeikyuID.Size = New System.Drawing.Size(150, 25)
        Me.txtSeikyuID.String_Type = AsysExtendControl.AecTextBox.emStringType.Number
        Me.txtSeikyuID.TabIndex = 41
        Me.txtSeikyuID.ToolTipText = Nothing
        '
        'lblHaisoAdd3
        '
        Me.lblHaisoAdd3.AutoSize = True
        Me.lblHaisoAdd3.DBColumn = Nothing
        Me.lblHaisoAdd3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblHaisoAdd3.Location = New System.Drawing.Point(53, 435)
        Me.lblHaisoAdd3.Name = "lblHaisoAdd3"
        Me.lblHaisoAdd3.Size = New System.Drawing.Size(44, 18)
        Me.lblHaisoAdd3.TabIndex = 36
        Me.lblHaisoAdd3.Text = "住所３"
        Me.lblHaisoAdd3.ToolTipText = Nothing
        '
        'txtHaisoAdd3
        '
        Me.txtHaisoAdd3.BackColor = System.Drawing.Color.White
        Me.txtHaisoAdd3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHaisoAdd3.ColumnName = ""
        Me.txtHaisoAdd3.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtHaisoAdd3.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtHaisoAdd3.DBColumn = "sHaisoAdd3"
        Me.txtHaisoAdd3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtHaisoAdd3.InitValue = Nothing
        Me.txtHaisoAdd3.Location = New System.Drawing.Point(113, 433)
        Me.txtHaisoAdd3.Name = "txtHaisoAdd3"
        Me.txtHaisoAdd3.NotInitialize = False
        Me.txtHaisoAdd3.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtHaisoAdd3.Size = New System.Drawing.Size(500, 25)
        Me.txtHaisoAdd3.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtHaisoAdd3.TabIndex = 37
        Me.txtHaisoAdd3.ToolTipText = Nothing
        '
        'lblHaisoAdd2
        '
        Me.lblHaisoAdd2.AutoSize = True
        Me.lblHaisoAdd2.DBColumn = Nothing
        Me.lblHaisoAdd2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblHaisoAdd2.Location = New System.Drawing.Point(53, 408)
        Me.lblHaisoAdd2.Name = "lblHaisoAdd2"
        Me.lblHaisoAdd2.Size = New System.Drawing.Size(44, 18)
        Me.lblHaisoAdd2.TabIndex = 34
        Me.lblHaisoAdd2.Text = "住所２"
        Me.lblHaisoAdd2.ToolTipText = Nothing
        '
        'txtHaisoAdd2
        '
        Me.txtHaisoAdd2.BackColor = System.Drawing.Color.White
        Me.txtHaisoAdd2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHaisoAdd2.ColumnName = ""
        Me.txtHaisoAdd2.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtHaisoAdd2.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtHaisoAdd2.DBColumn = "sHaisoAdd2"
        Me.txtHaisoAdd2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtHaisoAdd2.InitValue = Nothing
        Me.txtHaisoAdd2.Location = New System.Drawing.Point(113, 406)
        Me.txtHaisoAdd2.Name = "txtHaisoAdd2"
        Me.txtHaisoAdd2.NotInitialize = False
        Me.txtHaisoAdd2.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtHaisoAdd2.Size = New System.Drawing.Size(500, 25)
        Me.txtHaisoAdd2.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtHaisoAdd2.TabIndex = 35
        Me.txtHaisoAdd2.ToolTipText = Nothing
        '
        'lblHaisoAdd1
        '
        Me.lblHaisoAdd1.AutoSize = True
        Me.lblHaisoAdd1.DBColumn = Nothing
        Me.lblHaisoAdd1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblHaisoAdd1.Location = New System.Drawing.Point(53, 381)
        Me.lblHaisoAdd1.Name = "lblHaisoAdd1"
        Me.lblHaisoAdd1.Size = New System.Drawing.Size(44, 18)
        Me.lblHaisoAdd1.TabIndex = 32
        Me.lblHaisoAdd1.Text = "住所１"
        Me.lblHaisoAdd1.ToolTipText = Nothing
        '
        'txtHaisoAdd1
        '
        Me.txtHaisoAdd1.BackColor = System.Drawing.Color.White
        Me.txtHaisoAdd1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHaisoAdd1.ColumnName = ""
        Me.txtHaisoAdd1.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtHaisoAdd1.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtHaisoAdd1.DBColumn = "sHaisoAdd1"
        Me.txtHaisoAdd1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtHaisoAdd1.InitValue = Nothing
        Me.txtHaisoAdd1.Location = New System.Drawing.Point(113, 379)
        Me.txtHaisoAdd1.Name = "txtHaisoAdd1"
        Me.txtHaisoAdd1.NotInitialize = False
        Me.txtHaisoAdd1.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtHaisoAdd1.Size = New System.Drawing.Size(500, 25)
        Me.txtHaisoAdd1.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtHaisoAdd1.TabIndex = 33
        Me.txtHaisoAdd1.ToolTipText = Nothing
        '
        'lblHaisoYubin
        '
        Me.lblHaisoYubin.AutoSize = True
        Me.lblHaisoYubin.DBColumn = Nothing
        Me.lblHaisoYubin.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblHaisoYubin.Location = New System.Drawing.Point(39, 354)
        Me.lblHaisoYubin.Name = "lblHaisoYubin"
        Me.lblHaisoYubin.Size = New System.Drawing.Size(56, 18)
        Me.lblHaisoYubin.TabIndex = 30
        Me.lblHaisoYubin.Text = "郵便番号"
        Me.lblHaisoYubin.ToolTipText = Nothing
        '
        'txtHaisoYubin
        '
        Me.txtHaisoYubin.BackColor = System.Drawing.Color.White
        Me.txtHaisoYubin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHaisoYubin.ColumnName = ""
        Me.txtHaisoYubin.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtHaisoYubin.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtHaisoYubin.DBColumn = "sHaisoYubin"
        Me.txtHaisoYubin.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtHaisoYubin.InitValue = Nothing
        Me.txtHaisoYubin.Location = New System.Drawing.Point(113, 352)
        Me.txtHaisoYubin.Name = "txtHaisoYubin"
        Me.txtHaisoYubin.NotInitialize = False
        Me.txtHaisoYubin.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtHaisoYubin.Size = New System.Drawing.Size(100, 25)
        Me.txtHaisoYubin.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtHaisoYubin.TabIndex = 31
        Me.txtHaisoYubin.ToolTipText = Nothing
        '
        'lblHaisoAtesaki
        '
        Me.lblHaisoAtesaki.AutoSize = True
        Me.lblHaisoAtesaki.DBColumn = Nothing
        Me.lblHaisoAtesaki.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblHaisoAtesaki.Location = New System.Drawing.Point(65, 327)
        Me.lblHaisoAtesaki.Name = "lblHaisoAtesaki"
        Me.lblHaisoAtesaki.Size = New System.Drawing.Size(32, 18)
        Me.lblHaisoAtesaki.TabIndex = 28
        Me.lblHaisoAtesaki.Text = "宛先"
        Me.lblHaisoAtesaki.ToolTipText = Nothing
        '
        'txtHaisoAtesaki
        '
        Me.txtHaisoAtesaki.BackColor = System.Drawing.Color.White
        Me.txtHaisoAtesaki.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHaisoAtesaki.ColumnName = ""
        Me.txtHaisoAtesaki.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtHaisoAtesaki.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtHaisoAtesaki.DBColumn = "sHaisoSendName"
        Me.txtHaisoAtesaki.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtHaisoAtesaki.InitValue = Nothing
        Me.txtHaisoAtesaki.Location = New System.Drawing.Point(113, 325)
        Me.txtHaisoAtesaki.Name = "txtHaisoAtesaki"
        Me.txtHaisoAtesaki.NotInitialize = False
        Me.txtHaisoAtesaki.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtHaisoAtesaki.Size = New System.Drawing.Size(500, 25)
        Me.txtHaisoAtesaki.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtHaisoAtesaki.TabIndex = 29
        Me.txtHaisoAtesaki.ToolTipText = Nothing
        '
        'lblHaisoName
        '
        Me.lblHaisoName.AutoSize = True
        Me.lblHaisoName.DBColumn = Nothing
        Me.lblHaisoName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblHaisoName.Location = New System.Drawing.Point(65, 300)
        Me.lblHaisoName.Name = "lblHaisoName"
        Me.lblHaisoName.Size = New System.Drawing.Size(32, 18)
        Me.lblHaisoName.TabIndex = 26
        Me.lblHaisoName.Text = "名称"
        Me.lblHaisoName.ToolTipText = Nothing
        '
        'txtHaisoName
        '
        Me.txtHaisoName.BackColor = System.Drawing.Color.White
        Me.txtHaisoName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHaisoName.ColumnName = ""
        Me.txtHaisoName.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtHaisoName.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtHaisoName.DBColumn = "sHaisoName"
        Me.txtHaisoName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtHaisoName.InitValue = Nothing
        Me.txtHaisoName.Location = New System.Drawing.Point(113, 298)
        Me.txtHaisoName.Name = "txtHaisoName"
        Me.txtHaisoName.NotInitialize = False
        Me.txtHaisoName.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtHaisoName.Size = New System.Drawing.Size(500, 25)
        Me.txtHaisoName.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtHaisoName.TabIndex = 27
        Me.txtHaisoName.ToolTipText = Nothing
        '
        'txtOrderDate
        '
        Me.txtOrderDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderDate.ColumnName = "注文日"
        Me.txtOrderDate.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOrderDate.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Date
        Me.txtOrderDate.DBColumn = "dMoskmDate"
        Me.txtOrderDate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOrderDate.InitValue = Nothing
        Me.txtOrderDate.Location = New System.Drawing.Point(113, 40)
        Me.txtOrderDate.Name = "txtOrderDate"
        Me.txtOrderDate.NotInitialize = False
        Me.txtOrderDate.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtOrderDate.Size = New System.Drawing.Size(80, 25)
        Me.txtOrderDate.String_Type = AsysExtendControl.AecTextBox.emStringType.Date
        Me.txtOrderDate.TabIndex = 3
        Me.txtOrderDate.ToolTipText = Nothing
        '
        'txtOrderTime
        '
        Me.txtOrderTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderTime.ColumnName = "注文日"
        Me.txtOrderTime.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOrderTime.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Time
        Me.txtOrderTime.DBColumn = "dMoskmDate"
        Me.txtOrderTime.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOrderTime.InitValue = "00:00"
        Me.txtOrderTime.Location = New System.Drawing.Point(200, 40)
        Me.txtOrderTime.Name = "txtOrderTime"
        Me.txtOrderTime.NotInitialize = False
        Me.txtOrderTime.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtOrderTime.Size = New System.Drawing.Size(50, 25)
        Me.txtOrderTime.String_Type = AsysExtendControl.AecTextBox.emStringType.Time
        Me.txtOrderTime.TabIndex = 4
        Me.txtOrderTime.Text = "00:00"
        Me.txtOrderTime.ToolTipText = Nothing
        '
        'lblHaisoID
        '
        Me.lblHaisoID.AutoSize = True
        Me.lblHaisoID.DBColumn = Nothing
        Me.lblHaisoID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblHaisoID.Location = New System.Drawing.Point(27, 273)
        Me.lblHaisoID.Name = "lblHaisoID"
        Me.lblHaisoID.Size = New System.Drawing.Size(70, 18)
        Me.lblHaisoID.TabIndex = 24
        Me.lblHaisoID.Text = "配送先　ID"
        Me.lblHaisoID.ToolTipText = Nothing
        '
        'txtHaisoID
        '
        Me.txtHaisoID.BackColor = System.Drawing.Color.White
        Me.txtHaisoID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHaisoID.ColumnName = ""
        Me.txtHaisoID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtHaisoID.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtHaisoID.DBColumn = "sHaisoID"
        Me.txtHaisoID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtHaisoID.InitValue = Nothing
        Me.txtHaisoID.Location = New System.Drawing.Point(113, 271)
        Me.txtHaisoID.Name = "txtHaisoID"
        Me.txtHaisoID.NotInitialize = False
        Me.txtHaisoID.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtHaisoID.Size = New System.Drawing.Size(150, 25)
        Me.txtHaisoID.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtHaisoID.TabIndex = 25
        Me.txtHaisoID.ToolTipText = Nothing
        '
        'lblHacchuBiko
        '
        Me.lblHacchuBiko.AutoSize = True
        Me.lblHacchuBiko.DBColumn = Nothing
        Me.lblHacchuBiko.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblHacchuBiko.Location = New System.Drawing.Point(39, 245)
        Me.lblHacchuBiko.Name = "lblHacchuBiko"
        Me.lblHacchuBiko.Size = New System.Drawing.Size(56, 18)
        Me.lblHacchuBiko.TabIndex = 22
        Me.lblHacchuBiko.Text = "発注備考"
        Me.lblHacchuBiko.ToolTipText = Nothing
        '
        'txtOrderBiko
        '
        Me.txtOrderBiko.BackColor = System.Drawing.Color.White
        Me.txtOrderBiko.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderBiko.ColumnName = ""
        Me.txtOrderBiko.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOrderBiko.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtOrderBiko.DBColumn = "sBikoHacchu"
        Me.txtOrderBiko.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOrderBiko.InitValue = Nothing
        Me.txtOrderBiko.Location = New System.Drawing.Point(113, 243)
        Me.txtOrderBiko.Name = "txtOrderBiko"
        Me.txtOrderBiko.NotInitialize = False
        Me.txtOrderBiko.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtOrderBiko.Size = New System.Drawing.Size(500, 25)
        Me.txtOrderBiko.String_Type = AsysExtendControl.AecTextBox.emStringType.All
        Me.txtOrderBiko.TabIndex = 23
        Me.txtOrderBiko.ToolTipText = Nothing
        '
        'lblOrderTantoName
        '
        Me.lblOrderTantoName.AutoSize = True
        Me.lblOrderTantoName.DBColumn = Nothing
        Me.lblOrderTantoName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOrderTantoName.Location = New System.Drawing.Point(27, 215)
        Me.lblOrderTantoName.Name = "lblOrderTantoName"
        Me.lblOrderTantoName.Size = New System.Drawing.Size(68, 18)
        Me.lblOrderTantoName.TabIndex = 19
        Me.lblOrderTantoName.Text = "申込担当者"
        Me.lblOrderTantoName.ToolTipText = Nothing
        '
        'lblMeishiNo
        '
        Me.lblMeishiNo.AutoSize = True
        Me.lblMeishiNo.DBColumn = Nothing
        Me.lblMeishiNo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMeishiNo.Location = New System.Drawing.Point(501, 96)
        Me.lblMeishiNo.Name = "lblMeishiNo"
        Me.lblMeishiNo.Size = New System.Drawing.Size(56, 18)
        Me.lblMeishiNo.TabIndex = 11
        Me.lblMeishiNo.Text = "名刺番号"
        Me.lblMeishiNo.ToolTipText = Nothing
        '
        'txtMeishiNo
        '
        Me.txtMeishiNo.BackColor = System.Drawing.Color.White
        Me.txtMeishiNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMeishiNo.ColumnName = ""
        Me.txtMeishiNo.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtMeishiNo.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtMeishiNo.DBColumn = "sMeishiNo"
        Me.txtMeishiNo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtMeishiNo.InitValue = Nothing
        Me.txtMeishiNo.Location = New System.Drawing.Point(563, 94)
        Me.txtMeishiNo.MaxLength = 5
        Me.txtMeishiNo.Name = "txtMeishiNo"
        Me.txtMeishiNo.NotInitialize = False
        Me.txtMeishiNo.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtMeishiNo.Size = New System.Drawing.Size(50, 25)
        Me.txtMeishiNo.String_Type = AsysExtendControl.AecTextBox.emStringType.NumberOnly
        Me.txtMeishiNo.TabIndex = 12
        Me.txtMeishiNo.ToolTipText = Nothing
        '
        'lblSyainNo
        '
        Me.lblSyainNo.AutoSize = True
        Me.lblSyainNo.DBColumn = Nothing
        Me.lblSyainNo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSyainNo.Location = New System.Drawing.Point(273, 96)
        Me.lblSyainNo.Name = "lblSyainNo"
        Me.lblSyainNo.Size = New System.Drawing.Size(56, 18)
        Me.lblSyainNo.TabIndex = 9
        Me.lblSyainNo.Text = "社員番号"
        Me.lblSyainNo.ToolTipText = Nothing
        '
        'txtSyainNo
        '
        Me.txtSyainNo.BackColor = System.Drawing.Color.White
        Me.txtSyainNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSyainNo.ColumnName = ""
        Me.txtSyainNo.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtSyainNo.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtSyainNo.DBColumn = "sSyainNo"
        Me.txtSyainNo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtSyainNo.InitValue = Nothing
        Me.txtSyainNo.Location = New System.Drawing.Point(335, 94)
        Me.txtSyainNo.Name = "txtSyainNo"
        Me.txtSyainNo.NotInitialize = False
        Me.txtSyainNo.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtSyainNo.Size = New System.Drawing.Size(150, 25)
        Me.txtSyainNo.String_Type = AsysExtendControl.AecTextBox.emStringType.Number
        Me.txtSyainNo.TabIndex = 10
        Me.txtSyainNo.ToolTipText = Nothing
        '
        'lblOrgaID
        '
        Me.lblOrgaID.AutoSize = True
        Me.lblOrgaID.DBColumn = Nothing
        Me.lblOrgaID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOrgaID.Location = New System.Drawing.Point(49, 96)
        Me.lblOrgaID.Name = "lblOrgaID"
        Me.lblOrgaID.Size = New System.Drawing.Size(46, 18)
        Me.lblOrgaID.TabIndex = 7
        Me.lblOrgaID.Text = "企業ID"
        Me.lblOrgaID.ToolTipText = Nothing
        '
        'txtOrgaID
        '
        Me.txtOrgaID.BackColor = System.Drawing.Color.White
        Me.txtOrgaID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrgaID.ColumnName = ""
        Me.txtOrgaID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOrgaID.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtOrgaID.DBColumn = "sOrgaID"
        Me.txtOrgaID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOrgaID.InitValue = Nothing
        Me.txtOrgaID.Location = New System.Drawing.Point(113, 94)
        Me.txtOrgaID.Name = "txtOrgaID"
        Me.txtOrgaID.NotInitialize = False
        Me.txtOrgaID.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtOrgaID.Size = New System.Drawing.Size(150, 25)
        Me.txtOrgaID.String_Type = AsysExtendControl.AecTextBox.emStringType.Number
        Me.txtOrgaID.TabIndex = 8
        Me.txtOrgaID.ToolTipText = Nothing
        '
        'lblOrderNum
        '
        Me.lblOrderNum.AutoSize = True
        Me.lblOrderNum.DBColumn = Nothing
        Me.lblOrderNum.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOrderNum.Location = New System.Drawing.Point(51, 69)
        Me.lblOrderNum.Name = "lblOrderNum"
        Me.lblOrderNum.Size = New System.Drawing.Size(44, 18)
        Me.lblOrderNum.TabIndex = 5
        Me.lblOrderNum.Text = "注文数"
        Me.lblOrderNum.ToolTipText = Nothing
        '
        'txtOrderNum
        '
        Me.txtOrderNum.BackColor = System.Drawing.Color.White
        Me.txtOrderNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderNum.ColumnName = "注文数"
        Me.txtOrderNum.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOrderNum.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtOrderNum.DBColumn = "lMoskmNum"
        Me.txtOrderNum.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOrderNum.InitValue = Nothing
        Me.txtOrderNum.Location = New System.Drawing.Point(113, 67)
        Me.txtOrderNum.MaxLength = 4
        Me.txtOrderNum.Name = "txtOrderNum"
        Me.txtOrderNum.NotInitialize = False
        Me.txtOrderNum.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtOrderNum.Size = New System.Drawing.Size(50, 25)
        Me.txtOrderNum.String_Type = AsysExtendControl.AecTextBox.emStringType.NumberOnly
        Me.txtOrderNum.TabIndex = 6
        Me.txtOrderNum.ToolTipText = Nothing
        '
        'lblOrderDate
        '
        Me.lblOrderDate.AutoSize = True
        Me.lblOrderDate.DBColumn = "dMoskmDate"
        Me.lblOrderDate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOrderDate.Location = New System.Drawing.Point(51, 42)
        Me.lblOrderDate.Name = "lblOrderDate"
        Me.lblOrderDate.Size = New System.Drawing.Size(44, 18)
        Me.lblOrderDate.TabIndex = 2
        Me.lblOrderDate.Text = "注文日"
        Me.lblOrderDate.ToolTipText = Nothing
        '
        'lblOrderNo
        '
        Me.lblOrderNo.AutoSize = True
        Me.lblOrderNo.DBColumn = Nothing
        Me.lblOrderNo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOrderNo.Location = New System.Drawing.Point(39, 15)
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.Size = New System.Drawing.Size(56, 18)
        Me.lblOrderNo.TabIndex = 0
        Me.lblOrderNo.Text = "注文番号"
        Me.lblOrderNo.ToolTipText = Nothing
        '
        'txtOrderNo
        '
        Me.txtOrderNo.BackColor = System.Drawing.Color.White
        Me.txtOrderNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderNo.ColumnName = ""
        Me.txtOrderNo.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOrderNo.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtOrderNo.DBColumn = "sOrderNo"
        Me.txtOrderNo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOrderNo.InitValue = Nothing
        Me.txtOrderNo.Location = New System.Drawing.Point(113, 13)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.NotInitialize = False
        Me.txtOrderNo.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtOrderNo.Size = New System.Drawing.Size(500, 25)
        Me.txtOrderNo.String_Type = AsysExtendControl.AecTextBox.emStringType.Number
        Me.txtOrderNo.TabIndex = 1
    End Sub
End Class
