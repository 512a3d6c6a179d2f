Partial Class frmGenkoInput
    Inherits AsysExtendControl.AefBase


    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        '
        txtRubiMei.DBColumn = "sRubiMei"
        Me.txtRubiMei.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtRubiMei.InitValue = Nothing
        Me.txtRubiMei.Location = New System.Drawing.Point(210, 0)
        Me.txtRubiMei.Name = "txtRubiMei"
        Me.txtRubiMei.NotInitialize = False
        Me.txtRubiMei.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.なし
        Me.txtRubiMei.Size = New System.Drawing.Size(200, 25)
        Me.txtRubiMei.String_Type = AsysExtendControl.AecTextBox.emStringType.文字列
        Me.txtRubiMei.TabIndex = 1
        Me.txtRubiMei.ToolTipText = Nothing
        '
        'txtRubiSei
        '
        txtRubiSei.BorderStyle = BorderStyle.FixedSingle
        txtRubiSei.ColumnName = ""
        txtRubiSei.CustomBorderColor = Color.LightGray
        txtRubiSei.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.日付
        txtRubiSei.DBColumn = "sRubiSei"
        txtRubiSei.Font = New Font("メイリオ", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        txtRubiSei.InitValue = Nothing
        txtRubiSei.Location = New Point(0, 0)
        txtRubiSei.Name = "txtRubiSei"
        txtRubiSei.NotInitialize = False
        txtRubiSei.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.なし
        txtRubiSei.Size = New Size(200, 25)
        txtRubiSei.String_Type = AsysExtendControl.AecTextBox.emStringType.文字列
        txtRubiSei.TabIndex = 0
        txtRubiSei.ToolTipText = Nothing
        '
        'btnEdit
        '
        btnEdit.Font = New Font("メイリオ", 9F)
        btnEdit.Location = New Point(611, 67)
        btnEdit.Name = "btnEdit"
        btnEdit.Size = New Size(52, 23)
        btnEdit.TabIndex = 6
        btnEdit.Text = "編集"
        btnEdit.ToolTipText = Nothing
        btnEdit.UseVisualStyleBackColor = True
        '
        'txtRubiWidth
        '
        txtRubiWidth.BorderStyle = BorderStyle.FixedSingle
        txtRubiWidth.ColumnName = ""
        txtRubiWidth.CustomBorderColor = Color.FromArgb(CByte(171), CByte(173), CByte(179))
        txtRubiWidth.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.日付
        txtRubiWidth.DBColumn = ""
        txtRubiWidth.Font = New Font("メイリオ", 9F)
        txtRubiWidth.InitValue = Nothing
        txtRubiWidth.Location = New Point(613, 349)
        txtRubiWidth.Name = "txtRubiWidth"
        txtRubiWidth.NotInitialize = False
        txtRubiWidth.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.なし
        txtRubiWidth.Size = New Size(50, 25)
        txtRubiWidth.String_Type = AsysExtendControl.AecTextBox.emStringType.数値
        txtRubiWidth.TabIndex = 28
        txtRubiWidth.ToolTipText = Nothing
        '
        'lblRubiWidth
        '
        lblRubiWidth.AutoSize = True
        lblRubiWidth.DBColumn = Nothing
        lblRubiWidth.Font = New Font("メイリオ", 9F)
        lblRubiWidth.Location = New Point(570, 352)
        lblRubiWidth.Name = "lblRubiWidth"
        lblRubiWidth.Size = New Size(42, 18)
        lblRubiWidth.TabIndex = 27
        lblRubiWidth.Text = "幅(%)"
        lblRubiWidth.ToolTipText = Nothing
        '
        'chkJidori
        '
        chkJidori.AutoSize = True
        chkJidori.DBColumn = "lJidori"
        chkJidori.DBValue = "1"
        chkJidori.Font = New Font("メイリオ", 9F)
        chkJidori.InitValue = False
        chkJidori.Location = New Point(600, 406)
        chkJidori.Name = "chkJidori"
        chkJidori.Size = New Size(87, 22)
        chkJidori.TabIndex = 34
        chkJidori.Text = "字取り無効"
        chkJidori.ToolTipText = Nothing
        chkJidori.UseVisualStyleBackColor = True
        '
        'chkNameOut
        '
        chkNameOut.AutoSize = True
        chkNameOut.DBColumn = "lNameOut"
        chkNameOut.DBValue = "1"
        chkNameOut.Font = New Font("メイリオ", 9F)
        chkNameOut.InitValue = False
        chkNameOut.Location = New Point(529, 406)
        chkNameOut.Name = "chkNameOut"
        chkNameOut.Size = New Size(75, 22)
        chkNameOut.TabIndex = 33
        chkNameOut.Text = "氏名出力"
        chkNameOut.ToolTipText = Nothing
        chkNameOut.UseVisualStyleBackColor = True
        '
        'lblURL
        '
        lblURL.AutoSize = True
        lblURL.DBColumn = Nothing
        lblURL.Font = New Font("メイリオ", 9F)
        lblURL.Location = New Point(64, 519)
        lblURL.Name = "lblURL"
        lblURL.Size = New Size(32, 18)
        lblURL.TabIndex = 41
        lblURL.Text = "URL"
        lblURL.ToolTipText = Nothing
        '
        'lblEmail3
        '
        lblEmail3.AutoSize = True
        lblEmail3.DBColumn = Nothing
        lblEmail3.Font = New Font("メイリオ", 9F)
        lblEmail3.Location = New Point(78, 492)
        lblEmail3.Name = "lblEmail3"
        lblEmail3.Size = New Size(20, 18)
        lblEmail3.TabIndex = 39
        lblEmail3.Text = "３"
        lblEmail3.ToolTipText = Nothing
        '
        'lblEmail2
        '
        lblEmail2.AutoSize = True
        lblEmail2.DBColumn = Nothing
        lblEmail2.Font = New Font("メイリオ", 9F)
        lblEmail2.Location = New Point(78, 465)
        lblEmail2.Name = "lblEmail2"
        lblEmail2.Size = New Size(20, 18)
        lblEmail2.TabIndex = 37
        lblEmail2.Text = "２"
        lblEmail2.ToolTipText = Nothing
        '
        'lblEmail1
        '
        lblEmail1.AutoSize = True
        lblEmail1.DBColumn = Nothing
        lblEmail1.Font = New Font("メイリオ", 9F)
        lblEmail1.Location = New Point(42, 438)
        lblEmail1.Name = "lblEmail1"
        lblEmail1.Size = New Size(55, 18)
        lblEmail1.TabIndex = 35
        lblEmail1.Text = "E-Mail１"
        lblEmail1.ToolTipText = Nothing
        '
        'lblKeitai3
        '
        lblKeitai3.AutoSize = True
        lblKeitai3.DBColumn = Nothing
        lblKeitai3.Font = New Font("メイリオ", 9F)
        lblKeitai3.Location = New Point(477, 547)
        lblKeitai3.Name = "lblKeitai3"
        lblKeitai3.Size = New Size(20, 18)
        lblKeitai3.TabIndex = 47
        lblKeitai3.Text = "３"
        lblKeitai3.ToolTipText = Nothing
        '
        'lblKeitai2
        '
        lblKeitai2.AutoSize = True
        lblKeitai2.DBColumn = Nothing
        lblKeitai2.Font = New Font("メイリオ", 9F)
        lblKeitai2.Location = New Point(287, 547)
        lblKeitai2.Name = "lblKeitai2"
        lblKeitai2.Size = New Size(20, 18)
        lblKeitai2.TabIndex = 45
        lblKeitai2.Text = "２"
        lblKeitai2.ToolTipText = Nothing
        '
        'lblKeitai1
        '
        lblKeitai1.AutoSize = True
        lblKeitai1.DBColumn = Nothing
        lblKeitai1.Font = New Font("メイリオ", 9F)
        lblKeitai1.Location = New Point(30, 546)
        lblKeitai1.Name = "lblKeitai1"
        lblKeitai1.Size = New Size(68, 18)
        lblKeitai1.TabIndex = 43
        lblKeitai1.Text = "携帯番号１"
        lblKeitai1.ToolTipText = Nothing
        '
        'lblRubi
        '
        lblRubi.AutoSize = True
        lblRubi.DBColumn = Nothing
        lblRubi.Font = New Font("メイリオ", 9F)
        lblRubi.Location = New Point(64, 378)
        lblRubi.Name = "lblRubi"
        lblRubi.Size = New Size(32, 18)
        lblRubi.TabIndex = 29
        lblRubi.Text = "ルビ"
        lblRubi.ToolTipText = Nothing
        '
        'lblRubiType
        '
        lblRubiType.AutoSize = True
        lblRubiType.DBColumn = Nothing
        lblRubiType.Font = New Font("メイリオ", 9F)
        lblRubiType.Location = New Point(40, 351)
        lblRubiType.Name = "lblRubiType"
        lblRubiType.Size = New Size(56, 18)
        lblRubiType.TabIndex = 25
        lblRubiType.Text = "ルビ種別"
        lblRubiType.ToolTipText = Nothing
        '
        'cbRubiType
        '
        cbRubiType.BorderColor = Color.LightGray
        cbRubiType.BorderStyle = ButtonBorderStyle.Solid
        cbRubiType.BorderWidth = 1
        cbRubiType.ColumnName = ""
        cbRubiType.DBColumn = "sRubiType"
        cbRubiType.DropDownStyle = ComboBoxStyle.DropDownList
        cbRubiType.FlatStyle = FlatStyle.Flat
        cbRubiType.Font = New Font("メイリオ", 9F)
        cbRubiType.FormattingEnabled = True
        cbRubiType.InitValue = ""
        cbRubiType.Location = New Point(113, 348)
        cbRubiType.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbRubiType.Name = "cbRubiType"
        cbRubiType.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbRubiType.Size = New Size(449, 26)
        cbRubiType.TabIndex = 26
        cbRubiType.ToolTipText = Nothing
        '
        'cbSikakuNm2
        '
        cbSikakuNm2.BorderColor = Color.LightGray
        cbSikakuNm2.BorderStyle = ButtonBorderStyle.Solid
        cbSikakuNm2.BorderWidth = 1
        cbSikakuNm2.ColumnName = ""
        cbSikakuNm2.DBColumn = "sSikakuNm2"
        cbSikakuNm2.FlatStyle = FlatStyle.Flat
        cbSikakuNm2.Font = New Font("メイリオ", 9F)
        cbSikakuNm2.FormattingEnabled = True
        cbSikakuNm2.InitValue = Nothing
        cbSikakuNm2.Location = New Point(113, 318)
        cbSikakuNm2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbSikakuNm2.Name = "cbSikakuNm2"
        cbSikakuNm2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbSikakuNm2.Size = New Size(550, 26)
        cbSikakuNm2.TabIndex = 24
        cbSikakuNm2.ToolTipText = Nothing
        '
        'cbSikakuNm1
        '
        cbSikakuNm1.BorderColor = Color.LightGray
        cbSikakuNm1.BorderStyle = ButtonBorderStyle.Solid
        cbSikakuNm1.BorderWidth = 1
        cbSikakuNm1.ColumnName = ""
        cbSikakuNm1.DBColumn = "sSikakuNm1"
        cbSikakuNm1.FlatStyle = FlatStyle.Flat
        cbSikakuNm1.Font = New Font("メイリオ", 9F)
        cbSikakuNm1.FormattingEnabled = True
        cbSikakuNm1.InitValue = Nothing
        cbSikakuNm1.Location = New Point(113, 290)
        cbSikakuNm1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbSikakuNm1.Name = "cbSikakuNm1"
        cbSikakuNm1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbSikakuNm1.Size = New Size(550, 26)
        cbSikakuNm1.TabIndex = 22
        cbSikakuNm1.ToolTipText = Nothing
        '
        'cbYakuNm2
        '
        cbYakuNm2.BorderColor = Color.LightGray
        cbYakuNm2.BorderStyle = ButtonBorderStyle.Solid
        cbYakuNm2.BorderWidth = 1
        cbYakuNm2.ColumnName = ""
        cbYakuNm2.DBColumn = "sYakuNm2"
        cbYakuNm2.FlatStyle = FlatStyle.Flat
        cbYakuNm2.Font = New Font("メイリオ", 9F)
        cbYakuNm2.FormattingEnabled = True
        cbYakuNm2.InitValue = Nothing
        cbYakuNm2.Location = New Point(113, 262)
        cbYakuNm2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbYakuNm2.Name = "cbYakuNm2"
        cbYakuNm2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbYakuNm2.Size = New Size(550, 26)
        cbYakuNm2.TabIndex = 20
        cbYakuNm2.ToolTipText = Nothing
        '
        'cbYakuNm1
        '
        cbYakuNm1.BorderColor = Color.LightGray
        cbYakuNm1.BorderStyle = ButtonBorderStyle.Solid
        cbYakuNm1.BorderWidth = 1
        cbYakuNm1.ColumnName = ""
        cbYakuNm1.DBColumn = "sYakuNm1"
        cbYakuNm1.FlatStyle = FlatStyle.Flat
        cbYakuNm1.Font = New Font("メイリオ", 9F)
        cbYakuNm1.FormattingEnabled = True
        cbYakuNm1.InitValue = Nothing
        cbYakuNm1.Location = New Point(113, 234)
        cbYakuNm1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbYakuNm1.Name = "cbYakuNm1"
        cbYakuNm1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbYakuNm1.Size = New Size(550, 26)
        cbYakuNm1.TabIndex = 18
        cbYakuNm1.ToolTipText = Nothing
        '
        'cbBusyoNm3
        '
        cbBusyoNm3.BorderColor = Color.LightGray
        cbBusyoNm3.BorderStyle = ButtonBorderStyle.Solid
        cbBusyoNm3.BorderWidth = 1
        cbBusyoNm3.ColumnName = ""
        cbBusyoNm3.DBColumn = "sBusyoNm3"
        cbBusyoNm3.FlatStyle = FlatStyle.Flat
        cbBusyoNm3.Font = New Font("メイリオ", 9F)
        cbBusyoNm3.FormattingEnabled = True
        cbBusyoNm3.InitValue = Nothing
        cbBusyoNm3.Location = New Point(113, 206)
        cbBusyoNm3.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbBusyoNm3.Name = "cbBusyoNm3"
        cbBusyoNm3.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbBusyoNm3.Size = New Size(550, 26)
        cbBusyoNm3.TabIndex = 16
        cbBusyoNm3.ToolTipText = Nothing
        '
        'cbBusyoNm2
        '
        cbBusyoNm2.BorderColor = Color.LightGray
        cbBusyoNm2.BorderStyle = ButtonBorderStyle.Solid
        cbBusyoNm2.BorderWidth = 1
        cbBusyoNm2.ColumnName = ""
        cbBusyoNm2.DBColumn = "sBusyoNm2"
        cbBusyoNm2.FlatStyle = FlatStyle.Flat
        cbBusyoNm2.Font = New Font("メイリオ", 9F)
        cbBusyoNm2.FormattingEnabled = True
        cbBusyoNm2.InitValue = Nothing
        cbBusyoNm2.Location = New Point(113, 178)
        cbBusyoNm2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbBusyoNm2.Name = "cbBusyoNm2"
        cbBusyoNm2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbBusyoNm2.Size = New Size(550, 26)
        cbBusyoNm2.TabIndex = 14
        cbBusyoNm2.ToolTipText = Nothing
        '
        'cbBusyoNm1
        '
        cbBusyoNm1.BorderColor = Color.LightGray
        cbBusyoNm1.BorderStyle = ButtonBorderStyle.Solid
        cbBusyoNm1.BorderWidth = 1
        cbBusyoNm1.ColumnName = ""
        cbBusyoNm1.DBColumn = "sBusyoNm1"
        cbBusyoNm1.FlatStyle = FlatStyle.Flat
        cbBusyoNm1.Font = New Font("メイリオ", 9F)
        cbBusyoNm1.FormattingEnabled = True
        cbBusyoNm1.InitValue = Nothing
        cbBusyoNm1.Location = New Point(113, 150)
        cbBusyoNm1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbBusyoNm1.Name = "cbBusyoNm1"
        cbBusyoNm1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbBusyoNm1.Size = New Size(550, 26)
        cbBusyoNm1.TabIndex = 12
        cbBusyoNm1.ToolTipText = Nothing
        '
        'lblShikakuNm2
        '
        lblShikakuNm2.AutoSize = True
        lblShikakuNm2.DBColumn = "sSikakuNm2"
        lblShikakuNm2.Font = New Font("メイリオ", 9F)
        lblShikakuNm2.Location = New Point(77, 321)
        lblShikakuNm2.Name = "lblShikakuNm2"
        lblShikakuNm2.Size = New Size(20, 18)
        lblShikakuNm2.TabIndex = 23
        lblShikakuNm2.Text = "２"
        lblShikakuNm2.ToolTipText = Nothing
        '
        'lblYakuNm2
        '
        lblYakuNm2.AutoSize = True
        lblYakuNm2.DBColumn = "sYakuNm2"
        lblYakuNm2.Font = New Font("メイリオ", 9F)
        lblYakuNm2.Location = New Point(77, 265)
        lblYakuNm2.Name = "lblYakuNm2"
        lblYakuNm2.Size = New Size(20, 18)
        lblYakuNm2.TabIndex = 19
        lblYakuNm2.Text = "２"
        lblYakuNm2.ToolTipText = Nothing
        '
        'lblBusyoNm3
        '
        lblBusyoNm3.AutoSize = True
        lblBusyoNm3.DBColumn = "sBusyoNm3"
        lblBusyoNm3.Font = New Font("メイリオ", 9F)
        lblBusyoNm3.Location = New Point(77, 209)
        lblBusyoNm3.Name = "lblBusyoNm3"
        lblBusyoNm3.Size = New Size(20, 18)
        lblBusyoNm3.TabIndex = 15
        lblBusyoNm3.Text = "３"
        lblBusyoNm3.ToolTipText = Nothing
        '
        'lblBusyoNm2
        '
        lblBusyoNm2.AutoSize = True
        lblBusyoNm2.DBColumn = "sBusyoNm2"
        lblBusyoNm2.Font = New Font("メイリオ", 9F)
        lblBusyoNm2.Location = New Point(77, 181)
        lblBusyoNm2.Name = "lblBusyoNm2"
        lblBusyoNm2.Size = New Size(20, 18)
        lblBusyoNm2.TabIndex = 13
        lblBusyoNm2.Text = "２"
        lblBusyoNm2.ToolTipText = Nothing
        '
        'cbSosikiNm
        '
        cbSosikiNm.BorderColor = Color.LightGray
        cbSosikiNm.BorderStyle = ButtonBorderStyle.Solid
        cbSosikiNm.BorderWidth = 1
        cbSosikiNm.ColumnName = ""
        cbSosikiNm.DBColumn = "sSosikiNm"
        cbSosikiNm.FlatStyle = FlatStyle.Flat
        cbSosikiNm.Font = New Font("メイリオ", 9F)
        cbSosikiNm.FormattingEnabled = True
        cbSosikiNm.InitValue = Nothing
        cbSosikiNm.Location = New Point(113, 122)
        cbSosikiNm.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbSosikiNm.Name = "cbSosikiNm"
        cbSosikiNm.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbSosikiNm.Size = New Size(550, 26)
        cbSosikiNm.TabIndex = 10
        cbSosikiNm.ToolTipText = Nothing
        '
        'lblSosikiNm
        '
        lblSosikiNm.AutoSize = True
        lblSosikiNm.DBColumn = "sSosikiNm"
        lblSosikiNm.Font = New Font("メイリオ", 9F)
        lblSosikiNm.Location = New Point(52, 125)
        lblSosikiNm.Name = "lblSosikiNm"
        lblSosikiNm.Size = New Size(44, 18)
        lblSosikiNm.TabIndex = 9
        lblSosikiNm.Text = "組織名"
        lblSosikiNm.ToolTipText = Nothing
        '
        'cbPattern
        '
        cbPattern.BorderColor = Color.LightGray
        cbPattern.BorderStyle = ButtonBorderStyle.Solid
        cbPattern.BorderWidth = 1
        cbPattern.ColumnName = "パターン"
        cbPattern.DBColumn = "lPatternID"
        cbPattern.DropDownStyle = ComboBoxStyle.DropDownList
        cbPattern.FlatStyle = FlatStyle.Flat
        cbPattern.Font = New Font("メイリオ", 9F)
        cbPattern.FormattingEnabled = True
        cbPattern.InitValue = Nothing
        cbPattern.Location = New Point(113, 66)
        cbPattern.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.選択項目がない場合のみ有効
        cbPattern.Name = "cbPattern"
        cbPattern.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.入力
        cbPattern.Size = New Size(491, 26)
        cbPattern.TabIndex = 5
        cbPattern.ToolTipText = Nothing
        '
        'lblPattern
        '
        lblPattern.AutoSize = True
        lblPattern.DBColumn = Nothing
        lblPattern.Font = New Font("メイリオ", 9F)
        lblPattern.Location = New Point(41, 69)
        lblPattern.Name = "lblPattern"
        lblPattern.Size = New Size(56, 18)
        lblPattern.TabIndex = 4
        lblPattern.Text = "パターン"
        lblPattern.ToolTipText = Nothing
        '
        'cbBunrui1
        '
        cbBunrui1.BackColor = SystemColors.Window
        cbBunrui1.BorderColor = Color.LightGray
        cbBunrui1.BorderStyle = ButtonBorderStyle.Solid
        cbBunrui1.BorderWidth = 1
        cbBunrui1.ColumnName = "分類１"
        cbBunrui1.DBColumn = "lBunrui1ID"
        cbBunrui1.DropDownStyle = ComboBoxStyle.DropDownList
        cbBunrui1.FlatStyle = FlatStyle.Flat
        cbBunrui1.Font = New Font("メイリオ", 9F)
        cbBunrui1.ForeColor = SystemColors.WindowText
        cbBunrui1.FormattingEnabled = True
        cbBunrui1.InitValue = Nothing
        cbBunrui1.Location = New Point(113, 10)
        cbBunrui1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.選択項目がない場合のみ有効
        cbBunrui1.Name = "cbBunrui1"
        cbBunrui1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.入力
        cbBunrui1.Size = New Size(550, 26)
        cbBunrui1.TabIndex = 1
        cbBunrui1.ToolTipText = Nothing
        '
        'cbBunrui2
        '
        cbBunrui2.BorderColor = Color.LightGray
        cbBunrui2.BorderStyle = ButtonBorderStyle.Solid
        cbBunrui2.BorderWidth = 1
        cbBunrui2.ColumnName = ""
        cbBunrui2.DBColumn = "lBunrui2ID"
        cbBunrui2.DropDownStyle = ComboBoxStyle.DropDownList
        cbBunrui2.FlatStyle = FlatStyle.Flat
        cbBunrui2.Font = New Font("メイリオ", 9F)
        cbBunrui2.ForeColor = SystemColors.WindowText
        cbBunrui2.FormattingEnabled = True
        cbBunrui2.InitValue = Nothing
        cbBunrui2.Location = New Point(113, 38)
        cbBunrui2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.選択項目がない場合のみ有効
        cbBunrui2.Name = "cbBunrui2"
        cbBunrui2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbBunrui2.Size = New Size(550, 26)
        cbBunrui2.TabIndex = 3
        cbBunrui2.ToolTipText = Nothing
        '
        'lblBunrui2
        '
        lblBunrui2.AutoSize = True
        lblBunrui2.DBColumn = Nothing
        lblBunrui2.Font = New Font("メイリオ", 9F)
        lblBunrui2.Location = New Point(77, 41)
        lblBunrui2.Name = "lblBunrui2"
        lblBunrui2.Size = New Size(20, 18)
        lblBunrui2.TabIndex = 2
        lblBunrui2.Text = "２"
        lblBunrui2.ToolTipText = Nothing
        '
        'lblBunrui1
        '
        lblBunrui1.AutoSize = True
        lblBunrui1.DBColumn = Nothing
        lblBunrui1.Font = New Font("メイリオ", 9F)
        lblBunrui1.Location = New Point(53, 13)
        lblBunrui1.Name = "lblBunrui1"
        lblBunrui1.Size = New Size(44, 18)
        lblBunrui1.TabIndex = 0
        lblBunrui1.Text = "分類１"
        lblBunrui1.ToolTipText = Nothing
        '
        'tbAddress
        '
        tbAddress.BackColor = Color.WhiteSmoke
        tbAddress.Controls.Add(cbTelFaxF3)
        tbAddress.Controls.Add(cbTelFaxE3)
        tbAddress.Controls.Add(cbTelFaxD3)
        tbAddress.Controls.Add(cbFax3)
        tbAddress.Controls.Add(cbTelB3)
        tbAddress.Controls.Add(cbTelA3)
        tbAddress.Controls.Add(cbTelFaxF2)
        tbAddress.Controls.Add(cbTelFaxE2)
        tbAddress.Controls.Add(cbTelFaxD2)
        tbAddress.Controls.Add(cbFax2)
        tbAddress.Controls.Add(cbTelB2)
        tbAddress.Controls.Add(cbTelA2)
        tbAddress.Controls.Add(cbTelFaxF1)
        tbAddress.Controls.Add(cbTelFaxE1)
        tbAddress.Controls.Add(cbFax1)
        tbAddress.Controls.Add(cbTelB1)
        tbAddress.Controls.Add(cbTelFaxD1)
        tbAddress.Controls.Add(cbTelA1)
        tbAddress.Controls.Add(cbYubin3)
        tbAddress.Controls.Add(lstZipCode3)
        tbAddress.Controls.Add(cbAddressC3)
        tbAddress.Controls.Add(cbAddressB3)
        tbAddress.Controls.Add(cbAddressA3)
        tbAddress.Controls.Add(cbAddressNm3)
        tbAddress.Controls.Add(cbYubin2)
        tbAddress.Controls.Add(lstZipCode2)
        tbAddress.Controls.Add(cbAddressC2)
        tbAddress.Controls.Add(cbAddressB2)
        tbAddress.Controls.Add(cbAddressA2)
        tbAddress.Controls.Add(cbAddressNm2)
        tbAddress.Controls.Add(cbYubin1)
        tbAddress.Controls.Add(lstZipCode1)
        tbAddress.Controls.Add(cbAddressC1)
        tbAddress.Controls.Add(cbAddressB1)
        tbAddress.Controls.Add(cbAddressA1)
        tbAddress.Controls.Add(cbAddressNm1)
        tbAddress.Controls.Add(btnZipCode3)
        tbAddress.Controls.Add(btnZipCode2)
        tbAddress.Controls.Add(btnZipCode1)
        tbAddress.Controls.Add(lblTelFax3_6)
        tbAddress.Controls.Add(lblTelFax3_5)
        tbAddress.Controls.Add(lblTelFax3_4)
        tbAddress.Controls.Add(lblTelFax3_3)
        tbAddress.Controls.Add(lblTelFax3_2)
        tbAddress.Controls.Add(lblTelFax3_1)
        tbAddress.Controls.Add(lblAdd3_3)
        tbAddress.Controls.Add(lblAdd3_2)
        tbAddress.Controls.Add(lblAdd3_1)
        tbAddress.Controls.Add(lblYubin3)
        tbAddress.Controls.Add(lblAddressNm3)
        tbAddress.Controls.Add(lblTelFax2_6)
        tbAddress.Controls.Add(lblTelFax2_5)
        tbAddress.Controls.Add(lblTelFax2_4)
        tbAddress.Controls.Add(lblTelFax2_3)
        tbAddress.Controls.Add(lblTelFax2_2)
        tbAddress.Controls.Add(lblTelFax2_1)
        tbAddress.Controls.Add(lblAdd2_3)
        tbAddress.Controls.Add(lblAdd2_2)
        tbAddress.Controls.Add(lblAdd2_1)
        tbAddress.Controls.Add(lblYubin2)
        tbAddress.Controls.Add(lblAddressNm2)
        tbAddress.Controls.Add(lblTelFax1_6)
        tbAddress.Controls.Add(lblTelFax1_5)
        tbAddress.Controls.Add(lblTelFax1_4)
        tbAddress.Controls.Add(lblTelFax1_3)
        tbAddress.Controls.Add(lblTelFax1_2)
        tbAddress.Controls.Add(lblTelFax1_1)
        tbAddress.Controls.Add(lblAdd1_3)
        tbAddress.Controls.Add(lblAdd1_2)
        tbAddress.Controls.Add(lblAdd1_1)
        tbAddress.Controls.Add(lblYubin1)
        tbAddress.Controls.Add(lblAddressNm1)
        tbAddress.Location = New Point(4, 27)
        tbAddress.Name = "tbAddress"
        tbAddress.Padding = New Padding(3)
        tbAddress.Size = New Size(717, 594)
        tbAddress.TabIndex = 1
        tbAddress.Text = "住所"
        '
        'cbTelFaxF3
        '
        cbTelFaxF3.BorderColor = Color.LightGray
        cbTelFaxF3.BorderStyle = ButtonBorderStyle.Solid
        cbTelFaxF3.BorderWidth = 1
        cbTelFaxF3.ColumnName = ""
        cbTelFaxF3.DBColumn = "sTelFaxF3"
        cbTelFaxF3.FlatStyle = FlatStyle.Flat
        cbTelFaxF3.Font = New Font("メイリオ", 9F)
        cbTelFaxF3.FormattingEnabled = True
        cbTelFaxF3.InitValue = Nothing
        cbTelFaxF3.Location = New Point(493, 563)
        cbTelFaxF3.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbTelFaxF3.Name = "cbTelFaxF3"
        cbTelFaxF3.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbTelFaxF3.Size = New Size(170, 26)
        cbTelFaxF3.TabIndex = 71
        cbTelFaxF3.ToolTipText = Nothing
        '
        'cbTelFaxE3
        '
        cbTelFaxE3.BorderColor = Color.LightGray
        cbTelFaxE3.BorderStyle = ButtonBorderStyle.Solid
        cbTelFaxE3.BorderWidth = 1
        cbTelFaxE3.ColumnName = ""
        cbTelFaxE3.DBColumn = "sTelFaxE3"
        cbTelFaxE3.FlatStyle = FlatStyle.Flat
        cbTelFaxE3.Font = New Font("メイリオ", 9F)
        cbTelFaxE3.FormattingEnabled = True
        cbTelFaxE3.InitValue = Nothing
        cbTelFaxE3.Location = New Point(303, 563)
        cbTelFaxE3.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbTelFaxE3.Name = "cbTelFaxE3"
        cbTelFaxE3.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbTelFaxE3.Size = New Size(170, 26)
        cbTelFaxE3.TabIndex = 69
        cbTelFaxE3.ToolTipText = Nothing
        '
        'cbTelFaxD3
        '
        cbTelFaxD3.BorderColor = Color.LightGray
        cbTelFaxD3.BorderStyle = ButtonBorderStyle.Solid
        cbTelFaxD3.BorderWidth = 1
        cbTelFaxD3.ColumnName = ""
        cbTelFaxD3.DBColumn = "sTelFaxD3"
        cbTelFaxD3.FlatStyle = FlatStyle.Flat
        cbTelFaxD3.Font = New Font("メイリオ", 9F)
        cbTelFaxD3.FormattingEnabled = True
        cbTelFaxD3.InitValue = Nothing
        cbTelFaxD3.Location = New Point(113, 563)
        cbTelFaxD3.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbTelFaxD3.Name = "cbTelFaxD3"
        cbTelFaxD3.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbTelFaxD3.Size = New Size(170, 26)
        cbTelFaxD3.TabIndex = 67
        cbTelFaxD3.ToolTipText = Nothing
        '
        'cbFax3
        '
        cbFax3.BorderColor = Color.LightGray
        cbFax3.BorderStyle = ButtonBorderStyle.Solid
        cbFax3.BorderWidth = 1
        cbFax3.ColumnName = ""
        cbFax3.DBColumn = "sFax3"
        cbFax3.FlatStyle = FlatStyle.Flat
        cbFax3.Font = New Font("メイリオ", 9F)
        cbFax3.FormattingEnabled = True
        cbFax3.InitValue = Nothing
        cbFax3.Location = New Point(493, 536)
        cbFax3.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbFax3.Name = "cbFax3"
        cbFax3.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbFax3.Size = New Size(170, 26)
        cbFax3.TabIndex = 65
        cbFax3.ToolTipText = Nothing
        '
        'cbTelB3
        '
        cbTelB3.BorderColor = Color.LightGray
        cbTelB3.BorderStyle = ButtonBorderStyle.Solid
        cbTelB3.BorderWidth = 1
        cbTelB3.ColumnName = ""
        cbTelB3.DBColumn = "sTelB3"
        cbTelB3.FlatStyle = FlatStyle.Flat
        cbTelB3.Font = New Font("メイリオ", 9F)
        cbTelB3.FormattingEnabled = True
        cbTelB3.InitValue = Nothing
        cbTelB3.Location = New Point(303, 536)
        cbTelB3.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbTelB3.Name = "cbTelB3"
        cbTelB3.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbTelB3.Size = New Size(170, 26)
        cbTelB3.TabIndex = 63
        cbTelB3.ToolTipText = Nothing
        '
        'cbTelA3
        '
        cbTelA3.BorderColor = Color.LightGray
        cbTelA3.BorderStyle = ButtonBorderStyle.Solid
        cbTelA3.BorderWidth = 1
        cbTelA3.ColumnName = ""
        cbTelA3.DBColumn = "sTelA3"
        cbTelA3.FlatStyle = FlatStyle.Flat
        cbTelA3.Font = New Font("メイリオ", 9F)
        cbTelA3.FormattingEnabled = True
        cbTelA3.InitValue = Nothing
        cbTelA3.Location = New Point(113, 536)
        cbTelA3.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbTelA3.Name = "cbTelA3"
        cbTelA3.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbTelA3.Size = New Size(170, 26)
        cbTelA3.TabIndex = 61
        cbTelA3.ToolTipText = Nothing
        '
        'cbTelFaxF2
        '
        cbTelFaxF2.BorderColor = Color.LightGray
        cbTelFaxF2.BorderStyle = ButtonBorderStyle.Solid
        cbTelFaxF2.BorderWidth = 1
        cbTelFaxF2.ColumnName = ""
        cbTelFaxF2.DBColumn = "sTelFaxF2"
        cbTelFaxF2.FlatStyle = FlatStyle.Flat
        cbTelFaxF2.Font = New Font("メイリオ", 9F)
        cbTelFaxF2.FormattingEnabled = True
        cbTelFaxF2.InitValue = Nothing
        cbTelFaxF2.Location = New Point(493, 367)
        cbTelFaxF2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbTelFaxF2.Name = "cbTelFaxF2"
        cbTelFaxF2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbTelFaxF2.Size = New Size(170, 26)
        cbTelFaxF2.TabIndex = 47
        cbTelFaxF2.ToolTipText = Nothing
        '
        'cbTelFaxE2
        '
        cbTelFaxE2.BorderColor = Color.LightGray
        cbTelFaxE2.BorderStyle = ButtonBorderStyle.Solid
        cbTelFaxE2.BorderWidth = 1
        cbTelFaxE2.ColumnName = ""
        cbTelFaxE2.DBColumn = "sTelFaxE2"
        cbTelFaxE2.FlatStyle = FlatStyle.Flat
        cbTelFaxE2.Font = New Font("メイリオ", 9F)
        cbTelFaxE2.FormattingEnabled = True
        cbTelFaxE2.InitValue = Nothing
        cbTelFaxE2.Location = New Point(303, 367)
        cbTelFaxE2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbTelFaxE2.Name = "cbTelFaxE2"
        cbTelFaxE2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbTelFaxE2.Size = New Size(170, 26)
        cbTelFaxE2.TabIndex = 45
        cbTelFaxE2.ToolTipText = Nothing
        '
        'cbTelFaxD2
        '
        cbTelFaxD2.BorderColor = Color.LightGray
        cbTelFaxD2.BorderStyle = ButtonBorderStyle.Solid
        cbTelFaxD2.BorderWidth = 1
        cbTelFaxD2.ColumnName = ""
        cbTelFaxD2.DBColumn = "sTelFaxD2"
        cbTelFaxD2.FlatStyle = FlatStyle.Flat
        cbTelFaxD2.Font = New Font("メイリオ", 9F)
        cbTelFaxD2.FormattingEnabled = True
        cbTelFaxD2.InitValue = Nothing
        cbTelFaxD2.Location = New Point(113, 367)
        cbTelFaxD2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbTelFaxD2.Name = "cbTelFaxD2"
        cbTelFaxD2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbTelFaxD2.Size = New Size(170, 26)
        cbTelFaxD2.TabIndex = 43
        cbTelFaxD2.ToolTipText = Nothing
        '
        'cbFax2
        '
        cbFax2.BorderColor = Color.LightGray
        cbFax2.BorderStyle = ButtonBorderStyle.Solid
        cbFax2.BorderWidth = 1
        cbFax2.ColumnName = ""
        cbFax2.DBColumn = "sFax2"
        cbFax2.FlatStyle = FlatStyle.Flat
        cbFax2.Font = New Font("メイリオ", 9F)
        cbFax2.FormattingEnabled = True
        cbFax2.InitValue = Nothing
        cbFax2.Location = New Point(493, 340)
        cbFax2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbFax2.Name = "cbFax2"
        cbFax2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbFax2.Size = New Size(170, 26)
        cbFax2.TabIndex = 41
        cbFax2.ToolTipText = Nothing
        '
        'cbTelB2
        '
        cbTelB2.BorderColor = Color.LightGray
        cbTelB2.BorderStyle = ButtonBorderStyle.Solid
        cbTelB2.BorderWidth = 1
        cbTelB2.ColumnName = ""
        cbTelB2.DBColumn = "sTelB2"
        cbTelB2.FlatStyle = FlatStyle.Flat
        cbTelB2.Font = New Font("メイリオ", 9F)
        cbTelB2.FormattingEnabled = True
        cbTelB2.InitValue = Nothing
        cbTelB2.Location = New Point(303, 340)
        cbTelB2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbTelB2.Name = "cbTelB2"
        cbTelB2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbTelB2.Size = New Size(170, 26)
        cbTelB2.TabIndex = 39
        cbTelB2.ToolTipText = Nothing
        '
        'cbTelA2
        '
        cbTelA2.BorderColor = Color.LightGray
        cbTelA2.BorderStyle = ButtonBorderStyle.Solid
        cbTelA2.BorderWidth = 1
        cbTelA2.ColumnName = ""
        cbTelA2.DBColumn = "sTelA2"
        cbTelA2.FlatStyle = FlatStyle.Flat
        cbTelA2.Font = New Font("メイリオ", 9F)
        cbTelA2.FormattingEnabled = True
        cbTelA2.InitValue = Nothing
        cbTelA2.Location = New Point(113, 340)
        cbTelA2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbTelA2.Name = "cbTelA2"
        cbTelA2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbTelA2.Size = New Size(170, 26)
        cbTelA2.TabIndex = 37
        cbTelA2.ToolTipText = Nothing
        '
        'cbTelFaxF1
        '
        cbTelFaxF1.BorderColor = Color.LightGray
        cbTelFaxF1.BorderStyle = ButtonBorderStyle.Solid
        cbTelFaxF1.BorderWidth = 1
        cbTelFaxF1.ColumnName = ""
        cbTelFaxF1.DBColumn = "sTelFaxF1"
        cbTelFaxF1.FlatStyle = FlatStyle.Flat
        cbTelFaxF1.Font = New Font("メイリオ", 9F)
        cbTelFaxF1.FormattingEnabled = True
        cbTelFaxF1.InitValue = Nothing
        cbTelFaxF1.Location = New Point(493, 174)
        cbTelFaxF1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbTelFaxF1.Name = "cbTelFaxF1"
        cbTelFaxF1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbTelFaxF1.Size = New Size(170, 26)
        cbTelFaxF1.TabIndex = 23
        cbTelFaxF1.ToolTipText = Nothing
        '
        'cbTelFaxE1
        '
        cbTelFaxE1.BorderColor = Color.LightGray
        cbTelFaxE1.BorderStyle = ButtonBorderStyle.Solid
        cbTelFaxE1.BorderWidth = 1
        cbTelFaxE1.ColumnName = ""
        cbTelFaxE1.DBColumn = "sTelFaxE1"
        cbTelFaxE1.FlatStyle = FlatStyle.Flat
        cbTelFaxE1.Font = New Font("メイリオ", 9F)
        cbTelFaxE1.FormattingEnabled = True
        cbTelFaxE1.InitValue = Nothing
        cbTelFaxE1.Location = New Point(303, 174)
        cbTelFaxE1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbTelFaxE1.Name = "cbTelFaxE1"
        cbTelFaxE1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbTelFaxE1.Size = New Size(170, 26)
        cbTelFaxE1.TabIndex = 21
        cbTelFaxE1.ToolTipText = Nothing
        '
        'cbFax1
        '
        cbFax1.BorderColor = Color.LightGray
        cbFax1.BorderStyle = ButtonBorderStyle.Solid
        cbFax1.BorderWidth = 1
        cbFax1.ColumnName = ""
        cbFax1.DBColumn = "sFax1"
        cbFax1.FlatStyle = FlatStyle.Flat
        cbFax1.Font = New Font("メイリオ", 9F)
        cbFax1.FormattingEnabled = True
        cbFax1.InitValue = Nothing
        cbFax1.Location = New Point(493, 147)
        cbFax1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbFax1.Name = "cbFax1"
        cbFax1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbFax1.Size = New Size(170, 26)
        cbFax1.TabIndex = 17
        cbFax1.ToolTipText = Nothing
        '
        'cbTelB1
        '
        cbTelB1.BorderColor = Color.LightGray
        cbTelB1.BorderStyle = ButtonBorderStyle.Solid
        cbTelB1.BorderWidth = 1
        cbTelB1.ColumnName = ""
        cbTelB1.DBColumn = "sTelB1"
        cbTelB1.FlatStyle = FlatStyle.Flat
        cbTelB1.Font = New Font("メイリオ", 9F)
        cbTelB1.FormattingEnabled = True
        cbTelB1.InitValue = Nothing
        cbTelB1.Location = New Point(303, 147)
        cbTelB1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbTelB1.Name = "cbTelB1"
        cbTelB1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbTelB1.Size = New Size(170, 26)
        cbTelB1.TabIndex = 15
        cbTelB1.ToolTipText = Nothing
        '
        'cbTelFaxD1
        '
        cbTelFaxD1.BorderColor = Color.LightGray
        cbTelFaxD1.BorderStyle = ButtonBorderStyle.Solid
        cbTelFaxD1.BorderWidth = 1
        cbTelFaxD1.ColumnName = ""
        cbTelFaxD1.DBColumn = "sTelFaxD1"
        cbTelFaxD1.FlatStyle = FlatStyle.Flat
        cbTelFaxD1.Font = New Font("メイリオ", 9F)
        cbTelFaxD1.FormattingEnabled = True
        cbTelFaxD1.InitValue = Nothing
        cbTelFaxD1.Location = New Point(113, 174)
        cbTelFaxD1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbTelFaxD1.Name = "cbTelFaxD1"
        cbTelFaxD1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
        cbTelFaxD1.Size = New Size(170, 26)
        cbTelFaxD1.TabIndex = 19
        cbTelFaxD1.ToolTipText = Nothing
        '
        'cbTelA1
        '
        cbTelA1.BorderColor = Color.LightGray
        cbTelA1.BorderStyle = ButtonBorderStyle.Solid
        cbTelA1.BorderWidth = 1
        cbTelA1.ColumnName = ""
        cbTelA1.DBColumn = "sTelA1"
        cbTelA1.FlatStyle = FlatStyle.Flat
        cbTelA1.Font = New Font("メイリオ", 9F)
        cbTelA1.FormattingEnabled = True
        cbTelA1.InitValue = Nothing
        cbTelA1.Location = New Point(113, 147)
        cbTelA1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.無効
        cbTelA1.Name = "cbTelA1"
        cbTelA1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.なし
    End Sub

End Class
