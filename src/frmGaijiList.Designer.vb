<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmGaijiList
    Inherits AsysExtendControl.AefBase

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.dgvGaiji = New AsysExtendControl.AecDataGridView()
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.btnConfig = New AsysExtendControl.AecButton()
        Me.pnSearch = New AsysExtendControl.AecPanel()
        Me.btnSearch = New AsysExtendControl.AecButton()
        Me.lblBetween = New AsysExtendControl.AecLabel()
        Me.txtKakuTo = New AsysExtendControl.AecTextBox()
        Me.txtKakuFrom = New AsysExtendControl.AecTextBox()
        Me.lblKakusu = New AsysExtendControl.AecLabel()
        Me.txtYomi = New AsysExtendControl.AecTextBox()
        Me.lblYomi = New AsysExtendControl.AecLabel()
        Me.txtOyamoji = New AsysExtendControl.AecTextBox()
        Me.lblOyamoji = New AsysExtendControl.AecLabel()
        Me.lblCount = New AsysExtendControl.AecLabel()
        Me.pnFooter = New AsysExtendControl.AecPanel()
        Me.pnMenu = New AsysExtendControl.AecPanel()
        CType(Me.dgvGaiji, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnSearch.SuspendLayout()
        Me.pnFooter.SuspendLayout()
        Me.pnMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvGaiji
        '
        Me.dgvGaiji.AllowUserToAddRows = False
        Me.dgvGaiji.AllowUserToResizeRows = False
        Me.dgvGaiji.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvGaiji.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvGaiji.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvGaiji.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.dgvGaiji.Location = New System.Drawing.Point(12, 121)
        Me.dgvGaiji.MultiSelect = False
        Me.dgvGaiji.Name = "dgvGaiji"
        Me.dgvGaiji.RowTemplate.Height = 21
        Me.dgvGaiji.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvGaiji.Size = New System.Drawing.Size(810, 356)
        Me.dgvGaiji.TabIndex = 2
        Me.dgvGaiji.ToolTipText = Nothing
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
        Me.btnClose.Location = New System.Drawing.Point(776, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnConfig
        '
        Me.btnConfig.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConfig.BackColor = System.Drawing.Color.Transparent
        Me.btnConfig.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfig.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnConfig.ForeColor = System.Drawing.Color.White
        Me.btnConfig.Image = My.Resources.Resources.icon_edit
        Me.btnConfig.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnConfig.Location = New System.Drawing.Point(765, 7)
        Me.btnConfig.Name = "btnConfig"
        Me.btnConfig.Size = New System.Drawing.Size(60, 56)
        Me.btnConfig.TabIndex = 0
        Me.btnConfig.Text = "設定"
        Me.btnConfig.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnConfig.ToolTipText = Nothing
        Me.btnConfig.UseVisualStyleBackColor = False
        '
        'pnSearch
        '
        Me.pnSearch.Controls.Add(Me.btnSearch)
        Me.pnSearch.Controls.Add(Me.lblBetween)
        Me.pnSearch.Controls.Add(Me.txtKakuTo)
        Me.pnSearch.Controls.Add(Me.txtKakuFrom)
        Me.pnSearch.Controls.Add(Me.lblKakusu)
        Me.pnSearch.Controls.Add(Me.txtYomi)
        Me.pnSearch.Controls.Add(Me.lblYomi)
        Me.pnSearch.Controls.Add(Me.txtOyamoji)
        Me.pnSearch.Controls.Add(Me.lblOyamoji)
        Me.pnSearch.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnSearch.Location = New System.Drawing.Point(12, 80)
        Me.pnSearch.Name = "pnSearch"
        Me.pnSearch.Size = New System.Drawing.Size(730, 35)
        Me.pnSearch.TabIndex = 1
        Me.pnSearch.ToolTipText = Nothing
        '
        'btnSearch
        '
        Me.btnSearch.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnSearch.Image = My.Resources.Resources.icon_btn_search
        Me.btnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch.Location = New System.Drawing.Point(424, 4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(57, 26)
        Me.btnSearch.TabIndex = 0
        Me.btnSearch.Text = "検索"
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSearch.ToolTipText = Nothing
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblBetween
        '
        Me.lblBetween.AutoSize = True
        Me.lblBetween.DBColumn = Nothing
        Me.lblBetween.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblBetween.Location = New System.Drawing.Point(337, 7)
        Me.lblBetween.Name = "lblBetween"
        Me.lblBetween.Size = New System.Drawing.Size(20, 18)
        Me.lblBetween.TabIndex = 7
        Me.lblBetween.Text = "～"
        Me.lblBetween.ToolTipText = Nothing
        '
        'txtKakuTo
        '
        Me.txtKakuTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKakuTo.ColumnName = "画数（To）"
        Me.txtKakuTo.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtKakuTo.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.none
        Me.txtKakuTo.DBColumn = ""
        Me.txtKakuTo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtKakuTo.InitValue = Nothing
        Me.txtKakuTo.Location = New System.Drawing.Point(362, 4)
        Me.txtKakuTo.MaxLength = 2
        Me.txtKakuTo.Name = "txtKakuTo"
        Me.txtKakuTo.NotInitialize = False
        Me.txtKakuTo.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Non
        Me.txtKakuTo.Size = New System.Drawing.Size(50, 25)
        Me.txtKakuTo.String_Type = AsysExtendControl.AecTextBox.emStringType.Number
        Me.txtKakuTo.TabIndex = 8
        Me.txtKakuTo.ToolTipText = Nothing
        '
        'txtKakuFrom
        '
        Me.txtKakuFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKakuFrom.ColumnName = "画数（From）"
        Me.txtKakuFrom.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtKakuFrom.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.none
        Me.txtKakuFrom.DBColumn = ""
        Me.txtKakuFrom.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtKakuFrom.InitValue = Nothing
        Me.txtKakuFrom.Location = New System.Drawing.Point(284, 4)
        Me.txtKakuFrom.MaxLength = 2
        Me.txtKakuFrom.Name = "txtKakuFrom"
        Me.txtKakuFrom.NotInitialize = False
        Me.txtKakuFrom.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Non
        Me.txtKakuFrom.Size = New System.Drawing.Size(50, 25)
        Me.txtKakuFrom.String_Type = AsysExtendControl.AecTextBox.emStringType.Number
        Me.txtKakuFrom.TabIndex = 6
        Me.txtKakuFrom.ToolTipText = Nothing
        '
        'lblKakusu
        '
        Me.lblKakusu.AutoSize = True
        Me.lblKakusu.DBColumn = Nothing
        Me.lblKakusu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblKakusu.Location = New System.Drawing.Point(244, 7)
        Me.lblKakusu.Name = "lblKakusu"
        Me.lblKakusu.Size = New System.Drawing.Size(32, 18)
        Me.lblKakusu.TabIndex = 5
        Me.lblKakusu.Text = "画数"
        Me.lblKakusu.ToolTipText = Nothing
        '
        'txtYomi
        '
        Me.txtYomi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYomi.ColumnName = ""
        Me.txtYomi.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtYomi.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.none
        Me.txtYomi.DBColumn = ""
        Me.txtYomi.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtYomi.InitValue = Nothing
        Me.txtYomi.Location = New System.Drawing.Point(164, 4)
        Me.txtYomi.MaxLength = 5
        Me.txtYomi.Name = "txtYomi"
        Me.txtYomi.NotInitialize = False
        Me.txtYomi.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Non
        Me.txtYomi.Size = New System.Drawing.Size(50, 25)
        Me.txtYomi.String_Type = AsysExtendControl.AecTextBox.emStringType.String
        Me.txtYomi.TabIndex = 4
        Me.txtYomi.ToolTipText = Nothing
        '
        'lblYomi
        '
        Me.lblYomi.AutoSize = True
        Me.lblYomi.DBColumn = Nothing
        Me.lblYomi.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblYomi.Location = New System.Drawing.Point(126, 7)
        Me.lblYomi.Name = "lblYomi"
        Me.lblYomi.Size = New System.Drawing.Size(32, 18)
        Me.lblYomi.TabIndex = 3
        Me.lblYomi.Text = "よみ"
        Me.lblYomi.ToolTipText = Nothing
        '
        'txtOyamoji
        '
        Me.txtOyamoji.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOyamoji.ColumnName = ""
        Me.txtOyamoji.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOyamoji.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.none
        Me.txtOyamoji.DBColumn = ""
        Me.txtOyamoji.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOyamoji.InitValue = Nothing
        Me.txtOyamoji.Location = New System.Drawing.Point(57, 4)
        Me.txtOyamoji.MaxLength = 5
        Me.txtOyamoji.Name = "txtOyamoji"
        Me.txtOyamoji.NotInitialize = False
        Me.txtOyamoji.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Non
        Me.txtOyamoji.Size = New System.Drawing.Size(50, 25)
        Me.txtOyamoji.String_Type = AsysExtendControl.AecTextBox.emStringType.String
        Me.txtOyamoji.TabIndex = 2
        Me.txtOyamoji.ToolTipText = Nothing
        '
        'lblOyamoji
        '
        Me.lblOyamoji.AutoSize = True
        Me.lblOyamoji.DBColumn = Nothing
        Me.lblOyamoji.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOyamoji.Location = New System.Drawing.Point(7, 7)
        Me.lblOyamoji.Name = "lblOyamoji"
        Me.lblOyamoji.Size = New System.Drawing.Size(44, 18)
        Me.lblOyamoji.TabIndex = 1
        Me.lblOyamoji.Text = "親文字"
        Me.lblOyamoji.ToolTipText = Nothing
        '
        'lblCount
        '
        Me.lblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCount.AutoSize = True
        Me.lblCount.DBColumn = Nothing
        Me.lblCount.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblCount.Location = New System.Drawing.Point(12, 485)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(31, 18)
        Me.lblCount.TabIndex = 3
        Me.lblCount.Text = "0 件"
        Me.lblCount.ToolTipText = Nothing
        '
        'pnFooter
        '
        Me.pnFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnFooter.BackColor = System.Drawing.Color.White
        Me.pnFooter.Controls.Add(Me.btnClose)
        Me.pnFooter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnFooter.Location = New System.Drawing.Point(0, 513)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(834, 48)
        Me.pnFooter.TabIndex = 4
        Me.pnFooter.ToolTipText = Nothing
        '
        'pnMenu
        '
        Me.pnMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.pnMenu.Controls.Add(Me.btnConfig)
        Me.pnMenu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnMenu.Name = "pnMenu"
        Me.pnMenu.Size = New System.Drawing.Size(834, 73)
        Me.pnMenu.TabIndex = 0
        Me.pnMenu.ToolTipText = Nothing
        '
        'frmGaijiList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(834, 561)
        Me.Controls.Add(Me.pnMenu)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.pnSearch)
        Me.Controls.Add(Me.dgvGaiji)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(850, 600)
        Me.Name = "frmGaijiList"
        Me.ShowInTaskbar = False
        Me.Text = "外字一覧"
        CType(Me.dgvGaiji, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnSearch.ResumeLayout(False)
        Me.pnSearch.PerformLayout()
        Me.pnFooter.ResumeLayout(False)
        Me.pnMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgvGaiji As AsysExtendControl.AecDataGridView
    Friend WithEvents btnClose As AsysExtendControl.AecButton
    Friend WithEvents btnConfig As AsysExtendControl.AecButton
    Friend WithEvents pnSearch As AsysExtendControl.AecPanel
    Friend WithEvents btnSearch As AsysExtendControl.AecButton
    Friend WithEvents lblBetween As AsysExtendControl.AecLabel
    Friend WithEvents txtKakuTo As AsysExtendControl.AecTextBox
    Friend WithEvents txtKakuFrom As AsysExtendControl.AecTextBox
    Friend WithEvents lblKakusu As AsysExtendControl.AecLabel
    Friend WithEvents txtYomi As AsysExtendControl.AecTextBox
    Friend WithEvents lblYomi As AsysExtendControl.AecLabel
    Friend WithEvents txtOyamoji As AsysExtendControl.AecTextBox
    Friend WithEvents lblOyamoji As AsysExtendControl.AecLabel
    Friend WithEvents lblCount As AsysExtendControl.AecLabel
    Friend WithEvents pnFooter As AsysExtendControl.AecPanel
    Friend WithEvents pnMenu As AsysExtendControl.AecPanel
End Class
