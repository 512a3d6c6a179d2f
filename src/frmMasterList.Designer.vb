<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterList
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
        Me.lstMaster = New AsysExtendControl.AecListBox()
        Me.dgvList = New AsysExtendControl.AecDataGridView()
        Me.lblCount = New AsysExtendControl.AecLabel()
        Me.pnCommand = New AsysExtendControl.AecPanel()
        Me.btnAllUnSelect = New AsysExtendControl.AecButton()
        Me.btnAllSelect = New AsysExtendControl.AecButton()
        Me.pnMenu = New AsysExtendControl.AecPanel()
        Me.btnSearch = New AsysExtendControl.AecButton()
        Me.btnNew = New AsysExtendControl.AecButton()
        Me.btnUpdate = New AsysExtendControl.AecButton()
        Me.btnDelete = New AsysExtendControl.AecButton()
        Me.pnFooter = New AsysExtendControl.AecPanel()
        Me.btnClose = New AsysExtendControl.AecButton()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnCommand.SuspendLayout()
        Me.pnMenu.SuspendLayout()
        Me.pnFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstMaster
        '
        Me.lstMaster.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstMaster.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lstMaster.FormattingEnabled = True
        Me.lstMaster.IntegralHeight = False
        Me.lstMaster.ItemHeight = 18
        Me.lstMaster.Location = New System.Drawing.Point(12, 79)
        Me.lstMaster.Name = "lstMaster"
        Me.lstMaster.Size = New System.Drawing.Size(170, 479)
        Me.lstMaster.TabIndex = 1
        Me.lstMaster.ToolTipText = Nothing
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToResizeRows = False
        Me.dgvList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvList.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvList.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.dgvList.Location = New System.Drawing.Point(194, 111)
        Me.dgvList.Name = "dgvList"
        Me.dgvList.RowTemplate.Height = 21
        Me.dgvList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvList.Size = New System.Drawing.Size(778, 447)
        Me.dgvList.TabIndex = 3
        Me.dgvList.ToolTipText = Nothing
        '
        'lblCount
        '
        Me.lblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCount.AutoSize = True
        Me.lblCount.DBColumn = Nothing
        Me.lblCount.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblCount.Location = New System.Drawing.Point(191, 564)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(31, 18)
        Me.lblCount.TabIndex = 4
        Me.lblCount.Text = "0 件"
        Me.lblCount.ToolTipText = Nothing
        '
        'pnCommand
        '
        Me.pnCommand.Controls.Add(Me.btnAllUnSelect)
        Me.pnCommand.Controls.Add(Me.btnAllSelect)
        Me.pnCommand.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnCommand.Location = New System.Drawing.Point(194, 79)
        Me.pnCommand.Name = "pnCommand"
        Me.pnCommand.Size = New System.Drawing.Size(200, 30)
        Me.pnCommand.TabIndex = 2
        Me.pnCommand.ToolTipText = Nothing
        '
        'btnAllUnSelect
        '
        Me.btnAllUnSelect.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnAllUnSelect.Location = New System.Drawing.Point(61, 3)
        Me.btnAllUnSelect.Name = "btnAllUnSelect"
        Me.btnAllUnSelect.Size = New System.Drawing.Size(52, 23)
        Me.btnAllUnSelect.TabIndex = 1
        Me.btnAllUnSelect.Text = "全解除"
        Me.btnAllUnSelect.ToolTipText = Nothing
        Me.btnAllUnSelect.UseVisualStyleBackColor = True
        '
        'btnAllSelect
        '
        Me.btnAllSelect.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnAllSelect.Location = New System.Drawing.Point(3, 3)
        Me.btnAllSelect.Name = "btnAllSelect"
        Me.btnAllSelect.Size = New System.Drawing.Size(52, 23)
        Me.btnAllSelect.TabIndex = 0
        Me.btnAllSelect.Text = "全選択"
        Me.btnAllSelect.ToolTipText = Nothing
        Me.btnAllSelect.UseVisualStyleBackColor = True
        '
        'pnMenu
        '
        Me.pnMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.pnMenu.Controls.Add(Me.btnSearch)
        Me.pnMenu.Controls.Add(Me.btnNew)
        Me.pnMenu.Controls.Add(Me.btnUpdate)
        Me.pnMenu.Controls.Add(Me.btnDelete)
        Me.pnMenu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnMenu.Name = "pnMenu"
        Me.pnMenu.Size = New System.Drawing.Size(984, 73)
        Me.pnMenu.TabIndex = 0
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
        Me.btnSearch.Location = New System.Drawing.Point(714, 7)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(60, 56)
        Me.btnSearch.TabIndex = 0
        Me.btnSearch.Text = "検索"
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSearch.ToolTipText = Nothing
        Me.btnSearch.UseVisualStyleBackColor = False
        Me.btnSearch.Visible = False
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNew.BackColor = System.Drawing.Color.Transparent
        Me.btnNew.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnNew.ForeColor = System.Drawing.Color.White
        Me.btnNew.Image = My.Resources.Resources.icon_new
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNew.Location = New System.Drawing.Point(780, 7)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(60, 56)
        Me.btnNew.TabIndex = 1
        Me.btnNew.Text = "新規"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNew.ToolTipText = Nothing
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.BackColor = System.Drawing.Color.Transparent
        Me.btnUpdate.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnUpdate.ForeColor = System.Drawing.Color.White
        Me.btnUpdate.Image = My.Resources.Resources.icon_edit
        Me.btnUpdate.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUpdate.Location = New System.Drawing.Point(846, 7)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(60, 56)
        Me.btnUpdate.TabIndex = 2
        Me.btnUpdate.Text = "編集"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnUpdate.ToolTipText = Nothing
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnDelete.ForeColor = System.Drawing.Color.White
        Me.btnDelete.Image = My.Resources.Resources.icon_delete
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDelete.Location = New System.Drawing.Point(912, 7)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(60, 56)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "削除"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDelete.ToolTipText = Nothing
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'pnFooter
        '
        Me.pnFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnFooter.BackColor = System.Drawing.Color.White
        Me.pnFooter.Controls.Add(Me.btnClose)
        Me.pnFooter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnFooter.Location = New System.Drawing.Point(0, 588)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(984, 48)
        Me.pnFooter.TabIndex = 5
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
        Me.btnClose.Location = New System.Drawing.Point(912, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(60, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'frmMasterList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(984, 636)
        Me.Controls.Add(Me.pnMenu)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.pnCommand)
        Me.Controls.Add(Me.lstMaster)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.lblCount)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(700, 500)
        Me.Name = "frmMasterList"
        Me.ShowInTaskbar = False
        Me.Text = "マスタ設定"
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnCommand.ResumeLayout(False)
        Me.pnMenu.ResumeLayout(False)
        Me.pnFooter.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstMaster As AsysExtendControl.AecListBox
    Friend WithEvents dgvList As AsysExtendControl.AecDataGridView
    Friend WithEvents lblCount As AsysExtendControl.AecLabel
    Friend WithEvents pnCommand As AsysExtendControl.AecPanel
    Friend WithEvents btnAllUnSelect As AsysExtendControl.AecButton
    Friend WithEvents btnAllSelect As AsysExtendControl.AecButton
    Friend WithEvents pnMenu As AsysExtendControl.AecPanel
    Friend WithEvents btnSearch As AsysExtendControl.AecButton
    Friend WithEvents btnNew As AsysExtendControl.AecButton
    Friend WithEvents btnUpdate As AsysExtendControl.AecButton
    Friend WithEvents btnDelete As AsysExtendControl.AecButton
    Friend WithEvents pnFooter As AsysExtendControl.AecPanel
    Friend WithEvents btnClose As AsysExtendControl.AecButton
End Class
