<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintHistory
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
        dgvList = New AsysExtendControl.AecDataGridView()
        btnClose = New AsysExtendControl.AecButton()
        lblCount = New AsysExtendControl.AecLabel()
        pnCommand = New AsysExtendControl.AecPanel()
        btnAllUnSelect = New AsysExtendControl.AecButton()
        btnAllSelect = New AsysExtendControl.AecButton()
        btnDelete = New AsysExtendControl.AecButton()
        btnOutputCSV = New AsysExtendControl.AecButton()
        btnSearch = New AsysExtendControl.AecButton()
        pnFooter = New AsysExtendControl.AecPanel()
        pnMenu = New AsysExtendControl.AecPanel()
        btnShukeiCSV = New AsysExtendControl.AecButton()
        CType(dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        pnCommand.SuspendLayout()
        pnFooter.SuspendLayout()
        pnMenu.SuspendLayout()
        SuspendLayout()
        ' 
        ' dgvList
        ' 
        dgvList.AllowUserToAddRows = False
        dgvList.AllowUserToResizeRows = False
        dgvList.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        dgvList.BackgroundColor = SystemColors.Window
        dgvList.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dgvList.Font = New Font("メイリオ", 9F)
        dgvList.Location = New Point(12, 111)
        dgvList.Name = "dgvList"
        dgvList.RowTemplate.Height = 21
        dgvList.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgvList.Size = New Size(955, 471)
        dgvList.TabIndex = 2
        dgvList.ToolTipText = Nothing
        ' 
        ' btnClose
        ' 
        btnClose.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnClose.BackColor = Color.Transparent
        btnClose.FlatAppearance.BorderColor = Color.White
        btnClose.FlatStyle = FlatStyle.Flat
        btnClose.Font = New Font("メイリオ", 9F)
        btnClose.Image = My.Resources.Resources.btn_close
        btnClose.ImageAlign = ContentAlignment.TopCenter
        btnClose.Location = New Point(921, 3)
        btnClose.Name = "btnClose"
        btnClose.Size = New Size(60, 44)
        btnClose.TabIndex = 0
        btnClose.Text = "閉じる"
        btnClose.TextAlign = ContentAlignment.BottomCenter
        btnClose.ToolTipText = Nothing
        btnClose.UseVisualStyleBackColor = False
        ' 
        ' lblCount
        ' 
        lblCount.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        lblCount.AutoSize = True
        lblCount.DBColumn = Nothing
        lblCount.Font = New Font("メイリオ", 9F)
        lblCount.Location = New Point(12, 590)
        lblCount.Name = "lblCount"
        lblCount.Size = New Size(31, 18)
        lblCount.TabIndex = 3
        lblCount.Text = "0 件"
        lblCount.ToolTipText = Nothing
        ' 
        ' pnCommand
        ' 
        pnCommand.Controls.Add(btnAllUnSelect)
        pnCommand.Controls.Add(btnAllSelect)
        pnCommand.Font = New Font("メイリオ", 9F)
        pnCommand.Location = New Point(12, 79)
        pnCommand.Name = "pnCommand"
        pnCommand.Size = New Size(1096, 30)
        pnCommand.TabIndex = 1
        pnCommand.ToolTipText = Nothing
        ' 
        ' btnAllUnSelect
        ' 
        btnAllUnSelect.Font = New Font("メイリオ", 9F)
        btnAllUnSelect.Location = New Point(61, 3)
        btnAllUnSelect.Name = "btnAllUnSelect"
        btnAllUnSelect.Size = New Size(52, 23)
        btnAllUnSelect.TabIndex = 1
        btnAllUnSelect.Text = "全解除"
        btnAllUnSelect.ToolTipText = Nothing
        btnAllUnSelect.UseVisualStyleBackColor = True
        ' 
        ' btnAllSelect
        ' 
        btnAllSelect.Font = New Font("メイリオ", 9F)
        btnAllSelect.Location = New Point(3, 3)
        btnAllSelect.Name = "btnAllSelect"
        btnAllSelect.Size = New Size(52, 23)
        btnAllSelect.TabIndex = 0
        btnAllSelect.Text = "全選択"
        btnAllSelect.ToolTipText = Nothing
        btnAllSelect.UseVisualStyleBackColor = True
        ' 
        ' btnDelete
        ' 
        btnDelete.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        btnDelete.BackColor = Color.Transparent
        btnDelete.FlatAppearance.BorderColor = Color.FromArgb(CByte(52), CByte(55), CByte(54))
        btnDelete.FlatStyle = FlatStyle.Flat
        btnDelete.Font = New Font("メイリオ", 9F)
        btnDelete.ForeColor = Color.White
        btnDelete.Image = My.Resources.Resources.icon_delete
        btnDelete.ImageAlign = ContentAlignment.TopCenter
        btnDelete.Location = New Point(836, 7)
        btnDelete.Name = "btnDelete"
        btnDelete.Size = New Size(60, 56)
        btnDelete.TabIndex = 1
        btnDelete.Text = "削除"
        btnDelete.TextAlign = ContentAlignment.BottomCenter
        btnDelete.ToolTipText = Nothing
        btnDelete.UseVisualStyleBackColor = False
        ' 
        ' btnOutputCSV
        ' 
        btnOutputCSV.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        btnOutputCSV.BackColor = Color.Transparent
        btnOutputCSV.FlatAppearance.BorderColor = Color.FromArgb(CByte(52), CByte(55), CByte(54))
        btnOutputCSV.FlatStyle = FlatStyle.Flat
        btnOutputCSV.Font = New Font("メイリオ", 9F)
        btnOutputCSV.ForeColor = Color.White
        btnOutputCSV.Image = My.Resources.Resources.icon_csv_export
        btnOutputCSV.ImageAlign = ContentAlignment.TopCenter
        btnOutputCSV.Location = New Point(902, 7)
        btnOutputCSV.Name = "btnOutputCSV"
        btnOutputCSV.Size = New Size(70, 56)
        btnOutputCSV.TabIndex = 2
        btnOutputCSV.Text = "CSV出力"
        btnOutputCSV.TextAlign = ContentAlignment.BottomCenter
        btnOutputCSV.ToolTipText = Nothing
        btnOutputCSV.UseVisualStyleBackColor = False
        ' 
        ' btnSearch
        ' 
        btnSearch.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        btnSearch.BackColor = Color.Transparent
        btnSearch.FlatAppearance.BorderColor = Color.FromArgb(CByte(52), CByte(55), CByte(54))
        btnSearch.FlatStyle = FlatStyle.Flat
        btnSearch.Font = New Font("メイリオ", 9F)
        btnSearch.ForeColor = Color.White
        btnSearch.Image = My.Resources.Resources.icon_search
        btnSearch.ImageAlign = ContentAlignment.TopCenter
        btnSearch.Location = New Point(770, 7)
        btnSearch.Name = "btnSearch"
        btnSearch.Size = New Size(60, 56)
        btnSearch.TabIndex = 0
        btnSearch.Text = "検索"
        btnSearch.TextAlign = ContentAlignment.BottomCenter
        btnSearch.ToolTipText = Nothing
        btnSearch.UseVisualStyleBackColor = False
        ' 
        ' pnFooter
        ' 
        pnFooter.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        pnFooter.BackColor = Color.White
        pnFooter.Controls.Add(btnClose)
        pnFooter.Font = New Font("メイリオ", 9F)
        pnFooter.Location = New Point(0, 613)
        pnFooter.Name = "pnFooter"
        pnFooter.Size = New Size(984, 48)
        pnFooter.TabIndex = 4
        pnFooter.ToolTipText = Nothing
        ' 
        ' pnMenu
        ' 
        pnMenu.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        pnMenu.BackColor = Color.FromArgb(CByte(52), CByte(55), CByte(54))
        pnMenu.Controls.Add(btnDelete)
        pnMenu.Controls.Add(btnSearch)
        pnMenu.Controls.Add(btnOutputCSV)
        pnMenu.Controls.Add(btnShukeiCSV)
        pnMenu.Font = New Font("メイリオ", 9F)
        pnMenu.Location = New Point(0, 0)
        pnMenu.Name = "pnMenu"
        pnMenu.Size = New Size(984, 73)
        pnMenu.TabIndex = 0
        pnMenu.ToolTipText = Nothing
        ' 
        ' btnShukeiCSV
        ' 
        btnShukeiCSV.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        btnShukeiCSV.BackColor = Color.Transparent
        btnShukeiCSV.FlatAppearance.BorderColor = Color.FromArgb(CByte(52), CByte(55), CByte(54))
        btnShukeiCSV.FlatStyle = FlatStyle.Flat
        btnShukeiCSV.Font = New Font("メイリオ", 9F)
        btnShukeiCSV.ForeColor = Color.White
        btnShukeiCSV.Image = My.Resources.Resources.icon_csv_export
        btnShukeiCSV.ImageAlign = ContentAlignment.TopCenter
        btnShukeiCSV.Location = New Point(902, 7)
        btnShukeiCSV.Name = "btnShukeiCSV"
        btnShukeiCSV.Size = New Size(70, 56)
        btnShukeiCSV.TabIndex = 3
        btnShukeiCSV.Text = "集計CSV"
        btnShukeiCSV.TextAlign = ContentAlignment.BottomCenter
        btnShukeiCSV.ToolTipText = Nothing
        btnShukeiCSV.UseVisualStyleBackColor = False
        btnShukeiCSV.Visible = False
        ' 
        ' frmPrintHistory
        ' 
        AutoScaleDimensions = New SizeF(6F, 12F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.WhiteSmoke
        ClientSize = New Size(984, 661)
        Controls.Add(pnMenu)
        Controls.Add(pnFooter)
        Controls.Add(pnCommand)
        Controls.Add(dgvList)
        Controls.Add(lblCount)
        MinimizeBox = False
        MinimumSize = New Size(700, 500)
        Name = "frmPrintHistory"
        ShowInTaskbar = False
        Text = "印刷履歴"
        CType(dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        pnCommand.ResumeLayout(False)
        pnFooter.ResumeLayout(False)
        pnMenu.ResumeLayout(False)
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents dgvList As AsysExtendControl.AecDataGridView
    Friend WithEvents btnClose As AsysExtendControl.AecButton
    Friend WithEvents lblCount As AsysExtendControl.AecLabel
    Friend WithEvents pnCommand As AsysExtendControl.AecPanel
    Friend WithEvents btnDelete As AsysExtendControl.AecButton
    Friend WithEvents btnOutputCSV As AsysExtendControl.AecButton
    Friend WithEvents btnSearch As AsysExtendControl.AecButton
    Friend WithEvents btnAllUnSelect As AsysExtendControl.AecButton
    Friend WithEvents btnAllSelect As AsysExtendControl.AecButton
    Friend WithEvents pnFooter As AsysExtendControl.AecPanel
    Friend WithEvents pnMenu As AsysExtendControl.AecPanel
    Friend WithEvents btnShukeiCSV As AsysExtendControl.AecButton
End Class
