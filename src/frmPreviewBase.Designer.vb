<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreviewBase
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
        Me.btnPatternEditUra = New AsysExtendControl.AecButton()
        Me.btnPatternEditOmote = New AsysExtendControl.AecButton()
        Me.btnRefresh = New AsysExtendControl.AecButton()
        Me.lblUraPattern = New AsysExtendControl.AecLabel()
        Me.lblOmotePattern = New AsysExtendControl.AecLabel()
        Me.pnMenu = New AsysExtendControl.AecPanel()
        Me.btnOutput = New AsysExtendControl.AecButton()
        Me.pnFooter = New AsysExtendControl.AecPanel()
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.btnNext = New AsysExtendControl.AecButton()
        Me.txtDataNo = New AsysExtendControl.AecTextBox()
        Me.lblMoskmID = New AsysExtendControl.AecLabel()
        Me.btnPrev = New AsysExtendControl.AecButton()
        Me.lblUra = New AsysExtendControl.AecLabel()
        Me.lblOmote = New AsysExtendControl.AecLabel()
        Me.btnCheckOmote = New AsysExtendControl.AecButton()
        Me.btnCheckUra = New AsysExtendControl.AecButton()
        Me.pnMenu.SuspendLayout()
        Me.pnFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnPatternEditUra
        '
        Me.btnPatternEditUra.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPatternEditUra.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnPatternEditUra.Location = New System.Drawing.Point(1110, 705)
        Me.btnPatternEditUra.Name = "btnPatternEditUra"
        Me.btnPatternEditUra.Size = New System.Drawing.Size(42, 23)
        Me.btnPatternEditUra.TabIndex = 35
        Me.btnPatternEditUra.Text = "編集"
        Me.btnPatternEditUra.ToolTipText = Nothing
        Me.btnPatternEditUra.UseVisualStyleBackColor = True
        '
        'btnPatternEditOmote
        '
        Me.btnPatternEditOmote.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnPatternEditOmote.Location = New System.Drawing.Point(524, 705)
        Me.btnPatternEditOmote.Name = "btnPatternEditOmote"
        Me.btnPatternEditOmote.Size = New System.Drawing.Size(42, 23)
        Me.btnPatternEditOmote.TabIndex = 34
        Me.btnPatternEditOmote.Text = "編集"
        Me.btnPatternEditOmote.ToolTipText = Nothing
        Me.btnPatternEditOmote.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRefresh.Image = My.Resources.Resources.icon_reload2
        Me.btnRefresh.Location = New System.Drawing.Point(179, 94)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(27, 25)
        Me.btnRefresh.TabIndex = 33
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnRefresh.ToolTipText = Nothing
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'lblUraPattern
        '
        Me.lblUraPattern.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUraPattern.DBColumn = Nothing
        Me.lblUraPattern.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblUraPattern.Location = New System.Drawing.Point(599, 707)
        Me.lblUraPattern.Name = "lblUraPattern"
        Me.lblUraPattern.Size = New System.Drawing.Size(505, 40)
        Me.lblUraPattern.TabIndex = 32
        Me.lblUraPattern.Text = "ura"
        Me.lblUraPattern.ToolTipText = Nothing
        '
        'lblOmotePattern
        '
        Me.lblOmotePattern.DBColumn = Nothing
        Me.lblOmotePattern.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOmotePattern.Location = New System.Drawing.Point(13, 707)
        Me.lblOmotePattern.Name = "lblOmotePattern"
        Me.lblOmotePattern.Size = New System.Drawing.Size(505, 40)
        Me.lblOmotePattern.TabIndex = 31
        Me.lblOmotePattern.Text = "omote"
        Me.lblOmotePattern.ToolTipText = Nothing
        '
        'pnMenu
        '
        Me.pnMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.pnMenu.Controls.Add(Me.btnOutput)
        Me.pnMenu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnMenu.Location = New System.Drawing.Point(-1, 0)
        Me.pnMenu.Name = "pnMenu"
        Me.pnMenu.Size = New System.Drawing.Size(1178, 73)
        Me.pnMenu.TabIndex = 23
        Me.pnMenu.ToolTipText = Nothing
        '
        'btnOutput
        '
        Me.btnOutput.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOutput.BackColor = System.Drawing.Color.Transparent
        Me.btnOutput.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnOutput.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOutput.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnOutput.ForeColor = System.Drawing.Color.White
        Me.btnOutput.Image = My.Resources.Resources.icon_print
        Me.btnOutput.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOutput.Location = New System.Drawing.Point(1104, 7)
        Me.btnOutput.Name = "btnOutput"
        Me.btnOutput.Size = New System.Drawing.Size(60, 56)
        Me.btnOutput.TabIndex = 1
        Me.btnOutput.Text = "出力"
        Me.btnOutput.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOutput.ToolTipText = Nothing
        Me.btnOutput.UseVisualStyleBackColor = False
        '
        'pnFooter
        '
        Me.pnFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnFooter.BackColor = System.Drawing.Color.White
        Me.pnFooter.Controls.Add(Me.btnClose)
        Me.pnFooter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnFooter.Location = New System.Drawing.Point(-1, 757)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(1178, 48)
        Me.pnFooter.TabIndex = 30
        Me.pnFooter.ToolTipText = Nothing
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnClose.Image = My.Resources.Resources.btn_close
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.Location = New System.Drawing.Point(1119, 1)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnNext.Image = My.Resources.Resources.btn_arrow_right
        Me.btnNext.Location = New System.Drawing.Point(255, 94)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(27, 25)
        Me.btnNext.TabIndex = 27
        Me.btnNext.ToolTipText = Nothing
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'txtDataNo
        '
        Me.txtDataNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDataNo.ColumnName = ""
        Me.txtDataNo.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDataNo.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtDataNo.DBColumn = ""
        Me.txtDataNo.Enabled = False
        Me.txtDataNo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDataNo.InitValue = Nothing
        Me.txtDataNo.Location = New System.Drawing.Point(73, 94)
        Me.txtDataNo.Name = "txtDataNo"
        Me.txtDataNo.NotInitialize = False
        Me.txtDataNo.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtDataNo.Size = New System.Drawing.Size(100, 25)
        Me.txtDataNo.String_Type = AsysExtendControl.AecTextBox.emStringType.None
        Me.txtDataNo.TabIndex = 25
        Me.txtDataNo.ToolTipText = Nothing
        '
        'lblMoskmID
        '
        Me.lblMoskmID.AutoSize = True
        Me.lblMoskmID.DBColumn = "lMoskmID"
        Me.lblMoskmID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMoskmID.Location = New System.Drawing.Point(11, 97)
        Me.lblMoskmID.Name = "lblMoskmID"
        Me.lblMoskmID.Size = New System.Drawing.Size(60, 18)
        Me.lblMoskmID.TabIndex = 24
        Me.lblMoskmID.Text = "データNo"
        Me.lblMoskmID.ToolTipText = Nothing
        '
        'btnPrev
        '
        Me.btnPrev.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnPrev.Image = My.Resources.Resources.btn_arrow_left
        Me.btnPrev.Location = New System.Drawing.Point(224, 94)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(27, 25)
        Me.btnPrev.TabIndex = 26
        Me.btnPrev.ToolTipText = Nothing
        Me.btnPrev.UseVisualStyleBackColor = True
        '
        'lblUra
        '
        Me.lblUra.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUra.AutoSize = True
        Me.lblUra.DBColumn = Nothing
        Me.lblUra.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblUra.Location = New System.Drawing.Point(599, 679)
        Me.lblUra.Name = "lblUra"
        Me.lblUra.Size = New System.Drawing.Size(44, 18)
        Me.lblUra.TabIndex = 29
        Me.lblUra.Text = "うら面"
        Me.lblUra.ToolTipText = Nothing
        '
        'lblOmote
        '
        Me.lblOmote.AutoSize = True
        Me.lblOmote.DBColumn = Nothing
        Me.lblOmote.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOmote.Location = New System.Drawing.Point(15, 679)
        Me.lblOmote.Name = "lblOmote"
        Me.lblOmote.Size = New System.Drawing.Size(56, 18)
        Me.lblOmote.TabIndex = 28
        Me.lblOmote.Text = "おもて面"
        Me.lblOmote.ToolTipText = Nothing
        '
        'btnCheckOmote
        '
        Me.btnCheckOmote.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnCheckOmote.Location = New System.Drawing.Point(524, 728)
        Me.btnCheckOmote.Name = "btnCheckOmote"
        Me.btnCheckOmote.Size = New System.Drawing.Size(42, 23)
        Me.btnCheckOmote.TabIndex = 36
        Me.btnCheckOmote.Text = "情報"
        Me.btnCheckOmote.ToolTipText = Nothing
        Me.btnCheckOmote.UseVisualStyleBackColor = True
        '
        'btnCheckUra
        '
        Me.btnCheckUra.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCheckUra.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnCheckUra.Location = New System.Drawing.Point(1110, 728)
        Me.btnCheckUra.Name = "btnCheckUra"
        Me.btnCheckUra.Size = New System.Drawing.Size(42, 23)
        Me.btnCheckUra.TabIndex = 37
        Me.btnCheckUra.Text = "情報"
        Me.btnCheckUra.ToolTipText = Nothing
        Me.btnCheckUra.UseVisualStyleBackColor = True
        '
        'frmPreviewBase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1176, 805)
        Me.Controls.Add(Me.btnCheckUra)
        Me.Controls.Add(Me.btnCheckOmote)
        Me.Controls.Add(Me.btnPatternEditUra)
        Me.Controls.Add(Me.btnPatternEditOmote)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.lblUraPattern)
        Me.Controls.Add(Me.lblOmotePattern)
        Me.Controls.Add(Me.pnMenu)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.txtDataNo)
        Me.Controls.Add(Me.lblMoskmID)
        Me.Controls.Add(Me.btnPrev)
        Me.Controls.Add(Me.lblUra)
        Me.Controls.Add(Me.lblOmote)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPreviewBase"
        Me.ShowInTaskbar = False
        Me.Text = "プレビュー"
        Me.pnMenu.ResumeLayout(False)
        Me.pnFooter.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnPatternEditUra As AsysExtendControl.AecButton
    Friend WithEvents btnPatternEditOmote As AsysExtendControl.AecButton
    Friend WithEvents btnRefresh As AsysExtendControl.AecButton
    Friend WithEvents lblUraPattern As AsysExtendControl.AecLabel
    Friend WithEvents lblOmotePattern As AsysExtendControl.AecLabel
    Friend WithEvents pnMenu As AsysExtendControl.AecPanel
    Friend WithEvents btnOutput As AsysExtendControl.AecButton
    Friend WithEvents pnFooter As AsysExtendControl.AecPanel
    Friend WithEvents btnClose As AsysExtendControl.AecButton
    Friend WithEvents btnNext As AsysExtendControl.AecButton
    Friend WithEvents txtDataNo As AsysExtendControl.AecTextBox
    Friend WithEvents lblMoskmID As AsysExtendControl.AecLabel
    Friend WithEvents btnPrev As AsysExtendControl.AecButton
    Friend WithEvents lblUra As AsysExtendControl.AecLabel
    Friend WithEvents lblOmote As AsysExtendControl.AecLabel
    Friend WithEvents btnCheckOmote As AsysExtendControl.AecButton
    Friend WithEvents btnCheckUra As AsysExtendControl.AecButton
End Class
