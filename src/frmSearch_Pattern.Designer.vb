<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearch_Pattern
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnAllClear = New AsysExtendControl.AecButton()
        Me.pnMenu = New AsysExtendControl.AecPanel()
        Me.btnSearch = New AsysExtendControl.AecButton()
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.pnFooter = New AsysExtendControl.AecPanel()
        Me.txtPatternID = New AsysExtendControl.AecTextBox()
        Me.lblID = New AsysExtendControl.AecLabel()
        Me.cbPatternBunrui1 = New AsysExtendControl.AecComboBox()
        Me.cbPatternBunrui2 = New AsysExtendControl.AecComboBox()
        Me.gbPrintLotate = New AsysExtendControl.AecGroupBox()
        Me.rbAllLotate = New AsysExtendControl.AecRadioButton()
        Me.rbTate = New AsysExtendControl.AecRadioButton()
        Me.rbYoko = New AsysExtendControl.AecRadioButton()
        Me.lblPrintLotate = New AsysExtendControl.AecLabel()
        Me.lblPrintSide = New AsysExtendControl.AecLabel()
        Me.gbPrintSide = New AsysExtendControl.AecGroupBox()
        Me.rbAllPrintSide = New AsysExtendControl.AecRadioButton()
        Me.rbUra = New AsysExtendControl.AecRadioButton()
        Me.rbOmote = New AsysExtendControl.AecRadioButton()
        Me.txtPatternFileName = New AsysExtendControl.AecTextBox()
        Me.lblFileName = New AsysExtendControl.AecLabel()
        Me.txtPatternName = New AsysExtendControl.AecTextBox()
        Me.lblPatternName = New AsysExtendControl.AecLabel()
        Me.lblBunrui2 = New AsysExtendControl.AecLabel()
        Me.lblBunrui1 = New AsysExtendControl.AecLabel()
        Me.pnMenu.SuspendLayout()
        Me.pnFooter.SuspendLayout()
        Me.gbPrintLotate.SuspendLayout()
        Me.gbPrintSide.SuspendLayout()
        Me.SuspendLayout()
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
        Me.btnAllClear.ToolTipText = Nothing
        Me.btnAllClear.UseVisualStyleBackColor = False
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
        Me.pnMenu.Size = New System.Drawing.Size(643, 66)
        Me.pnMenu.TabIndex = 20
        Me.pnMenu.ToolTipText = Nothing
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
        Me.btnSearch.Location = New System.Drawing.Point(571, 7)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(60, 56)
        Me.btnSearch.TabIndex = 0
        Me.btnSearch.Text = "検索"
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSearch.ToolTipText = Nothing
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnClose.Image = My.Resources.Resources.btn_close
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.Location = New System.Drawing.Point(575, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(65, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'pnFooter
        '
        Me.pnFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnFooter.BackColor = System.Drawing.Color.White
        Me.pnFooter.Controls.Add(Me.btnClose)
        Me.pnFooter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnFooter.Location = New System.Drawing.Point(0, 336)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(643, 48)
        Me.pnFooter.TabIndex = 29
        Me.pnFooter.ToolTipText = Nothing
        '
        'txtPatternID
        '
        Me.txtPatternID.BackColor = System.Drawing.Color.White
        Me.txtPatternID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPatternID.ColumnName = "ID"
        Me.txtPatternID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPatternID.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Type_none
        Me.txtPatternID.DBColumn = "lID"
        Me.txtPatternID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPatternID.InitValue = Nothing
        Me.txtPatternID.Location = New System.Drawing.Point(105, 83)
        Me.txtPatternID.Name = "txtPatternID"
        Me.txtPatternID.NotInitialize = False
        Me.txtPatternID.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Enable
        Me.txtPatternID.Size = New System.Drawing.Size(50, 25)
        Me.txtPatternID.String_Type = AsysExtendControl.AecTextBox.emStringType.Number
        Me.txtPatternID.TabIndex = 31
        Me.txtPatternID.ToolTipText = Nothing
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.DBColumn = Nothing
        Me.lblID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblID.Location = New System.Drawing.Point(71, 85)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(22, 18)
        Me.lblID.TabIndex = 30
        Me.lblID.Text = "ID"
        Me.lblID.ToolTipText = Nothing
        '
        'cbPatternBunrui1
        '
        Me.cbPatternBunrui1.BorderColor = System.Drawing.Color.LightGray
        Me.cbPatternBunrui1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbPatternBunrui1.BorderWidth = 1
        Me.cbPatternBunrui1.ColumnName = "分類１"
        Me.cbPatternBunrui1.DBColumn = "lBunrui1ID"
        Me.cbPatternBunrui1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPatternBunrui1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbPatternBunrui1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbPatternBunrui1.FormattingEnabled = True
        Me.cbPatternBunrui1.InitValue = Nothing
        Me.cbPatternBunrui1.Location = New System.Drawing.Point(105, 114)
        Me.cbPatternBunrui1.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.enable
        Me.cbPatternBunrui1.Name = "cbPatternBunrui1"
        Me.cbPatternBunrui1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Enable
        Me.cbPatternBunrui1.Size = New System.Drawing.Size(500, 26)
        Me.cbPatternBunrui1.TabIndex = 33
        Me.cbPatternBunrui1.ToolTipText = Nothing
        '
        'cbPatternBunrui2
        '
        Me.cbPatternBunrui2.BorderColor = System.Drawing.Color.LightGray
        Me.cbPatternBunrui2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbPatternBunrui2.BorderWidth = 1
        Me.cbPatternBunrui2.ColumnName = ""
        Me.cbPatternBunrui2.DBColumn = "lBunrui2ID"
        Me.cbPatternBunrui2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPatternBunrui2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbPatternBunrui2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbPatternBunrui2.FormattingEnabled = True
        Me.cbPatternBunrui2.InitValue = Nothing
        Me.cbPatternBunrui2.Location = New System.Drawing.Point(105, 146)
        Me.cbPatternBunrui2.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.enable
        Me.cbPatternBunrui2.Name = "cbPatternBunrui2"
        Me.cbPatternBunrui2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Disable
        Me.cbPatternBunrui2.Size = New System.Drawing.Size(500, 26)
        Me.cbPatternBunrui2.TabIndex = 35
        Me.cbPatternBunrui2.ToolTipText = Nothing
        '
        'gbPrintLotate
        '
        Me.gbPrintLotate.Controls.Add(Me.rbAllLotate)
        Me.gbPrintLotate.Controls.Add(Me.rbTate)
        Me.gbPrintLotate.Controls.Add(Me.rbYoko)
        Me.gbPrintLotate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbPrintLotate.Location = New System.Drawing.Point(105, 279)
        Me.gbPrintLotate.Name = "gbPrintLotate"
        Me.gbPrintLotate.Size = New System.Drawing.Size(188, 43)
        Me.gbPrintLotate.TabIndex = 43
        Me.gbPrintLotate.TabStop = False
        Me.gbPrintLotate.ToolTipText = Nothing
        '
        'rbAllLotate
        '
        Me.rbAllLotate.AutoSize = True
        Me.rbAllLotate.Checked = True
        Me.rbAllLotate.DBColumn = "lWayOfWrite"
        Me.rbAllLotate.DBValue = "2"
        Me.rbAllLotate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbAllLotate.InitValue = True
        Me.rbAllLotate.Location = New System.Drawing.Point(6, 13)
        Me.rbAllLotate.Name = "rbAllLotate"
        Me.rbAllLotate.NotInitialize = False
        Me.rbAllLotate.Size = New System.Drawing.Size(50, 22)
        Me.rbAllLotate.TabIndex = 2
        Me.rbAllLotate.TabStop = True
        Me.rbAllLotate.Text = "全て"
        Me.rbAllLotate.ToolTipText = Nothing
        Me.rbAllLotate.UseVisualStyleBackColor = True
        '
        'rbTate
        '
        Me.rbTate.AutoSize = True
        Me.rbTate.DBColumn = "lWayOfWrite"
        Me.rbTate.DBValue = "0"
        Me.rbTate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbTate.InitValue = False
        Me.rbTate.Location = New System.Drawing.Point(130, 13)
        Me.rbTate.Name = "rbTate"
        Me.rbTate.NotInitialize = False
        Me.rbTate.Size = New System.Drawing.Size(50, 22)
        Me.rbTate.TabIndex = 1
        Me.rbTate.Text = "↓縦"
        Me.rbTate.ToolTipText = Nothing
        Me.rbTate.UseVisualStyleBackColor = True
        '
        'rbYoko
        '
        Me.rbYoko.AutoSize = True
        Me.rbYoko.DBColumn = "lWayOfWrite"
        Me.rbYoko.DBValue = "1"
        Me.rbYoko.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbYoko.InitValue = True
        Me.rbYoko.Location = New System.Drawing.Point(62, 13)
        Me.rbYoko.Name = "rbYoko"
        Me.rbYoko.NotInitialize = False
        Me.rbYoko.Size = New System.Drawing.Size(50, 22)
        Me.rbYoko.TabIndex = 0
        Me.rbYoko.Text = "→横"
        Me.rbYoko.ToolTipText = Nothing
        Me.rbYoko.UseVisualStyleBackColor = True
        '
        'lblPrintLotate
        '
        Me.lblPrintLotate.AutoSize = True
        Me.lblPrintLotate.DBColumn = Nothing
        Me.lblPrintLotate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPrintLotate.Location = New System.Drawing.Point(37, 296)
        Me.lblPrintLotate.Name = "lblPrintLotate"
        Me.lblPrintLotate.Size = New System.Drawing.Size(56, 18)
        Me.lblPrintLotate.TabIndex = 42
        Me.lblPrintLotate.Text = "印字方向"
        Me.lblPrintLotate.ToolTipText = Nothing
        '
        'lblPrintSide
        '
        Me.lblPrintSide.AutoSize = True
        Me.lblPrintSide.DBColumn = Nothing
        Me.lblPrintSide.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPrintSide.Location = New System.Drawing.Point(49, 253)
        Me.lblPrintSide.Name = "lblPrintSide"
        Me.lblPrintSide.Size = New System.Drawing.Size(44, 18)
        Me.lblPrintSide.TabIndex = 40
        Me.lblPrintSide.Text = "編集面"
        Me.lblPrintSide.ToolTipText = Nothing
        '
        'gbPrintSide
        '
        Me.gbPrintSide.Controls.Add(Me.rbAllPrintSide)
        Me.gbPrintSide.Controls.Add(Me.rbUra)
        Me.gbPrintSide.Controls.Add(Me.rbOmote)
        Me.gbPrintSide.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbPrintSide.Location = New System.Drawing.Point(105, 236)
        Me.gbPrintSide.Name = "gbPrintSide"
        Me.gbPrintSide.Size = New System.Drawing.Size(188, 43)
        Me.gbPrintSide.TabIndex = 41
        Me.gbPrintSide.TabStop = False
        Me.gbPrintSide.ToolTipText = Nothing
        '
        'rbAllPrintSide
        '
        Me.rbAllPrintSide.AutoSize = True
        Me.rbAllPrintSide.Checked = True
        Me.rbAllPrintSide.DBColumn = "lPrintSide"
        Me.rbAllPrintSide.DBValue = "2"
        Me.rbAllPrintSide.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbAllPrintSide.InitValue = True
        Me.rbAllPrintSide.Location = New System.Drawing.Point(6, 15)
        Me.rbAllPrintSide.Name = "rbAllPrintSide"
        Me.rbAllPrintSide.NotInitialize = False
        Me.rbAllPrintSide.Size = New System.Drawing.Size(50, 22)
        Me.rbAllPrintSide.TabIndex = 2
        Me.rbAllPrintSide.TabStop = True
        Me.rbAllPrintSide.Text = "全て"
        Me.rbAllPrintSide.ToolTipText = Nothing
        Me.rbAllPrintSide.UseVisualStyleBackColor = True
        '
        'rbUra
        '
        Me.rbUra.AutoSize = True
        Me.rbUra.DBColumn = "lPrintSide"
        Me.rbUra.DBValue = "1"
        Me.rbUra.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbUra.InitValue = False
        Me.rbUra.Location = New System.Drawing.Point(130, 15)
        Me.rbUra.Name = "rbUra"
        Me.rbUra.NotInitialize = False
        Me.rbUra.Size = New System.Drawing.Size(50, 22)
        Me.rbUra.TabIndex = 1
        Me.rbUra.Text = "うら"
        Me.rbUra.ToolTipText = Nothing
        Me.rbUra.UseVisualStyleBackColor = True
        '
        'rbOmote
        '
        Me.rbOmote.AutoSize = True
        Me.rbOmote.DBColumn = "lPrintSide"
        Me.rbOmote.DBValue = "0"
        Me.rbOmote.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbOmote.InitValue = False
        Me.rbOmote.Location = New System.Drawing.Point(62, 15)
        Me.rbOmote.Name = "rbOmote"
        Me.rbOmote.NotInitialize = False
        Me.rbOmote.Size = New System.Drawing.Size(62, 22)
        Me.rbOmote.TabIndex = 0
        Me.rbOmote.Text = "おもて"
        Me.rbOmote.ToolTipText = Nothing
        Me.rbOmote.UseVisualStyleBackColor = True
        '
        'txtPatternFileName
        '
        Me.txtPatternFileName.BackColor = System.Drawing.Color.White
        Me.txtPatternFileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPatternFileName.ColumnName = "ファイル名"
        Me.txtPatternFileName.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPatternFileName.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Type_none
        Me.txtPatternFileName.DBColumn = "sFileName"
        Me.txtPatternFileName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPatternFileName.InitValue = Nothing
        Me.txtPatternFileName.Location = New System.Drawing.Point(105, 209)
        Me.txtPatternFileName.Name = "txtPatternFileName"
        Me.txtPatternFileName.NotInitialize = False
        Me.txtPatternFileName.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Enable
        Me.txtPatternFileName.Size = New System.Drawing.Size(500, 25)
        Me.txtPatternFileName.String_Type = AsysExtendControl.AecTextBox.emStringType.Text
        Me.txtPatternFileName.TabIndex = 39
        Me.txtPatternFileName.ToolTipText = Nothing
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.DBColumn = Nothing
        Me.lblFileName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblFileName.Location = New System.Drawing.Point(25, 211)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(68, 18)
        Me.lblFileName.TabIndex = 38
        Me.lblFileName.Text = "ファイル名"
        Me.lblFileName.ToolTipText = Nothing
        '
        'txtPatternName
        '
        Me.txtPatternName.BackColor = System.Drawing.Color.White
        Me.txtPatternName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPatternName.ColumnName = "パターン名"
        Me.txtPatternName.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPatternName.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Type_none
        Me.txtPatternName.DBColumn = "sData"
        Me.txtPatternName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPatternName.InitValue = Nothing
        Me.txtPatternName.Location = New System.Drawing.Point(105, 178)
        Me.txtPatternName.Name = "txtPatternName"
        Me.txtPatternName.NotInitialize = False
        Me.txtPatternName.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Enable
        Me.txtPatternName.Size = New System.Drawing.Size(500, 25)
        Me.txtPatternName.String_Type = AsysExtendControl.AecTextBox.emStringType.Text
        Me.txtPatternName.TabIndex = 37
        Me.txtPatternName.ToolTipText = Nothing
        '
        'lblPatternName
        '
        Me.lblPatternName.AutoSize = True
        Me.lblPatternName.DBColumn = Nothing
        Me.lblPatternName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPatternName.Location = New System.Drawing.Point(25, 180)
        Me.lblPatternName.Name = "lblPatternName"
        Me.lblPatternName.Size = New System.Drawing.Size(68, 18)
        Me.lblPatternName.TabIndex = 36
        Me.lblPatternName.Text = "パターン名"
        Me.lblPatternName.ToolTipText = Nothing
        '
        'lblBunrui2
        '
        Me.lblBunrui2.AutoSize = True
        Me.lblBunrui2.DBColumn = Nothing
        Me.lblBunrui2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblBunrui2.Location = New System.Drawing.Point(49, 149)
        Me.lblBunrui2.Name = "lblBunrui2"
        Me.lblBunrui2.Size = New System.Drawing.Size(44, 18)
        Me.lblBunrui2.TabIndex = 34
        Me.lblBunrui2.Text = "分類２"
        Me.lblBunrui2.ToolTipText = Nothing
        '
        'lblBunrui1
        '
        Me.lblBunrui1.AutoSize = True
        Me.lblBunrui1.DBColumn = Nothing
        Me.lblBunrui1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblBunrui1.Location = New System.Drawing.Point(49, 117)
        Me.lblBunrui1.Name = "lblBunrui1"
        Me.lblBunrui1.Size = New System.Drawing.Size(44, 18)
        Me.lblBunrui1.TabIndex = 32
        Me.lblBunrui1.Text = "分類１"
        Me.lblBunrui1.ToolTipText = Nothing
        '
        'frmSearch_Pattern
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(642, 384)
        Me.Controls.Add(Me.txtPatternID)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.cbPatternBunrui1)
        Me.Controls.Add(Me.cbPatternBunrui2)
        Me.Controls.Add(Me.gbPrintLotate)
        Me.Controls.Add(Me.lblPrintLotate)
        Me.Controls.Add(Me.lblPrintSide)
        Me.Controls.Add(Me.gbPrintSide)
        Me.Controls.Add(Me.txtPatternFileName)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.txtPatternName)
        Me.Controls.Add(Me.lblPatternName)
        Me.Controls.Add(Me.lblBunrui2)
        Me.Controls.Add(Me.lblBunrui1)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.pnMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearch_Pattern"
        Me.ShowInTaskbar = False
        Me.Text = "検索"
        Me.pnMenu.ResumeLayout(False)
        Me.pnFooter.ResumeLayout(False)
        Me.gbPrintLotate.ResumeLayout(False)
        Me.gbPrintLotate.PerformLayout()
        Me.gbPrintSide.ResumeLayout(False)
        Me.gbPrintSide.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnAllClear As AsysExtendControl.AecButton
    Friend WithEvents pnMenu As AsysExtendControl.AecPanel
    Friend WithEvents btnSearch As AsysExtendControl.AecButton
    Friend WithEvents btnClose As AsysExtendControl.AecButton
    Friend WithEvents pnFooter As AsysExtendControl.AecPanel
    Friend WithEvents txtPatternID As AsysExtendControl.AecTextBox
    Friend WithEvents lblID As AsysExtendControl.AecLabel
    Friend WithEvents cbPatternBunrui1 As AsysExtendControl.AecComboBox
    Friend WithEvents cbPatternBunrui2 As AsysExtendControl.AecComboBox
    Friend WithEvents gbPrintLotate As AsysExtendControl.AecGroupBox
    Friend WithEvents rbAllLotate As AsysExtendControl.AecRadioButton
    Friend WithEvents rbTate As AsysExtendControl.AecRadioButton
    Friend WithEvents rbYoko As AsysExtendControl.AecRadioButton
    Friend WithEvents lblPrintLotate As AsysExtendControl.AecLabel
    Friend WithEvents lblPrintSide As AsysExtendControl.AecLabel
    Friend WithEvents gbPrintSide As AsysExtendControl.AecGroupBox
    Friend WithEvents rbAllPrintSide As AsysExtendControl.AecRadioButton
    Friend WithEvents rbUra As AsysExtendControl.AecRadioButton
    Friend WithEvents rbOmote As AsysExtendControl.AecRadioButton
    Friend WithEvents txtPatternFileName As AsysExtendControl.AecTextBox
    Friend WithEvents lblFileName As AsysExtendControl.AecLabel
    Friend WithEvents txtPatternName As AsysExtendControl.AecTextBox
    Friend WithEvents lblPatternName As AsysExtendControl.AecLabel
    Friend WithEvents lblBunrui2 As AsysExtendControl.AecLabel
    Friend WithEvents lblBunrui1 As AsysExtendControl.AecLabel
End Class
