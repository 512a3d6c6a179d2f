<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearch_Easy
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
        Me.lblBetween = New AsysExtendControl.AecLabel()
        Me.txtDateE = New AsysExtendControl.AecTextBox()
        Me.txtDateS = New AsysExtendControl.AecTextBox()
        Me.pnMenu = New AsysExtendControl.AecPanel()
        Me.btnSearch = New AsysExtendControl.AecButton()
        Me.lblOrderDate = New AsysExtendControl.AecLabel()
        Me.lblName = New AsysExtendControl.AecLabel()
        Me.txtNameSei = New AsysExtendControl.AecTextBox()
        Me.txtNameMei = New AsysExtendControl.AecTextBox()
        Me.lblStatus = New AsysExtendControl.AecLabel()
        Me.pnFooter = New AsysExtendControl.AecPanel()
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.gpPrintStatus = New AsysExtendControl.AecGroupBox()
        Me.rbPrintDone = New AsysExtendControl.AecRadioButton()
        Me.rbPrintNot = New AsysExtendControl.AecRadioButton()
        Me.rbPrintAll = New AsysExtendControl.AecRadioButton()
        Me.gbOrderDate = New AsysExtendControl.AecGroupBox()
        Me.rbOrderDateAll = New AsysExtendControl.AecRadioButton()
        Me.rbOrderDateBetween = New AsysExtendControl.AecRadioButton()
        Me.rbOrderDateToday = New AsysExtendControl.AecRadioButton()
        Me.pnMenu.SuspendLayout()
        Me.pnFooter.SuspendLayout()
        Me.gpPrintStatus.SuspendLayout()
        Me.gbOrderDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblBetween
        '
        Me.lblBetween.AutoSize = True
        Me.lblBetween.DBColumn = Nothing
        Me.lblBetween.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblBetween.Location = New System.Drawing.Point(359, 123)
        Me.lblBetween.Name = "lblBetween"
        Me.lblBetween.Size = New System.Drawing.Size(20, 18)
        Me.lblBetween.TabIndex = 6
        Me.lblBetween.Text = "～"
        Me.lblBetween.ToolTipText = Nothing
        '
        'txtDateE
        '
        Me.txtDateE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateE.ColumnName = "終了日"
        Me.txtDateE.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDateE.DBColumn = ""
        Me.txtDateE.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDateE.InitValue = Nothing
        Me.txtDateE.Location = New System.Drawing.Point(382, 121)
        Me.txtDateE.Name = "txtDateE"
        Me.txtDateE.NotInitialize = False
        Me.txtDateE.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.EX_None
        Me.txtDateE.Size = New System.Drawing.Size(80, 25)
        Me.txtDateE.String_Type = AsysExtendControl.AecTextBox.emStringType.Date_YYYYMMDD
        Me.txtDateE.TabIndex = 7
        Me.txtDateE.ToolTipText = Nothing
        '
        'txtDateS
        '
        Me.txtDateS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateS.ColumnName = "開始日"
        Me.txtDateS.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDateS.DBColumn = ""
        Me.txtDateS.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDateS.InitValue = Nothing
        Me.txtDateS.Location = New System.Drawing.Point(275, 121)
        Me.txtDateS.Name = "txtDateS"
        Me.txtDateS.NotInitialize = False
        Me.txtDateS.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.EX_None
        Me.txtDateS.Size = New System.Drawing.Size(80, 25)
        Me.txtDateS.String_Type = AsysExtendControl.AecTextBox.emStringType.Date_YYYYMMDD
        Me.txtDateS.TabIndex = 5
        Me.txtDateS.ToolTipText = Nothing
        '
        'pnMenu
        '
        Me.pnMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.pnMenu.Controls.Add(Me.btnSearch)
        Me.pnMenu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnMenu.Name = "pnMenu"
        Me.pnMenu.Size = New System.Drawing.Size(522, 73)
        Me.pnMenu.TabIndex = 0
        Me.pnMenu.ToolTipText = Nothing
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.BackColor = System.Drawing.Color.Transparent
        Me.btnSearch.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSearch.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnSearch.ForeColor = System.Drawing.Color.White
        Me.btnSearch.Image = My.Resources.Resources.icon_search
        Me.btnSearch.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSearch.Location = New System.Drawing.Point(450, 7)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(60, 56)
        Me.btnSearch.TabIndex = 0
        Me.btnSearch.Text = "検索"
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSearch.ToolTipText = Nothing
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'lblOrderDate
        '
        Me.lblOrderDate.AutoSize = True
        Me.lblOrderDate.DBColumn = Nothing
        Me.lblOrderDate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOrderDate.Location = New System.Drawing.Point(28, 95)
        Me.lblOrderDate.Name = "lblOrderDate"
        Me.lblOrderDate.Size = New System.Drawing.Size(44, 18)
        Me.lblOrderDate.TabIndex = 1
        Me.lblOrderDate.Text = "注文日"
        Me.lblOrderDate.ToolTipText = Nothing
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.DBColumn = Nothing
        Me.lblName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblName.Location = New System.Drawing.Point(28, 205)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(32, 18)
        Me.lblName.TabIndex = 10
        Me.lblName.Text = "氏名"
        Me.lblName.ToolTipText = Nothing
        '
        'txtNameSei
        '
        Me.txtNameSei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNameSei.ColumnName = ""
        Me.txtNameSei.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtNameSei.DBColumn = ""
        Me.txtNameSei.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtNameSei.InitValue = Nothing
        Me.txtNameSei.Location = New System.Drawing.Point(132, 203)
        Me.txtNameSei.Name = "txtNameSei"
        Me.txtNameSei.NotInitialize = False
        Me.txtNameSei.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.EX_None
        Me.txtNameSei.Size = New System.Drawing.Size(145, 25)
        Me.txtNameSei.String_Type = AsysExtendControl.AecTextBox.emStringType.Default
        Me.txtNameSei.TabIndex = 11
        Me.txtNameSei.ToolTipText = Nothing
        '
        'txtNameMei
        '
        Me.txtNameMei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNameMei.ColumnName = ""
        Me.txtNameMei.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtNameMei.DBColumn = ""
        Me.txtNameMei.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtNameMei.InitValue = Nothing
        Me.txtNameMei.Location = New System.Drawing.Point(283, 203)
        Me.txtNameMei.Name = "txtNameMei"
        Me.txtNameMei.NotInitialize = False
        Me.txtNameMei.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.EX_None
        Me.txtNameMei.Size = New System.Drawing.Size(145, 25)
        Me.txtNameMei.String_Type = AsysExtendControl.AecTextBox.emStringType.Default
        Me.txtNameMei.TabIndex = 12
        Me.txtNameMei.ToolTipText = Nothing
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.DBColumn = Nothing
        Me.lblStatus.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblStatus.Location = New System.Drawing.Point(28, 167)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(92, 18)
        Me.lblStatus.TabIndex = 8
        Me.lblStatus.Text = "印刷ステータス"
        Me.lblStatus.ToolTipText = Nothing
        '
        'pnFooter
        '
        Me.pnFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnFooter.BackColor = System.Drawing.Color.White
        Me.pnFooter.Controls.Add(Me.btnClose)
        Me.pnFooter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnFooter.Location = New System.Drawing.Point(0, 247)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(522, 48)
        Me.pnFooter.TabIndex = 13
        Me.pnFooter.ToolTipText = Nothing
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnClose.Image = My.Resources.Resources.btn_close
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.Location = New System.Drawing.Point(454, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(65, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'gpPrintStatus
        '
        Me.gpPrintStatus.Controls.Add(Me.rbPrintDone)
        Me.gpPrintStatus.Controls.Add(Me.rbPrintNot)
        Me.gpPrintStatus.Controls.Add(Me.rbPrintAll)
        Me.gpPrintStatus.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gpPrintStatus.Location = New System.Drawing.Point(132, 151)
        Me.gpPrintStatus.Name = "gpPrintStatus"
        Me.gpPrintStatus.Size = New System.Drawing.Size(202, 45)
        Me.gpPrintStatus.TabIndex = 17
        Me.gpPrintStatus.TabStop = False
        Me.gpPrintStatus.ToolTipText = Nothing
        '
        'rbPrintDone
        '
        Me.rbPrintDone.AutoSize = True
        Me.rbPrintDone.DBColumn = ""
        Me.rbPrintDone.DBValue = ""
        Me.rbPrintDone.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbPrintDone.InitValue = False
        Me.rbPrintDone.Location = New System.Drawing.Point(134, 14)
        Me.rbPrintDone.Name = "rbPrintDone"
        Me.rbPrintDone.NotInitialize = False
        Me.rbPrintDone.Size = New System.Drawing.Size(62, 22)
        Me.rbPrintDone.TabIndex = 19
        Me.rbPrintDone.TabStop = True
        Me.rbPrintDone.Text = "印刷済"
        Me.rbPrintDone.ToolTipText = ""
        Me.rbPrintDone.UseVisualStyleBackColor = True
        '
        'rbPrintNot
        '
        Me.rbPrintNot.AutoSize = True
        Me.rbPrintNot.Checked = True
        Me.rbPrintNot.DBColumn = ""
        Me.rbPrintNot.DBValue = ""
        Me.rbPrintNot.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbPrintNot.InitValue = True
        Me.rbPrintNot.Location = New System.Drawing.Point(69, 14)
        Me.rbPrintNot.Name = "rbPrintNot"
        Me.rbPrintNot.NotInitialize = False
        Me.rbPrintNot.Size = New System.Drawing.Size(62, 22)
        Me.rbPrintNot.TabIndex = 18
        Me.rbPrintNot.TabStop = True
        Me.rbPrintNot.Text = "未印刷"
        Me.rbPrintNot.ToolTipText = ""
        Me.rbPrintNot.UseVisualStyleBackColor = True
        '
        'rbPrintAll
        '
        Me.rbPrintAll.AutoSize = True
        Me.rbPrintAll.DBColumn = ""
        Me.rbPrintAll.DBValue = ""
        Me.rbPrintAll.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbPrintAll.InitValue = False
        Me.rbPrintAll.Location = New System.Drawing.Point(6, 14)
        Me.rbPrintAll.Name = "rbPrintAll"
        Me.rbPrintAll.NotInitialize = False
        Me.rbPrintAll.Size = New System.Drawing.Size(50, 22)
        Me.rbPrintAll.TabIndex = 17
        Me.rbPrintAll.TabStop = True
        Me.rbPrintAll.Text = "全て"
        Me.rbPrintAll.ToolTipText = ""
        Me.rbPrintAll.UseVisualStyleBackColor = True
        '
        'gbOrderDate
        '
        Me.gbOrderDate.Controls.Add(Me.rbOrderDateAll)
        Me.gbOrderDate.Controls.Add(Me.rbOrderDateBetween)
        Me.gbOrderDate.Controls.Add(Me.rbOrderDateToday)
        Me.gbOrderDate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbOrderDate.Location = New System.Drawing.Point(132, 79)
        Me.gbOrderDate.Name = "gbOrderDate"
        Me.gbOrderDate.Size = New System.Drawing.Size(217, 40)
        Me.gbOrderDate.TabIndex = 18
        Me.gbOrderDate.TabStop = False
        Me.gbOrderDate.ToolTipText = Nothing
        '
        'rbOrderDateAll
        '
        Me.rbOrderDateAll.AutoSize = True
        Me.rbOrderDateAll.DBColumn = ""
        Me.rbOrderDateAll.DBValue = Nothing
        Me.rbOrderDateAll.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbOrderDateAll.InitValue = False
        Me.rbOrderDateAll.Location = New System.Drawing.Point(6, 15)
        Me.rbOrderDateAll.Name = "rbOrderDateAll"
        Me.rbOrderDateAll.NotInitialize = False
        Me.rbOrderDateAll.Size = New System.Drawing.Size(50, 22)
        Me.rbOrderDateAll.TabIndex = 5
        Me.rbOrderDateAll.Text = "全て"
        Me.rbOrderDateAll.ToolTipText = Nothing
        Me.rbOrderDateAll.UseVisualStyleBackColor = True
        '
        'rbOrderDateBetween
        '
        Me.rbOrderDateBetween.AutoSize = True
        Me.rbOrderDateBetween.DBColumn = ""
        Me.rbOrderDateBetween.DBValue = Nothing
        Me.rbOrderDateBetween.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbOrderDateBetween.InitValue = False
        Me.rbOrderDateBetween.Location = New System.Drawing.Point(134, 15)
        Me.rbOrderDateBetween.Name = "rbOrderDateBetween"
        Me.rbOrderDateBetween.NotInitialize = False
        Me.rbOrderDateBetween.Size = New System.Drawing.Size(74, 22)
        Me.rbOrderDateBetween.TabIndex = 7
        Me.rbOrderDateBetween.TabStop = True
        Me.rbOrderDateBetween.Text = "日付指定"
        Me.rbOrderDateBetween.ToolTipText = Nothing
        Me.rbOrderDateBetween.UseVisualStyleBackColor = True
        '
        'rbOrderDateToday
        '
        Me.rbOrderDateToday.AutoSize = True
        Me.rbOrderDateToday.Checked = True
        Me.rbOrderDateToday.DBColumn = ""
        Me.rbOrderDateToday.DBValue = Nothing
        Me.rbOrderDateToday.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbOrderDateToday.InitValue = True
        Me.rbOrderDateToday.Location = New System.Drawing.Point(69, 15)
        Me.rbOrderDateToday.Name = "rbOrderDateToday"
        Me.rbOrderDateToday.NotInitialize = False
        Me.rbOrderDateToday.Size = New System.Drawing.Size(50, 22)
        Me.rbOrderDateToday.TabIndex = 6
        Me.rbOrderDateToday.TabStop = True
        Me.rbOrderDateToday.Text = "今日"
        Me.rbOrderDateToday.ToolTipText = Nothing
        Me.rbOrderDateToday.UseVisualStyleBackColor = True
        '
        'frmSearch_Easy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(521, 294)
        Me.Controls.Add(Me.gbOrderDate)
        Me.Controls.Add(Me.gpPrintStatus)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.txtNameMei)
        Me.Controls.Add(Me.txtNameSei)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblOrderDate)
        Me.Controls.Add(Me.pnMenu)
        Me.Controls.Add(Me.lblBetween)
        Me.Controls.Add(Me.txtDateE)
        Me.Controls.Add(Me.txtDateS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearch_Easy"
        Me.Text = "検索条件"
        Me.pnMenu.ResumeLayout(False)
        Me.pnFooter.ResumeLayout(False)
        Me.gpPrintStatus.ResumeLayout(False)
        Me.gpPrintStatus.PerformLayout()
        Me.gbOrderDate.ResumeLayout(False)
        Me.gbOrderDate.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblBetween As AsysExtendControl.AecLabel
    Friend WithEvents txtDateE As AsysExtendControl.AecTextBox
    Friend WithEvents txtDateS As AsysExtendControl.AecTextBox
    Friend WithEvents pnMenu As AsysExtendControl.AecPanel
    Friend WithEvents btnSearch As AsysExtendControl.AecButton
    Friend WithEvents lblOrderDate As AsysExtendControl.AecLabel
    Friend WithEvents lblName As AsysExtendControl.AecLabel
    Friend WithEvents txtNameSei As AsysExtendControl.AecTextBox
    Friend WithEvents txtNameMei As AsysExtendControl.AecTextBox
    Friend WithEvents lblStatus As AsysExtendControl.AecLabel
    Friend WithEvents pnFooter As AsysExtendControl.AecPanel
    Friend WithEvents btnClose As AsysExtendControl.AecButton
    Friend WithEvents gpPrintStatus As AsysExtendControl.AecGroupBox
    Friend WithEvents rbPrintDone As AsysExtendControl.AecRadioButton
    Friend WithEvents rbPrintNot As AsysExtendControl.AecRadioButton
    Friend WithEvents rbPrintAll As AsysExtendControl.AecRadioButton
    Friend WithEvents gbOrderDate As AsysExtendControl.AecGroupBox
    Friend WithEvents rbOrderDateAll As AsysExtendControl.AecRadioButton
    Friend WithEvents rbOrderDateBetween As AsysExtendControl.AecRadioButton
    Friend WithEvents rbOrderDateToday As AsysExtendControl.AecRadioButton
End Class
