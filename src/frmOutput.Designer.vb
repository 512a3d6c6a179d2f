Partial Class frmOutput
    Inherits AsysExtendControl.AefBase

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.lstOutput = New AsysExtendControl.AecListBox()
        Me.pnPrint = New AsysExtendControl.AecPanel()
        Me.AecGroupBox1 = New AsysExtendControl.AecGroupBox()
        Me.chkNotOutputPrintNumPDF = New AsysExtendControl.AecCheckBox()
        Me.chkPDFPrint = New AsysExtendControl.AecCheckBox()
        Me.gbPrintOption = New AsysExtendControl.AecGroupBox()
        Me.chkStrKPrint = New AsysExtendControl.AecCheckBox()
        Me.chkAddJobNo = New AsysExtendControl.AecCheckBox()
        Me.chkDaishi = New AsysExtendControl.AecCheckBox()
        Me.btnJobSetting = New AsysExtendControl.AecButton()
        Me.txtJobName = New AsysExtendControl.AecTextBox()
        Me.lblJobName = New AsysExtendControl.AecLabel()
        Me.chkWakusen = New AsysExtendControl.AecCheckBox()
        Me.chkTestPrint = New AsysExtendControl.AecCheckBox()
        Me.gbMentsuke = New AsysExtendControl.AecGroupBox()
        Me.lblRotateAngle = New AsysExtendControl.AecLabel()
        Me.cbRotateAngle = New AsysExtendControl.AecComboBox()
        Me.chkUraRotate = New AsysExtendControl.AecCheckBox()
        Me.cbMentsukeUra = New AsysExtendControl.AecComboBox()
        Me.cbMentsuke = New AsysExtendControl.AecComboBox()
        Me.chkBusuAuto = New AsysExtendControl.AecCheckBox()
        Me.txtHakoMaiShikii = New AsysExtendControl.AecTextBox()
        Me.lblShikii = New AsysExtendControl.AecLabel()
        Me.txtExtraBusu = New AsysExtendControl.AecTextBox()
        Me.lblPrintExtra = New AsysExtendControl.AecLabel()
        Me.lblOneBoxPerSheets = New AsysExtendControl.AecLabel()
        Me.txt1HakoMaisu = New AsysExtendControl.AecTextBox()
        Me.gbPrintSetting = New AsysExtendControl.AecGroupBox()
        Me.txtOffsetID = New AsysExtendControl.AecTextBox()
        Me.btnDeleteOffset = New AsysExtendControl.AecButton()
        Me.btnSaveOffset = New AsysExtendControl.AecButton()
        Me.cbOffset = New AsysExtendControl.AecComboBox()
        Me.txtResizeUY = New AsysExtendControl.AecTextBox()
        Me.txtResizeOY = New AsysExtendControl.AecTextBox()
        Me.txtResizeUT = New AsysExtendControl.AecTextBox()
        Me.txtResizeOT = New AsysExtendControl.AecTextBox()
        Me.lblKakushuku_Y = New AsysExtendControl.AecLabel()
        Me.lblKakushuku_T = New AsysExtendControl.AecLabel()
        Me.lblKakushuku = New AsysExtendControl.AecLabel()
        Me.txtOffsetUY = New AsysExtendControl.AecTextBox()
        Me.txtOffsetOY = New AsysExtendControl.AecTextBox()
        Me.txtOffsetUX = New AsysExtendControl.AecTextBox()
        Me.txtOffsetOX = New AsysExtendControl.AecTextBox()
        Me.lblUra = New AsysExtendControl.AecLabel()
        Me.lblOffset_Y = New AsysExtendControl.AecLabel()
        Me.lblOffset_X = New AsysExtendControl.AecLabel()
        Me.lblOmote = New AsysExtendControl.AecLabel()
        Me.lblOffset = New AsysExtendControl.AecLabel()
        Me.gbPrintSide = New AsysExtendControl.AecGroupBox()
        Me.rbSurimen = New AsysExtendControl.AecRadioButton()
        Me.chkHyouriDouji = New AsysExtendControl.AecCheckBox()
        Me.rbUra = New AsysExtendControl.AecRadioButton()
        Me.rbOmote = New AsysExtendControl.AecRadioButton()
        Me.rbRyomen = New AsysExtendControl.AecRadioButton()
        Me.pnCSV = New AsysExtendControl.AecPanel()
        Me.gbDelimiter = New AsysExtendControl.AecGroupBox()
        Me.rbCSVSepTab = New AsysExtendControl.AecRadioButton()
        Me.rbCSVSepComma = New AsysExtendControl.AecRadioButton()
        Me.gbCSVType = New AsysExtendControl.AecGroupBox()
        Me.rbCSVPASPO = New AsysExtendControl.AecRadioButton()
        Me.rbCSVBCP = New AsysExtendControl.AecRadioButton()
        Me.rbCSVWeb = New AsysExtendControl.AecRadioButton()
        Me.btnPrint = New AsysExtendControl.AecButton()
        Me.btnOutputCSV = New AsysExtendControl.AecButton()
        Me.pnNohin = New AsysExtendControl.AecPanel()
        Me.chkDaicho = New AsysExtendControl.AecCheckBox()
        Me.chkSeikyu = New AsysExtendControl.AecCheckBox()
        Me.lblNohinPrintType = New AsysExtendControl.AecLabel()
        Me.chkNohin = New AsysExtendControl.AecCheckBox()
        Me.chkJyuryo = New AsysExtendControl.AecCheckBox()
        Me.lblNohinDate = New AsysExtendControl.AecLabel()
        Me.txtNohinDate = New AsysExtendControl.AecTextBox()
        Me.lblTitle = New AsysExtendControl.AecLabel()
        Me.txtNohinTitle = New AsysExtendControl.AecTextBox()
        Me.lblTanto = New AsysExtendControl.AecLabel()
        Me.txtNohinTanto = New AsysExtendControl.AecTextBox()
        Me.btnOutputReport = New AsysExtendControl.AecButton()
        Me.pnFooter = New AsysExtendControl.AecPanel()
        Me.pnMenu = New AsysExtendControl.AecPanel()
        Me.btnBenrinetPrint = New AsysExtendControl.AecButton()
        Me.cmdPrinter = New AsysExtendControl.AecComboBox()
        Me.btnSetDefaultPrinter = New AsysExtendControl.AecButton()
        Me.btnPBSEnvelop = New AsysExtendControl.AecButton()
        Me.lblOutputName = New AsysExtendControl.AecLabel()
        Me.pnMeisai = New AsysExtendControl.AecPanel()
        Me.lblBetween = New AsysExtendControl.AecLabel()
        Me.lblLastPrintBetween = New AsysExtendControl.AecLabel()
        Me.txtLastPrintDateE = New AsysExtendControl.AecTextBox()
        Me.txtMoskmDateE = New AsysExtendControl.AecTextBox()
        Me.txtBiko = New AsysExtendControl.AecTextBox()
        Me.txtSeikyuName = New AsysExtendControl.AecTextBox()
        Me.lblNohinID = New AsysExtendControl.AecLabel()
        Me.txtHacchuBiko = New AsysExtendControl.AecTextBox()
        Me.txtSeikyuID = New AsysExtendControl.AecTextBox()
        Me.lblBiko = New AsysExtendControl.AecLabel()
        Me.lblSeikyuName = New AsysExtendControl.AecLabel()
        Me.lblMoskmDate = New AsysExtendControl.AecLabel()
        Me.txtNohinName = New AsysExtendControl.AecTextBox()
        Me.txtMoskmDateS = New AsysExtendControl.AecTextBox()
        Me.txtMoskmNameMei = New AsysExtendControl.AecTextBox()
        Me.lblLastPrintDate = New AsysExtendControl.AecLabel()
        Me.lblHacchuBiko = New AsysExtendControl.AecLabel()
        Me.txtLastPrintDateS = New AsysExtendControl.AecTextBox()
        Me.lblSeikyuID = New AsysExtendControl.AecLabel()
        Me.lblMoskmKaisyaNm = New AsysExtendControl.AecLabel()
        Me.txtNohinID = New AsysExtendControl.AecTextBox()
        Me.txtMoskmKaisyaNm = New AsysExtendControl.AecTextBox()
        Me.lblNohinName = New AsysExtendControl.AecLabel()
        Me.lblMoskmTanto = New AsysExtendControl.AecLabel()
        Me.txtMoskmNameSei = New AsysExtendControl.AecTextBox()
        Me.AecPictureBox1 = New AsysExtendControl.AecPictureBox()
        Me.pnLabel = New AsysExtendControl.AecPanel()
        Me.lblStartPosition = New AsysExtendControl.AecLabel()
        Me.lblLabelPrintComment2 = New AsysExtendControl.AecLabel()
        Me.lblLabelStartPosition21 = New AsysExtendControl.AecLabel()
        Me.lblLabelStartPosition20 = New AsysExtendControl.AecLabel()
        Me.lblLabelStartPosition19 = New AsysExtendControl.AecLabel()
        Me.lblLabelStartPosition18 = New AsysExtendControl.AecLabel()
        Me.lblLabelStartPosition17 = New AsysExtendControl.AecLabel()
        Me.lblLabelStartPosition16 = New AsysExtendControl.AecLabel()
        Me.lblLabelStartPosition15 = New AsysExtendControl.AecLabel()
        Me.lblLabelStartPosition14 = New AsysExtendControl.AecLabel()
        Me.lblLabelStartPosition13 = New AsysExtendControl.AecLabel()
        Me.lblLabelStartPosition12 = New AsysExtendControl.AecLabel()
        Me.lblLabelStartPosition11 = New AsysExtendControl.AecLabel()
        Me.lblLabelStartPosition10 = New AsysExtendControl.AecLabel()
        Me.lblLabelStartPosition09 = New AsysExtendControl.AecLabel()
        Me.lblLabelStartPosition08 = New AsysExtendControl.AecLabel()
        Me.lblLabelStartPosition07 = New AsysExtendControl.AecLabel()
        Me.lblLabelStartPosition06 = New AsysExtendControl.AecLabel()
        Me.lblLabelStartPosition05 = New AsysExtendControl.AecLabel()
        Me.lblLabelStartPosition04 = New AsysExtendControl.AecLabel()
        Me.lblLabelStartPosition03 = New AsysExtendControl.AecLabel()
        Me.lblLabelPrintComment = New AsysExtendControl.AecLabel()
        Me.lblLabelStartPosition02 = New AsysExtendControl.AecLabel()
        Me.lblLabelStartPosition01 = New AsysExtendControl.AecLabel()
        Me.pnPrint.SuspendLayout()
        Me.AecGroupBox1.SuspendLayout()
        Me.gbPrintOption.SuspendLayout()
        Me.gbMentsuke.SuspendLayout()
        Me.gbPrintSetting.SuspendLayout()
        Me.gbPrintSide.SuspendLayout()
        Me.pnCSV.SuspendLayout()
        Me.gbDelimiter.SuspendLayout()
        Me.gbCSVType.SuspendLayout()
        Me.pnNohin.SuspendLayout()
        Me.pnFooter.SuspendLayout()
        Me.pnMenu.SuspendLayout()
        Me.pnMeisai.SuspendLayout()
        CType(Me.AecPictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnLabel.SuspendLayout()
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
        Me.btnClose.Location = New System.Drawing.Point(726, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(65, 44)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = ""
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lstOutput
        '
        Me.lstOutput.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lstOutput.FormattingEnabled = True
        Me.lstOutput.ItemHeight = 18
        Me.lstOutput.Location = New System.Drawing.Point(0, 0)
        Me.lstOutput.Name = "lstOutput"
        Me.lstOutput.Size = New System.Drawing.Size(120, 634)
        Me.lstOutput.TabIndex = 6
        Me.lstOutput.ToolTipText = ""
        '
        'pnPrint
        '
        Me.pnPrint.Controls.Add(Me.AecGroupBox1)
        Me.pnPrint.Controls.Add(Me.gbPrintOption)
        Me.pnPrint.Controls.Add(Me.gbMentsuke)
        Me.pnPrint.Controls.Add(Me.gbPrintSetting)
        Me.pnPrint.Controls.Add(Me.gbPrintSide)
        Me.pnPrint.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnPrint.Location = New System.Drawing.Point(120, 73)
        Me.pnPrint.Name = "pnPrint"
        Me.pnPrint.Size = New System.Drawing.Size(673, 561)
        Me.pnPrint.TabIndex = 7
        Me.pnPrint.ToolTipText = ""
        '
        'AecGroupBox1
        '
        Me.AecGroupBox1.Controls.Add(Me.chkNotOutputPrintNumPDF)
        Me.AecGroupBox1.Controls.Add(Me.chkPDFPrint)
        Me.AecGroupBox1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecGroupBox1.Location = New System.Drawing.Point(365, 159)
        Me.AecGroupBox1.Name = "AecGroupBox1"
        Me.AecGroupBox1.Size = New System.Drawing.Size(284, 66)
        Me.AecGroupBox1.TabIndex = 40
        Me.AecGroupBox1.TabStop = False
        Me.AecGroupBox1.Text = "PDF出力"
        Me.AecGroupBox1.ToolTipText = ""
        '
        'chkNotOutputPrintNumPDF
        '
        Me.chkNotOutputPrintNumPDF.AutoSize = True
        Me.chkNotOutputPrintNumPDF.DBColumn = "chkNotOutputPrintNumPDF"
        Me.chkNotOutputPrintNumPDF.DBValue = Nothing
        Me.chkNotOutputPrintNumPDF.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkNotOutputPrintNumPDF.InitValue = False
        Me.chkNotOutputPrintNumPDF.Location = New System.Drawing.Point(94, 18)
        Me.chkNotOutputPrintNumPDF.Name = "chkNotOutputPrintNumPDF"
        Me.chkNotOutputPrintNumPDF.Size = New System.Drawing.Size(147, 22)
        Me.chkNotOutputPrintNumPDF.TabIndex = 45
        Me.chkNotOutputPrintNumPDF.Text = "ページ数を増やさない"
        Me.chkNotOutputPrintNumPDF.ToolTipText = Nothing
        Me.chkNotOutputPrintNumPDF.UseVisualStyleBackColor = True
        Me.chkNotOutputPrintNumPDF.Visible = False
        '
        'chkPDFPrint
        '
        Me.chkPDFPrint.AutoSize = True
        Me.chkPDFPrint.DBColumn = "chkPDFPrint"
        Me.chkPDFPrint.DBValue = Nothing
        Me.chkPDFPrint.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkPDFPrint.InitValue = False
        Me.chkPDFPrint.Location = New System.Drawing.Point(19, 18)
        Me.chkPDFPrint.Name = "chkPDFPrint"
        Me.chkPDFPrint.Size = New System.Drawing.Size(75, 22)
        Me.chkPDFPrint.TabIndex = 44
        Me.chkPDFPrint.Text = "自動印刷"
        Me.chkPDFPrint.ToolTipText = Nothing
        Me.chkPDFPrint.UseVisualStyleBackColor = True
        '
        'gbPrintOption
        '
        Me.gbPrintOption.Controls.Add(Me.chkStrKPrint)
        Me.gbPrintOption.Controls.Add(Me.chkAddJobNo)
        Me.gbPrintOption.Controls.Add(Me.chkDaishi)
        Me.gbPrintOption.Controls.Add(Me.btnJobSetting)
        Me.gbPrintOption.Controls.Add(Me.txtJobName)
        Me.gbPrintOption.Controls.Add(Me.lblJobName)
        Me.gbPrintOption.Controls.Add(Me.chkWakusen)
        Me.gbPrintOption.Controls.Add(Me.chkTestPrint)
        Me.gbPrintOption.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbPrintOption.Location = New System.Drawing.Point(28, 228)
        Me.gbPrintOption.Name = "gbPrintOption"
        Me.gbPrintOption.Size = New System.Drawing.Size(621, 109)
        Me.gbPrintOption.TabIndex = 39
        Me.gbPrintOption.TabStop = False
        Me.gbPrintOption.Text = "出力オプション"
        Me.gbPrintOption.ToolTipText = ""
        '
        'chkStrKPrint
        '
        Me.chkStrKPrint.AutoSize = True
        Me.chkStrKPrint.DBColumn = "chkStrKPrint"
        Me.chkStrKPrint.DBValue = Nothing
        Me.chkStrKPrint.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkStrKPrint.InitValue = False
        Me.chkStrKPrint.Location = New System.Drawing.Point(490, 23)
        Me.chkStrKPrint.Name = "chkStrKPrint"
        Me.chkStrKPrint.Size = New System.Drawing.Size(123, 22)
        Me.chkStrKPrint.TabIndex = 42
        Me.chkStrKPrint.Text = "文字色を黒に変換"
        Me.chkStrKPrint.ToolTipText = Nothing
        Me.chkStrKPrint.UseVisualStyleBackColor = True
        Me.chkStrKPrint.Visible = False
        '
        'chkAddJobNo
        '
        Me.chkAddJobNo.AutoSize = True
        Me.chkAddJobNo.DBColumn = "chkAddJobNo"
        Me.chkAddJobNo.DBValue = Nothing
        Me.chkAddJobNo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkAddJobNo.InitValue = False
        Me.chkAddJobNo.Location = New System.Drawing.Point(338, 23)
        Me.chkAddJobNo.Name = "chkAddJobNo"
        Me.chkAddJobNo.Size = New System.Drawing.Size(147, 22)
        Me.chkAddJobNo.TabIndex = 41
        Me.chkAddJobNo.Text = "ジョブ名に連番を追加"
        Me.chkAddJobNo.ToolTipText = Nothing
        Me.chkAddJobNo.UseVisualStyleBackColor = True
        Me.chkAddJobNo.Visible = False
        '
        'chkDaishi
        '
        Me.chkDaishi.AutoSize = True
        Me.chkDaishi.DBColumn = "chkDaishi"
        Me.chkDaishi.DBValue = Nothing
        Me.chkDaishi.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkDaishi.InitValue = False
        Me.chkDaishi.Location = New System.Drawing.Point(221, 24)
        Me.chkDaishi.Name = "chkDaishi"
        Me.chkDaishi.Size = New System.Drawing.Size(111, 22)
        Me.chkDaishi.TabIndex = 40
        Me.chkDaishi.Text = "台紙ごとに出力"
        Me.chkDaishi.ToolTipText = Nothing
        Me.chkDaishi.UseVisualStyleBackColor = True
        '
        'btnJobSetting
        '
        Me.btnJobSetting.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnJobSetting.Location = New System.Drawing.Point(510, 72)
        Me.btnJobSetting.Name = "btnJobSetting"
        Me.btnJobSetting.Size = New System.Drawing.Size(52, 23)
        Me.btnJobSetting.TabIndex = 39
        Me.btnJobSetting.Text = "設定"
        Me.btnJobSetting.ToolTipText = ""
        Me.btnJobSetting.UseVisualStyleBackColor = True
        '
        'txtJobName
        '
        Me.txtJobName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJobName.ColumnName = ""
        Me.txtJobName.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtJobName.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtJobName.DBColumn = "sPrintJobName"
        Me.txtJobName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtJobName.InitValue = Nothing
        Me.txtJobName.Location = New System.Drawing.Point(23, 72)
        Me.txtJobName.Name = "txtJobName"
        Me.txtJobName.NotInitialize = False
        Me.txtJobName.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already
        Me.txtJobName.Size = New System.Drawing.Size(482, 25)
        Me.txtJobName.String_Type = AsysExtendControl.AecTextBox.emStringType.Non
        Me.txtJobName.TabIndex = 38
        Me.txtJobName.ToolTipText = Nothing
        '
        'lblJobName
        '
        Me.lblJobName.AutoSize = True
        Me.lblJobName.DBColumn = Nothing
        Me.lblJobName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblJobName.Location = New System.Drawing.Point(20, 52)
        Me.lblJobName.Name = "lblJobName"
        Me.lblJobName.Size = New System.Drawing.Size(56, 18)
        Me.lblJobName.TabIndex = 37
        Me.lblJobName.Text = "ジョブ名"
        Me.lblJobName.ToolTipText = ""
        '
        'chkWakusen
        '
        Me.chkWakusen.AutoSize = True
        Me.chkWakusen.DBColumn = "chkWakusenPrint"
        Me.chkWakusen.DBValue = Nothing
        Me.chkWakusen.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkWakusen.InitValue = False
        Me.chkWakusen.Location = New System.Drawing.Point(116, 24)
        Me.chkWakusen.Name = "chkWakusen"
        Me.chkWakusen.Size = New System.Drawing.Size(99, 22)
        Me.chkWakusen.TabIndex = 36
        Me.chkWakusen.Text = "名刺枠線出力"
        Me.chkWakusen.ToolTipText = Nothing
        Me.chkWakusen.UseVisualStyleBackColor = True
        '
        'chkTestPrint
        '
        Me.chkTestPrint.AutoSize = True
        Me.chkTestPrint.DBColumn = "chkTestPrint"
        Me.chkTestPrint.DBValue = Nothing
        Me.chkTestPrint.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkTestPrint.InitValue = False
        Me.chkTestPrint.Location = New System.Drawing.Point(23, 24)
        Me.chkTestPrint.Name = "chkTestPrint"
        Me.chkTestPrint.Size = New System.Drawing.Size(87, 22)
        Me.chkTestPrint.TabIndex = 34
        Me.chkTestPrint.Text = "テスト印字"
        Me.chkTestPrint.ToolTipText = "チェックを付けると注文数に関係なく、1部だけ出力します。"
        Me.chkTestPrint.UseVisualStyleBackColor = True
        '
        'gbMentsuke
        '
        Me.gbMentsuke.Controls.Add(Me.lblRotateAngle)
        Me.gbMentsuke.Controls.Add(Me.cbRotateAngle)
        Me.gbMentsuke.Controls.Add(Me.chkUraRotate)
        Me.gbMentsuke.Controls.Add(Me.cbMentsukeUra)
        Me.gbMentsuke.Controls.Add(Me.cbMentsuke)
        Me.gbMentsuke.Controls.Add(Me.chkBusuAuto)
        Me.gbMentsuke.Controls.Add(Me.txtHakoMaiShikii)
        Me.gbMentsuke.Controls.Add(Me.lblShikii)
        Me.gbMentsuke.Controls.Add(Me.txtExtraBusu)
        Me.gbMentsuke.Controls.Add(Me.lblPrintExtra)
        Me.gbMentsuke.Controls.Add(Me.lblOneBoxPerSheets)
        Me.gbMentsuke.Controls.Add(Me.txt1HakoMaisu)
        Me.gbMentsuke.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbMentsuke.Location = New System.Drawing.Point(28, 6)
        Me.gbMentsuke.Name = "gbMentsuke"
        Me.gbMentsuke.Size = New System.Drawing.Size(621, 147)
        Me.gbMentsuke.TabIndex = 38
        Me.gbMentsuke.TabStop = False
        Me.gbMentsuke.Text = "面付"
        Me.gbMentsuke.ToolTipText = ""
        '
        'lblRotateAngle
        '
        Me.lblRotateAngle.AutoSize = True
        Me.lblRotateAngle.DBColumn = Nothing
        Me.lblRotateAngle.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblRotateAngle.Location = New System.Drawing.Point(442, 70)
        Me.lblRotateAngle.Name = "lblRotateAngle"
        Me.lblRotateAngle.Size = New System.Drawing.Size(80, 18)
        Me.lblRotateAngle.TabIndex = 39
        Me.lblRotateAngle.Text = "裏面回転角度"
        Me.lblRotateAngle.ToolTipText = ""
        Me.lblRotateAngle.Visible = False
        '
        'cbRotateAngle
        '
        Me.cbRotateAngle.BorderColor = System.Drawing.Color.LightGray
        Me.cbRotateAngle.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbRotateAngle.BorderWidth = 1
        Me.cbRotateAngle.ColumnName = ""
        Me.cbRotateAngle.DBColumn = "cbRotateAngle"
        Me.cbRotateAngle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRotateAngle.Enabled = False
        Me.cbRotateAngle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbRotateAngle.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbRotateAngle.FormattingEnabled = True
        Me.cbRotateAngle.InitValue = "0"
        Me.cbRotateAngle.Items.AddRange(New Object() {"0", "90", "180", "270"})
        Me.cbRotateAngle.Location = New System.Drawing.Point(445, 91)
        Me.cbRotateAngle.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Enable
        Me.cbRotateAngle.Name = "cbRotateAngle"
        Me.cbRotateAngle.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Already
        Me.cbRotateAngle.Size = New System.Drawing.Size(130, 26)
        Me.cbRotateAngle.TabIndex = 38
        Me.cbRotateAngle.ToolTipText = ""
        Me.cbRotateAngle.Visible = False
        '
        'chkUraRotate
        '
        Me.chkUraRotate.AutoSize = True
        Me.chkUraRotate.DBColumn = "chkUraRotate"
        Me.chkUraRotate.DBValue = Nothing
        Me.chkUraRotate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkUraRotate.InitValue = False
        Me.chkUraRotate.Location = New System.Drawing.Point(192, 99)
        Me.chkUraRotate.Name = "chkUraRotate"
        Me.chkUraRotate.Size = New System.Drawing.Size(231, 22)
        Me.chkUraRotate.TabIndex = 37
        Me.chkUraRotate.Text = "表面と異なる面付けを裏面で使用する"
        Me.chkUraRotate.ToolTipText = Nothing
        Me.chkUraRotate.UseVisualStyleBackColor = True
        Me.chkUraRotate.Visible = False
        '
        'cbMentsukeUra
        '
        Me.cbMentsukeUra.BorderColor = System.Drawing.Color.LightGray
        Me.cbMentsukeUra.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbMentsukeUra.BorderWidth = 1
        Me.cbMentsukeUra.ColumnName = ""
        Me.cbMentsukeUra.DBColumn = "cbMentsukeUra"
        Me.cbMentsukeUra.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMentsukeUra.Enabled = False
        Me.cbMentsukeUra.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMentsukeUra.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbMentsukeUra.FormattingEnabled = True
        Me.cbMentsukeUra.InitValue = Nothing
        Me.cbMentsukeUra.Location = New System.Drawing.Point(192, 119)
        Me.cbMentsukeUra.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Enable
        Me.cbMentsukeUra.Name = "cbMentsukeUra"
        Me.cbMentsukeUra.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Already
        Me.cbMentsukeUra.Size = New System.Drawing.Size(539, 26)
        Me.cbMentsukeUra.TabIndex = 36
        Me.cbMentsukeUra.ToolTipText = ""
        Me.cbMentsukeUra.Visible = False
        '
        'cbMentsuke
        '
        Me.cbMentsuke.BorderColor = System.Drawing.Color.LightGray
        Me.cbMentsuke.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbMentsuke.BorderWidth = 1
        Me.cbMentsuke.ColumnName = ""
        Me.cbMentsuke.DBColumn = "cbMentsuke"
        Me.cbMentsuke.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMentsuke.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbMentsuke.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbMentsuke.FormattingEnabled = True
        Me.cbMentsuke.InitValue = Nothing
        Me.cbMentsuke.Location = New System.Drawing.Point(23, 24)
        Me.cbMentsuke.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Enable
        Me.cbMentsuke.Name = "cbMentsuke"
        Me.cbMentsuke.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Already
        Me.cbMentsuke.Size = New System.Drawing.Size(539, 26)
        Me.cbMentsuke.TabIndex = 28
        Me.cbMentsuke.ToolTipText = ""
        '
        'chkBusuAuto
        '
        Me.chkBusuAuto.AutoSize = True
        Me.chkBusuAuto.DBColumn = "chkPrintNumAutoCal"
        Me.chkBusuAuto.DBValue = Nothing
        Me.chkBusuAuto.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkBusuAuto.InitValue = False
        Me.chkBusuAuto.Location = New System.Drawing.Point(23, 56)
        Me.chkBusuAuto.Name = "chkBusuAuto"
        Me.chkBusuAuto.Size = New System.Drawing.Size(123, 22)
        Me.chkBusuAuto.TabIndex = 29
        Me.chkBusuAuto.Text = "印刷部数自動計算"
        Me.chkBusuAuto.ToolTipText = Nothing
        Me.chkBusuAuto.UseVisualStyleBackColor = True
        '
        'txtHakoMaiShikii
        '
        Me.txtHakoMaiShikii.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHakoMaiShikii.ColumnName = "箱数と枚数の閾値"
        Me.txtHakoMaiShikii.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtHakoMaiShikii.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtHakoMaiShikii.DBColumn = "sHakoMaiShikii"
        Me.txtHakoMaiShikii.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtHakoMaiShikii.InitValue = Nothing
        Me.txtHakoMaiShikii.Location = New System.Drawing.Point(135, 78)
        Me.txtHakoMaiShikii.MaxLength = 3
        Me.txtHakoMaiShikii.Name = "txtHakoMaiShikii"
        Me.txtHakoMaiShikii.NotInitialize = False
        Me.txtHakoMaiShikii.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already
        Me.txtHakoMaiShikii.Size = New System.Drawing.Size(50, 25)
        Me.txtHakoMaiShikii.String_Type = AsysExtendControl.AecTextBox.emStringType.Number
        Me.txtHakoMaiShikii.TabIndex = 30
        Me.txtHakoMaiShikii.ToolTipText = "以下「箱数」、より大きい「枚数」"
        '
        'lblShikii
        '
        Me.lblShikii.AutoSize = True
        Me.lblShikii.DBColumn = Nothing
        Me.lblShikii.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblShikii.Location = New System.Drawing.Point(20, 81)
        Me.lblShikii.Name = "lblShikii"
        Me.lblShikii.Size = New System.Drawing.Size(104, 18)
        Me.lblShikii.TabIndex = 31
        Me.lblShikii.Text = "箱数と枚数の閾値"
        Me.lblShikii.ToolTipText = ""
        '
        'txtExtraBusu
        '
        Me.txtExtraBusu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExtraBusu.ColumnName = "余分に印刷する枚数"
        Me.txtExtraBusu.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtExtraBusu.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtExtraBusu.DBColumn = "sExtraPrintNum"
        Me.txtExtraBusu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtExtraBusu.InitValue = Nothing
        Me.txtExtraBusu.Location = New System.Drawing.Point(351, 78)
        Me.txtExtraBusu.MaxLength = 3
        Me.txtExtraBusu.Name = "txtExtraBusu"
        Me.txtExtraBusu.NotInitialize = False
        Me.txtExtraBusu.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already
        Me.txtExtraBusu.Size = New System.Drawing.Size(50, 25)
        Me.txtExtraBusu.String_Type = AsysExtendControl.AecTextBox.emStringType.MinusNumber
        Me.txtExtraBusu.TabIndex = 32
        Me.txtExtraBusu.ToolTipText = "印刷部数に余分に追加します。マイナスの値も指定可能です。"
        '
        'lblPrintExtra
        '
        Me.lblPrintExtra.AutoSize = True
        Me.lblPrintExtra.DBColumn = Nothing
        Me.lblPrintExtra.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPrintExtra.Location = New System.Drawing.Point(230, 81)
        Me.lblPrintExtra.Name = "lblPrintExtra"
        Me.lblPrintExtra.Size = New System.Drawing.Size(116, 18)
        Me.lblPrintExtra.TabIndex = 33
        Me.lblPrintExtra.Text = "余分に印刷する部数"
        Me.lblPrintExtra.ToolTipText = ""
        '
        'lblOneBoxPerSheets
        '
        Me.lblOneBoxPerSheets.AutoSize = True
        Me.lblOneBoxPerSheets.DBColumn = Nothing
        Me.lblOneBoxPerSheets.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOneBoxPerSheets.Location = New System.Drawing.Point(18, 112)
        Me.lblOneBoxPerSheets.Name = "lblOneBoxPerSheets"
        Me.lblOneBoxPerSheets.Size = New System.Drawing.Size(104, 18)
        Me.lblOneBoxPerSheets.TabIndex = 35
        Me.lblOneBoxPerSheets.Text = "１箱あたりの枚数"
        Me.lblOneBoxPerSheets.ToolTipText = ""
        '
        'txt1HakoMaisu
        '
        Me.txt1HakoMaisu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt1HakoMaisu.ColumnName = "１箱あたりの枚数"
        Me.txt1HakoMaisu.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txt1HakoMaisu.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txt1HakoMaisu.DBColumn = "s1HakoMai"
        Me.txt1HakoMaisu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txt1HakoMaisu.InitValue = Nothing
        Me.txt1HakoMaisu.Location = New System.Drawing.Point(135, 109)
        Me.txt1HakoMaisu.MaxLength = 3
        Me.txt1HakoMaisu.Name = "txt1HakoMaisu"
        Me.txt1HakoMaisu.NotInitialize = False
        Me.txt1HakoMaisu.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already
        Me.txt1HakoMaisu.Size = New System.Drawing.Size(50, 25)
        Me.txt1HakoMaisu.String_Type = AsysExtendControl.AecTextBox.emStringType.Number
        Me.txt1HakoMaisu.TabIndex = 34
        Me.txt1HakoMaisu.ToolTipText = Nothing
        '
        'gbPrintSetting
        '
        Me.gbPrintSetting.Controls.Add(Me.txtOffsetID)
        Me.gbPrintSetting.Controls.Add(Me.btnDeleteOffset)
        Me.gbPrintSetting.Controls.Add(Me.btnSaveOffset)
        Me.gbPrintSetting.Controls.Add(Me.cbOffset)
        Me.gbPrintSetting.Controls.Add(Me.txtResizeUY)
        Me.gbPrintSetting.Controls.Add(Me.txtResizeOY)
        Me.gbPrintSetting.Controls.Add(Me.txtResizeUT)
        Me.gbPrintSetting.Controls.Add(Me.txtResizeOT)
        Me.gbPrintSetting.Controls.Add(Me.lblKakushuku_Y)
        Me.gbPrintSetting.Controls.Add(Me.lblKakushuku_T)
        Me.gbPrintSetting.Controls.Add(Me.lblKakushuku)
        Me.gbPrintSetting.Controls.Add(Me.txtOffsetUY)
        Me.gbPrintSetting.Controls.Add(Me.txtOffsetOY)
        Me.gbPrintSetting.Controls.Add(Me.txtOffsetUX)
        Me.gbPrintSetting.Controls.Add(Me.txtOffsetOX)
        Me.gbPrintSetting.Controls.Add(Me.lblUra)
        Me.gbPrintSetting.Controls.Add(Me.lblOffset_Y)
        Me.gbPrintSetting.Controls.Add(Me.lblOffset_X)
        Me.gbPrintSetting.Controls.Add(Me.lblOmote)
        Me.gbPrintSetting.Controls.Add(Me.lblOffset)
        Me.gbPrintSetting.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbPrintSetting.Location = New System.Drawing.Point(28, 343)
        Me.gbPrintSetting.Name = "gbPrintSetting"
        Me.gbPrintSetting.Size = New System.Drawing.Size(621, 204)
        Me.gbPrintSetting.TabIndex = 37
        Me.gbPrintSetting.TabStop = False
        Me.gbPrintSetting.Text = "印字設定"
        Me.gbPrintSetting.ToolTipText = ""
        '
        'txtOffsetID
        '
        Me.txtOffsetID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOffsetID.ColumnName = ""
        Me.txtOffsetID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOffsetID.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtOffsetID.DBColumn = "lID"
        Me.txtOffsetID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOffsetID.InitValue = ""
        Me.txtOffsetID.Location = New System.Drawing.Point(331, 83)
        Me.txtOffsetID.Name = "txtOffsetID"
        Me.txtOffsetID.NotInitialize = False
        Me.txtOffsetID.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already
        Me.txtOffsetID.Size = New System.Drawing.Size(50, 25)
        Me.txtOffsetID.String_Type = AsysExtendControl.AecTextBox.emStringType.Number
        Me.txtOffsetID.TabIndex = 21
        Me.txtOffsetID.ToolTipText = Nothing
        Me.txtOffsetID.Visible = False
        '
        'btnDeleteOffset
        '
        Me.btnDeleteOffset.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnDeleteOffset.Location = New System.Drawing.Point(510, 28)
        Me.btnDeleteOffset.Name = "btnDeleteOffset"
        Me.btnDeleteOffset.Size = New System.Drawing.Size(52, 23)
        Me.btnDeleteOffset.TabIndex = 20
        Me.btnDeleteOffset.Text = "削除"
        Me.btnDeleteOffset.ToolTipText = ""
        Me.btnDeleteOffset.UseVisualStyleBackColor = True
        '
        'btnSaveOffset
        '
        Me.btnSaveOffset.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnSaveOffset.Location = New System.Drawing.Point(453, 28)
        Me.btnSaveOffset.Name = "btnSaveOffset"
        Me.btnSaveOffset.Size = New System.Drawing.Size(52, 23)
        Me.btnSaveOffset.TabIndex = 19
        Me.btnSaveOffset.Text = "保存"
        Me.btnSaveOffset.ToolTipText = ""
        Me.btnSaveOffset.UseVisualStyleBackColor = True
        '
        'cbOffset
        '
        Me.cbOffset.BorderColor = System.Drawing.Color.LightGray
        Me.cbOffset.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbOffset.BorderWidth = 1
        Me.cbOffset.ColumnName = ""
        Me.cbOffset.DBColumn = "sName"
        Me.cbOffset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbOffset.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbOffset.FormattingEnabled = True
        Me.cbOffset.InitValue = Nothing
        Me.cbOffset.Location = New System.Drawing.Point(23, 25)
        Me.cbOffset.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Enable
        Me.cbOffset.Name = "cbOffset"
        Me.cbOffset.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Already
        Me.cbOffset.Size = New System.Drawing.Size(424, 26)
        Me.cbOffset.TabIndex = 18
        Me.cbOffset.ToolTipText = ""
        '
        'txtResizeUY
        '
        Me.txtResizeUY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResizeUY.ColumnName = "拡大縮小よこ（うら）"
        Me.txtResizeUY.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtResizeUY.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtResizeUY.DBColumn = "dZoom_UraY"
        Me.txtResizeUY.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtResizeUY.InitValue = "100"
        Me.txtResizeUY.Location = New System.Drawing.Point(251, 168)
        Me.txtResizeUY.MaxLength = 6
        Me.txtResizeUY.Name = "txtResizeUY"
        Me.txtResizeUY.NotInitialize = False
        Me.txtResizeUY.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already_Clear
        Me.txtResizeUY.Size = New System.Drawing.Size(50, 25)
        Me.txtResizeUY.String_Type = AsysExtendControl.AecTextBox.emStringType.num_manus
        Me.txtResizeUY.TabIndex = 17
        Me.txtResizeUY.Text = "100"
        Me.txtResizeUY.ToolTipText = "指定できる値は95.00%～105.00%です。"
        '
        'txtResizeOY
        '
        Me.txtResizeOY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResizeOY.ColumnName = "拡大縮小よこ（おもて）"
        Me.txtResizeOY.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtResizeOY.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtResizeOY.DBColumn = "dZoom_OmoteY"
        Me.txtResizeOY.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtResizeOY.InitValue = "100"
        Me.txtResizeOY.Location = New System.Drawing.Point(185, 168)
        Me.txtResizeOY.MaxLength = 6
        Me.txtResizeOY.Name = "txtResizeOY"
        Me.txtResizeOY.NotInitialize = False
        Me.txtResizeOY.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already_Clear
        Me.txtResizeOY.Size = New System.Drawing.Size(50, 25)
        Me.txtResizeOY.String_Type = AsysExtendControl.AecTextBox.emStringType.num_manus
        Me.txtResizeOY.TabIndex = 16
        Me.txtResizeOY.Text = "100"
        Me.txtResizeOY.ToolTipText = "指定できる値は95.00%～105.00%です。"
        '
        'txtResizeUT
        '
        Me.txtResizeUT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResizeUT.ColumnName = "拡大縮小たて（うら）"
        Me.txtResizeUT.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtResizeUT.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtResizeUT.DBColumn = "dZoom_UraT"
        Me.txtResizeUT.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtResizeUT.InitValue = "100"
        Me.txtResizeUT.Location = New System.Drawing.Point(251, 141)
        Me.txtResizeUT.MaxLength = 6
        Me.txtResizeUT.Name = "txtResizeUT"
        Me.txtResizeUT.NotInitialize = False
        Me.txtResizeUT.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already_Clear
        Me.txtResizeUT.Size = New System.Drawing.Size(50, 25)
        Me.txtResizeUT.String_Type = AsysExtendControl.AecTextBox.emStringType.num_manus
        Me.txtResizeUT.TabIndex = 15
        Me.txtResizeUT.Text = "100"
        Me.txtResizeUT.ToolTipText = "指定できる値は95.00%～105.00%です。"
        '
        'txtResizeOT
        '
        Me.txtResizeOT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResizeOT.ColumnName = "拡大縮小たて（おもて）"
        Me.txtResizeOT.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtResizeOT.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtResizeOT.DBColumn = "dZoom_OmoteT"
        Me.txtResizeOT.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtResizeOT.InitValue = "100"
        Me.txtResizeOT.Location = New System.Drawing.Point(185, 141)
        Me.txtResizeOT.MaxLength = 6
        Me.txtResizeOT.Name = "txtResizeOT"
        Me.txtResizeOT.NotInitialize = False
        Me.txtResizeOT.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already_Clear
        Me.txtResizeOT.Size = New System.Drawing.Size(50, 25)
        Me.txtResizeOT.String_Type = AsysExtendControl.AecTextBox.emStringType.num_manus
        Me.txtResizeOT.TabIndex = 14
        Me.txtResizeOT.Text = "100"
        Me.txtResizeOT.ToolTipText = "指定できる値は95.00%～105.00%です。"
        '
        'lblKakushuku_Y
        '
        Me.lblKakushuku_Y.AutoSize = True
        Me.lblKakushuku_Y.DBColumn = Nothing
        Me.lblKakushuku_Y.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblKakushuku_Y.Location = New System.Drawing.Point(141, 171)
        Me.lblKakushuku_Y.Name = "lblKakushuku_Y"
        Me.lblKakushuku_Y.Size = New System.Drawing.Size(32, 18)
        Me.lblKakushuku_Y.TabIndex = 13
        Me.lblKakushuku_Y.Text = "よこ"
        Me.lblKakushuku_Y.ToolTipText = ""
        '
        'lblKakushuku_T
        '
        Me.lblKakushuku_T.AutoSize = True
        Me.lblKakushuku_T.DBColumn = Nothing
        Me.lblKakushuku_T.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblKakushuku_T.Location = New System.Drawing.Point(141, 144)
        Me.lblKakushuku_T.Name = "lblKakushuku_T"
        Me.lblKakushuku_T.Size = New System.Drawing.Size(32, 18)
        Me.lblKakushuku_T.TabIndex = 12
        Me.lblKakushuku_T.Text = "たて"
        Me.lblKakushuku_T.ToolTipText = ""
        '
        'lblKakushuku
        '
        Me.lblKakushuku.AutoSize = True
        Me.lblKakushuku.DBColumn = Nothing
        Me.lblKakushuku.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblKakushuku.Location = New System.Drawing.Point(22, 143)
        Me.lblKakushuku.Name = "lblKakushuku"
        Me.lblKakushuku.Size = New System.Drawing.Size(92, 18)
        Me.lblKakushuku.TabIndex = 11
        Me.lblKakushuku.Text = "拡大縮小（%）"
        Me.lblKakushuku.ToolTipText = ""
        '
        'txtOffsetUY
        '
        Me.txtOffsetUY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOffsetUY.ColumnName = "オフセットY（うら）"
        Me.txtOffsetUY.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOffsetUY.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtOffsetUY.DBColumn = "dOffset_UraY"
        Me.txtOffsetUY.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOffsetUY.InitValue = "0"
        Me.txtOffsetUY.Location = New System.Drawing.Point(251, 110)
        Me.txtOffsetUY.MaxLength = 6
        Me.txtOffsetUY.Name = "txtOffsetUY"
        Me.txtOffsetUY.NotInitialize = False
        Me.txtOffsetUY.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already_Clear
        Me.txtOffsetUY.Size = New System.Drawing.Size(50, 25)
        Me.txtOffsetUY.String_Type = AsysExtendControl.AecTextBox.emStringType.num_manus
        Me.txtOffsetUY.TabIndex = 10
        Me.txtOffsetUY.Text = "0"
        Me.txtOffsetUY.ToolTipText = "指定できる値は-99.99mm～99.99mmです。"
        '
        'txtOffsetOY
        '
        Me.txtOffsetOY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOffsetOY.ColumnName = "オフセットY（おもて）"
        Me.txtOffsetOY.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOffsetOY.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtOffsetOY.DBColumn = "dOffset_OmoteY"
        Me.txtOffsetOY.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOffsetOY.InitValue = "0"
        Me.txtOffsetOY.Location = New System.Drawing.Point(185, 110)
        Me.txtOffsetOY.MaxLength = 6
        Me.txtOffsetOY.Name = "txtOffsetOY"
        Me.txtOffsetOY.NotInitialize = False
        Me.txtOffsetOY.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already_Clear
        Me.txtOffsetOY.Size = New System.Drawing.Size(50, 25)
        Me.txtOffsetOY.String_Type = AsysExtendControl.AecTextBox.emStringType.num_manus
        Me.txtOffsetOY.TabIndex = 9
        Me.txtOffsetOY.Text = "0"
        Me.txtOffsetOY.ToolTipText = "指定できる値は-99.99mm～99.99mmです。"
        '
        'txtOffsetUX
        '
        Me.txtOffsetUX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOffsetUX.ColumnName = "オフセットX（うら）"
        Me.txtOffsetUX.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOffsetUX.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtOffsetUX.DBColumn = "dOffset_UraX"
        Me.txtOffsetUX.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOffsetUX.InitValue = "0"
        Me.txtOffsetUX.Location = New System.Drawing.Point(251, 83)
        Me.txtOffsetUX.MaxLength = 6
        Me.txtOffsetUX.Name = "txtOffsetUX"
        Me.txtOffsetUX.NotInitialize = False
        Me.txtOffsetUX.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already_Clear
        Me.txtOffsetUX.Size = New System.Drawing.Size(50, 25)
        Me.txtOffsetUX.String_Type = AsysExtendControl.AecTextBox.emStringType.num_manus
        Me.txtOffsetUX.TabIndex = 6
        Me.txtOffsetUX.Text = "0"
        Me.txtOffsetUX.ToolTipText = "指定できる値は-99.99mm～99.99mmです。"
        '
        'txtOffsetOX
        '
        Me.txtOffsetOX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOffsetOX.ColumnName = "オフセットX（おもて）"
        Me.txtOffsetOX.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOffsetOX.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtOffsetOX.DBColumn = "dOffset_OmoteX"
        Me.txtOffsetOX.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOffsetOX.InitValue = "0"
        Me.txtOffsetOX.Location = New System.Drawing.Point(185, 83)
        Me.txtOffsetOX.MaxLength = 6
        Me.txtOffsetOX.Name = "txtOffsetOX"
        Me.txtOffsetOX.NotInitialize = False
        Me.txtOffsetOX.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already_Clear
        Me.txtOffsetOX.Size = New System.Drawing.Size(50, 25)
        Me.txtOffsetOX.String_Type = AsysExtendControl.AecTextBox.emStringType.num_manus
        Me.txtOffsetOX.TabIndex = 5
        Me.txtOffsetOX.Text = "0"
        Me.txtOffsetOX.ToolTipText = "指定できる値は-99.99mm～99.99mmです。"
        '
        'lblUra
        '
        Me.lblUra.AutoSize = True
        Me.lblUra.DBColumn = Nothing
        Me.lblUra.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblUra.Location = New System.Drawing.Point(251, 60)
        Me.lblUra.Name = "lblUra"
        Me.lblUra.Size = New System.Drawing.Size(44, 18)
        Me.lblUra.TabIndex = 4
        Me.lblUra.Text = "うら面"
        Me.lblUra.ToolTipText = ""
        '
        'lblOffset_Y
        '
        Me.lblOffset_Y.AutoSize = True
        Me.lblOffset_Y.DBColumn = Nothing
        Me.lblOffset_Y.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOffset_Y.Location = New System.Drawing.Point(141, 113)
        Me.lblOffset_Y.Name = "lblOffset_Y"
        Me.lblOffset_Y.Size = New System.Drawing.Size(16, 18)
        Me.lblOffset_Y.TabIndex = 3
        Me.lblOffset_Y.Text = "Y"
        Me.lblOffset_Y.ToolTipText = ""
        '
        'lblOffset_X
        '
        Me.lblOffset_X.AutoSize = True
        Me.lblOffset_X.DBColumn = Nothing
        Me.lblOffset_X.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOffset_X.Location = New System.Drawing.Point(141, 86)
        Me.lblOffset_X.Name = "lblOffset_X"
        Me.lblOffset_X.Size = New System.Drawing.Size(16, 18)
        Me.lblOffset_X.TabIndex = 2
        Me.lblOffset_X.Text = "X"
        Me.lblOffset_X.ToolTipText = ""
        '
        'lblOmote
        '
        Me.lblOmote.AutoSize = True
        Me.lblOmote.DBColumn = Nothing
        Me.lblOmote.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOmote.Location = New System.Drawing.Point(181, 60)
        Me.lblOmote.Name = "lblOmote"
        Me.lblOmote.Size = New System.Drawing.Size(56, 18)
        Me.lblOmote.TabIndex = 1
        Me.lblOmote.Text = "おもて面"
        Me.lblOmote.ToolTipText = ""
        '
        'lblOffset
        '
        Me.lblOffset.AutoSize = True
        Me.lblOffset.DBColumn = Nothing
        Me.lblOffset.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOffset.Location = New System.Drawing.Point(22, 86)
        Me.lblOffset.Name = "lblOffset"
        Me.lblOffset.Size = New System.Drawing.Size(116, 18)
        Me.lblOffset.TabIndex = 0
        Me.lblOffset.Text = "オフセット（mm）"
        Me.lblOffset.ToolTipText = ""
        '
        'gbPrintSide
        '
        Me.gbPrintSide.Controls.Add(Me.rbSurimen)
        Me.gbPrintSide.Controls.Add(Me.chkHyouriDouji)
        Me.gbPrintSide.Controls.Add(Me.rbUra)
        Me.gbPrintSide.Controls.Add(Me.rbOmote)
        Me.gbPrintSide.Controls.Add(Me.rbRyomen)
        Me.gbPrintSide.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbPrintSide.Location = New System.Drawing.Point(28, 159)
        Me.gbPrintSide.Name = "gbPrintSide"
        Me.gbPrintSide.Size = New System.Drawing.Size(329, 66)
        Me.gbPrintSide.TabIndex = 29
        Me.gbPrintSide.TabStop = False
        Me.gbPrintSide.Text = "印刷面"
        Me.gbPrintSide.ToolTipText = ""
        '
        'rbSurimen
        '
        Me.rbSurimen.AutoSize = True
        Me.rbSurimen.DBColumn = "rbPrintSide"
        Me.rbSurimen.DBValue = "3"
        Me.rbSurimen.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbSurimen.InitValue = False
        Me.rbSurimen.Location = New System.Drawing.Point(233, 18)
        Me.rbSurimen.Name = "rbSurimen"
        Me.rbSurimen.NotInitialize = False
        Me.rbSurimen.Size = New System.Drawing.Size(50, 22)
        Me.rbSurimen.TabIndex = 17
        Me.rbSurimen.TabStop = True
        Me.rbSurimen.Text = "刷面"
        Me.rbSurimen.ToolTipText = ""
        Me.rbSurimen.UseVisualStyleBackColor = True
        Me.rbSurimen.Visible = False
        '
        'chkHyouriDouji
        '
        Me.chkHyouriDouji.AutoSize = True
        Me.chkHyouriDouji.DBColumn = "chkOmoteUraDouji"
        Me.chkHyouriDouji.DBValue = Nothing
        Me.chkHyouriDouji.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkHyouriDouji.InitValue = False
        Me.chkHyouriDouji.Location = New System.Drawing.Point(23, 38)
        Me.chkHyouriDouji.Name = "chkHyouriDouji"
        Me.chkHyouriDouji.Size = New System.Drawing.Size(99, 22)
        Me.chkHyouriDouji.TabIndex = 16
        Me.chkHyouriDouji.Text = "表裏同時出力"
        Me.chkHyouriDouji.ToolTipText = Nothing
        Me.chkHyouriDouji.UseVisualStyleBackColor = True
        '
        'rbUra
        '
        Me.rbUra.AutoSize = True
        Me.rbUra.DBColumn = "rbPrintSide"
        Me.rbUra.DBValue = "2"
        Me.rbUra.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbUra.InitValue = False
        Me.rbUra.Location = New System.Drawing.Point(164, 18)
        Me.rbUra.Name = "rbUra"
        Me.rbUra.NotInitialize = False
        Me.rbUra.Size = New System.Drawing.Size(62, 22)
        Me.rbUra.TabIndex = 2
        Me.rbUra.TabStop = True
        Me.rbUra.Text = "うら面"
        Me.rbUra.ToolTipText = ""
        Me.rbUra.UseVisualStyleBackColor = True
        '
        'rbOmote
        '
        Me.rbOmote.AutoSize = True
        Me.rbOmote.DBColumn = "rbPrintSide"
        Me.rbOmote.DBValue = "1"
        Me.rbOmote.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbOmote.InitValue = False
        Me.rbOmote.Location = New System.Drawing.Point(84, 18)
        Me.rbOmote.Name = "rbOmote"
        Me.rbOmote.NotInitialize = False
        Me.rbOmote.Size = New System.Drawing.Size(74, 22)
        Me.rbOmote.TabIndex = 1
        Me.rbOmote.TabStop = True
        Me.rbOmote.Text = "おもて面"
        Me.rbOmote.ToolTipText = ""
        Me.rbOmote.UseVisualStyleBackColor = True
        '
        'rbRyomen
        '
        Me.rbRyomen.AutoSize = True
        Me.rbRyomen.DBColumn = "rbPrintSide"
        Me.rbRyomen.DBValue = "0"
        Me.rbRyomen.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbRyomen.InitValue = False
        Me.rbRyomen.Location = New System.Drawing.Point(23, 18)
        Me.rbRyomen.Name = "rbRyomen"
        Me.rbRyomen.NotInitialize = False
        Me.rbRyomen.Size = New System.Drawing.Size(50, 22)
        Me.rbRyomen.TabIndex = 0
        Me.rbRyomen.TabStop = True
        Me.rbRyomen.Text = "両面"
        Me.rbRyomen.ToolTipText = ""
        Me.rbRyomen.UseVisualStyleBackColor = True
        '
        'pnCSV
        '
        Me.pnCSV.Controls.Add(Me.gbDelimiter)
        Me.pnCSV.Controls.Add(Me.gbCSVType)
        Me.pnCSV.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnCSV.Location = New System.Drawing.Point(120, 73)
        Me.pnCSV.Name = "pnCSV"
        Me.pnCSV.Size = New System.Drawing.Size(633, 505)
        Me.pnCSV.TabIndex = 8
        Me.pnCSV.ToolTipText = ""
        '
        'gbDelimiter
        '
        Me.gbDelimiter.Controls.Add(Me.rbCSVSepTab)
        Me.gbDelimiter.Controls.Add(Me.rbCSVSepComma)
        Me.gbDelimiter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbDelimiter.Location = New System.Drawing.Point(28, 84)
        Me.gbDelimiter.Name = "gbDelimiter"
        Me.gbDelimiter.Size = New System.Drawing.Size(587, 49)
        Me.gbDelimiter.TabIndex = 41
        Me.gbDelimiter.TabStop = False
        Me.gbDelimiter.Text = "区切り文字"
        Me.gbDelimiter.ToolTipText = ""
        '
        'rbCSVSepTab
        '
        Me.rbCSVSepTab.AutoSize = True
        Me.rbCSVSepTab.Checked = True
        Me.rbCSVSepTab.DBColumn = "rbSepChar"
        Me.rbCSVSepTab.DBValue = "0"
        Me.rbCSVSepTab.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbCSVSepTab.InitValue = False
        Me.rbCSVSepTab.Location = New System.Drawing.Point(33, 20)
        Me.rbCSVSepTab.Name = "rbCSVSepTab"
        Me.rbCSVSepTab.NotInitialize = False
        Me.rbCSVSepTab.Size = New System.Drawing.Size(50, 22)
        Me.rbCSVSepTab.TabIndex = 6
        Me.rbCSVSepTab.TabStop = True
        Me.rbCSVSepTab.Text = "タブ"
        Me.rbCSVSepTab.ToolTipText = ""
        Me.rbCSVSepTab.UseVisualStyleBackColor = True
        '
        'rbCSVSepComma
        '
        Me.rbCSVSepComma.AutoSize = True
        Me.rbCSVSepComma.DBColumn = "rbSepChar"
        Me.rbCSVSepComma.DBValue = "1"
        Me.rbCSVSepComma.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbCSVSepComma.InitValue = False
        Me.rbCSVSepComma.Location = New System.Drawing.Point(137, 20)
        Me.rbCSVSepComma.Name = "rbCSVSepComma"
        Me.rbCSVSepComma.NotInitialize = False
        Me.rbCSVSepComma.Size = New System.Drawing.Size(62, 22)
        Me.rbCSVSepComma.TabIndex = 5
        Me.rbCSVSepComma.Text = "カンマ"
        Me.rbCSVSepComma.ToolTipText = ""
        Me.rbCSVSepComma.UseVisualStyleBackColor = True
        '
        'gbCSVType
        '
        Me.gbCSVType.Controls.Add(Me.rbCSVPASPO)
        Me.gbCSVType.Controls.Add(Me.rbCSVBCP)
        Me.gbCSVType.Controls.Add(Me.rbCSVWeb)
        Me.gbCSVType.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbCSVType.Location = New System.Drawing.Point(26, 25)
        Me.gbCSVType.Name = "gbCSVType"
        Me.gbCSVType.Size = New System.Drawing.Size(589, 49)
        Me.gbCSVType.TabIndex = 40
        Me.gbCSVType.TabStop = False
        Me.gbCSVType.Text = "CSV種別"
        Me.gbCSVType.ToolTipText = ""
        '
        'rbCSVPASPO
        '
        Me.rbCSVPASPO.AutoSize = True
        Me.rbCSVPASPO.DBColumn = "rbCSVType"
        Me.rbCSVPASPO.DBValue = "2"
        Me.rbCSVPASPO.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbCSVPASPO.InitValue = False
        Me.rbCSVPASPO.Location = New System.Drawing.Point(245, 20)
        Me.rbCSVPASPO.Name = "rbCSVPASPO"
        Me.rbCSVPASPO.NotInitialize = False
        Me.rbCSVPASPO.Size = New System.Drawing.Size(64, 22)
        Me.rbCSVPASPO.TabIndex = 7
        Me.rbCSVPASPO.Text = "GNS用"
        Me.rbCSVPASPO.ToolTipText = ""
        Me.rbCSVPASPO.UseVisualStyleBackColor = True
        Me.rbCSVPASPO.Visible = False
        '
        'rbCSVBCP
        '
        Me.rbCSVBCP.AutoSize = True
        Me.rbCSVBCP.Checked = True
        Me.rbCSVBCP.DBColumn = "rbCSVType"
        Me.rbCSVBCP.DBValue = "0"
        Me.rbCSVBCP.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbCSVBCP.InitValue = False
        Me.rbCSVBCP.Location = New System.Drawing.Point(33, 20)
        Me.rbCSVBCP.Name = "rbCSVBCP"
        Me.rbCSVBCP.NotInitialize = False
        Me.rbCSVBCP.Size = New System.Drawing.Size(62, 22)
        Me.rbCSVBCP.TabIndex = 6
        Me.rbCSVBCP.TabStop = True
        Me.rbCSVBCP.Text = "通常用"
        Me.rbCSVBCP.ToolTipText = ""
        Me.rbCSVBCP.UseVisualStyleBackColor = True
        '
        'rbCSVWeb
        '
        Me.rbCSVWeb.AutoSize = True
        Me.rbCSVWeb.DBColumn = "rbCSVType"
        Me.rbCSVWeb.DBValue = "1"
        Me.rbCSVWeb.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbCSVWeb.InitValue = False
        Me.rbCSVWeb.Location = New System.Drawing.Point(139, 20)
        Me.rbCSVWeb.Name = "rbCSVWeb"
        Me.rbCSVWeb.NotInitialize = False
        Me.rbCSVWeb.Size = New System.Drawing.Size(65, 22)
        Me.rbCSVWeb.TabIndex = 5
        Me.rbCSVWeb.Text = "WEB用"
        Me.rbCSVWeb.ToolTipText = ""
        Me.rbCSVWeb.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.BackColor = System.Drawing.Color.Transparent
        Me.btnPrint.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnPrint.ForeColor = System.Drawing.Color.White
        Me.btnPrint.Image = My.Resources.Resources.icon_print
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPrint.Location = New System.Drawing.Point(606, 7)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(60, 56)
        Me.btnPrint.TabIndex = 36
        Me.btnPrint.Text = "印刷"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPrint.ToolTipText = ""
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnOutputCSV
        '
        Me.btnOutputCSV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOutputCSV.BackColor = System.Drawing.Color.Transparent
        Me.btnOutputCSV.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnOutputCSV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOutputCSV.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnOutputCSV.ForeColor = System.Drawing.Color.White
        Me.btnOutputCSV.Image = My.Resources.Resources.icon_csv_export
        Me.btnOutputCSV.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOutputCSV.Location = New System.Drawing.Point(468, 7)
        Me.btnOutputCSV.Name = "btnOutputCSV"
        Me.btnOutputCSV.Size = New System.Drawing.Size(66, 56)
        Me.btnOutputCSV.TabIndex = 39
        Me.btnOutputCSV.Text = "CSV出力"
        Me.btnOutputCSV.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOutputCSV.ToolTipText = ""
        Me.btnOutputCSV.UseVisualStyleBackColor = False
        '
        'pnNohin
        '
        Me.pnNohin.Controls.Add(Me.chkDaicho)
        Me.pnNohin.Controls.Add(Me.chkSeikyu)
        Me.pnNohin.Controls.Add(Me.lblNohinPrintType)
        Me.pnNohin.Controls.Add(Me.chkNohin)
        Me.pnNohin.Controls.Add(Me.chkJyuryo)
        Me.pnNohin.Controls.Add(Me.lblNohinDate)
        Me.pnNohin.Controls.Add(Me.txtNohinDate)
        Me.pnNohin.Controls.Add(Me.lblTitle)
        Me.pnNohin.Controls.Add(Me.txtNohinTitle)
        Me.pnNohin.Controls.Add(Me.lblTanto)
        Me.pnNohin.Controls.Add(Me.txtNohinTanto)
        Me.pnNohin.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnNohin.Location = New System.Drawing.Point(120, 74)
        Me.pnNohin.Name = "pnNohin"
        Me.pnNohin.Size = New System.Drawing.Size(633, 561)
        Me.pnNohin.TabIndex = 9
        Me.pnNohin.ToolTipText = ""
        '
        'chkDaicho
        '
        Me.chkDaicho.AutoSize = True
        Me.chkDaicho.DBColumn = "chkDaicho"
        Me.chkDaicho.DBValue = Nothing
        Me.chkDaicho.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkDaicho.InitValue = False
        Me.chkDaicho.Location = New System.Drawing.Point(248, 24)
        Me.chkDaicho.Name = "chkDaicho"
        Me.chkDaicho.Size = New System.Drawing.Size(63, 22)
        Me.chkDaicho.TabIndex = 35
        Me.chkDaicho.Text = "管理簿"
        Me.chkDaicho.ToolTipText = Nothing
        Me.chkDaicho.UseVisualStyleBackColor = True
        Me.chkDaicho.Visible = False
        '
        'chkSeikyu
        '
        Me.chkSeikyu.AutoSize = True
        Me.chkSeikyu.DBColumn = "chkSeikyu"
        Me.chkSeikyu.DBValue = Nothing
        Me.chkSeikyu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkSeikyu.InitValue = False
        Me.chkSeikyu.Location = New System.Drawing.Point(311, 24)
        Me.chkSeikyu.Name = "chkSeikyu"
        Me.chkSeikyu.Size = New System.Drawing.Size(63, 22)
        Me.chkSeikyu.TabIndex = 34
        Me.chkSeikyu.Text = "請求書"
        Me.chkSeikyu.ToolTipText = Nothing
        Me.chkSeikyu.UseVisualStyleBackColor = True
        Me.chkSeikyu.Visible = False
        '
        'lblNohinPrintType
        '
        Me.lblNohinPrintType.AutoSize = True
        Me.lblNohinPrintType.DBColumn = Nothing
        Me.lblNohinPrintType.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblNohinPrintType.Location = New System.Drawing.Point(50, 25)
        Me.lblNohinPrintType.Name = "lblNohinPrintType"
        Me.lblNohinPrintType.Size = New System.Drawing.Size(56, 18)
        Me.lblNohinPrintType.TabIndex = 26
        Me.lblNohinPrintType.Text = "出力種別"
        Me.lblNohinPrintType.ToolTipText = ""
        '
        'chkNohin
        '
        Me.chkNohin.AutoSize = True
        Me.chkNohin.DBColumn = "chkNohin"
        Me.chkNohin.DBValue = Nothing
        Me.chkNohin.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkNohin.InitValue = False
        Me.chkNohin.Location = New System.Drawing.Point(112, 25)
        Me.chkNohin.Name = "chkNohin"
        Me.chkNohin.Size = New System.Drawing.Size(63, 22)
        Me.chkNohin.TabIndex = 24
        Me.chkNohin.Text = "納品書"
        Me.chkNohin.ToolTipText = Nothing
        Me.chkNohin.UseVisualStyleBackColor = True
        '
        'chkJyuryo
        '
        Me.chkJyuryo.AutoSize = True
        Me.chkJyuryo.DBColumn = "chkJuryo"
        Me.chkJyuryo.DBValue = Nothing
        Me.chkJyuryo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkJyuryo.InitValue = False
        Me.chkJyuryo.Location = New System.Drawing.Point(181, 24)
        Me.chkJyuryo.Name = "chkJyuryo"
        Me.chkJyuryo.Size = New System.Drawing.Size(63, 22)
        Me.chkJyuryo.TabIndex = 25
        Me.chkJyuryo.Text = "受領書"
        Me.chkJyuryo.ToolTipText = Nothing
        Me.chkJyuryo.UseVisualStyleBackColor = True
        '
        'lblNohinDate
        '
        Me.lblNohinDate.AutoSize = True
        Me.lblNohinDate.DBColumn = Nothing
        Me.lblNohinDate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblNohinDate.Location = New System.Drawing.Point(63, 59)
        Me.lblNohinDate.Name = "lblNohinDate"
        Me.lblNohinDate.Size = New System.Drawing.Size(44, 18)
        Me.lblNohinDate.TabIndex = 27
        Me.lblNohinDate.Text = "納品日"
        Me.lblNohinDate.ToolTipText = ""
        '
        'txtNohinDate
        '
        Me.txtNohinDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNohinDate.ColumnName = ""
        Me.txtNohinDate.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtNohinDate.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtNohinDate.DBColumn = "sNohinDate"
        Me.txtNohinDate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtNohinDate.InitValue = Nothing
        Me.txtNohinDate.Location = New System.Drawing.Point(111, 57)
        Me.txtNohinDate.Name = "txtNohinDate"
        Me.txtNohinDate.NotInitialize = False
        Me.txtNohinDate.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already
        Me.txtNohinDate.Size = New System.Drawing.Size(80, 25)
        Me.txtNohinDate.String_Type = AsysExtendControl.AecTextBox.emStringType.Non
        Me.txtNohinDate.TabIndex = 28
        Me.txtNohinDate.ToolTipText = Nothing
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.DBColumn = Nothing
        Me.lblTitle.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTitle.Location = New System.Drawing.Point(73, 90)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(32, 18)
        Me.lblTitle.TabIndex = 29
        Me.lblTitle.Text = "件名"
        Me.lblTitle.ToolTipText = ""
        '
        'txtNohinTitle
        '
        Me.txtNohinTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNohinTitle.ColumnName = ""
        Me.txtNohinTitle.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtNohinTitle.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtNohinTitle.DBColumn = "sNohinTitle"
        Me.txtNohinTitle.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtNohinTitle.InitValue = Nothing
        Me.txtNohinTitle.Location = New System.Drawing.Point(111, 88)
        Me.txtNohinTitle.Name = "txtNohinTitle"
        Me.txtNohinTitle.NotInitialize = False
        Me.txtNohinTitle.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already
        Me.txtNohinTitle.Size = New System.Drawing.Size(500, 25)
        Me.txtNohinTitle.String_Type = AsysExtendControl.AecTextBox.emStringType.Non
        Me.txtNohinTitle.TabIndex = 30
        Me.txtNohinTitle.ToolTipText = Nothing
        '
        'lblTanto
        '
        Me.lblTanto.AutoSize = True
        Me.lblTanto.DBColumn = Nothing
        Me.lblTanto.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTanto.Location = New System.Drawing.Point(13, 122)
        Me.lblTanto.Name = "lblTanto"
        Me.lblTanto.Size = New System.Drawing.Size(92, 18)
        Me.lblTanto.TabIndex = 31
        Me.lblTanto.Text = "受領書受取担当"
        Me.lblTanto.ToolTipText = ""
        '
        'txtNohinTanto
        '
        Me.txtNohinTanto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNohinTanto.ColumnName = ""
        Me.txtNohinTanto.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtNohinTanto.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtNohinTanto.DBColumn = "sNohinTanto"
        Me.txtNohinTanto.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtNohinTanto.InitValue = Nothing
        Me.txtNohinTanto.Location = New System.Drawing.Point(111, 119)
        Me.txtNohinTanto.Name = "txtNohinTanto"
        Me.txtNohinTanto.NotInitialize = False
        Me.txtNohinTanto.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already
        Me.txtNohinTanto.Size = New System.Drawing.Size(500, 25)
        Me.txtNohinTanto.String_Type = AsysExtendControl.AecTextBox.emStringType.Non
        Me.txtNohinTanto.TabIndex = 32
        Me.txtNohinTanto.ToolTipText = Nothing
        '
        'btnOutputReport
        '
        Me.btnOutputReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOutputReport.BackColor = System.Drawing.Color.Transparent
        Me.btnOutputReport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnOutputReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOutputReport.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnOutputReport.ForeColor = System.Drawing.Color.White
        Me.btnOutputReport.Image = My.Resources.Resources.icon_print
        Me.btnOutputReport.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOutputReport.Location = New System.Drawing.Point(540, 7)
        Me.btnOutputReport.Name = "btnOutputReport"
        Me.btnOutputReport.Size = New System.Drawing.Size(60, 56)
        Me.btnOutputReport.TabIndex = 47
        Me.btnOutputReport.Text = "出力"
        Me.btnOutputReport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOutputReport.ToolTipText = ""
        Me.btnOutputReport.UseVisualStyleBackColor = False
        '
        'pnFooter
        '
        Me.pnFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnFooter.BackColor = System.Drawing.Color.White
        Me.pnFooter.Controls.Add(Me.btnClose)
        Me.pnFooter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnFooter.Location = New System.Drawing.Point(0, 635)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(793, 48)
        Me.pnFooter.TabIndex = 10
        Me.pnFooter.ToolTipText = ""
        '
        'pnMenu
        '
        Me.pnMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.pnMenu.Controls.Add(Me.btnBenrinetPrint)
        Me.pnMenu.Controls.Add(Me.cmdPrinter)
        Me.pnMenu.Controls.Add(Me.btnSetDefaultPrinter)
        Me.pnMenu.Controls.Add(Me.btnPBSEnvelop)
        Me.pnMenu.Controls.Add(Me.lblOutputName)
        Me.pnMenu.Controls.Add(Me.btnOutputReport)
        Me.pnMenu.Controls.Add(Me.btnPrint)
        Me.pnMenu.Controls.Add(Me.btnOutputCSV)
        Me.pnMenu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnMenu.Location = New System.Drawing.Point(120, 0)
        Me.pnMenu.Name = "pnMenu"
        Me.pnMenu.Size = New System.Drawing.Size(673, 73)
        Me.pnMenu.TabIndex = 11
        Me.pnMenu.ToolTipText = ""
        '
        'btnBenrinetPrint
        '
        Me.btnBenrinetPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBenrinetPrint.BackColor = System.Drawing.Color.Transparent
        Me.btnBenrinetPrint.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnBenrinetPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBenrinetPrint.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnBenrinetPrint.ForeColor = System.Drawing.Color.White
        Me.btnBenrinetPrint.Image = My.Resources.Resources.icon_print
        Me.btnBenrinetPrint.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBenrinetPrint.Location = New System.Drawing.Point(270, 7)
        Me.btnBenrinetPrint.Name = "btnBenrinetPrint"
        Me.btnBenrinetPrint.Size = New System.Drawing.Size(60, 56)
        Me.btnBenrinetPrint.TabIndex = 52
        Me.btnBenrinetPrint.Text = "べんり"
        Me.btnBenrinetPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBenrinetPrint.ToolTipText = ""
        Me.btnBenrinetPrint.UseVisualStyleBackColor = False
        Me.btnBenrinetPrint.Visible = False
        '
        'cmdPrinter
        '
        Me.cmdPrinter.BorderColor = System.Drawing.Color.Empty
        Me.cmdPrinter.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cmdPrinter.BorderWidth = 1
        Me.cmdPrinter.ColumnName = ""
        Me.cmdPrinter.DBColumn = ""
        Me.cmdPrinter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrinter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cmdPrinter.FormattingEnabled = True
        Me.cmdPrinter.InitValue = ""
        Me.cmdPrinter.Location = New System.Drawing.Point(85, 27)
        Me.cmdPrinter.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Enable
        Me.cmdPrinter.Name = "cmdPrinter"
        Me.cmdPrinter.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Already
        Me.cmdPrinter.Size = New System.Drawing.Size(324, 26)
        Me.cmdPrinter.TabIndex = 51
        Me.cmdPrinter.ToolTipText = ""
        Me.cmdPrinter.Visible = False
        '
        'btnSetDefaultPrinter
        '
        Me.btnSetDefaultPrinter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSetDefaultPrinter.BackColor = System.Drawing.Color.Transparent
        Me.btnSetDefaultPrinter.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnSetDefaultPrinter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetDefaultPrinter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnSetDefaultPrinter.ForeColor = System.Drawing.Color.White
        Me.btnSetDefaultPrinter.Image = My.Resources.Resources.icon_setting
        Me.btnSetDefaultPrinter.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSetDefaultPrinter.Location = New System.Drawing.Point(330, 7)
        Me.btnSetDefaultPrinter.Name = "btnSetDefaultPrinter"
        Me.btnSetDefaultPrinter.Size = New System.Drawing.Size(70, 56)
        Me.btnSetDefaultPrinter.TabIndex = 50
        Me.btnSetDefaultPrinter.Text = "印刷設定"
        Me.btnSetDefaultPrinter.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSetDefaultPrinter.ToolTipText = ""
        Me.btnSetDefaultPrinter.UseVisualStyleBackColor = False
        Me.btnSetDefaultPrinter.Visible = False
        '
        'btnPBSEnvelop
        '
        Me.btnPBSEnvelop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPBSEnvelop.BackColor = System.Drawing.Color.Transparent
        Me.btnPBSEnvelop.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnPBSEnvelop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPBSEnvelop.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnPBSEnvelop.ForeColor = System.Drawing.Color.White
        Me.btnPBSEnvelop.Image = My.Resources.Resources.icon_print
        Me.btnPBSEnvelop.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPBSEnvelop.Location = New System.Drawing.Point(399, 7)
        Me.btnPBSEnvelop.Name = "btnPBSEnvelop"
        Me.btnPBSEnvelop.Size = New System.Drawing.Size(70, 56)
        Me.btnPBSEnvelop.TabIndex = 49
        Me.btnPBSEnvelop.Text = "封筒印刷"
        Me.btnPBSEnvelop.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPBSEnvelop.ToolTipText = ""
        Me.btnPBSEnvelop.UseVisualStyleBackColor = False
        Me.btnPBSEnvelop.Visible = False
        '
        'lblOutputName
        '
        Me.lblOutputName.AutoSize = True
        Me.lblOutputName.DBColumn = Nothing
        Me.lblOutputName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOutputName.ForeColor = System.Drawing.Color.White
        Me.lblOutputName.Location = New System.Drawing.Point(23, 30)
        Me.lblOutputName.Name = "lblOutputName"
        Me.lblOutputName.Size = New System.Drawing.Size(56, 18)
        Me.lblOutputName.TabIndex = 48
        Me.lblOutputName.Text = "出力名称"
        Me.lblOutputName.ToolTipText = ""
        '
        'pnMeisai
        '
        Me.pnMeisai.Controls.Add(Me.lblBetween)
        Me.pnMeisai.Controls.Add(Me.lblLastPrintBetween)
        Me.pnMeisai.Controls.Add(Me.txtLastPrintDateE)
        Me.pnMeisai.Controls.Add(Me.txtMoskmDateE)
        Me.pnMeisai.Controls.Add(Me.txtBiko)
        Me.pnMeisai.Controls.Add(Me.txtSeikyuName)
        Me.pnMeisai.Controls.Add(Me.lblNohinID)
        Me.pnMeisai.Controls.Add(Me.txtHacchuBiko)
        Me.pnMeisai.Controls.Add(Me.txtSeikyuID)
        Me.pnMeisai.Controls.Add(Me.lblBiko)
        Me.pnMeisai.Controls.Add(Me.lblSeikyuName)
        Me.pnMeisai.Controls.Add(Me.lblMoskmDate)
        Me.pnMeisai.Controls.Add(Me.txtNohinName)
        Me.pnMeisai.Controls.Add(Me.txtMoskmDateS)
        Me.pnMeisai.Controls.Add(Me.txtMoskmNameMei)
        Me.pnMeisai.Controls.Add(Me.lblLastPrintDate)
        Me.pnMeisai.Controls.Add(Me.lblHacchuBiko)
        Me.pnMeisai.Controls.Add(Me.txtLastPrintDateS)
        Me.pnMeisai.Controls.Add(Me.lblSeikyuID)
        Me.pnMeisai.Controls.Add(Me.lblMoskmKaisyaNm)
        Me.pnMeisai.Controls.Add(Me.txtNohinID)
        Me.pnMeisai.Controls.Add(Me.txtMoskmKaisyaNm)
        Me.pnMeisai.Controls.Add(Me.lblNohinName)
        Me.pnMeisai.Controls.Add(Me.lblMoskmTanto)
        Me.pnMeisai.Controls.Add(Me.txtMoskmNameSei)
        Me.pnMeisai.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnMeisai.Location = New System.Drawing.Point(120, 73)
        Me.pnMeisai.Name = "pnMeisai"
        Me.pnMeisai.Size = New System.Drawing.Size(633, 561)
        Me.pnMeisai.TabIndex = 47
        Me.pnMeisai.ToolTipText = ""
        '
        'lblBetween
        '
        Me.lblBetween.AutoSize = True
        Me.lblBetween.DBColumn = Nothing
        Me.lblBetween.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblBetween.Location = New System.Drawing.Point(197, 65)
        Me.lblBetween.Name = "lblBetween"
        Me.lblBetween.Size = New System.Drawing.Size(20, 18)
        Me.lblBetween.TabIndex = 51
        Me.lblBetween.Text = "～"
        Me.lblBetween.ToolTipText = ""
        '
        'lblLastPrintBetween
        '
        Me.lblLastPrintBetween.AutoSize = True
        Me.lblLastPrintBetween.DBColumn = Nothing
        Me.lblLastPrintBetween.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLastPrintBetween.Location = New System.Drawing.Point(197, 35)
        Me.lblLastPrintBetween.Name = "lblLastPrintBetween"
        Me.lblLastPrintBetween.Size = New System.Drawing.Size(20, 18)
        Me.lblLastPrintBetween.TabIndex = 50
        Me.lblLastPrintBetween.Text = "～"
        Me.lblLastPrintBetween.ToolTipText = ""
        '
        'txtLastPrintDateE
        '
        Me.txtLastPrintDateE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLastPrintDateE.ColumnName = ""
        Me.txtLastPrintDateE.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtLastPrintDateE.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtLastPrintDateE.DBColumn = "sLastPrintDateE"
        Me.txtLastPrintDateE.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtLastPrintDateE.InitValue = Nothing
        Me.txtLastPrintDateE.Location = New System.Drawing.Point(220, 62)
        Me.txtLastPrintDateE.Name = "txtLastPrintDateE"
        Me.txtLastPrintDateE.NotInitialize = False
        Me.txtLastPrintDateE.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already
        Me.txtLastPrintDateE.Size = New System.Drawing.Size(80, 25)
        Me.txtLastPrintDateE.String_Type = AsysExtendControl.AecTextBox.emStringType.Non
        Me.txtLastPrintDateE.TabIndex = 49
        Me.txtLastPrintDateE.ToolTipText = Nothing
        '
        'txtMoskmDateE
        '
        Me.txtMoskmDateE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMoskmDateE.ColumnName = ""
        Me.txtMoskmDateE.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtMoskmDateE.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtMoskmDateE.DBColumn = "sMoskmDateE"
        Me.txtMoskmDateE.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtMoskmDateE.InitValue = Nothing
        Me.txtMoskmDateE.Location = New System.Drawing.Point(220, 31)
        Me.txtMoskmDateE.Name = "txtMoskmDateE"
        Me.txtMoskmDateE.NotInitialize = False
        Me.txtMoskmDateE.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already
        Me.txtMoskmDateE.Size = New System.Drawing.Size(80, 25)
        Me.txtMoskmDateE.String_Type = AsysExtendControl.AecTextBox.emStringType.Non
        Me.txtMoskmDateE.TabIndex = 48
        Me.txtMoskmDateE.ToolTipText = Nothing
        '
        'txtBiko
        '
        Me.txtBiko.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBiko.ColumnName = ""
        Me.txtBiko.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtBiko.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtBiko.DBColumn = "sBiko"
        Me.txtBiko.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtBiko.InitValue = Nothing
        Me.txtBiko.Location = New System.Drawing.Point(111, 312)
        Me.txtBiko.Name = "txtBiko"
        Me.txtBiko.NotInitialize = False
        Me.txtBiko.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already
        Me.txtBiko.Size = New System.Drawing.Size(500, 25)
        Me.txtBiko.String_Type = AsysExtendControl.AecTextBox.emStringType.Non
        Me.txtBiko.TabIndex = 47
        Me.txtBiko.ToolTipText = Nothing
        '
        'txtSeikyuName
        '
        Me.txtSeikyuName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSeikyuName.ColumnName = ""
        Me.txtSeikyuName.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtSeikyuName.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtSeikyuName.DBColumn = "sSeikyuName"
        Me.txtSeikyuName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtSeikyuName.InitValue = Nothing
        Me.txtSeikyuName.Location = New System.Drawing.Point(111, 189)
        Me.txtSeikyuName.Name = "txtSeikyuName"
        Me.txtSeikyuName.NotInitialize = False
        Me.txtSeikyuName.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already
        Me.txtSeikyuName.Size = New System.Drawing.Size(500, 25)
        Me.txtSeikyuName.String_Type = AsysExtendControl.AecTextBox.emStringType.Non
        Me.txtSeikyuName.TabIndex = 40
        Me.txtSeikyuName.ToolTipText = Nothing
        '
        'lblNohinID
        '
        Me.lblNohinID.AutoSize = True
        Me.lblNohinID.DBColumn = Nothing
        Me.lblNohinID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblNohinID.Location = New System.Drawing.Point(37, 224)
        Me.lblNohinID.Name = "lblNohinID"
        Me.lblNohinID.Size = New System.Drawing.Size(58, 18)
        Me.lblNohinID.TabIndex = 39
        Me.lblNohinID.Text = "納品先ID"
        Me.lblNohinID.ToolTipText = ""
        '
        'txtHacchuBiko
        '
        Me.txtHacchuBiko.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHacchuBiko.ColumnName = ""
        Me.txtHacchuBiko.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtHacchuBiko.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtHacchuBiko.DBColumn = "sHacchuBiko"
        Me.txtHacchuBiko.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtHacchuBiko.InitValue = Nothing
        Me.txtHacchuBiko.Location = New System.Drawing.Point(111, 282)
        Me.txtHacchuBiko.Name = "txtHacchuBiko"
        Me.txtHacchuBiko.NotInitialize = False
        Me.txtHacchuBiko.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already
        Me.txtHacchuBiko.Size = New System.Drawing.Size(500, 25)
        Me.txtHacchuBiko.String_Type = AsysExtendControl.AecTextBox.emStringType.Non
        Me.txtHacchuBiko.TabIndex = 46
        Me.txtHacchuBiko.ToolTipText = Nothing
        '
        'txtSeikyuID
        '
        Me.txtSeikyuID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSeikyuID.ColumnName = ""
        Me.txtSeikyuID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtSeikyuID.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtSeikyuID.DBColumn = "sSeikyuID"
        Me.txtSeikyuID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtSeikyuID.InitValue = Nothing
        Me.txtSeikyuID.Location = New System.Drawing.Point(111, 155)
        Me.txtSeikyuID.Name = "txtSeikyuID"
        Me.txtSeikyuID.NotInitialize = False
        Me.txtSeikyuID.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already
        Me.txtSeikyuID.Size = New System.Drawing.Size(500, 25)
        Me.txtSeikyuID.String_Type = AsysExtendControl.AecTextBox.emStringType.Non
        Me.txtSeikyuID.TabIndex = 38
        Me.txtSeikyuID.ToolTipText = Nothing
        '
        'lblBiko
        '
        Me.lblBiko.AutoSize = True
        Me.lblBiko.DBColumn = Nothing
        Me.lblBiko.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblBiko.Location = New System.Drawing.Point(63, 315)
        Me.lblBiko.Name = "lblBiko"
        Me.lblBiko.Size = New System.Drawing.Size(32, 18)
        Me.lblBiko.TabIndex = 45
        Me.lblBiko.Text = "備考"
        Me.lblBiko.ToolTipText = ""
        '
        'lblSeikyuName
        '
        Me.lblSeikyuName.AutoSize = True
        Me.lblSeikyuName.DBColumn = Nothing
        Me.lblSeikyuName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSeikyuName.Location = New System.Drawing.Point(39, 193)
        Me.lblSeikyuName.Name = "lblSeikyuName"
        Me.lblSeikyuName.Size = New System.Drawing.Size(56, 18)
        Me.lblSeikyuName.TabIndex = 37
        Me.lblSeikyuName.Text = "請求先名"
        Me.lblSeikyuName.ToolTipText = ""
        '
        'lblMoskmDate
        '
        Me.lblMoskmDate.AutoSize = True
        Me.lblMoskmDate.DBColumn = Nothing
        Me.lblMoskmDate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMoskmDate.Location = New System.Drawing.Point(29, 35)
        Me.lblMoskmDate.Name = "lblMoskmDate"
        Me.lblMoskmDate.Size = New System.Drawing.Size(68, 18)
        Me.lblMoskmDate.TabIndex = 27
        Me.lblMoskmDate.Text = "対象申込日"
        Me.lblMoskmDate.ToolTipText = ""
        '
        'txtNohinName
        '
        Me.txtNohinName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNohinName.ColumnName = ""
        Me.txtNohinName.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtNohinName.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtNohinName.DBColumn = "sNohinName"
        Me.txtNohinName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtNohinName.InitValue = Nothing
        Me.txtNohinName.Location = New System.Drawing.Point(111, 251)
        Me.txtNohinName.Name = "txtNohinName"
        Me.txtNohinName.NotInitialize = False
        Me.txtNohinName.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already
        Me.txtNohinName.Size = New System.Drawing.Size(500, 25)
        Me.txtNohinName.String_Type = AsysExtendControl.AecTextBox.emStringType.Non
        Me.txtNohinName.TabIndex = 44
        Me.txtNohinName.ToolTipText = Nothing
        '
        'txtMoskmDateS
        '
        Me.txtMoskmDateS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMoskmDateS.ColumnName = ""
        Me.txtMoskmDateS.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtMoskmDateS.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtMoskmDateS.DBColumn = "sMoskmDateS"
        Me.txtMoskmDateS.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtMoskmDateS.InitValue = Nothing
        Me.txtMoskmDateS.Location = New System.Drawing.Point(111, 31)
        Me.txtMoskmDateS.Name = "txtMoskmDateS"
        Me.txtMoskmDateS.NotInitialize = False
        Me.txtMoskmDateS.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already
        Me.txtMoskmDateS.Size = New System.Drawing.Size(80, 25)
        Me.txtMoskmDateS.String_Type = AsysExtendControl.AecTextBox.emStringType.Non
        Me.txtMoskmDateS.TabIndex = 28
        Me.txtMoskmDateS.ToolTipText = Nothing
        '
        'txtMoskmNameMei
        '
        Me.txtMoskmNameMei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMoskmNameMei.ColumnName = ""
        Me.txtMoskmNameMei.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtMoskmNameMei.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtMoskmNameMei.DBColumn = "sMoskmNameMei"
        Me.txtMoskmNameMei.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtMoskmNameMei.InitValue = Nothing
        Me.txtMoskmNameMei.Location = New System.Drawing.Point(325, 124)
        Me.txtMoskmNameMei.Name = "txtMoskmNameMei"
        Me.txtMoskmNameMei.NotInitialize = False
        Me.txtMoskmNameMei.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already
        Me.txtMoskmNameMei.Size = New System.Drawing.Size(208, 25)
        Me.txtMoskmNameMei.String_Type = AsysExtendControl.AecTextBox.emStringType.Non
        Me.txtMoskmNameMei.TabIndex = 36
        Me.txtMoskmNameMei.ToolTipText = Nothing
        '
        'lblLastPrintDate
        '
        Me.lblLastPrintDate.AutoSize = True
        Me.lblLastPrintDate.DBColumn = Nothing
        Me.lblLastPrintDate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLastPrintDate.Location = New System.Drawing.Point(29, 66)
        Me.lblLastPrintDate.Name = "lblLastPrintDate"
        Me.lblLastPrintDate.Size = New System.Drawing.Size(68, 18)
        Me.lblLastPrintDate.TabIndex = 29
        Me.lblLastPrintDate.Text = "最終出力日"
        Me.lblLastPrintDate.ToolTipText = ""
        '
        'lblHacchuBiko
        '
        Me.lblHacchuBiko.AutoSize = True
        Me.lblHacchuBiko.DBColumn = Nothing
        Me.lblHacchuBiko.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblHacchuBiko.Location = New System.Drawing.Point(41, 286)
        Me.lblHacchuBiko.Name = "lblHacchuBiko"
        Me.lblHacchuBiko.Size = New System.Drawing.Size(56, 18)
        Me.lblHacchuBiko.TabIndex = 43
        Me.lblHacchuBiko.Text = "発注備考"
        Me.lblHacchuBiko.ToolTipText = ""
        '
        'txtLastPrintDateS
        '
        Me.txtLastPrintDateS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLastPrintDateS.ColumnName = ""
        Me.txtLastPrintDateS.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtLastPrintDateS.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtLastPrintDateS.DBColumn = "sLastPrintDateS"
        Me.txtLastPrintDateS.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtLastPrintDateS.InitValue = Nothing
        Me.txtLastPrintDateS.Location = New System.Drawing.Point(111, 62)
        Me.txtLastPrintDateS.Name = "txtLastPrintDateS"
        Me.txtLastPrintDateS.NotInitialize = False
        Me.txtLastPrintDateS.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already
        Me.txtLastPrintDateS.Size = New System.Drawing.Size(80, 25)
        Me.txtLastPrintDateS.String_Type = AsysExtendControl.AecTextBox.emStringType.Non
        Me.txtLastPrintDateS.TabIndex = 30
        Me.txtLastPrintDateS.ToolTipText = Nothing
        '
        'lblSeikyuID
        '
        Me.lblSeikyuID.AutoSize = True
        Me.lblSeikyuID.DBColumn = Nothing
        Me.lblSeikyuID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSeikyuID.Location = New System.Drawing.Point(39, 159)
        Me.lblSeikyuID.Name = "lblSeikyuID"
        Me.lblSeikyuID.Size = New System.Drawing.Size(58, 18)
        Me.lblSeikyuID.TabIndex = 35
        Me.lblSeikyuID.Text = "請求先ID"
        Me.lblSeikyuID.ToolTipText = ""
        '
        'lblMoskmKaisyaNm
        '
        Me.lblMoskmKaisyaNm.AutoSize = True
        Me.lblMoskmKaisyaNm.DBColumn = Nothing
        Me.lblMoskmKaisyaNm.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMoskmKaisyaNm.Location = New System.Drawing.Point(29, 97)
        Me.lblMoskmKaisyaNm.Name = "lblMoskmKaisyaNm"
        Me.lblMoskmKaisyaNm.Size = New System.Drawing.Size(68, 18)
        Me.lblMoskmKaisyaNm.TabIndex = 31
        Me.lblMoskmKaisyaNm.Text = "申込会社名"
        Me.lblMoskmKaisyaNm.ToolTipText = ""
        '
        'txtNohinID
        '
        Me.txtNohinID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNohinID.ColumnName = ""
        Me.txtNohinID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtNohinID.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtNohinID.DBColumn = "sNohinID"
        Me.txtNohinID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtNohinID.InitValue = Nothing
        Me.txtNohinID.Location = New System.Drawing.Point(111, 220)
        Me.txtNohinID.Name = "txtNohinID"
        Me.txtNohinID.NotInitialize = False
        Me.txtNohinID.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already
        Me.txtNohinID.Size = New System.Drawing.Size(500, 25)
        Me.txtNohinID.String_Type = AsysExtendControl.AecTextBox.emStringType.Non
        Me.txtNohinID.TabIndex = 42
        Me.txtNohinID.ToolTipText = Nothing
        '
        'txtMoskmKaisyaNm
        '
        Me.txtMoskmKaisyaNm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMoskmKaisyaNm.ColumnName = ""
        Me.txtMoskmKaisyaNm.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtMoskmKaisyaNm.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtMoskmKaisyaNm.DBColumn = "sMoskmKaisyaNm"
        Me.txtMoskmKaisyaNm.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtMoskmKaisyaNm.InitValue = Nothing
        Me.txtMoskmKaisyaNm.Location = New System.Drawing.Point(111, 93)
        Me.txtMoskmKaisyaNm.Name = "txtMoskmKaisyaNm"
        Me.txtMoskmKaisyaNm.NotInitialize = False
        Me.txtMoskmKaisyaNm.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already
        Me.txtMoskmKaisyaNm.Size = New System.Drawing.Size(500, 25)
        Me.txtMoskmKaisyaNm.String_Type = AsysExtendControl.AecTextBox.emStringType.Non
        Me.txtMoskmKaisyaNm.TabIndex = 32
        Me.txtMoskmKaisyaNm.ToolTipText = Nothing
        '
        'lblNohinName
        '
        Me.lblNohinName.AutoSize = True
        Me.lblNohinName.DBColumn = Nothing
        Me.lblNohinName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblNohinName.Location = New System.Drawing.Point(41, 255)
        Me.lblNohinName.Name = "lblNohinName"
        Me.lblNohinName.Size = New System.Drawing.Size(56, 18)
        Me.lblNohinName.TabIndex = 41
        Me.lblNohinName.Text = "納品先名"
        Me.lblNohinName.ToolTipText = ""
        '
        'lblMoskmTanto
        '
        Me.lblMoskmTanto.AutoSize = True
        Me.lblMoskmTanto.DBColumn = Nothing
        Me.lblMoskmTanto.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMoskmTanto.Location = New System.Drawing.Point(29, 128)
        Me.lblMoskmTanto.Name = "lblMoskmTanto"
        Me.lblMoskmTanto.Size = New System.Drawing.Size(68, 18)
        Me.lblMoskmTanto.TabIndex = 33
        Me.lblMoskmTanto.Text = "申込担当者"
        Me.lblMoskmTanto.ToolTipText = ""
        '
        'txtMoskmNameSei
        '
        Me.txtMoskmNameSei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMoskmNameSei.ColumnName = ""
        Me.txtMoskmNameSei.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtMoskmNameSei.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtMoskmNameSei.DBColumn = "sMoskmNameSei"
        Me.txtMoskmNameSei.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtMoskmNameSei.InitValue = Nothing
        Me.txtMoskmNameSei.Location = New System.Drawing.Point(111, 124)
        Me.txtMoskmNameSei.Name = "txtMoskmNameSei"
        Me.txtMoskmNameSei.NotInitialize = False
        Me.txtMoskmNameSei.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Already
        Me.txtMoskmNameSei.Size = New System.Drawing.Size(208, 25)
        Me.txtMoskmNameSei.String_Type = AsysExtendControl.AecTextBox.emStringType.Non
        Me.txtMoskmNameSei.TabIndex = 34
        Me.txtMoskmNameSei.ToolTipText = Nothing
        '
        'AecPictureBox1
        '
        Me.AecPictureBox1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecPictureBox1.Location = New System.Drawing.Point(123, 228)
        Me.AecPictureBox1.Name = "AecPictureBox1"
        Me.AecPictureBox1.Size = New System.Drawing.Size(19, 50)
        Me.AecPictureBox1.TabIndex = 40
        Me.AecPictureBox1.TabStop = False
        Me.AecPictureBox1.ToolTipText = Nothing
        '
        'pnLabel
        '
        Me.pnLabel.Controls.Add(Me.lblStartPosition)
        Me.pnLabel.Controls.Add(Me.lblLabelPrintComment2)
        Me.pnLabel.Controls.Add(Me.lblLabelStartPosition21)
        Me.pnLabel.Controls.Add(Me.lblLabelStartPosition20)
        Me.pnLabel.Controls.Add(Me.lblLabelStartPosition19)
        Me.pnLabel.Controls.Add(Me.lblLabelStartPosition18)
        Me.pnLabel.Controls.Add(Me.lblLabelStartPosition17)
        Me.pnLabel.Controls.Add(Me.lblLabelStartPosition16)
        Me.pnLabel.Controls.Add(Me.lblLabelStartPosition15)
        Me.pnLabel.Controls.Add(Me.lblLabelStartPosition14)
        Me.pnLabel.Controls.Add(Me.lblLabelStartPosition13)
        Me.pnLabel.Controls.Add(Me.lblLabelStartPosition12)
        Me.pnLabel.Controls.Add(Me.lblLabelStartPosition11)
        Me.pnLabel.Controls.Add(Me.lblLabelStartPosition10)
        Me.pnLabel.Controls.Add(Me.lblLabelStartPosition09)
        Me.pnLabel.Controls.Add(Me.lblLabelStartPosition08)
        Me.pnLabel.Controls.Add(Me.lblLabelStartPosition07)
        Me.pnLabel.Controls.Add(Me.lblLabelStartPosition06)
        Me.pnLabel.Controls.Add(Me.lblLabelStartPosition05)
        Me.pnLabel.Controls.Add(Me.lblLabelStartPosition04)
        Me.pnLabel.Controls.Add(Me.lblLabelStartPosition03)
        Me.pnLabel.Controls.Add(Me.lblLabelPrintComment)
        Me.pnLabel.Controls.Add(Me.lblLabelStartPosition02)
        Me.pnLabel.Controls.Add(Me.lblLabelStartPosition01)
        Me.pnLabel.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnLabel.Location = New System.Drawing.Point(120, 74)
        Me.pnLabel.Name = "pnLabel"
        Me.pnLabel.Size = New System.Drawing.Size(633, 561)
        Me.pnLabel.TabIndex = 36
        Me.pnLabel.ToolTipText = ""
        '
        'lblStartPosition
        '
        Me.lblStartPosition.BackColor = System.Drawing.Color.White
        Me.lblStartPosition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStartPosition.DBColumn = Nothing
        Me.lblStartPosition.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblStartPosition.Location = New System.Drawing.Point(125, 62)
        Me.lblStartPosition.Name = "lblStartPosition"
        Me.lblStartPosition.Size = New System.Drawing.Size(88, 22)
        Me.lblStartPosition.TabIndex = 49
        Me.lblStartPosition.Text = "１"
        Me.lblStartPosition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblStartPosition.ToolTipText = ""
        '
        'lblLabelPrintComment2
        '
        Me.lblLabelPrintComment2.AutoSize = True
        Me.lblLabelPrintComment2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblLabelPrintComment2.DBColumn = Nothing
        Me.lblLabelPrintComment2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelPrintComment2.Location = New System.Drawing.Point(58, 64)
        Me.lblLabelPrintComment2.Name = "lblLabelPrintComment2"
        Me.lblLabelPrintComment2.Size = New System.Drawing.Size(68, 18)
        Me.lblLabelPrintComment2.TabIndex = 48
        Me.lblLabelPrintComment2.Text = "開始位置："
        Me.lblLabelPrintComment2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelPrintComment2.ToolTipText = ""
        '
        'lblLabelStartPosition21
        '
        Me.lblLabelStartPosition21.BackColor = System.Drawing.Color.White
        Me.lblLabelStartPosition21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLabelStartPosition21.DBColumn = Nothing
        Me.lblLabelStartPosition21.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelStartPosition21.Location = New System.Drawing.Point(247, 414)
        Me.lblLabelStartPosition21.Name = "lblLabelStartPosition21"
        Me.lblLabelStartPosition21.Size = New System.Drawing.Size(88, 47)
        Me.lblLabelStartPosition21.TabIndex = 47
        Me.lblLabelStartPosition21.Text = "２１"
        Me.lblLabelStartPosition21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelStartPosition21.ToolTipText = ""
        '
        'lblLabelStartPosition20
        '
        Me.lblLabelStartPosition20.BackColor = System.Drawing.Color.White
        Me.lblLabelStartPosition20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLabelStartPosition20.DBColumn = Nothing
        Me.lblLabelStartPosition20.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelStartPosition20.Location = New System.Drawing.Point(155, 414)
        Me.lblLabelStartPosition20.Name = "lblLabelStartPosition20"
        Me.lblLabelStartPosition20.Size = New System.Drawing.Size(88, 47)
        Me.lblLabelStartPosition20.TabIndex = 46
        Me.lblLabelStartPosition20.Text = "２０"
        Me.lblLabelStartPosition20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelStartPosition20.ToolTipText = ""
        '
        'lblLabelStartPosition19
        '
        Me.lblLabelStartPosition19.BackColor = System.Drawing.Color.White
        Me.lblLabelStartPosition19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLabelStartPosition19.DBColumn = Nothing
        Me.lblLabelStartPosition19.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelStartPosition19.Location = New System.Drawing.Point(61, 414)
        Me.lblLabelStartPosition19.Name = "lblLabelStartPosition19"
        Me.lblLabelStartPosition19.Size = New System.Drawing.Size(88, 47)
        Me.lblLabelStartPosition19.TabIndex = 45
        Me.lblLabelStartPosition19.Text = "１９"
        Me.lblLabelStartPosition19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelStartPosition19.ToolTipText = ""
        '
        'lblLabelStartPosition18
        '
        Me.lblLabelStartPosition18.BackColor = System.Drawing.Color.White
        Me.lblLabelStartPosition18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLabelStartPosition18.DBColumn = Nothing
        Me.lblLabelStartPosition18.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelStartPosition18.Location = New System.Drawing.Point(247, 361)
        Me.lblLabelStartPosition18.Name = "lblLabelStartPosition18"
        Me.lblLabelStartPosition18.Size = New System.Drawing.Size(88, 47)
        Me.lblLabelStartPosition18.TabIndex = 44
        Me.lblLabelStartPosition18.Text = "１８"
        Me.lblLabelStartPosition18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelStartPosition18.ToolTipText = ""
        '
        'lblLabelStartPosition17
        '
        Me.lblLabelStartPosition17.BackColor = System.Drawing.Color.White
        Me.lblLabelStartPosition17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLabelStartPosition17.DBColumn = Nothing
        Me.lblLabelStartPosition17.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelStartPosition17.Location = New System.Drawing.Point(155, 361)
        Me.lblLabelStartPosition17.Name = "lblLabelStartPosition17"
        Me.lblLabelStartPosition17.Size = New System.Drawing.Size(88, 47)
        Me.lblLabelStartPosition17.TabIndex = 43
        Me.lblLabelStartPosition17.Text = "１７"
        Me.lblLabelStartPosition17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelStartPosition17.ToolTipText = ""
        '
        'lblLabelStartPosition16
        '
        Me.lblLabelStartPosition16.BackColor = System.Drawing.Color.White
        Me.lblLabelStartPosition16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLabelStartPosition16.DBColumn = Nothing
        Me.lblLabelStartPosition16.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelStartPosition16.Location = New System.Drawing.Point(61, 361)
        Me.lblLabelStartPosition16.Name = "lblLabelStartPosition16"
        Me.lblLabelStartPosition16.Size = New System.Drawing.Size(88, 47)
        Me.lblLabelStartPosition16.TabIndex = 42
        Me.lblLabelStartPosition16.Text = "１６"
        Me.lblLabelStartPosition16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelStartPosition16.ToolTipText = ""
        '
        'lblLabelStartPosition15
        '
        Me.lblLabelStartPosition15.BackColor = System.Drawing.Color.White
        Me.lblLabelStartPosition15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLabelStartPosition15.DBColumn = Nothing
        Me.lblLabelStartPosition15.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelStartPosition15.Location = New System.Drawing.Point(247, 308)
        Me.lblLabelStartPosition15.Name = "lblLabelStartPosition15"
        Me.lblLabelStartPosition15.Size = New System.Drawing.Size(88, 47)
        Me.lblLabelStartPosition15.TabIndex = 41
        Me.lblLabelStartPosition15.Text = "１５"
        Me.lblLabelStartPosition15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelStartPosition15.ToolTipText = ""
        '
        'lblLabelStartPosition14
        '
        Me.lblLabelStartPosition14.BackColor = System.Drawing.Color.White
        Me.lblLabelStartPosition14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLabelStartPosition14.DBColumn = Nothing
        Me.lblLabelStartPosition14.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelStartPosition14.Location = New System.Drawing.Point(155, 308)
        Me.lblLabelStartPosition14.Name = "lblLabelStartPosition14"
        Me.lblLabelStartPosition14.Size = New System.Drawing.Size(88, 47)
        Me.lblLabelStartPosition14.TabIndex = 40
        Me.lblLabelStartPosition14.Text = "１４"
        Me.lblLabelStartPosition14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelStartPosition14.ToolTipText = ""
        '
        'lblLabelStartPosition13
        '
        Me.lblLabelStartPosition13.BackColor = System.Drawing.Color.White
        Me.lblLabelStartPosition13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLabelStartPosition13.DBColumn = Nothing
        Me.lblLabelStartPosition13.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelStartPosition13.Location = New System.Drawing.Point(61, 308)
        Me.lblLabelStartPosition13.Name = "lblLabelStartPosition13"
        Me.lblLabelStartPosition13.Size = New System.Drawing.Size(88, 47)
        Me.lblLabelStartPosition13.TabIndex = 39
        Me.lblLabelStartPosition13.Text = "１３"
        Me.lblLabelStartPosition13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelStartPosition13.ToolTipText = ""
        '
        'lblLabelStartPosition12
        '
        Me.lblLabelStartPosition12.BackColor = System.Drawing.Color.White
        Me.lblLabelStartPosition12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLabelStartPosition12.DBColumn = Nothing
        Me.lblLabelStartPosition12.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelStartPosition12.Location = New System.Drawing.Point(247, 256)
        Me.lblLabelStartPosition12.Name = "lblLabelStartPosition12"
        Me.lblLabelStartPosition12.Size = New System.Drawing.Size(88, 47)
        Me.lblLabelStartPosition12.TabIndex = 38
        Me.lblLabelStartPosition12.Text = "１２"
        Me.lblLabelStartPosition12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelStartPosition12.ToolTipText = ""
        '
        'lblLabelStartPosition11
        '
        Me.lblLabelStartPosition11.BackColor = System.Drawing.Color.White
        Me.lblLabelStartPosition11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLabelStartPosition11.DBColumn = Nothing
        Me.lblLabelStartPosition11.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelStartPosition11.Location = New System.Drawing.Point(155, 256)
        Me.lblLabelStartPosition11.Name = "lblLabelStartPosition11"
        Me.lblLabelStartPosition11.Size = New System.Drawing.Size(88, 47)
        Me.lblLabelStartPosition11.TabIndex = 37
        Me.lblLabelStartPosition11.Text = "１１"
        Me.lblLabelStartPosition11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelStartPosition11.ToolTipText = ""
        '
        'lblLabelStartPosition10
        '
        Me.lblLabelStartPosition10.BackColor = System.Drawing.Color.White
        Me.lblLabelStartPosition10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLabelStartPosition10.DBColumn = Nothing
        Me.lblLabelStartPosition10.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelStartPosition10.Location = New System.Drawing.Point(61, 256)
        Me.lblLabelStartPosition10.Name = "lblLabelStartPosition10"
        Me.lblLabelStartPosition10.Size = New System.Drawing.Size(88, 47)
        Me.lblLabelStartPosition10.TabIndex = 36
        Me.lblLabelStartPosition10.Text = "１０"
        Me.lblLabelStartPosition10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelStartPosition10.ToolTipText = ""
        '
        'lblLabelStartPosition09
        '
        Me.lblLabelStartPosition09.BackColor = System.Drawing.Color.White
        Me.lblLabelStartPosition09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLabelStartPosition09.DBColumn = Nothing
        Me.lblLabelStartPosition09.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelStartPosition09.Location = New System.Drawing.Point(247, 204)
        Me.lblLabelStartPosition09.Name = "lblLabelStartPosition09"
        Me.lblLabelStartPosition09.Size = New System.Drawing.Size(88, 47)
        Me.lblLabelStartPosition09.TabIndex = 35
        Me.lblLabelStartPosition09.Text = "９"
        Me.lblLabelStartPosition09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelStartPosition09.ToolTipText = ""
        '
        'lblLabelStartPosition08
        '
        Me.lblLabelStartPosition08.BackColor = System.Drawing.Color.White
        Me.lblLabelStartPosition08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLabelStartPosition08.DBColumn = Nothing
        Me.lblLabelStartPosition08.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelStartPosition08.Location = New System.Drawing.Point(155, 204)
        Me.lblLabelStartPosition08.Name = "lblLabelStartPosition08"
        Me.lblLabelStartPosition08.Size = New System.Drawing.Size(88, 47)
        Me.lblLabelStartPosition08.TabIndex = 34
        Me.lblLabelStartPosition08.Text = "８"
        Me.lblLabelStartPosition08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelStartPosition08.ToolTipText = ""
        '
        'lblLabelStartPosition07
        '
        Me.lblLabelStartPosition07.BackColor = System.Drawing.Color.White
        Me.lblLabelStartPosition07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLabelStartPosition07.DBColumn = Nothing
        Me.lblLabelStartPosition07.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelStartPosition07.Location = New System.Drawing.Point(61, 204)
        Me.lblLabelStartPosition07.Name = "lblLabelStartPosition07"
        Me.lblLabelStartPosition07.Size = New System.Drawing.Size(88, 47)
        Me.lblLabelStartPosition07.TabIndex = 33
        Me.lblLabelStartPosition07.Text = "７"
        Me.lblLabelStartPosition07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelStartPosition07.ToolTipText = ""
        '
        'lblLabelStartPosition06
        '
        Me.lblLabelStartPosition06.BackColor = System.Drawing.Color.White
        Me.lblLabelStartPosition06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLabelStartPosition06.DBColumn = Nothing
        Me.lblLabelStartPosition06.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelStartPosition06.Location = New System.Drawing.Point(247, 153)
        Me.lblLabelStartPosition06.Name = "lblLabelStartPosition06"
        Me.lblLabelStartPosition06.Size = New System.Drawing.Size(88, 47)
        Me.lblLabelStartPosition06.TabIndex = 32
        Me.lblLabelStartPosition06.Text = "６"
        Me.lblLabelStartPosition06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelStartPosition06.ToolTipText = ""
        '
        'lblLabelStartPosition05
        '
        Me.lblLabelStartPosition05.BackColor = System.Drawing.Color.White
        Me.lblLabelStartPosition05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLabelStartPosition05.DBColumn = Nothing
        Me.lblLabelStartPosition05.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelStartPosition05.Location = New System.Drawing.Point(155, 153)
        Me.lblLabelStartPosition05.Name = "lblLabelStartPosition05"
        Me.lblLabelStartPosition05.Size = New System.Drawing.Size(88, 47)
        Me.lblLabelStartPosition05.TabIndex = 31
        Me.lblLabelStartPosition05.Text = "５"
        Me.lblLabelStartPosition05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelStartPosition05.ToolTipText = ""
        '
        'lblLabelStartPosition04
        '
        Me.lblLabelStartPosition04.BackColor = System.Drawing.Color.White
        Me.lblLabelStartPosition04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLabelStartPosition04.DBColumn = Nothing
        Me.lblLabelStartPosition04.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelStartPosition04.Location = New System.Drawing.Point(61, 153)
        Me.lblLabelStartPosition04.Name = "lblLabelStartPosition04"
        Me.lblLabelStartPosition04.Size = New System.Drawing.Size(88, 47)
        Me.lblLabelStartPosition04.TabIndex = 30
        Me.lblLabelStartPosition04.Text = "４"
        Me.lblLabelStartPosition04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelStartPosition04.ToolTipText = ""
        '
        'lblLabelStartPosition03
        '
        Me.lblLabelStartPosition03.BackColor = System.Drawing.Color.White
        Me.lblLabelStartPosition03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLabelStartPosition03.DBColumn = Nothing
        Me.lblLabelStartPosition03.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelStartPosition03.Location = New System.Drawing.Point(247, 102)
        Me.lblLabelStartPosition03.Name = "lblLabelStartPosition03"
        Me.lblLabelStartPosition03.Size = New System.Drawing.Size(88, 47)
        Me.lblLabelStartPosition03.TabIndex = 29
        Me.lblLabelStartPosition03.Text = "３"
        Me.lblLabelStartPosition03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelStartPosition03.ToolTipText = ""
        '
        'lblLabelPrintComment
        '
        Me.lblLabelPrintComment.AutoSize = True
        Me.lblLabelPrintComment.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblLabelPrintComment.DBColumn = Nothing
        Me.lblLabelPrintComment.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelPrintComment.Location = New System.Drawing.Point(58, 32)
        Me.lblLabelPrintComment.Name = "lblLabelPrintComment"
        Me.lblLabelPrintComment.Size = New System.Drawing.Size(212, 18)
        Me.lblLabelPrintComment.TabIndex = 28
        Me.lblLabelPrintComment.Text = "ラベル印字の開始位置を指定します。"
        Me.lblLabelPrintComment.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelPrintComment.ToolTipText = ""
        '
        'lblLabelStartPosition02
        '
        Me.lblLabelStartPosition02.BackColor = System.Drawing.Color.White
        Me.lblLabelStartPosition02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLabelStartPosition02.DBColumn = Nothing
        Me.lblLabelStartPosition02.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelStartPosition02.Location = New System.Drawing.Point(155, 102)
        Me.lblLabelStartPosition02.Name = "lblLabelStartPosition02"
        Me.lblLabelStartPosition02.Size = New System.Drawing.Size(88, 47)
        Me.lblLabelStartPosition02.TabIndex = 27
        Me.lblLabelStartPosition02.Text = "２"
        Me.lblLabelStartPosition02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelStartPosition02.ToolTipText = ""
        '
        'lblLabelStartPosition01
        '
        Me.lblLabelStartPosition01.BackColor = System.Drawing.Color.White
        Me.lblLabelStartPosition01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLabelStartPosition01.DBColumn = Nothing
        Me.lblLabelStartPosition01.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLabelStartPosition01.Location = New System.Drawing.Point(61, 102)
        Me.lblLabelStartPosition01.Name = "lblLabelStartPosition01"
        Me.lblLabelStartPosition01.Size = New System.Drawing.Size(88, 47)
        Me.lblLabelStartPosition01.TabIndex = 26
        Me.lblLabelStartPosition01.Text = "１"
        Me.lblLabelStartPosition01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLabelStartPosition01.ToolTipText = ""
        '
        'frmOutput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(793, 684)
        Me.Controls.Add(Me.pnNohin)
        Me.Controls.Add(Me.pnLabel)
        Me.Controls.Add(Me.pnPrint)
        Me.Controls.Add(Me.pnMeisai)
        Me.Controls.Add(Me.pnCSV)
        Me.Controls.Add(Me.pnMenu)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.lstOutput)
        Me.Controls.Add(Me.AecPictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOutput"
        Me.ShowInTaskbar = False
        Me.Text = "出力"
        Me.pnPrint.ResumeLayout(False)
        Me.AecGroupBox1.ResumeLayout(False)
        Me.AecGroupBox1.PerformLayout()
        Me.gbPrintOption.ResumeLayout(False)
        Me.gbPrintOption.PerformLayout()
        Me.gbMentsuke.ResumeLayout(False)
        Me.gbMentsuke.PerformLayout()
        Me.gbPrintSetting.ResumeLayout(False)
        Me.gbPrintSetting.PerformLayout()
        Me.gbPrintSide.ResumeLayout(False)
        Me.gbPrintSide.PerformLayout()
        Me.pnCSV.ResumeLayout(False)
        Me.gbDelimiter.ResumeLayout(False)
        Me.gbDelimiter.PerformLayout()
        Me.gbCSVType.ResumeLayout(False)
        Me.gbCSVType.PerformLayout()
        Me.pnNohin.ResumeLayout(False)
        Me.pnNohin.PerformLayout()
        Me.pnFooter.ResumeLayout(False)
        Me.pnMenu.ResumeLayout(False)
        Me.pnMenu.PerformLayout()
        Me.pnMeisai.ResumeLayout(False)
        Me.pnMeisai.PerformLayout()
        CType(Me.AecPictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnLabel.ResumeLayout(False)
        Me.pnLabel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
