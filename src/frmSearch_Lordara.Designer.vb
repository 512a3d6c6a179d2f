<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearch_Lordara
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.pnFooter = New AsysExtendControl.AecPanel()
        Me.txtComName = New AsysExtendControl.AecTextBox()
        Me.btnSearch = New AsysExtendControl.AecButton()
        Me.pnMenu = New AsysExtendControl.AecPanel()
        Me.btnAllClear = New AsysExtendControl.AecButton()
        Me.txtDateTo1 = New AsysExtendControl.AecTextBox()
        Me.txtDateFrom1 = New AsysExtendControl.AecTextBox()
        Me.lblDateBetween = New AsysExtendControl.AecLabel()
        Me.chkNohin = New AsysExtendControl.AecCheckBox()
        Me.chkSeikyu = New AsysExtendControl.AecCheckBox()
        Me.lblComName = New AsysExtendControl.AecLabel()
        Me.lblShoriDate = New AsysExtendControl.AecLabel()
        Me.lblStatus = New AsysExtendControl.AecLabel()
        Me.gbStatus = New AsysExtendControl.AecGroupBox()
        Me.rbPrinted = New AsysExtendControl.AecRadioButton()
        Me.rbNotPrint = New AsysExtendControl.AecRadioButton()
        Me.lblReportType = New AsysExtendControl.AecLabel()
        Me.lblOrderNo = New AsysExtendControl.AecLabel()
        Me.txtOrderNo = New AsysExtendControl.AecTextBox()
        Me.gbDirection = New AsysExtendControl.AecGroupBox()
        Me.rbTate = New AsysExtendControl.AecRadioButton()
        Me.rbYoko = New AsysExtendControl.AecRadioButton()
        Me.rbDirectionBoth = New AsysExtendControl.AecRadioButton()
        Me.lblDirection = New AsysExtendControl.AecLabel()
        Me.lblColorOmote = New AsysExtendControl.AecLabel()
        Me.gbColorOmote = New AsysExtendControl.AecGroupBox()
        Me.rbColorOmoteMono = New AsysExtendControl.AecRadioButton()
        Me.rbColorOmoteColor = New AsysExtendControl.AecRadioButton()
        Me.rbColorOmoteBoth = New AsysExtendControl.AecRadioButton()
        Me.gbColorUra = New AsysExtendControl.AecGroupBox()
        Me.rbColorUraMono = New AsysExtendControl.AecRadioButton()
        Me.rbColorUraColor = New AsysExtendControl.AecRadioButton()
        Me.rbColorUraBoth = New AsysExtendControl.AecRadioButton()
        Me.lblColorUra = New AsysExtendControl.AecLabel()
        Me.lblNohinDate = New AsysExtendControl.AecLabel()
        Me.txtNohinDateTo = New AsysExtendControl.AecTextBox()
        Me.lblNohinDateBetween = New AsysExtendControl.AecLabel()
        Me.txtNohinDateFrom = New AsysExtendControl.AecTextBox()
        Me.pnFooter.SuspendLayout()
        Me.pnMenu.SuspendLayout()
        Me.gbStatus.SuspendLayout()
        Me.gbDirection.SuspendLayout()
        Me.gbColorOmote.SuspendLayout()
        Me.gbColorUra.SuspendLayout()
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
        Me.btnClose.Location = New System.Drawing.Point(501, 3)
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
        Me.pnFooter.Location = New System.Drawing.Point(0, 461)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(569, 48)
        Me.pnFooter.TabIndex = 28
        Me.pnFooter.ToolTipText = Nothing
        '
        'txtComName
        '
        Me.txtComName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComName.ColumnName = ""
        Me.txtComName.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtComName.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.none
        Me.txtComName.DBColumn = "txtComName"
        Me.txtComName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtComName.InitValue = Nothing
        Me.txtComName.Location = New System.Drawing.Point(152, 95)
        Me.txtComName.Name = "txtComName"
        Me.txtComName.NotInitialize = False
        Me.txtComName.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.optional
        Me.txtComName.Size = New System.Drawing.Size(375, 25)
        Me.txtComName.String_Type = AsysExtendControl.AecTextBox.emStringType.text
        Me.txtComName.TabIndex = 1
        Me.txtComName.ToolTipText = Nothing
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
        Me.btnSearch.Location = New System.Drawing.Point(497, 7)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(60, 56)
        Me.btnSearch.TabIndex = 0
        Me.btnSearch.Text = "検索"
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSearch.ToolTipText = Nothing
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
        Me.pnMenu.Size = New System.Drawing.Size(569, 66)
        Me.pnMenu.TabIndex = 19
        Me.pnMenu.ToolTipText = Nothing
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
        'txtDateTo1
        '
        Me.txtDateTo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateTo1.ColumnName = "終了日"
        Me.txtDateTo1.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDateTo1.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.none
        Me.txtDateTo1.DBColumn = "txtDateTo1"
        Me.txtDateTo1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDateTo1.InitValue = Nothing
        Me.txtDateTo1.Location = New System.Drawing.Point(259, 129)
        Me.txtDateTo1.Name = "txtDateTo1"
        Me.txtDateTo1.NotInitialize = False
        Me.txtDateTo1.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.optional
        Me.txtDateTo1.Size = New System.Drawing.Size(80, 25)
        Me.txtDateTo1.String_Type = AsysExtendControl.AecTextBox.emStringType.date_yyyy_MM_dd
        Me.txtDateTo1.TabIndex = 5
        Me.txtDateTo1.ToolTipText = Nothing
        '
        'txtDateFrom1
        '
        Me.txtDateFrom1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateFrom1.ColumnName = "開始日"
        Me.txtDateFrom1.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDateFrom1.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.none
        Me.txtDateFrom1.DBColumn = "txtDateFrom1"
        Me.txtDateFrom1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDateFrom1.InitValue = Nothing
        Me.txtDateFrom1.Location = New System.Drawing.Point(152, 129)
        Me.txtDateFrom1.Name = "txtDateFrom1"
        Me.txtDateFrom1.NotInitialize = False
        Me.txtDateFrom1.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.optional
        Me.txtDateFrom1.Size = New System.Drawing.Size(80, 25)
        Me.txtDateFrom1.String_Type = AsysExtendControl.AecTextBox.emStringType.date_yyyy_MM_dd
        Me.txtDateFrom1.TabIndex = 3
        Me.txtDateFrom1.ToolTipText = Nothing
        '
        'lblDateBetween
        '
        Me.lblDateBetween.AutoSize = True
        Me.lblDateBetween.DBColumn = Nothing
        Me.lblDateBetween.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblDateBetween.Location = New System.Drawing.Point(236, 131)
        Me.lblDateBetween.Name = "lblDateBetween"
        Me.lblDateBetween.Size = New System.Drawing.Size(20, 18)
        Me.lblDateBetween.TabIndex = 4
        Me.lblDateBetween.Text = "～"
        Me.lblDateBetween.ToolTipText = Nothing
        '
        'chkNohin
        '
        Me.chkNohin.AutoSize = True
        Me.chkNohin.DBColumn = "chkNohin"
        Me.chkNohin.DBValue = ""
        Me.chkNohin.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkNohin.InitValue = True
        Me.chkNohin.Location = New System.Drawing.Point(157, 239)
        Me.chkNohin.Name = "chkNohin"
        Me.chkNohin.Size = New System.Drawing.Size(63, 22)
        Me.chkNohin.TabIndex = 9
        Me.chkNohin.Text = "納品書"
        Me.chkNohin.ToolTipText = ""
        Me.chkNohin.UseVisualStyleBackColor = True
        '
        'chkSeikyu
        '
        Me.chkSeikyu.AutoSize = True
        Me.chkSeikyu.DBColumn = "chkSeikyu"
        Me.chkSeikyu.DBValue = ""
        Me.chkSeikyu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkSeikyu.InitValue = True
        Me.chkSeikyu.Location = New System.Drawing.Point(220, 239)
        Me.chkSeikyu.Name = "chkSeikyu"
        Me.chkSeikyu.Size = New System.Drawing.Size(63, 22)
        Me.chkSeikyu.TabIndex = 10
        Me.chkSeikyu.Text = "請求書"
        Me.chkSeikyu.ToolTipText = ""
        Me.chkSeikyu.UseVisualStyleBackColor = True
        '
        'lblComName
        '
        Me.lblComName.AutoSize = True
        Me.lblComName.DBColumn = Nothing
        Me.lblComName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblComName.Location = New System.Drawing.Point(26, 97)
        Me.lblComName.Name = "lblComName"
        Me.lblComName.Size = New System.Drawing.Size(104, 18)
        Me.lblComName.TabIndex = 0
        Me.lblComName.Text = "会社名（納入先）"
        Me.lblComName.ToolTipText = Nothing
        '
        'lblShoriDate
        '
        Me.lblShoriDate.AutoSize = True
        Me.lblShoriDate.DBColumn = Nothing
        Me.lblShoriDate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblShoriDate.Location = New System.Drawing.Point(26, 133)
        Me.lblShoriDate.Name = "lblShoriDate"
        Me.lblShoriDate.Size = New System.Drawing.Size(68, 18)
        Me.lblShoriDate.TabIndex = 2
        Me.lblShoriDate.Text = "対象処理日"
        Me.lblShoriDate.ToolTipText = Nothing
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.DBColumn = Nothing
        Me.lblStatus.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblStatus.Location = New System.Drawing.Point(26, 200)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(56, 18)
        Me.lblStatus.TabIndex = 6
        Me.lblStatus.Text = "出力状態"
        Me.lblStatus.ToolTipText = Nothing
        '
        'gbStatus
        '
        Me.gbStatus.Controls.Add(Me.rbPrinted)
        Me.gbStatus.Controls.Add(Me.rbNotPrint)
        Me.gbStatus.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbStatus.Location = New System.Drawing.Point(152, 184)
        Me.gbStatus.Name = "gbStatus"
        Me.gbStatus.Size = New System.Drawing.Size(151, 45)
        Me.gbStatus.TabIndex = 7
        Me.gbStatus.TabStop = False
        Me.gbStatus.ToolTipText = Nothing
        '
        'rbPrinted
        '
        Me.rbPrinted.AutoSize = True
        Me.rbPrinted.DBColumn = ""
        Me.rbPrinted.DBValue = ""
        Me.rbPrinted.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbPrinted.InitValue = False
        Me.rbPrinted.Location = New System.Drawing.Point(69, 14)
        Me.rbPrinted.Name = "rbPrinted"
        Me.rbPrinted.NotInitialize = False
        Me.rbPrinted.Size = New System.Drawing.Size(62, 22)
        Me.rbPrinted.TabIndex = 1
        Me.rbPrinted.Text = "出力済"
        Me.rbPrinted.ToolTipText = ""
        Me.rbPrinted.UseVisualStyleBackColor = True
        '
        'rbNotPrint
        '
        Me.rbNotPrint.AutoSize = True
        Me.rbNotPrint.Checked = True
        Me.rbNotPrint.DBColumn = ""
        Me.rbNotPrint.DBValue = ""
        Me.rbNotPrint.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbNotPrint.InitValue = True
        Me.rbNotPrint.Location = New System.Drawing.Point(6, 14)
        Me.rbNotPrint.Name = "rbNotPrint"
        Me.rbNotPrint.NotInitialize = False
        Me.rbNotPrint.Size = New System.Drawing.Size(62, 22)
        Me.rbNotPrint.TabIndex = 0
        Me.rbNotPrint.TabStop = True
        Me.rbNotPrint.Text = "未出力"
        Me.rbNotPrint.ToolTipText = ""
        Me.rbNotPrint.UseVisualStyleBackColor = True
        '
        'lblReportType
        '
        Me.lblReportType.AutoSize = True
        Me.lblReportType.DBColumn = Nothing
        Me.lblReportType.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblReportType.Location = New System.Drawing.Point(26, 239)
        Me.lblReportType.Name = "lblReportType"
        Me.lblReportType.Size = New System.Drawing.Size(56, 18)
        Me.lblReportType.TabIndex = 8
        Me.lblReportType.Text = "出力帳票"
        Me.lblReportType.ToolTipText = Nothing
        '
        'lblOrderNo
        '
        Me.lblOrderNo.AutoSize = True
        Me.lblOrderNo.DBColumn = Nothing
        Me.lblOrderNo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOrderNo.Location = New System.Drawing.Point(26, 422)
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.Size = New System.Drawing.Size(60, 18)
        Me.lblOrderNo.TabIndex = 17
        Me.lblOrderNo.Text = "注文書No"
        Me.lblOrderNo.ToolTipText = Nothing
        '
        'txtOrderNo
        '
        Me.txtOrderNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderNo.ColumnName = ""
        Me.txtOrderNo.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOrderNo.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.none
        Me.txtOrderNo.DBColumn = "txtOrderNo"
        Me.txtOrderNo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOrderNo.InitValue = Nothing
        Me.txtOrderNo.Location = New System.Drawing.Point(152, 420)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.NotInitialize = False
        Me.txtOrderNo.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.optional
        Me.txtOrderNo.Size = New System.Drawing.Size(131, 25)
        Me.txtOrderNo.String_Type = AsysExtendControl.AecTextBox.emStringType.past
        Me.txtOrderNo.TabIndex = 18
        Me.txtOrderNo.ToolTipText = Nothing
        '
        'gbDirection
        '
        Me.gbDirection.Controls.Add(Me.rbTate)
        Me.gbDirection.Controls.Add(Me.rbYoko)
        Me.gbDirection.Controls.Add(Me.rbDirectionBoth)
        Me.gbDirection.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbDirection.Location = New System.Drawing.Point(152, 369)
        Me.gbDirection.Name = "gbDirection"
        Me.gbDirection.Size = New System.Drawing.Size(231, 45)
        Me.gbDirection.TabIndex = 16
        Me.gbDirection.TabStop = False
        Me.gbDirection.ToolTipText = Nothing
        '
        'rbTate
        '
        Me.rbTate.AutoSize = True
        Me.rbTate.DBColumn = ""
        Me.rbTate.DBValue = ""
        Me.rbTate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbTate.InitValue = False
        Me.rbTate.Location = New System.Drawing.Point(137, 14)
        Me.rbTate.Name = "rbTate"
        Me.rbTate.NotInitialize = False
        Me.rbTate.Size = New System.Drawing.Size(38, 22)
        Me.rbTate.TabIndex = 2
        Me.rbTate.Text = "縦"
        Me.rbTate.ToolTipText = ""
        Me.rbTate.UseVisualStyleBackColor = True
        '
        'rbYoko
        '
        Me.rbYoko.AutoSize = True
        Me.rbYoko.DBColumn = ""
        Me.rbYoko.DBValue = ""
        Me.rbYoko.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbYoko.InitValue = False
        Me.rbYoko.Location = New System.Drawing.Point(69, 14)
        Me.rbYoko.Name = "rbYoko"
        Me.rbYoko.NotInitialize = False
        Me.rbYoko.Size = New System.Drawing.Size(38, 22)
        Me.rbYoko.TabIndex = 1
        Me.rbYoko.Text = "横"
        Me.rbYoko.ToolTipText = ""
        Me.rbYoko.UseVisualStyleBackColor = True
        '
        'rbDirectionBoth
        '
        Me.rbDirectionBoth.AutoSize = True
        Me.rbDirectionBoth.Checked = True
        Me.rbDirectionBoth.DBColumn = ""
        Me.rbDirectionBoth.DBValue = ""
        Me.rbDirectionBoth.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbDirectionBoth.InitValue = True
        Me.rbDirectionBoth.Location = New System.Drawing.Point(6, 14)
        Me.rbDirectionBoth.Name = "rbDirectionBoth"
        Me.rbDirectionBoth.NotInitialize = False
        Me.rbDirectionBoth.Size = New System.Drawing.Size(50, 22)
        Me.rbDirectionBoth.TabIndex = 0
        Me.rbDirectionBoth.TabStop = True
        Me.rbDirectionBoth.Text = "両方"
        Me.rbDirectionBoth.ToolTipText = ""
        Me.rbDirectionBoth.UseVisualStyleBackColor = True
        '
        'lblDirection
        '
        Me.lblDirection.AutoSize = True
        Me.lblDirection.DBColumn = Nothing
        Me.lblDirection.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblDirection.Location = New System.Drawing.Point(26, 385)
        Me.lblDirection.Name = "lblDirection"
        Me.lblDirection.Size = New System.Drawing.Size(80, 18)
        Me.lblDirection.TabIndex = 15
        Me.lblDirection.Text = "表面名刺方向"
        Me.lblDirection.ToolTipText = Nothing
        '
        'lblColorOmote
        '
        Me.lblColorOmote.AutoSize = True
        Me.lblColorOmote.DBColumn = Nothing
        Me.lblColorOmote.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblColorOmote.Location = New System.Drawing.Point(26, 285)
        Me.lblColorOmote.Name = "lblColorOmote"
        Me.lblColorOmote.Size = New System.Drawing.Size(80, 18)
        Me.lblColorOmote.TabIndex = 11
        Me.lblColorOmote.Text = "カラー（表）"
        Me.lblColorOmote.ToolTipText = Nothing
        '
        'gbColorOmote
        '
        Me.gbColorOmote.Controls.Add(Me.rbColorOmoteMono)
        Me.gbColorOmote.Controls.Add(Me.rbColorOmoteColor)
        Me.gbColorOmote.Controls.Add(Me.rbColorOmoteBoth)
        Me.gbColorOmote.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbColorOmote.Location = New System.Drawing.Point(152, 267)
        Me.gbColorOmote.Name = "gbColorOmote"
        Me.gbColorOmote.Size = New System.Drawing.Size(231, 45)
        Me.gbColorOmote.TabIndex = 12
        Me.gbColorOmote.TabStop = False
        Me.gbColorOmote.ToolTipText = Nothing
        '
        'rbColorOmoteMono
        '
        Me.rbColorOmoteMono.AutoSize = True
        Me.rbColorOmoteMono.DBColumn = ""
        Me.rbColorOmoteMono.DBValue = ""
        Me.rbColorOmoteMono.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbColorOmoteMono.InitValue = False
        Me.rbColorOmoteMono.Location = New System.Drawing.Point(137, 14)
        Me.rbColorOmoteMono.Name = "rbColorOmoteMono"
        Me.rbColorOmoteMono.NotInitialize = False
        Me.rbColorOmoteMono.Size = New System.Drawing.Size(74, 22)
        Me.rbColorOmoteMono.TabIndex = 2
        Me.rbColorOmoteMono.Text = "モノクロ"
        Me.rbColorOmoteMono.ToolTipText = ""
        Me.rbColorOmoteMono.UseVisualStyleBackColor = True
        '
        'rbColorOmoteColor
        '
        Me.rbColorOmoteColor.AutoSize = True
        Me.rbColorOmoteColor.DBColumn = ""
        Me.rbColorOmoteColor.DBValue = ""
        Me.rbColorOmoteColor.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbColorOmoteColor.InitValue = False
        Me.rbColorOmoteColor.Location = New System.Drawing.Point(69, 14)
        Me.rbColorOmoteColor.Name = "rbColorOmoteColor"
        Me.rbColorOmoteColor.NotInitialize = False
        Me.rbColorOmoteColor.Size = New System.Drawing.Size(62, 22)
        Me.rbColorOmoteColor.TabIndex = 1
        Me.rbColorOmoteColor.Text = "カラー"
        Me.rbColorOmoteColor.ToolTipText = ""
        Me.rbColorOmoteColor.UseVisualStyleBackColor = True
        '
        'rbColorOmoteBoth
        '
        Me.rbColorOmoteBoth.AutoSize = True
        Me.rbColorOmoteBoth.Checked = True
        Me.rbColorOmoteBoth.DBColumn = ""
        Me.rbColorOmoteBoth.DBValue = ""
        Me.rbColorOmoteBoth.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbColorOmoteBoth.InitValue = True
        Me.rbColorOmoteBoth.Location = New System.Drawing.Point(6, 14)
        Me.rbColorOmoteBoth.Name = "rbColorOmoteBoth"
        Me.rbColorOmoteBoth.NotInitialize = False
        Me.rbColorOmoteBoth.Size = New System.Drawing.Size(50, 22)
        Me.rbColorOmoteBoth.TabIndex = 0
        Me.rbColorOmoteBoth.TabStop = True
        Me.rbColorOmoteBoth.Text = "両方"
        Me.rbColorOmoteBoth.ToolTipText = ""
        Me.rbColorOmoteBoth.UseVisualStyleBackColor = True
        '
        'gbColorUra
        '
        Me.gbColorUra.Controls.Add(Me.rbColorUraMono)
        Me.gbColorUra.Controls.Add(Me.rbColorUraColor)
        Me.gbColorUra.Controls.Add(Me.rbColorUraBoth)
        Me.gbColorUra.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbColorUra.Location = New System.Drawing.Point(152, 318)
        Me.gbColorUra.Name = "gbColorUra"
        Me.gbColorUra.Size = New System.Drawing.Size(231, 45)
        Me.gbColorUra.TabIndex = 14
        Me.gbColorUra.TabStop = False
        Me.gbColorUra.ToolTipText = Nothing
        '
        'rbColorUraMono
        '
        Me.rbColorUraMono.AutoSize = True
        Me.rbColorUraMono.DBColumn = ""
        Me.rbColorUraMono.DBValue = ""
        Me.rbColorUraMono.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbColorUraMono.InitValue = False
        Me.rbColorUraMono.Location = New System.Drawing.Point(137, 14)
        Me.rbColorUraMono.Name = "rbColorUraMono"
        Me.rbColorUraMono.NotInitialize = False
        Me.rbColorUraMono.Size = New System.Drawing.Size(74, 22)
        Me.rbColorUraMono.TabIndex = 2
        Me.rbColorUraMono.Text = "モノクロ"
        Me.rbColorUraMono.ToolTipText = ""
        Me.rbColorUraMono.UseVisualStyleBackColor = True
        '
        'rbColorUraColor
        '
        Me.rbColorUraColor.AutoSize = True
        Me.rbColorUraColor.DBColumn = ""
        Me.rbColorUraColor.DBValue = ""
        Me.rbColorUraColor.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbColorUraColor.InitValue = False
        Me.rbColorUraColor.Location = New System.Drawing.Point(69, 14)
        Me.rbColorUraColor.Name = "rbColorUraColor"
        Me.rbColorUraColor.NotInitialize = False
        Me.rbColorUraColor.Size = New System.Drawing.Size(62, 22)
        Me.rbColorUraColor.TabIndex = 1
        Me.rbColorUraColor.Text = "カラー"
        Me.rbColorUraColor.ToolTipText = ""
        Me.rbColorUraColor.UseVisualStyleBackColor = True
        '
        'rbColorUraBoth
        '
        Me.rbColorUraBoth.AutoSize = True
        Me.rbColorUraBoth.Checked = True
        Me.rbColorUraBoth.DBColumn = ""
        Me.rbColorUraBoth.DBValue = ""
        Me.rbColorUraBoth.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbColorUraBoth.InitValue = True
        Me.rbColorUraBoth.Location = New System.Drawing.Point(6, 14)
        Me.rbColorUraBoth.Name = "rbColorUraBoth"
        Me.rbColorUraBoth.NotInitialize = False
        Me.rbColorUraBoth.Size = New System.Drawing.Size(50, 22)
        Me.rbColorUraBoth.TabIndex = 0
        Me.rbColorUraBoth.TabStop = True
        Me.rbColorUraBoth.Text = "両方"
        Me.rbColorUraBoth.ToolTipText = ""
        Me.rbColorUraBoth.UseVisualStyleBackColor = True
        '
        'lblColorUra
        '
        Me.lblColorUra.AutoSize = True
        Me.lblColorUra.DBColumn = Nothing
        Me.lblColorUra.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblColorUra.Location = New System.Drawing.Point(26, 336)
        Me.lblColorUra.Name = "lblColorUra"
        Me.lblColorUra.Size = New System.Drawing.Size(80, 18)
        Me.lblColorUra.TabIndex = 13
        Me.lblColorUra.Text = "カラー（裏）"
        Me.lblColorUra.ToolTipText = Nothing
        '
        'lblNohinDate
        '
        Me.lblNohinDate.AutoSize = True
        Me.lblNohinDate.DBColumn = Nothing
        Me.lblNohinDate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblNohinDate.Location = New System.Drawing.Point(26, 167)
        Me.lblNohinDate.Name = "lblNohinDate"
        Me.lblNohinDate.Size = New System.Drawing.Size(44, 18)
        Me.lblNohinDate.TabIndex = 29
        Me.lblNohinDate.Text = "納品日"
        Me.lblNohinDate.ToolTipText = Nothing
        '
        'txtNohinDateTo
        '
        Me.txtNohinDateTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNohinDateTo.ColumnName = "終了日"
        Me.txtNohinDateTo.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtNohinDateTo.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.none
        Me.txtNohinDateTo.DBColumn = "txtNohinDateTo"
        Me.txtNohinDateTo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtNohinDateTo.InitValue = Nothing
        Me.txtNohinDateTo.Location = New System.Drawing.Point(259, 160)
        Me.txtNohinDateTo.Name = "txtNohinDateTo"
        Me.txtNohinDateTo.NotInitialize = False
        Me.txtNohinDateTo.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.optional
        Me.txtNohinDateTo.Size = New System.Drawing.Size(80, 25)
        Me.txtNohinDateTo.String_Type = AsysExtendControl.AecTextBox.emStringType.date_yyyy_MM_dd
        Me.txtNohinDateTo.TabIndex = 32
        Me.txtNohinDateTo.ToolTipText = Nothing
        '
        'lblNohinDateBetween
        '
        Me.lblNohinDateBetween.AutoSize = True
        Me.lblNohinDateBetween.DBColumn = Nothing
        Me.lblNohinDateBetween.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblNohinDateBetween.Location = New System.Drawing.Point(236, 162)
        Me.lblNohinDateBetween.Name = "lblNohinDateBetween"
        Me.lblNohinDateBetween.Size = New System.Drawing.Size(20, 18)
        Me.lblNohinDateBetween.TabIndex = 31
        Me.lblNohinDateBetween.Text = "～"
        Me.lblNohinDateBetween.ToolTipText = Nothing
        '
        'txtNohinDateFrom
        '
        Me.txtNohinDateFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNohinDateFrom.ColumnName = "開始日"
        Me.txtNohinDateFrom.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtNohinDateFrom.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.none
        Me.txtNohinDateFrom.DBColumn = "txtNohinDateFrom"
        Me.txtNohinDateFrom.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtNohinDateFrom.InitValue = Nothing
        Me.txtNohinDateFrom.Location = New System.Drawing.Point(152, 160)
        Me.txtNohinDateFrom.Name = "txtNohinDateFrom"
        Me.txtNohinDateFrom.NotInitialize = False
        Me.txtNohinDateFrom.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.optional
        Me.txtNohinDateFrom.Size = New System.Drawing.Size(80, 25)
        Me.txtNohinDateFrom.String_Type = AsysExtendControl.AecTextBox.emStringType.date_yyyy_MM_dd
        Me.txtNohinDateFrom.TabIndex = 30
        Me.txtNohinDateFrom.ToolTipText = Nothing
        '
        'frmSearch_Lordara
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(569, 509)
        Me.Controls.Add(Me.lblNohinDate)
        Me.Controls.Add(Me.txtNohinDateTo)
        Me.Controls.Add(Me.lblNohinDateBetween)
        Me.Controls.Add(Me.txtNohinDateFrom)
        Me.Controls.Add(Me.lblColorUra)
        Me.Controls.Add(Me.gbColorUra)
        Me.Controls.Add(Me.gbColorOmote)
        Me.Controls.Add(Me.lblColorOmote)
        Me.Controls.Add(Me.gbDirection)
        Me.Controls.Add(Me.lblDirection)
        Me.Controls.Add(Me.lblOrderNo)
        Me.Controls.Add(Me.txtOrderNo)
        Me.Controls.Add(Me.lblReportType)
        Me.Controls.Add(Me.gbStatus)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblShoriDate)
        Me.Controls.Add(Me.lblComName)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.pnMenu)
        Me.Controls.Add(Me.txtComName)
        Me.Controls.Add(Me.txtDateTo1)
        Me.Controls.Add(Me.chkSeikyu)
        Me.Controls.Add(Me.lblDateBetween)
        Me.Controls.Add(Me.txtDateFrom1)
        Me.Controls.Add(Me.chkNohin)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearch_Lordara"
        Me.ShowInTaskbar = False
        Me.Text = "検索"
        Me.pnFooter.ResumeLayout(False)
        Me.pnMenu.ResumeLayout(False)
        Me.gbStatus.ResumeLayout(False)
        Me.gbStatus.PerformLayout()
        Me.gbDirection.ResumeLayout(False)
        Me.gbDirection.PerformLayout()
        Me.gbColorOmote.ResumeLayout(False)
        Me.gbColorOmote.PerformLayout()
        Me.gbColorUra.ResumeLayout(False)
        Me.gbColorUra.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnClose As AsysExtendControl.AecButton
    Friend WithEvents pnFooter As AsysExtendControl.AecPanel
    Friend WithEvents txtComName As AsysExtendControl.AecTextBox
    Friend WithEvents btnSearch As AsysExtendControl.AecButton
    Friend WithEvents pnMenu As AsysExtendControl.AecPanel
    Friend WithEvents btnAllClear As AsysExtendControl.AecButton
    Friend WithEvents txtDateTo1 As AsysExtendControl.AecTextBox
    Friend WithEvents txtDateFrom1 As AsysExtendControl.AecTextBox
    Friend WithEvents lblDateBetween As AsysExtendControl.AecLabel
    Friend WithEvents chkNohin As AsysExtendControl.AecCheckBox
    Friend WithEvents chkSeikyu As AsysExtendControl.AecCheckBox
    Friend WithEvents lblComName As AsysExtendControl.AecLabel
    Friend WithEvents lblShoriDate As AsysExtendControl.AecLabel
    Friend WithEvents lblStatus As AsysExtendControl.AecLabel
    Friend WithEvents gbStatus As AsysExtendControl.AecGroupBox
    Friend WithEvents rbPrinted As AsysExtendControl.AecRadioButton
    Friend WithEvents rbNotPrint As AsysExtendControl.AecRadioButton
    Friend WithEvents lblReportType As AsysExtendControl.AecLabel
    Friend WithEvents lblOrderNo As AsysExtendControl.AecLabel
    Friend WithEvents txtOrderNo As AsysExtendControl.AecTextBox
    Friend WithEvents gbDirection As AsysExtendControl.AecGroupBox
    Friend WithEvents rbTate As AsysExtendControl.AecRadioButton
    Friend WithEvents rbYoko As AsysExtendControl.AecRadioButton
    Friend WithEvents rbDirectionBoth As AsysExtendControl.AecRadioButton
    Friend WithEvents lblDirection As AsysExtendControl.AecLabel
    Friend WithEvents lblColorOmote As AsysExtendControl.AecLabel
    Friend WithEvents gbColorOmote As AsysExtendControl.AecGroupBox
    Friend WithEvents rbColorOmoteMono As AsysExtendControl.AecRadioButton
    Friend WithEvents rbColorOmoteColor As AsysExtendControl.AecRadioButton
    Friend WithEvents rbColorOmoteBoth As AsysExtendControl.AecRadioButton
    Friend WithEvents gbColorUra As AsysExtendControl.AecGroupBox
    Friend WithEvents rbColorUraMono As AsysExtendControl.AecRadioButton
    Friend WithEvents rbColorUraColor As AsysExtendControl.AecRadioButton
    Friend WithEvents rbColorUraBoth As AsysExtendControl.AecRadioButton
    Friend WithEvents lblColorUra As AsysExtendControl.AecLabel
    Friend WithEvents lblNohinDate As AsysExtendControl.AecLabel
    Friend WithEvents txtNohinDateTo As AsysExtendControl.AecTextBox
    Friend WithEvents lblNohinDateBetween As AsysExtendControl.AecLabel
    Friend WithEvents txtNohinDateFrom As AsysExtendControl.AecTextBox
End Class
