Partial Class frmSearch_Normal
    Inherits AsysExtendControl.AefBase

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.pnFooter = New AsysExtendControl.AecPanel()
        Me.txtColumn1 = New AsysExtendControl.AecTextBox()
        Me.btnSearch = New AsysExtendControl.AecButton()
        Me.pnMenu = New AsysExtendControl.AecPanel()
        Me.btnAllClear = New AsysExtendControl.AecButton()
        Me.txtDateTo2 = New AsysExtendControl.AecTextBox()
        Me.txtDateFrom2 = New AsysExtendControl.AecTextBox()
        Me.lblBetween2 = New AsysExtendControl.AecLabel()
        Me.cbColumn1 = New AsysExtendControl.AecComboBox()
        Me.cbDate2 = New AsysExtendControl.AecComboBox()
        Me.cbColumn2 = New AsysExtendControl.AecComboBox()
        Me.txtColumn2 = New AsysExtendControl.AecTextBox()
        Me.cbColumn3 = New AsysExtendControl.AecComboBox()
        Me.txtColumn3 = New AsysExtendControl.AecTextBox()
        Me.cbColumn4 = New AsysExtendControl.AecComboBox()
        Me.txtColumn4 = New AsysExtendControl.AecTextBox()
        Me.cbColumn5 = New AsysExtendControl.AecComboBox()
        Me.txtColumn5 = New AsysExtendControl.AecTextBox()
        Me.cbDate1 = New AsysExtendControl.AecComboBox()
        Me.txtDateTo1 = New AsysExtendControl.AecTextBox()
        Me.txtDateFrom1 = New AsysExtendControl.AecTextBox()
        Me.lblBetween1 = New AsysExtendControl.AecLabel()
        Me.cbSelect1 = New AsysExtendControl.AecComboBox()
        Me.cbSelectValue1 = New AsysExtendControl.AecComboBox()
        Me.cbSelectValue2 = New AsysExtendControl.AecComboBox()
        Me.cbSelect2 = New AsysExtendControl.AecComboBox()
        Me.cbSelectValue3 = New AsysExtendControl.AecComboBox()
        Me.cbSelect3 = New AsysExtendControl.AecComboBox()
        Me.chkNotOutput1 = New AsysExtendControl.AecCheckBox()
        Me.chkNotOutput2 = New AsysExtendControl.AecCheckBox()
        Me.gbSearch = New AsysExtendControl.AecGroupBox()
        Me.txtTimeTo2 = New AsysExtendControl.AecTextBox()
        Me.txtTimeFrom2 = New AsysExtendControl.AecTextBox()
        Me.txtTimeTo1 = New AsysExtendControl.AecTextBox()
        Me.txtTimeFrom1 = New AsysExtendControl.AecTextBox()
        Me.chkNot5 = New AsysExtendControl.AecCheckBox()
        Me.chkNot4 = New AsysExtendControl.AecCheckBox()
        Me.chkNot3 = New AsysExtendControl.AecCheckBox()
        Me.chkNot2 = New AsysExtendControl.AecCheckBox()
        Me.chkNot1 = New AsysExtendControl.AecCheckBox()
        Me.btnMatch11 = New AsysExtendControl.AecButton()
        Me.btnMatch10 = New AsysExtendControl.AecButton()
        Me.btnMatch09 = New AsysExtendControl.AecButton()
        Me.btnMatch08 = New AsysExtendControl.AecButton()
        Me.btnMatch07 = New AsysExtendControl.AecButton()
        Me.chkGaijiExist = New AsysExtendControl.AecCheckBox()
        Me.chkMatch06 = New AsysExtendControl.AecCheckBox()
        Me.chkMatch11 = New AsysExtendControl.AecCheckBox()
        Me.chkMatch05 = New AsysExtendControl.AecCheckBox()
        Me.chkMatch10 = New AsysExtendControl.AecCheckBox()
        Me.chkMatch04 = New AsysExtendControl.AecCheckBox()
        Me.chkMatch09 = New AsysExtendControl.AecCheckBox()
        Me.chkMatch03 = New AsysExtendControl.AecCheckBox()
        Me.chkMatch08 = New AsysExtendControl.AecCheckBox()
        Me.chkMatch02 = New AsysExtendControl.AecCheckBox()
        Me.chkMatch07 = New AsysExtendControl.AecCheckBox()
        Me.chkMatch01 = New AsysExtendControl.AecCheckBox()
        Me.chkEmptyData5 = New AsysExtendControl.AecCheckBox()
        Me.chkEmptyData4 = New AsysExtendControl.AecCheckBox()
        Me.chkEmptyData3 = New AsysExtendControl.AecCheckBox()
        Me.chkEmptyData2 = New AsysExtendControl.AecCheckBox()
        Me.chkEmptyData1 = New AsysExtendControl.AecCheckBox()
        Me.AecGroupBox6 = New AsysExtendControl.AecGroupBox()
        Me.btnMatch06 = New AsysExtendControl.AecButton()
        Me.btnMatch05 = New AsysExtendControl.AecButton()
        Me.btnMatch04 = New AsysExtendControl.AecButton()
        Me.cbBunrui1U = New AsysExtendControl.AecComboBox()
        Me.cbBunrui2U = New AsysExtendControl.AecComboBox()
        Me.cbPatternU = New AsysExtendControl.AecComboBox()
        Me.AecGroupBox5 = New AsysExtendControl.AecGroupBox()
        Me.btnMatch03 = New AsysExtendControl.AecButton()
        Me.btnMatch02 = New AsysExtendControl.AecButton()
        Me.btnMatch01 = New AsysExtendControl.AecButton()
        Me.cbBunrui1O = New AsysExtendControl.AecComboBox()
        Me.cbBunrui2O = New AsysExtendControl.AecComboBox()
        Me.cbPatternO = New AsysExtendControl.AecComboBox()
        Me.gbSort = New AsysExtendControl.AecGroupBox()
        Me.cbSort3 = New AsysExtendControl.AecComboBox()
        Me.gbSort3 = New AsysExtendControl.AecGroupBox()
        Me.rbSortAscend3 = New AsysExtendControl.AecRadioButton()
        Me.rbSortDescend3 = New AsysExtendControl.AecRadioButton()
        Me.cbSort2 = New AsysExtendControl.AecComboBox()
        Me.gbSort2 = New AsysExtendControl.AecGroupBox()
        Me.rbSortAscend2 = New AsysExtendControl.AecRadioButton()
        Me.rbSortDescend2 = New AsysExtendControl.AecRadioButton()
        Me.cbSort1 = New AsysExtendControl.AecComboBox()
        Me.gbSort1 = New AsysExtendControl.AecGroupBox()
        Me.rbSortAscend1 = New AsysExtendControl.AecRadioButton()
        Me.rbSortDescend1 = New AsysExtendControl.AecRadioButton()
        Me.pnFooter.SuspendLayout()
        Me.pnMenu.SuspendLayout()
        Me.gbSearch.SuspendLayout()
        Me.AecGroupBox6.SuspendLayout()
        Me.AecGroupBox5.SuspendLayout()
        Me.gbSort.SuspendLayout()
        Me.gbSort3.SuspendLayout()
        Me.gbSort2.SuspendLayout()
        Me.gbSort1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnClose.Image = My.Resources.Resources.btn_close
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.Location = New System.Drawing.Point(936, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(65, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = ""
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'pnFooter
        '
        Me.pnFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnFooter.BackColor = System.Drawing.Color.White
        Me.pnFooter.Controls.Add(Me.btnClose)
        Me.pnFooter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnFooter.Location = New System.Drawing.Point(0, 655)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(1004, 48)
        Me.pnFooter.TabIndex = 28
        Me.pnFooter.ToolTipText = ""
        '
        'txtColumn1
        '
        Me.txtColumn1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtColumn1.ColumnName = ""
        Me.txtColumn1.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtColumn1.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Initial
        Me.txtColumn1.DBColumn = "txtColumn1"
        Me.txtColumn1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtColumn1.InitValue = Nothing
        Me.txtColumn1.Location = New System.Drawing.Point(222, 295)
        Me.txtColumn1.Name = "txtColumn1"
        Me.txtColumn1.NotInitialize = False
        Me.txtColumn1.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Initial
        Me.txtColumn1.Size = New System.Drawing.Size(500, 25)
        Me.txtColumn1.String_Type = AsysExtendControl.AecTextBox.emStringType.Initial
        Me.txtColumn1.TabIndex = 15
        Me.txtColumn1.ToolTipText = Nothing
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.BackColor = System.Drawing.Color.Transparent
        Me.btnSearch.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnSearch.ForeColor = System.Drawing.Color.White
        Me.btnSearch.Image = My.Resources.Resources.icon_search
        Me.btnSearch.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSearch.Location = New System.Drawing.Point(932, 7)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(60, 56)
        Me.btnSearch.TabIndex = 0
        Me.btnSearch.Text = "検索"
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSearch.ToolTipText = ""
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'pnMenu
        '
        Me.pnMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.pnMenu.Controls.Add(Me.btnAllClear)
        Me.pnMenu.Controls.Add(Me.btnSearch)
        Me.pnMenu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnMenu.Name = "pnMenu"
        Me.pnMenu.Size = New System.Drawing.Size(1004, 66)
        Me.pnMenu.TabIndex = 19
        Me.pnMenu.ToolTipText = ""
        '
        'btnAllClear
        '
        Me.btnAllClear.BackColor = System.Drawing.Color.Transparent
        Me.btnAllClear.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnAllClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAllClear.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnAllClear.ForeColor = System.Drawing.Color.White
        Me.btnAllClear.Image = My.Resources.Resources.icon_delete
        Me.btnAllClear.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAllClear.Location = New System.Drawing.Point(12, 7)
        Me.btnAllClear.Name = "btnAllClear"
        Me.btnAllClear.Size = New System.Drawing.Size(60, 56)
        Me.btnAllClear.TabIndex = 1
        Me.btnAllClear.Text = "クリア"
        Me.btnAllClear.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAllClear.ToolTipText = ""
        Me.btnAllClear.UseVisualStyleBackColor = False
        '
        'txtDateTo2
        '
        Me.txtDateTo2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateTo2.ColumnName = "終了日"
        Me.txtDateTo2.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDateTo2.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Initial
        Me.txtDateTo2.DBColumn = "txtDateTo2"
        Me.txtDateTo2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDateTo2.InitValue = Nothing
        Me.txtDateTo2.Location = New System.Drawing.Point(385, 169)
        Me.txtDateTo2.Name = "txtDateTo2"
        Me.txtDateTo2.NotInitialize = False
        Me.txtDateTo2.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Initial
        Me.txtDateTo2.Size = New System.Drawing.Size(80, 25)
        Me.txtDateTo2.String_Type = AsysExtendControl.AecTextBox.emStringType.Date
        Me.txtDateTo2.TabIndex = 5
        Me.txtDateTo2.ToolTipText = Nothing
        '
        'txtDateFrom2
        '
        Me.txtDateFrom2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateFrom2.ColumnName = "開始日"
        Me.txtDateFrom2.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDateFrom2.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Initial
        Me.txtDateFrom2.DBColumn = "txtDateFrom2"
        Me.txtDateFrom2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDateFrom2.InitValue = Nothing
        Me.txtDateFrom2.Location = New System.Drawing.Point(223, 170)
        Me.txtDateFrom2.Name = "txtDateFrom2"
        Me.txtDateFrom2.NotInitialize = False
        Me.txtDateFrom2.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Initial
        Me.txtDateFrom2.Size = New System.Drawing.Size(80, 25)
        Me.txtDateFrom2.String_Type = AsysExtendControl.AecTextBox.emStringType.Date
        Me.txtDateFrom2.TabIndex = 4
        Me.txtDateFrom2.ToolTipText = Nothing
        '
        'lblBetween2
        '
        Me.lblBetween2.AutoSize = True
        Me.lblBetween2.DBColumn = Nothing
        Me.lblBetween2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblBetween2.Location = New System.Drawing.Point(362, 171)
        Me.lblBetween2.Name = "lblBetween2"
        Me.lblBetween2.Size = New System.Drawing.Size(20, 18)
        Me.lblBetween2.TabIndex = 22
        Me.lblBetween2.Text = "～"
        Me.lblBetween2.ToolTipText = ""
        '
        'cbColumn1
        '
        Me.cbColumn1.BorderColor = System.Drawing.Color.LightGray
        Me.cbColumn1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbColumn1.BorderWidth = 1
        Me.cbColumn1.ColumnName = ""
        Me.cbColumn1.DBColumn = "cbColumn1"
        Me.cbColumn1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbColumn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbColumn1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbColumn1.FormattingEnabled = True
        Me.cbColumn1.InitValue = ""
        Me.cbColumn1.Location = New System.Drawing.Point(17, 294)
        Me.cbColumn1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Initial
        Me.cbColumn1.Name = "cbColumn1"
        Me.cbColumn1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Initial
        Me.cbColumn1.Size = New System.Drawing.Size(200, 26)
        Me.cbColumn1.TabIndex = 14
        Me.cbColumn1.ToolTipText = ""
        '
        'cbDate2
        '
        Me.cbDate2.BorderColor = System.Drawing.Color.LightGray
        Me.cbDate2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbDate2.BorderWidth = 1
        Me.cbDate2.ColumnName = ""
        Me.cbDate2.DBColumn = "cbDate2"
        Me.cbDate2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDate2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDate2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbDate2.FormattingEnabled = True
        Me.cbDate2.InitValue = ""
        Me.cbDate2.Location = New System.Drawing.Point(17, 170)
        Me.cbDate2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Initial
        Me.cbDate2.Name = "cbDate2"
        Me.cbDate2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Initial
        Me.cbDate2.Size = New System.Drawing.Size(200, 26)
        Me.cbDate2.TabIndex = 3
        Me.cbDate2.ToolTipText = ""
        '
        'cbColumn2
        '
        Me.cbColumn2.BorderColor = System.Drawing.Color.LightGray
        Me.cbColumn2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbColumn2.BorderWidth = 1
        Me.cbColumn2.ColumnName = ""
        Me.cbColumn2.DBColumn = "cbColumn2"
        Me.cbColumn2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbColumn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbColumn2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbColumn2.FormattingEnabled = True
        Me.cbColumn2.InitValue = ""
        Me.cbColumn2.Location = New System.Drawing.Point(17, 321)
        Me.cbColumn2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Initial
        Me.cbColumn2.Name = "cbColumn2"
        Me.cbColumn2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Initial
        Me.cbColumn2.Size = New System.Drawing.Size(200, 26)
        Me.cbColumn2.TabIndex = 18
        Me.cbColumn2.ToolTipText = ""
        '
        'txtColumn2
        '
        Me.txtColumn2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtColumn2.ColumnName = ""
        Me.txtColumn2.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtColumn2.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Initial
        Me.txtColumn2.DBColumn = "txtColumn2"
        Me.txtColumn2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtColumn2.InitValue = Nothing
        Me.txtColumn2.Location = New System.Drawing.Point(222, 322)
        Me.txtColumn2.Name = "txtColumn2"
        Me.txtColumn2.NotInitialize = False
        Me.txtColumn2.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Initial
        Me.txtColumn2.Size = New System.Drawing.Size(500, 25)
        Me.txtColumn2.String_Type = AsysExtendControl.AecTextBox.emStringType.Initial
        Me.txtColumn2.TabIndex = 19
        Me.txtColumn2.ToolTipText = Nothing
        '
        'cbColumn3
        '
        Me.cbColumn3.BorderColor = System.Drawing.Color.LightGray
        Me.cbColumn3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbColumn3.BorderWidth = 1
        Me.cbColumn3.ColumnName = ""
        Me.cbColumn3.DBColumn = "cbColumn3"
        Me.cbColumn3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbColumn3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbColumn3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbColumn3.FormattingEnabled = True
        Me.cbColumn3.InitValue = ""
        Me.cbColumn3.Location = New System.Drawing.Point(17, 348)
        Me.cbColumn3.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Initial
        Me.cbColumn3.Name = "cbColumn3"
        Me.cbColumn3.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Initial
        Me.cbColumn3.Size = New System.Drawing.Size(200, 26)
        Me.cbColumn3.TabIndex = 22
        Me.cbColumn3.ToolTipText = ""
        '
        'txtColumn3
        '
        Me.txtColumn3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtColumn3.ColumnName = ""
        Me.txtColumn3.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtColumn3.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Initial
        Me.txtColumn3.DBColumn = "txtColumn3"
        Me.txtColumn3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtColumn3.InitValue = Nothing
        Me.txtColumn3.Location = New System.Drawing.Point(222, 349)
        Me.txtColumn3.Name = "txtColumn3"
        Me.txtColumn3.NotInitialize = False
        Me.txtColumn3.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Initial
        Me.txtColumn3.Size = New System.Drawing.Size(500, 25)
        Me.txtColumn3.String_Type = AsysExtendControl.AecTextBox.emStringType.Initial
        Me.txtColumn3.TabIndex = 23
        Me.txtColumn3.ToolTipText = Nothing
        '
        'cbColumn4
        '
        Me.cbColumn4.BorderColor = System.Drawing.Color.LightGray
        Me.cbColumn4.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbColumn4.BorderWidth = 1
        Me.cbColumn4.ColumnName = ""
        Me.cbColumn4.DBColumn = "cbColumn4"
        Me.cbColumn4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbColumn4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbColumn4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbColumn4.FormattingEnabled = True
        Me.cbColumn4.InitValue = ""
        Me.cbColumn4.Location = New System.Drawing.Point(17, 375)
        Me.cbColumn4.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Initial
        Me.cbColumn4.Name = "cbColumn4"
        Me.cbColumn4.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Initial
        Me.cbColumn4.Size = New System.Drawing.Size(200, 26)
        Me.cbColumn4.TabIndex = 26
        Me.cbColumn4.ToolTipText = ""
        '
        'txtColumn4
        '
        Me.txtColumn4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtColumn4.ColumnName = ""
        Me.txtColumn4.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtColumn4.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Initial
        Me.txtColumn4.DBColumn = "txtColumn4"
        Me.txtColumn4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtColumn4.InitValue = Nothing
        Me.txtColumn4.Location = New System.Drawing.Point(222, 376)
        Me.txtColumn4.Name = "txtColumn4"
        Me.txtColumn4.NotInitialize = False
        Me.txtColumn4.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Initial
        Me.txtColumn4.Size = New System.Drawing.Size(500, 25)
        Me.txtColumn4.String_Type = AsysExtendControl.AecTextBox.emStringType.Initial
        Me.txtColumn4.TabIndex = 27
        Me.txtColumn4.ToolTipText = Nothing
        '
        'cbColumn5
        '
        Me.cbColumn5.BorderColor = System.Drawing.Color.LightGray
        Me.cbColumn5.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbColumn5.BorderWidth = 1
        Me.cbColumn5.ColumnName = ""
        Me.cbColumn5.DBColumn = "cbColumn5"
        Me.cbColumn5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbColumn5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbColumn5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbColumn5.FormattingEnabled = True
        Me.cbColumn5.InitValue = ""
        Me.cbColumn5.Location = New System.Drawing.Point(17, 403)
        Me.cbColumn5.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Initial
        Me.cbColumn5.Name = "cbColumn5"
        Me.cbColumn5.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Initial
        Me.cbColumn5.Size = New System.Drawing.Size(200, 26)
        Me.cbColumn5.TabIndex = 30
        Me.cbColumn5.ToolTipText = ""
        '
        'txtColumn5
        '
        Me.txtColumn5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtColumn5.ColumnName = ""
        Me.txtColumn5.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtColumn5.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Initial
        Me.txtColumn5.DBColumn = "txtColumn5"
        Me.txtColumn5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtColumn5.InitValue = Nothing
        Me.txtColumn5.Location = New System.Drawing.Point(222, 404)
        Me.txtColumn5.Name = "txtColumn5"
        Me.txtColumn5.NotInitialize = False
        Me.txtColumn5.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Initial
        Me.txtColumn5.Size = New System.Drawing.Size(500, 25)
        Me.txtColumn5.String_Type = AsysExtendControl.AecTextBox.emStringType.Initial
        Me.txtColumn5.TabIndex = 31
        Me.txtColumn5.ToolTipText = Nothing
        '
        'cbDate1
        '
        Me.cbDate1.BorderColor = System.Drawing.Color.LightGray
        Me.cbDate1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbDate1.BorderWidth = 1
        Me.cbDate1.ColumnName = ""
        Me.cbDate1.DBColumn = "cbDate1"
        Me.cbDate1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDate1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDate1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbDate1.FormattingEnabled = True
        Me.cbDate1.InitValue = ""
        Me.cbDate1.Location = New System.Drawing.Point(17, 143)
        Me.cbDate1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Initial
        Me.cbDate1.Name = "cbDate1"
        Me.cbDate1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Initial
        Me.cbDate1.Size = New System.Drawing.Size(200, 26)
        Me.cbDate1.TabIndex = 0
        Me.cbDate1.ToolTipText = ""
        '
        'txtDateTo1
        '
        Me.txtDateTo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateTo1.ColumnName = "終了日"
        Me.txtDateTo1.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDateTo1.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Initial
        Me.txtDateTo1.DBColumn = "txtDateTo1"
        Me.txtDateTo1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDateTo1.InitValue = Nothing
        Me.txtDateTo1.Location = New System.Drawing.Point(385, 143)
        Me.txtDateTo1.Name = "txtDateTo1"
        Me.txtDateTo1.NotInitialize = False
        Me.txtDateTo1.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Initial
        Me.txtDateTo1.Size = New System.Drawing.Size(80, 25)
        Me.txtDateTo1.String_Type = AsysExtendControl.AecTextBox.emStringType.Date
        Me.txtDateTo1.TabIndex = 2
        Me.txtDateTo1.ToolTipText = Nothing
        '
        'txtDateFrom1
        '
        Me.txtDateFrom1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateFrom1.ColumnName = "開始日"
        Me.txtDateFrom1.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDateFrom1.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Initial
        Me.txtDateFrom1.DBColumn = "txtDateFrom1"
        Me.txtDateFrom1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDateFrom1.InitValue = Nothing
        Me.txtDateFrom1.Location = New System.Drawing.Point(223, 144)
        Me.txtDateFrom1.Name = "txtDateFrom1"
        Me.txtDateFrom1.NotInitialize = False
        Me.txtDateFrom1.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Initial
        Me.txtDateFrom1.Size = New System.Drawing.Size(80, 25)
        Me.txtDateFrom1.String_Type = AsysExtendControl.AecTextBox.emStringType.Date
        Me.txtDateFrom1.TabIndex = 1
        Me.txtDateFrom1.ToolTipText = Nothing
        '
        'lblBetween1
        '
        Me.lblBetween1.AutoSize = True
        Me.lblBetween1.DBColumn = Nothing
        Me.lblBetween1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblBetween1.Location = New System.Drawing.Point(362, 145)
        Me.lblBetween1.Name = "lblBetween1"
        Me.lblBetween1.Size = New System.Drawing.Size(20, 18)
        Me.lblBetween1.TabIndex = 50
        Me.lblBetween1.Text = "～"
        Me.lblBetween1.ToolTipText = ""
        '
        'cbSelect1
        '
        Me.cbSelect1.BorderColor = System.Drawing.Color.LightGray
        Me.cbSelect1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbSelect1.BorderWidth = 1
        Me.cbSelect1.ColumnName = ""
        Me.cbSelect1.DBColumn = "cbSelect1"
        Me.cbSelect1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSelect1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSelect1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbSelect1.FormattingEnabled = True
        Me.cbSelect1.InitValue = ""
        Me.cbSelect1.Location = New System.Drawing.Point(17, 204)
        Me.cbSelect1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Initial
        Me.cbSelect1.Name = "cbSelect1"
        Me.cbSelect1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Initial
        Me.cbSelect1.Size = New System.Drawing.Size(200, 26)
        Me.cbSelect1.TabIndex = 8
        Me.cbSelect1.ToolTipText = ""
        '
        'cbSelectValue1
        '
        Me.cbSelectValue1.BorderColor = System.Drawing.Color.LightGray
        Me.cbSelectValue1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbSelectValue1.BorderWidth = 1
        Me.cbSelectValue1.ColumnName = ""
        Me.cbSelectValue1.DBColumn = "cbSelectValue1"
        Me.cbSelectValue1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSelectValue1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSelectValue1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbSelectValue1.FormattingEnabled = True
        Me.cbSelectValue1.InitValue = ""
        Me.cbSelectValue1.Location = New System.Drawing.Point(222, 204)
        Me.cbSelectValue1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Initial
        Me.cbSelectValue1.Name = "cbSelectValue1"
        Me.cbSelectValue1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Initial
        Me.cbSelectValue1.Size = New System.Drawing.Size(186, 26)
        Me.cbSelectValue1.TabIndex = 9
        Me.cbSelectValue1.ToolTipText = ""
        '
        'cbSelectValue2
        '
        Me.cbSelectValue2.BorderColor = System.Drawing.Color.LightGray
        Me.cbSelectValue2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbSelectValue2.BorderWidth = 1
        Me.cbSelectValue2.ColumnName = ""
        Me.cbSelectValue2.DBColumn = "cbSelectValue2"
        Me.cbSelectValue2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSelectValue2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSelectValue2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbSelectValue2.FormattingEnabled = True
        Me.cbSelectValue2.InitValue = ""
        Me.cbSelectValue2.Location = New System.Drawing.Point(222, 232)
        Me.cbSelectValue2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Initial
        Me.cbSelectValue2.Name = "cbSelectValue2"
        Me.cbSelectValue2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Initial
        Me.cbSelectValue2.Size = New System.Drawing.Size(186, 26)
        Me.cbSelectValue2.TabIndex = 11
        Me.cbSelectValue2.ToolTipText = ""
        '
        'cbSelect2
        '
        Me.cbSelect2.BorderColor = System.Drawing.Color.LightGray
        Me.cbSelect2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbSelect2.BorderWidth = 1
        Me.cbSelect2.ColumnName = ""
        Me.cbSelect2.DBColumn = "cbSelect2"
        Me.cbSelect2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSelect2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSelect2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbSelect2.FormattingEnabled = True
        Me.cbSelect2.InitValue = ""
        Me.cbSelect2.Location = New System.Drawing.Point(17, 232)
        Me.cbSelect2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Initial
        Me.cbSelect2.Name = "cbSelect2"
        Me.cbSelect2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Initial
        Me.cbSelect2.Size = New System.Drawing.Size(200, 26)
        Me.cbSelect2.TabIndex = 10
        Me.cbSelect2.ToolTipText = ""
        '
        'cbSelectValue3
        '
        Me.cbSelectValue3.BorderColor = System.Drawing.Color.LightGray
        Me.cbSelectValue3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbSelectValue3.BorderWidth = 1
        Me.cbSelectValue3.ColumnName = ""
        Me.cbSelectValue3.DBColumn = "cbSelectValue3"
        Me.cbSelectValue3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSelectValue3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSelectValue3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbSelectValue3.FormattingEnabled = True
        Me.cbSelectValue3.InitValue = ""
        Me.cbSelectValue3.Location = New System.Drawing.Point(222, 260)
        Me.cbSelectValue3.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Initial
        Me.cbSelectValue3.Name = "cbSelectValue3"
        Me.cbSelectValue3.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Initial
        Me.cbSelectValue3.Size = New System.Drawing.Size(186, 26)
        Me.cbSelectValue3.TabIndex = 13
        Me.cbSelectValue3.ToolTipText = ""
        '
        'cbSelect3
        '
        Me.cbSelect3.BorderColor = System.Drawing.Color.LightGray
        Me.cbSelect3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbSelect3.BorderWidth = 1
        Me.cbSelect3.ColumnName = ""
        Me.cbSelect3.DBColumn = "cbSelect3"
        Me.cbSelect3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSelect3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSelect3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbSelect3.FormattingEnabled = True
        Me.cbSelect3.InitValue = ""
        Me.cbSelect3.Location = New System.Drawing.Point(17, 260)
        Me.cbSelect3.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Initial
        Me.cbSelect3.Name = "cbSelect3"
        Me.cbSelect3.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Initial
        Me.cbSelect3.Size = New System.Drawing.Size(200, 26)
        Me.cbSelect3.TabIndex = 12
        Me.cbSelect3.ToolTipText = ""
        '
        'chkNotOutput1
        '
        Me.chkNotOutput1.AutoSize = True
        Me.chkNotOutput1.DBColumn = "chkNotOutput1"
        Me.chkNotOutput1.DBValue = ""
        Me.chkNotOutput1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkNotOutput1.InitValue = False
        Me.chkNotOutput1.Location = New System.Drawing.Point(524, 146)
        Me.chkNotOutput1.Name = "chkNotOutput1"
        Me.chkNotOutput1.Size = New System.Drawing.Size(63, 22)
        Me.chkNotOutput1.TabIndex = 6
        Me.chkNotOutput1.Text = "未出力"
        Me.chkNotOutput1.ToolTipText = ""
        Me.chkNotOutput1.UseVisualStyleBackColor = True
        Me.chkNotOutput1.Visible = False
        '
        'chkNotOutput2
        '
        Me.chkNotOutput2.AutoSize = True
        Me.chkNotOutput2.DBColumn = "chkNotOutput2"
        Me.chkNotOutput2.DBValue = ""
        Me.chkNotOutput2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkNotOutput2.InitValue = False
        Me.chkNotOutput2.Location = New System.Drawing.Point(524, 171)
        Me.chkNotOutput2.Name = "chkNotOutput2"
        Me.chkNotOutput2.Size = New System.Drawing.Size(63, 22)
        Me.chkNotOutput2.TabIndex = 7
        Me.chkNotOutput2.Text = "未出力"
        Me.chkNotOutput2.ToolTipText = ""
        Me.chkNotOutput2.UseVisualStyleBackColor = True
        Me.chkNotOutput2.Visible = False
        '
        'gbSearch
        '
        Me.gbSearch.Controls.Add(Me.txtTimeTo2)
        Me.gbSearch.Controls.Add(Me.txtTimeFrom2)
        Me.gbSearch.Controls.Add(Me.txtTimeTo1)
        Me.gbSearch.Controls.Add(Me.txtTimeFrom1)
        Me.gbSearch.Controls.Add(Me.chkNot5)
        Me.gbSearch.Controls.Add(Me.chkNot4)
        Me.gbSearch.Controls.Add(Me.chkNot3)
        Me.gbSearch.Controls.Add(Me.chkNot2)
        Me.gbSearch.Controls.Add(Me.chkNot1)
        Me.gbSearch.Controls.Add(Me.btnMatch11)
        Me.gbSearch.Controls.Add(Me.btnMatch10)
        Me.gbSearch.Controls.Add(Me.btnMatch09)
        Me.gbSearch.Controls.Add(Me.btnMatch08)
        Me.gbSearch.Controls.Add(Me.btnMatch07)
        Me.gbSearch.Controls.Add(Me.chkGaijiExist)
        Me.gbSearch.Controls.Add(Me.chkMatch06)
        Me.gbSearch.Controls.Add(Me.chkMatch11)
        Me.gbSearch.Controls.Add(Me.chkMatch05)
        Me.gbSearch.Controls.Add(Me.chkMatch10)
        Me.gbSearch.Controls.Add(Me.chkMatch04)
        Me.gbSearch.Controls.Add(Me.chkMatch09)
        Me.gbSearch.Controls.Add(Me.chkMatch03)
        Me.gbSearch.Controls.Add(Me.chkMatch08)
        Me.gbSearch.Controls.Add(Me.chkMatch02)
        Me.gbSearch.Controls.Add(Me.chkMatch07)
        Me.gbSearch.Controls.Add(Me.chkMatch01)
        Me.gbSearch.Controls.Add(Me.chkEmptyData5)
        Me.gbSearch.Controls.Add(Me.chkEmptyData4)
        Me.gbSearch.Controls.Add(Me.chkEmptyData3)
        Me.gbSearch.Controls.Add(Me.chkEmptyData2)
        Me.gbSearch.Controls.Add(Me.chkEmptyData1)
        Me.gbSearch.Controls.Add(Me.AecGroupBox6)
        Me.gbSearch.Controls.Add(Me.AecGroupBox5)
        Me.gbSearch.Controls.Add(Me.chkNotOutput2)
        Me.gbSearch.Controls.Add(Me.lblBetween2)
        Me.gbSearch.Controls.Add(Me.chkNotOutput1)
        Me.gbSearch.Controls.Add(Me.txtDateFrom2)
        Me.gbSearch.Controls.Add(Me.txtDateTo2)
        Me.gbSearch.Controls.Add(Me.txtColumn1)
        Me.gbSearch.Controls.Add(Me.cbColumn1)
        Me.gbSearch.Controls.Add(Me.cbDate2)
        Me.gbSearch.Controls.Add(Me.txtColumn2)
        Me.gbSearch.Controls.Add(Me.cbColumn2)
        Me.gbSearch.Controls.Add(Me.txtColumn3)
        Me.gbSearch.Controls.Add(Me.cbColumn3)
        Me.gbSearch.Controls.Add(Me.txtColumn4)
        Me.gbSearch.Controls.Add(Me.cbColumn4)
        Me.gbSearch.Controls.Add(Me.txtColumn5)
        Me.gbSearch.Controls.Add(Me.cbSelectValue3)
        Me.gbSearch.Controls.Add(Me.cbColumn5)
        Me.gbSearch.Controls.Add(Me.cbSelect3)
        Me.gbSearch.Controls.Add(Me.cbSelectValue2)
        Me.gbSearch.Controls.Add(Me.cbSelect2)
        Me.gbSearch.Controls.Add(Me.cbSelectValue1)
        Me.gbSearch.Controls.Add(Me.cbSelect1)
        Me.gbSearch.Controls.Add(Me.cbDate1)
        Me.gbSearch.Controls.Add(Me.txtDateTo1)
        Me.gbSearch.Controls.Add(Me.txtDateFrom1)
        Me.gbSearch.Controls.Add(Me.lblBetween1)
        Me.gbSearch.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbSearch.Location = New System.Drawing.Point(12, 72)
        Me.gbSearch.Name = "gbSearch"
        Me.gbSearch.Size = New System.Drawing.Size(973, 440)
        Me.gbSearch.TabIndex = 70
        Me.gbSearch.TabStop = False
        Me.gbSearch.Text = "検索条件"
        Me.gbSearch.ToolTipText = ""
        '
        'txtTimeTo2
        '
        Me.txtTimeTo2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTimeTo2.ColumnName = "終了時間"
        Me.txtTimeTo2.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtTimeTo2.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Initial
        Me.txtTimeTo2.DBColumn = "txtTimeTo2"
        Me.txtTimeTo2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtTimeTo2.InitValue = ""
        Me.txtTimeTo2.Location = New System.Drawing.Point(471, 169)
        Me.txtTimeTo2.Name = "txtTimeTo2"
        Me.txtTimeTo2.NotInitialize = False
        Me.txtTimeTo2.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Initial
        Me.txtTimeTo2.Size = New System.Drawing.Size(46, 25)
        Me.txtTimeTo2.String_Type = AsysExtendControl.AecTextBox.emStringType.Time_HM
        Me.txtTimeTo2.TabIndex = 109
        Me.txtTimeTo2.ToolTipText = Nothing
        Me.txtTimeTo2.Visible = False
        '
        'txtTimeFrom2
        '
        Me.txtTimeFrom2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTimeFrom2.ColumnName = "開始時間"
        Me.txtTimeFrom2.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtTimeFrom2.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Initial
        Me.txtTimeFrom2.DBColumn = "txtTimeFrom2"
        Me.txtTimeFrom2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtTimeFrom2.InitValue = ""
        Me.txtTimeFrom2.Location = New System.Drawing.Point(309, 170)
        Me.txtTimeFrom2.Name = "txtTimeFrom2"
        Me.txtTimeFrom2.NotInitialize = False
        Me.txtTimeFrom2.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Initial
        Me.txtTimeFrom2.Size = New System.Drawing.Size(50, 25)
        Me.txtTimeFrom2.String_Type = AsysExtendControl.AecTextBox.emStringType.Time_HM
        Me.txtTimeFrom2.TabIndex = 108
        Me.txtTimeFrom2.ToolTipText = Nothing
        Me.txtTimeFrom2.Visible = False
        '
        'txtTimeTo1
        '
        Me.txtTimeTo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTimeTo1.ColumnName = "終了時間"
        Me.txtTimeTo1.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtTimeTo1.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Initial
        Me.txtTimeTo1.DBColumn = "txtTimeTo1"
        Me.txtTimeTo1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtTimeTo1.InitValue = ""
        Me.txtTimeTo1.Location = New System.Drawing.Point(471, 143)
        Me.txtTimeTo1.Name = "txtTimeTo1"
        Me.txtTimeTo1.NotInitialize = False
        Me.txtTimeTo1.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Initial
        Me.txtTimeTo1.Size = New System.Drawing.Size(46, 25)
        Me.txtTimeTo1.String_Type = AsysExtendControl.AecTextBox.emStringType.Time_HM
        Me.txtTimeTo1.TabIndex = 107
        Me.txtTimeTo1.ToolTipText = Nothing
        Me.txtTimeTo1.Visible = False
        '
        'txtTimeFrom1
        '
        Me.txtTimeFrom1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTimeFrom1.ColumnName = "開始時間"
        Me.txtTimeFrom1.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtTimeFrom1.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Initial
        Me.txtTimeFrom1.DBColumn = "txtTimeFrom1"
        Me.txtTimeFrom1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtTimeFrom1.InitValue = ""
        Me.txtTimeFrom1.Location = New System.Drawing.Point(309, 144)
        Me.txtTimeFrom1.Name = "txtTimeFrom1"
        Me.txtTimeFrom1.NotInitialize = False
        Me.txtTimeFrom1.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Initial
        Me.txtTimeFrom1.Size = New System.Drawing.Size(50, 25)
        Me.txtTimeFrom1.String_Type = AsysExtendControl.AecTextBox.emStringType.Time_HM
        Me.txtTimeFrom1.TabIndex = 106
        Me.txtTimeFrom1.ToolTipText = Nothing
        Me.txtTimeFrom1.Visible = False
        '
        'chkNot5
        '
        Me.chkNot5.AutoSize = True
        Me.chkNot5.DBColumn = "chkNot5"
        Me.chkNot5.DBValue = ""
        Me.chkNot5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkNot5.InitValue = False
        Me.chkNot5.Location = New System.Drawing.Point(802, 405)
        Me.chkNot5.Name = "chkNot5"
        Me.chkNot5.Size = New System.Drawing.Size(48, 22)
        Me.chkNot5.TabIndex = 105
        Me.chkNot5.Text = "Not"
        Me.chkNot5.ToolTipText = ""
        Me.chkNot5.UseVisualStyleBackColor = True
        '
        'chkNot4
        '
        Me.chkNot4.AutoSize = True
        Me.chkNot4.DBColumn = "chkNot4"
        Me.chkNot4.DBValue = ""
        Me.chkNot4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkNot4.InitValue = False
        Me.chkNot4.Location = New System.Drawing.Point(802, 377)
        Me.chkNot4.Name = "chkNot4"
        Me.chkNot4.Size = New System.Drawing.Size(48, 22)
        Me.chkNot4.TabIndex = 104
        Me.chkNot4.Text = "Not"
        Me.chkNot4.ToolTipText = ""
        Me.chkNot4.UseVisualStyleBackColor = True
        '
        'chkNot3
        '
        Me.chkNot3.AutoSize = True
        Me.chkNot3.DBColumn = "chkNot3"
        Me.chkNot3.DBValue = ""
        Me.chkNot3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkNot3.InitValue = False
        Me.chkNot3.Location = New System.Drawing.Point(802, 350)
        Me.chkNot3.Name = "chkNot3"
        Me.chkNot3.Size = New System.Drawing.Size(48, 22)
        Me.chkNot3.TabIndex = 103
        Me.chkNot3.Text = "Not"
        Me.chkNot3.ToolTipText = ""
        Me.chkNot3.UseVisualStyleBackColor = True
        '
        'chkNot2
        '
        Me.chkNot2.AutoSize = True
        Me.chkNot2.DBColumn = "chkNot2"
        Me.chkNot2.DBValue = ""
        Me.chkNot2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkNot2.InitValue = False
        Me.chkNot2.Location = New System.Drawing.Point(802, 323)
        Me.chkNot2.Name = "chkNot2"
        Me.chkNot2.Size = New System.Drawing.Size(48, 22)
        Me.chkNot2.TabIndex = 102
        Me.chkNot2.Text = "Not"
        Me.chkNot2.ToolTipText = ""
        Me.chkNot2.UseVisualStyleBackColor = True
        '
        'chkNot1
        '
        Me.chkNot1.AutoSize = True
        Me.chkNot1.DBColumn = "chkNot1"
        Me.chkNot1.DBValue = ""
        Me.chkNot1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkNot1.InitValue = False
        Me.chkNot1.Location = New System.Drawing.Point(802, 296)
        Me.chkNot1.Name = "chkNot1"
        Me.chkNot1.Size = New System.Drawing.Size(48, 22)
        Me.chkNot1.TabIndex = 101
        Me.chkNot1.Text = "Not"
        Me.chkNot1.ToolTipText = ""
        Me.chkNot1.UseVisualStyleBackColor = True
        '
        'btnMatch11
        '
        Me.btnMatch11.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnMatch11.Location = New System.Drawing.Point(854, 404)
        Me.btnMatch11.Name = "btnMatch11"
        Me.btnMatch11.Size = New System.Drawing.Size(44, 23)
        Me.btnMatch11.TabIndex = 33
        Me.btnMatch11.Text = "部分"
        Me.btnMatch11.ToolTipText = ""
        Me.btnMatch11.UseVisualStyleBackColor = True
        '
        'btnMatch10
        '
        Me.btnMatch10.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnMatch10.Location = New System.Drawing.Point(854, 376)
        Me.btnMatch10.Name = "btnMatch10"
        Me.btnMatch10.Size = New System.Drawing.Size(44, 23)
        Me.btnMatch10.TabIndex = 29
        Me.btnMatch10.Text = "部分"
        Me.btnMatch10.ToolTipText = ""
        Me.btnMatch10.UseVisualStyleBackColor = True
        '
        'btnMatch09
        '
        Me.btnMatch09.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnMatch09.Location = New System.Drawing.Point(854, 349)
        Me.btnMatch09.Name = "btnMatch09"
        Me.btnMatch09.Size = New System.Drawing.Size(44, 23)
        Me.btnMatch09.TabIndex = 25
        Me.btnMatch09.Text = "部分"
        Me.btnMatch09.ToolTipText = ""
        Me.btnMatch09.UseVisualStyleBackColor = True
        '
        'btnMatch08
        '
        Me.btnMatch08.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnMatch08.Location = New System.Drawing.Point(854, 322)
        Me.btnMatch08.Name = "btnMatch08"
        Me.btnMatch08.Size = New System.Drawing.Size(44, 23)
        Me.btnMatch08.TabIndex = 21
        Me.btnMatch08.Text = "部分"
        Me.btnMatch08.ToolTipText = ""
        Me.btnMatch08.UseVisualStyleBackColor = True
        '
        'btnMatch07
        '
        Me.btnMatch07.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnMatch07.Location = New System.Drawing.Point(854, 295)
        Me.btnMatch07.Name = "btnMatch07"
        Me.btnMatch07.Size = New System.Drawing.Size(44, 23)
        Me.btnMatch07.TabIndex = 17
        Me.btnMatch07.Text = "部分"
        Me.btnMatch07.ToolTipText = ""
        Me.btnMatch07.UseVisualStyleBackColor = True
        '
        'chkGaijiExist
        '
        Me.chkGaijiExist.AutoSize = True
        Me.chkGaijiExist.DBColumn = "chkGaijiExist"
        Me.chkGaijiExist.DBValue = ""
        Me.chkGaijiExist.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkGaijiExist.InitValue = False
        Me.chkGaijiExist.Location = New System.Drawing.Point(878, 262)
        Me.chkGaijiExist.Name = "chkGaijiExist"
        Me.chkGaijiExist.Size = New System.Drawing.Size(75, 22)
        Me.chkGaijiExist.TabIndex = 100
        Me.chkGaijiExist.Text = "外字あり"
        Me.chkGaijiExist.ToolTipText = ""
        Me.chkGaijiExist.UseVisualStyleBackColor = True
        Me.chkGaijiExist.Visible = False
        '
        'chkMatch06
        '
        Me.chkMatch06.AutoSize = True
        Me.chkMatch06.DBColumn = "lMatch11"
        Me.chkMatch06.DBValue = ""
        Me.chkMatch06.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkMatch06.InitValue = False
        Me.chkMatch06.Location = New System.Drawing.Point(846, 192)
        Me.chkMatch06.Name = "chkMatch06"
        Me.chkMatch06.Size = New System.Drawing.Size(111, 22)
        Me.chkMatch06.TabIndex = 99
        Me.chkMatch06.Text = "裏パターン一致"
        Me.chkMatch06.ToolTipText = ""
        Me.chkMatch06.UseVisualStyleBackColor = True
        Me.chkMatch06.Visible = False
        '
        'chkMatch11
        '
        Me.chkMatch11.AutoSize = True
        Me.chkMatch11.DBColumn = "lMatch5"
        Me.chkMatch11.DBValue = ""
        Me.chkMatch11.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkMatch11.InitValue = False
        Me.chkMatch11.Location = New System.Drawing.Point(866, 405)
        Me.chkMatch11.Name = "chkMatch11"
        Me.chkMatch11.Size = New System.Drawing.Size(87, 22)
        Me.chkMatch11.TabIndex = 93
        Me.chkMatch11.Text = "原稿５一致"
        Me.chkMatch11.ToolTipText = ""
        Me.chkMatch11.UseVisualStyleBackColor = True
        Me.chkMatch11.Visible = False
        '
        'chkMatch05
        '
        Me.chkMatch05.AutoSize = True
        Me.chkMatch05.DBColumn = "lMatch10"
        Me.chkMatch05.DBValue = ""
        Me.chkMatch05.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkMatch05.InitValue = False
        Me.chkMatch05.Location = New System.Drawing.Point(846, 168)
        Me.chkMatch05.Name = "chkMatch05"
        Me.chkMatch05.Size = New System.Drawing.Size(99, 22)
        Me.chkMatch05.TabIndex = 98
        Me.chkMatch05.Text = "裏分類２一致"
        Me.chkMatch05.ToolTipText = ""
        Me.chkMatch05.UseVisualStyleBackColor = True
        Me.chkMatch05.Visible = False
        '
        'chkMatch10
        '
        Me.chkMatch10.AutoSize = True
        Me.chkMatch10.DBColumn = "lMatch4"
        Me.chkMatch10.DBValue = ""
        Me.chkMatch10.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkMatch10.InitValue = False
        Me.chkMatch10.Location = New System.Drawing.Point(866, 377)
        Me.chkMatch10.Name = "chkMatch10"
        Me.chkMatch10.Size = New System.Drawing.Size(87, 22)
        Me.chkMatch10.TabIndex = 92
        Me.chkMatch10.Text = "原稿４一致"
        Me.chkMatch10.ToolTipText = ""
        Me.chkMatch10.UseVisualStyleBackColor = True
        Me.chkMatch10.Visible = False
        '
        'chkMatch04
        '
        Me.chkMatch04.AutoSize = True
        Me.chkMatch04.DBColumn = "lMatch9"
        Me.chkMatch04.DBValue = ""
        Me.chkMatch04.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkMatch04.InitValue = False
        Me.chkMatch04.Location = New System.Drawing.Point(846, 147)
        Me.chkMatch04.Name = "chkMatch04"
        Me.chkMatch04.Size = New System.Drawing.Size(99, 22)
        Me.chkMatch04.TabIndex = 97
        Me.chkMatch04.Text = "裏分類１一致"
        Me.chkMatch04.ToolTipText = ""
        Me.chkMatch04.UseVisualStyleBackColor = True
        Me.chkMatch04.Visible = False
        '
        'chkMatch09
        '
        Me.chkMatch09.AutoSize = True
        Me.chkMatch09.DBColumn = "lMatch3"
        Me.chkMatch09.DBValue = ""
        Me.chkMatch09.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkMatch09.InitValue = False
        Me.chkMatch09.Location = New System.Drawing.Point(866, 350)
        Me.chkMatch09.Name = "chkMatch09"
        Me.chkMatch09.Size = New System.Drawing.Size(87, 22)
        Me.chkMatch09.TabIndex = 91
        Me.chkMatch09.Text = "原稿３一致"
        Me.chkMatch09.ToolTipText = ""
        Me.chkMatch09.UseVisualStyleBackColor = True
        Me.chkMatch09.Visible = False
        '
        'chkMatch03
        '
        Me.chkMatch03.AutoSize = True
        Me.chkMatch03.DBColumn = "lMatch8"
        Me.chkMatch03.DBValue = ""
        Me.chkMatch03.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkMatch03.InitValue = False
        Me.chkMatch03.Location = New System.Drawing.Point(722, 192)
        Me.chkMatch03.Name = "chkMatch03"
        Me.chkMatch03.Size = New System.Drawing.Size(111, 22)
        Me.chkMatch03.TabIndex = 96
        Me.chkMatch03.Text = "表パターン一致"
        Me.chkMatch03.ToolTipText = ""
        Me.chkMatch03.UseVisualStyleBackColor = True
        Me.chkMatch03.Visible = False
        '
        'chkMatch08
        '
        Me.chkMatch08.AutoSize = True
        Me.chkMatch08.DBColumn = "lMatch2"
        Me.chkMatch08.DBValue = ""
        Me.chkMatch08.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkMatch08.InitValue = False
        Me.chkMatch08.Location = New System.Drawing.Point(866, 323)
        Me.chkMatch08.Name = "chkMatch08"
        Me.chkMatch08.Size = New System.Drawing.Size(87, 22)
        Me.chkMatch08.TabIndex = 90
        Me.chkMatch08.Text = "原稿２一致"
        Me.chkMatch08.ToolTipText = ""
        Me.chkMatch08.UseVisualStyleBackColor = True
        Me.chkMatch08.Visible = False
        '
        'chkMatch02
        '
        Me.chkMatch02.AutoSize = True
        Me.chkMatch02.DBColumn = "lMatch7"
        Me.chkMatch02.DBValue = ""
        Me.chkMatch02.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkMatch02.InitValue = False
        Me.chkMatch02.Location = New System.Drawing.Point(722, 168)
        Me.chkMatch02.Name = "chkMatch02"
        Me.chkMatch02.Size = New System.Drawing.Size(99, 22)
        Me.chkMatch02.TabIndex = 95
        Me.chkMatch02.Text = "表分類２一致"
        Me.chkMatch02.ToolTipText = ""
        Me.chkMatch02.UseVisualStyleBackColor = True
        Me.chkMatch02.Visible = False
        '
        'chkMatch07
        '
        Me.chkMatch07.AutoSize = True
        Me.chkMatch07.DBColumn = "lMatch1"
        Me.chkMatch07.DBValue = ""
        Me.chkMatch07.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkMatch07.InitValue = False
        Me.chkMatch07.Location = New System.Drawing.Point(866, 296)
        Me.chkMatch07.Name = "chkMatch07"
        Me.chkMatch07.Size = New System.Drawing.Size(87, 22)
        Me.chkMatch07.TabIndex = 89
        Me.chkMatch07.Text = "原稿１一致"
        Me.chkMatch07.ToolTipText = ""
        Me.chkMatch07.UseVisualStyleBackColor = True
        Me.chkMatch07.Visible = False
        '
        'chkMatch01
        '
        Me.chkMatch01.AutoSize = True
        Me.chkMatch01.DBColumn = "lMatch6"
        Me.chkMatch01.DBValue = ""
        Me.chkMatch01.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkMatch01.InitValue = False
        Me.chkMatch01.Location = New System.Drawing.Point(722, 147)
        Me.chkMatch01.Name = "chkMatch01"
        Me.chkMatch01.Size = New System.Drawing.Size(99, 22)
        Me.chkMatch01.TabIndex = 94
        Me.chkMatch01.Text = "表分類１一致"
        Me.chkMatch01.ToolTipText = ""
        Me.chkMatch01.UseVisualStyleBackColor = True
        Me.chkMatch01.Visible = False
        '
        'chkEmptyData5
        '
        Me.chkEmptyData5.AutoSize = True
        Me.chkEmptyData5.DBColumn = "chkEmptyData5"
        Me.chkEmptyData5.DBValue = ""
        Me.chkEmptyData5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkEmptyData5.InitValue = False
        Me.chkEmptyData5.Location = New System.Drawing.Point(728, 405)
        Me.chkEmptyData5.Name = "chkEmptyData5"
        Me.chkEmptyData5.Size = New System.Drawing.Size(75, 22)
        Me.chkEmptyData5.TabIndex = 32
        Me.chkEmptyData5.Text = "空を検索"
        Me.chkEmptyData5.ToolTipText = ""
        Me.chkEmptyData5.UseVisualStyleBackColor = True
        '
        'chkEmptyData4
        '
        Me.chkEmptyData4.AutoSize = True
        Me.chkEmptyData4.DBColumn = "chkEmptyData4"
        Me.chkEmptyData4.DBValue = ""
        Me.chkEmptyData4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkEmptyData4.InitValue = False
        Me.chkEmptyData4.Location = New System.Drawing.Point(728, 377)
        Me.chkEmptyData4.Name = "chkEmptyData4"
        Me.chkEmptyData4.Size = New System.Drawing.Size(75, 22)
        Me.chkEmptyData4.TabIndex = 28
        Me.chkEmptyData4.Text = "空を検索"
        Me.chkEmptyData4.ToolTipText = ""
        Me.chkEmptyData4.UseVisualStyleBackColor = True
        '
        'chkEmptyData3
        '
        Me.chkEmptyData3.AutoSize = True
        Me.chkEmptyData3.DBColumn = "chkEmptyData3"
        Me.chkEmptyData3.DBValue = ""
        Me.chkEmptyData3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkEmptyData3.InitValue = False
        Me.chkEmptyData3.Location = New System.Drawing.Point(728, 350)
        Me.chkEmptyData3.Name = "chkEmptyData3"
        Me.chkEmptyData3.Size = New System.Drawing.Size(75, 22)
        Me.chkEmptyData3.TabIndex = 24
        Me.chkEmptyData3.Text = "空を検索"
        Me.chkEmptyData3.ToolTipText = ""
        Me.chkEmptyData3.UseVisualStyleBackColor = True
        '
        'chkEmptyData2
        '
        Me.chkEmptyData2.AutoSize = True
        Me.chkEmptyData2.DBColumn = "chkEmptyData2"
        Me.chkEmptyData2.DBValue = ""
        Me.chkEmptyData2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkEmptyData2.InitValue = False
        Me.chkEmptyData2.Location = New System.Drawing.Point(728, 323)
        Me.chkEmptyData2.Name = "chkEmptyData2"
        Me.chkEmptyData2.Size = New System.Drawing.Size(75, 22)
        Me.chkEmptyData2.TabIndex = 20
        Me.chkEmptyData2.Text = "空を検索"
        Me.chkEmptyData2.ToolTipText = ""
        Me.chkEmptyData2.UseVisualStyleBackColor = True
        '
        'chkEmptyData1
        '
        Me.chkEmptyData1.AutoSize = True
        Me.chkEmptyData1.DBColumn = "chkEmptyData1"
        Me.chkEmptyData1.DBValue = ""
        Me.chkEmptyData1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkEmptyData1.InitValue = False
        Me.chkEmptyData1.Location = New System.Drawing.Point(728, 296)
        Me.chkEmptyData1.Name = "chkEmptyData1"
        Me.chkEmptyData1.Size = New System.Drawing.Size(75, 22)
        Me.chkEmptyData1.TabIndex = 16
        Me.chkEmptyData1.Text = "空を検索"
        Me.chkEmptyData1.ToolTipText = ""
        Me.chkEmptyData1.UseVisualStyleBackColor = True
        '
        'AecGroupBox6
        '
        Me.AecGroupBox6.Controls.Add(Me.btnMatch06)
        Me.AecGroupBox6.Controls.Add(Me.btnMatch05)
        Me.AecGroupBox6.Controls.Add(Me.btnMatch04)
        Me.AecGroupBox6.Controls.Add(Me.cbBunrui1U)
        Me.AecGroupBox6.Controls.Add(Me.cbBunrui2U)
        Me.AecGroupBox6.Controls.Add(Me.cbPatternU)
        Me.AecGroupBox6.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecGroupBox6.Location = New System.Drawing.Point(489, 24)
        Me.AecGroupBox6.Name = "AecGroupBox6"
        Me.AecGroupBox6.Size = New System.Drawing.Size(462, 113)
        Me.AecGroupBox6.TabIndex = 71
        Me.AecGroupBox6.TabStop = False
        Me.AecGroupBox6.Text = "うら　分類、パターン"
        Me.AecGroupBox6.ToolTipText = ""
        '
        'btnMatch06
        '
        Me.btnMatch06.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnMatch06.Location = New System.Drawing.Point(412, 81)
        Me.btnMatch06.Name = "btnMatch06"
        Me.btnMatch06.Size = New System.Drawing.Size(44, 23)
        Me.btnMatch06.TabIndex = 5
        Me.btnMatch06.Text = "部分"
        Me.btnMatch06.ToolTipText = ""
        Me.btnMatch06.UseVisualStyleBackColor = True
        '
        'btnMatch05
        '
        Me.btnMatch05.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnMatch05.Location = New System.Drawing.Point(412, 53)
        Me.btnMatch05.Name = "btnMatch05"
        Me.btnMatch05.Size = New System.Drawing.Size(44, 23)
        Me.btnMatch05.TabIndex = 3
        Me.btnMatch05.Text = "部分"
        Me.btnMatch05.ToolTipText = ""
        Me.btnMatch05.UseVisualStyleBackColor = True
        '
        'btnMatch04
        '
        Me.btnMatch04.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnMatch04.Location = New System.Drawing.Point(412, 25)
        Me.btnMatch04.Name = "btnMatch04"
        Me.btnMatch04.Size = New System.Drawing.Size(44, 23)
        Me.btnMatch04.TabIndex = 1
        Me.btnMatch04.Text = "部分"
        Me.btnMatch04.ToolTipText = ""
        Me.btnMatch04.UseVisualStyleBackColor = True
        '
        'cbBunrui1U
        '
        Me.cbBunrui1U.BorderColor = System.Drawing.Color.LightGray
        Me.cbBunrui1U.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbBunrui1U.BorderWidth = 1
        Me.cbBunrui1U.ColumnName = ""
        Me.cbBunrui1U.DBColumn = "ura_sBunrui1Name"
        Me.cbBunrui1U.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbBunrui1U.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbBunrui1U.FormattingEnabled = True
        Me.cbBunrui1U.InitValue = ""
        Me.cbBunrui1U.Location = New System.Drawing.Point(6, 24)
        Me.cbBunrui1U.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Initial
        Me.cbBunrui1U.Name = "cbBunrui1U"
        Me.cbBunrui1U.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Initial
        Me.cbBunrui1U.Size = New System.Drawing.Size(400, 26)
        Me.cbBunrui1U.TabIndex = 0
        Me.cbBunrui1U.ToolTipText = ""
        '
        'cbBunrui2U
        '
        Me.cbBunrui2U.BorderColor = System.Drawing.Color.LightGray
        Me.cbBunrui2U.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbBunrui2U.BorderWidth = 1
        Me.cbBunrui2U.ColumnName = ""
        Me.cbBunrui2U.DBColumn = "ura_sBunrui2Name"
        Me.cbBunrui2U.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbBunrui2U.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbBunrui2U.FormattingEnabled = True
        Me.cbBunrui2U.InitValue = ""
        Me.cbBunrui2U.Location = New System.Drawing.Point(6, 52)
        Me.cbBunrui2U.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Initial
        Me.cbBunrui2U.Name = "cbBunrui2U"
        Me.cbBunrui2U.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Initial
        Me.cbBunrui2U.Size = New System.Drawing.Size(400, 26)
        Me.cbBunrui2U.TabIndex = 2
        Me.cbBunrui2U.ToolTipText = ""
        '
        'cbPatternU
        '
        Me.cbPatternU.BorderColor = System.Drawing.Color.LightGray
        Me.cbPatternU.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbPatternU.BorderWidth = 1
        Me.cbPatternU.ColumnName = ""
        Me.cbPatternU.DBColumn = "ura_sPatternName"
        Me.cbPatternU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbPatternU.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbPatternU.FormattingEnabled = True
        Me.cbPatternU.InitValue = ""
        Me.cbPatternU.Location = New System.Drawing.Point(6, 80)
        Me.cbPatternU.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Initial
        Me.cbPatternU.Name = "cbPatternU"
        Me.cbPatternU.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Initial
        Me.cbPatternU.Size = New System.Drawing.Size(400, 26)
        Me.cbPatternU.TabIndex = 4
        Me.cbPatternU.ToolTipText = ""
        '
        'AecGroupBox5
        '
        Me.AecGroupBox5.Controls.Add(Me.btnMatch03)
        Me.AecGroupBox5.Controls.Add(Me.btnMatch02)
        Me.AecGroupBox5.Controls.Add(Me.btnMatch01)
        Me.AecGroupBox5.Controls.Add(Me.cbBunrui1O)
        Me.AecGroupBox5.Controls.Add(Me.cbBunrui2O)
        Me.AecGroupBox5.Controls.Add(Me.cbPatternO)
        Me.AecGroupBox5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecGroupBox5.Location = New System.Drawing.Point(17, 24)
        Me.AecGroupBox5.Name = "AecGroupBox5"
        Me.AecGroupBox5.Size = New System.Drawing.Size(462, 113)
        Me.AecGroupBox5.TabIndex = 70
        Me.AecGroupBox5.TabStop = False
        Me.AecGroupBox5.Text = "おもて　分類、パターン"
        Me.AecGroupBox5.ToolTipText = ""
        '
        'btnMatch03
        '
        Me.btnMatch03.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnMatch03.Location = New System.Drawing.Point(412, 81)
        Me.btnMatch03.Name = "btnMatch03"
        Me.btnMatch03.Size = New System.Drawing.Size(44, 23)
        Me.btnMatch03.TabIndex = 5
        Me.btnMatch03.Text = "部分"
        Me.btnMatch03.ToolTipText = ""
        Me.btnMatch03.UseVisualStyleBackColor = True
        '
        'btnMatch02
        '
        Me.btnMatch02.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnMatch02.Location = New System.Drawing.Point(412, 53)
        Me.btnMatch02.Name = "btnMatch02"
        Me.btnMatch02.Size = New System.Drawing.Size(44, 23)
        Me.btnMatch02.TabIndex = 3
        Me.btnMatch02.Text = "部分"
        Me.btnMatch02.ToolTipText = ""
        Me.btnMatch02.UseVisualStyleBackColor = True
        '
        'btnMatch01
        '
        Me.btnMatch01.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnMatch01.Location = New System.Drawing.Point(412, 25)
        Me.btnMatch01.Name = "btnMatch01"
        Me.btnMatch01.Size = New System.Drawing.Size(44, 23)
        Me.btnMatch01.TabIndex = 1
        Me.btnMatch01.Text = "部分"
        Me.btnMatch01.ToolTipText = ""
        Me.btnMatch01.UseVisualStyleBackColor = True
        '
        'cbBunrui1O
        '
        Me.cbBunrui1O.BorderColor = System.Drawing.Color.LightGray
        Me.cbBunrui1O.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbBunrui1O.BorderWidth = 1
        Me.cbBunrui1O.ColumnName = ""
        Me.cbBunrui1O.DBColumn = "sBunrui1Name"
        Me.cbBunrui1O.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbBunrui1O.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbBunrui1O.FormattingEnabled = True
        Me.cbBunrui1O.InitValue = ""
        Me.cbBunrui1O.Location = New System.Drawing.Point(6, 24)
        Me.cbBunrui1O.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Initial
        Me.cbBunrui1O.Name = "cbBunrui1O"
        Me.cbBunrui1O.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Initial
        Me.cbBunrui1O.Size = New System.Drawing.Size(400, 26)
        Me.cbBunrui1O.TabIndex = 0
        Me.cbBunrui1O.ToolTipText = ""
        '
        'cbBunrui2O
        '
        Me.cbBunrui2O.BorderColor = System.Drawing.Color.LightGray
        Me.cbBunrui2O.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbBunrui2O.BorderWidth = 1
        Me.cbBunrui2O.ColumnName = ""
        Me.cbBunrui2O.DBColumn = "sBunrui2Name"
        Me.cbBunrui2O.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbBunrui2O.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbBunrui2O.FormattingEnabled = True
        Me.cbBunrui2O.InitValue = ""
        Me.cbBunrui2O.Location = New System.Drawing.Point(6, 52)
        Me.cbBunrui2O.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Initial
        Me.cbBunrui2O.Name = "cbBunrui2O"
        Me.cbBunrui2O.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Initial
        Me.cbBunrui2O.Size = New System.Drawing.Size(400, 26)
        Me.cbBunrui2O.TabIndex = 2
        Me.cbBunrui2O.ToolTipText = ""
        '
        'cbPatternO
        '
        Me.cbPatternO.BorderColor = System.Drawing.Color.LightGray
        Me.cbPatternO.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbPatternO.BorderWidth = 1
        Me.cbPatternO.ColumnName = ""
        Me.cbPatternO.DBColumn = "sPatternName"
        Me.cbPatternO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbPatternO.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbPatternO.FormattingEnabled = True
        Me.cbPatternO.InitValue = ""
        Me.cbPatternO.Location = New System.Drawing.Point(6, 80)
        Me.cbPatternO.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Initial
        Me.cbPatternO.Name = "cbPatternO"
        Me.cbPatternO.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Initial
        Me.cbPatternO.Size = New System.Drawing.Size(400, 26)
        Me.cbPatternO.TabIndex = 4
        Me.cbPatternO.ToolTipText = ""
        '
        'gbSort
        '
        Me.gbSort.Controls.Add(Me.cbSort3)
        Me.gbSort.Controls.Add(Me.gbSort3)
        Me.gbSort.Controls.Add(Me.cbSort2)
        Me.gbSort.Controls.Add(Me.gbSort2)
        Me.gbSort.Controls.Add(Me.cbSort1)
        Me.gbSort.Controls.Add(Me.gbSort1)
        Me.gbSort.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbSort.Location = New System.Drawing.Point(12, 518)
        Me.gbSort.Name = "gbSort"
        Me.gbSort.Size = New System.Drawing.Size(359, 122)
        Me.gbSort.TabIndex = 71
        Me.gbSort.TabStop = False
        Me.gbSort.Text = "ソート順"
        Me.gbSort.ToolTipText = ""
        '
        'cbSort3
        '
        Me.cbSort3.BorderColor = System.Drawing.Color.LightGray
        Me.cbSort3.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbSort3.BorderWidth = 1
        Me.cbSort3.ColumnName = ""
        Me.cbSort3.DBColumn = "cbSort3"
        Me.cbSort3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSort3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSort3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbSort3.FormattingEnabled = True
        Me.cbSort3.InitValue = ""
        Me.cbSort3.Location = New System.Drawing.Point(17, 84)
        Me.cbSort3.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Initial
        Me.cbSort3.Name = "cbSort3"
        Me.cbSort3.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Initial
        Me.cbSort3.Size = New System.Drawing.Size(200, 26)
        Me.cbSort3.TabIndex = 2
        Me.cbSort3.ToolTipText = ""
        '
        'gbSort3
        '
        Me.gbSort3.Controls.Add(Me.rbSortAscend3)
        Me.gbSort3.Controls.Add(Me.rbSortDescend3)
        Me.gbSort3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbSort3.Location = New System.Drawing.Point(223, 78)
        Me.gbSort3.Name = "gbSort3"
        Me.gbSort3.Size = New System.Drawing.Size(122, 34)
        Me.gbSort3.TabIndex = 75
        Me.gbSort3.TabStop = False
        Me.gbSort3.ToolTipText = ""
        '
        'rbSortAscend3
        '
        Me.rbSortAscend3.AutoSize = True
        Me.rbSortAscend3.DBColumn = "lSort3"
        Me.rbSortAscend3.DBValue = "1"
        Me.rbSortAscend3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbSortAscend3.InitValue = False
        Me.rbSortAscend3.Location = New System.Drawing.Point(62, 10)
        Me.rbSortAscend3.Name = "rbSortAscend3"
        Me.rbSortAscend3.NotInitialize = False
        Me.rbSortAscend3.Size = New System.Drawing.Size(50, 22)
        Me.rbSortAscend3.TabIndex = 1
        Me.rbSortAscend3.TabStop = True
        Me.rbSortAscend3.Text = "昇順"
        Me.rbSortAscend3.ToolTipText = ""
        Me.rbSortAscend3.UseVisualStyleBackColor = True
        '
        'rbSortDescend3
        '
        Me.rbSortDescend3.AutoSize = True
        Me.rbSortDescend3.Checked = True
        Me.rbSortDescend3.DBColumn = "lSort3"
        Me.rbSortDescend3.DBValue = "0"
        Me.rbSortDescend3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbSortDescend3.InitValue = True
        Me.rbSortDescend3.Location = New System.Drawing.Point(6, 10)
        Me.rbSortDescend3.Name = "rbSortDescend3"
        Me.rbSortDescend3.NotInitialize = False
        Me.rbSortDescend3.Size = New System.Drawing.Size(50, 22)
        Me.rbSortDescend3.TabIndex = 0
        Me.rbSortDescend3.TabStop = True
        Me.rbSortDescend3.Text = "降順"
        Me.rbSortDescend3.ToolTipText = ""
        Me.rbSortDescend3.UseVisualStyleBackColor = True
        '
        'cbSort2
        '
        Me.cbSort2.BorderColor = System.Drawing.Color.LightGray
        Me.cbSort2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbSort2.BorderWidth = 1
        Me.cbSort2.ColumnName = ""
        Me.cbSort2.DBColumn = "cbSort2"
        Me.cbSort2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSort2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSort2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbSort2.FormattingEnabled = True
        Me.cbSort2.InitValue = ""
        Me.cbSort2.Location = New System.Drawing.Point(17, 51)
        Me.cbSort2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Initial
        Me.cbSort2.Name = "cbSort2"
        Me.cbSort2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Initial
        Me.cbSort2.Size = New System.Drawing.Size(200, 26)
        Me.cbSort2.TabIndex = 1
        Me.cbSort2.ToolTipText = ""
        '
        'gbSort2
        '
        Me.gbSort2.Controls.Add(Me.rbSortAscend2)
        Me.gbSort2.Controls.Add(Me.rbSortDescend2)
        Me.gbSort2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbSort2.Location = New System.Drawing.Point(223, 45)
        Me.gbSort2.Name = "gbSort2"
        Me.gbSort2.Size = New System.Drawing.Size(122, 34)
        Me.gbSort2.TabIndex = 73
        Me.gbSort2.TabStop = False
        Me.gbSort2.ToolTipText = ""
        '
        'rbSortAscend2
        '
        Me.rbSortAscend2.AutoSize = True
        Me.rbSortAscend2.DBColumn = "lSort2"
        Me.rbSortAscend2.DBValue = "1"
        Me.rbSortAscend2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbSortAscend2.InitValue = False
        Me.rbSortAscend2.Location = New System.Drawing.Point(62, 10)
        Me.rbSortAscend2.Name = "rbSortAscend2"
        Me.rbSortAscend2.NotInitialize = False
        Me.rbSortAscend2.Size = New System.Drawing.Size(50, 22)
        Me.rbSortAscend2.TabIndex = 1
        Me.rbSortAscend2.TabStop = True
        Me.rbSortAscend2.Text = "昇順"
        Me.rbSortAscend2.ToolTipText = ""
        Me.rbSortAscend2.UseVisualStyleBackColor = True
        '
        'rbSortDescend2
        '
        Me.rbSortDescend2.AutoSize = True
        Me.rbSortDescend2.Checked = True
        Me.rbSortDescend2.DBColumn = "lSort2"
        Me.rbSortDescend2.DBValue = "0"
        Me.rbSortDescend2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbSortDescend2.InitValue = True
        Me.rbSortDescend2.Location = New System.Drawing.Point(6, 10)
        Me.rbSortDescend2.Name = "rbSortDescend2"
        Me.rbSortDescend2.NotInitialize = False
        Me.rbSortDescend2.Size = New System.Drawing.Size(50, 22)
        Me.rbSortDescend2.TabIndex = 0
        Me.rbSortDescend2.TabStop = True
        Me.rbSortDescend2.Text = "降順"
        Me.rbSortDescend2.ToolTipText = ""
        Me.rbSortDescend2.UseVisualStyleBackColor = True
        '
        'cbSort1
        '
        Me.cbSort1.BorderColor = System.Drawing.Color.LightGray
        Me.cbSort1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbSort1.BorderWidth = 1
        Me.cbSort1.ColumnName = ""
        Me.cbSort1.DBColumn = "cbSort1"
        Me.cbSort1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSort1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSort1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbSort1.FormattingEnabled = True
        Me.cbSort1.InitValue = ""
        Me.cbSort1.Location = New System.Drawing.Point(17, 20)
        Me.cbSort1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Initial
        Me.cbSort1.Name = "cbSort1"
        Me.cbSort1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Initial
        Me.cbSort1.Size = New System.Drawing.Size(200, 26)
        Me.cbSort1.TabIndex = 0
        Me.cbSort1.ToolTipText = ""
        '
        'gbSort1
        '
        Me.gbSort1.Controls.Add(Me.rbSortAscend1)
        Me.gbSort1.Controls.Add(Me.rbSortDescend1)
        Me.gbSort1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbSort1.Location = New System.Drawing.Point(223, 12)
        Me.gbSort1.Name = "gbSort1"
        Me.gbSort1.Size = New System.Drawing.Size(122, 34)
        Me.gbSort1.TabIndex = 71
        Me.gbSort1.TabStop = False
        Me.gbSort1.ToolTipText = ""
        '
        'rbSortAscend1
        '
        Me.rbSortAscend1.AutoSize = True
        Me.rbSortAscend1.DBColumn = "lSort1"
        Me.rbSortAscend1.DBValue = "1"
        Me.rbSortAscend1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbSortAscend1.InitValue = False
        Me.rbSortAscend1.Location = New System.Drawing.Point(62, 10)
        Me.rbSortAscend1.Name = "rbSortAscend1"
        Me.rbSortAscend1.NotInitialize = False
        Me.rbSortAscend1.Size = New System.Drawing.Size(50, 22)
        Me.rbSortAscend1.TabIndex = 1
        Me.rbSortAscend1.TabStop = True
        Me.rbSortAscend1.Text = "昇順"
        Me.rbSortAscend1.ToolTipText = ""
        Me.rbSortAscend1.UseVisualStyleBackColor = True
        '
        'rbSortDescend1
        '
        Me.rbSortDescend1.AutoSize = True
        Me.rbSortDescend1.Checked = True
        Me.rbSortDescend1.DBColumn = "lSort1"
        Me.rbSortDescend1.DBValue = "0"
        Me.rbSortDescend1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbSortDescend1.InitValue = True
        Me.rbSortDescend1.Location = New System.Drawing.Point(6, 10)
        Me.rbSortDescend1.Name = "rbSortDescend1"
        Me.rbSortDescend1.NotInitialize = False
        Me.rbSortDescend1.Size = New System.Drawing.Size(50, 22)
        Me.rbSortDescend1.TabIndex = 0
        Me.rbSortDescend1.TabStop = True
        Me.rbSortDescend1.Text = "降順"
        Me.rbSortDescend1.ToolTipText = ""
        Me.rbSortDescend1.UseVisualStyleBackColor = True
        '
        'frmSearch_Normal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1004, 704)
        Me.Controls.Add(Me.gbSort)
        Me.Controls.Add(Me.gbSearch)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.pnMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearch_Normal"
        Me.ShowInTaskbar = False
        Me.Text = "検索"
        Me.pnFooter.ResumeLayout(False)
        Me.pnMenu.ResumeLayout(False)
        Me.gbSearch.ResumeLayout(False)
        Me.gbSearch.PerformLayout()
        Me.AecGroupBox6.ResumeLayout(False)
        Me.AecGroupBox5.ResumeLayout(False)
        Me.gbSort.ResumeLayout(False)
        Me.gbSort3.ResumeLayout(False)
        Me.gbSort3.PerformLayout()
        Me.gbSort2.ResumeLayout(False)
        Me.gbSort2.PerformLayout()
        Me.gbSort1.ResumeLayout(False)
        Me.gbSort1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
