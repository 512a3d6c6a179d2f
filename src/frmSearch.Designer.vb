<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearch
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
        Me.dgvSearch = New AsysExtendControl.AecDataGridView()
        Me.btnUpSearch = New AsysExtendControl.AecButton()
        Me.btnDownSearch = New AsysExtendControl.AecButton()
        Me.btnClearSearch = New AsysExtendControl.AecButton()
        Me.btnDeleteSearch = New AsysExtendControl.AecButton()
        Me.dgvSort = New AsysExtendControl.AecDataGridView()
        Me.btnDownSort = New AsysExtendControl.AecButton()
        Me.btnUpSort = New AsysExtendControl.AecButton()
        Me.btnClearSort = New AsysExtendControl.AecButton()
        Me.btnDeleteSort = New AsysExtendControl.AecButton()
        Me.btnSave = New AsysExtendControl.AecButton()
        Me.btnDelete = New AsysExtendControl.AecButton()
        Me.cbSearchPreset = New AsysExtendControl.AecComboBox()
        Me.lblPreset = New AsysExtendControl.AecLabel()
        Me.pnFooter = New AsysExtendControl.AecPanel()
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.pnMenu = New AsysExtendControl.AecPanel()
        Me.btnSearch = New AsysExtendControl.AecButton()
        Me.lblLine = New AsysExtendControl.AecLabel()
        Me.lblSearchCondition = New AsysExtendControl.AecLabel()
        Me.lblSort = New AsysExtendControl.AecLabel()
        CType(Me.dgvSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvSort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnFooter.SuspendLayout()
        Me.pnMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvSearch
        '
        Me.dgvSearch.AllowUserToAddRows = False
        Me.dgvSearch.AllowUserToResizeRows = False
        Me.dgvSearch.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvSearch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSearch.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.dgvSearch.Location = New System.Drawing.Point(33, 183)
        Me.dgvSearch.Name = "dgvSearch"
        Me.dgvSearch.RowTemplate.Height = 21
        Me.dgvSearch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSearch.Size = New System.Drawing.Size(819, 223)
        Me.dgvSearch.TabIndex = 12
        Me.dgvSearch.ToolTipText = Nothing
        '
        'btnUpSearch
        '
        Me.btnUpSearch.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnUpSearch.Location = New System.Drawing.Point(33, 154)
        Me.btnUpSearch.Name = "btnUpSearch"
        Me.btnUpSearch.Size = New System.Drawing.Size(27, 23)
        Me.btnUpSearch.TabIndex = 7
        Me.btnUpSearch.Text = "▲"
        Me.btnUpSearch.ToolTipText = Nothing
        Me.btnUpSearch.UseVisualStyleBackColor = True
        '
        'btnDownSearch
        '
        Me.btnDownSearch.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnDownSearch.Location = New System.Drawing.Point(61, 154)
        Me.btnDownSearch.Name = "btnDownSearch"
        Me.btnDownSearch.Size = New System.Drawing.Size(27, 23)
        Me.btnDownSearch.TabIndex = 8
        Me.btnDownSearch.Text = "▼"
        Me.btnDownSearch.ToolTipText = Nothing
        Me.btnDownSearch.UseVisualStyleBackColor = True
        '
        'btnClearSearch
        '
        Me.btnClearSearch.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnClearSearch.Location = New System.Drawing.Point(149, 154)
        Me.btnClearSearch.Name = "btnClearSearch"
        Me.btnClearSearch.Size = New System.Drawing.Size(52, 23)
        Me.btnClearSearch.TabIndex = 10
        Me.btnClearSearch.Text = "クリア"
        Me.btnClearSearch.ToolTipText = Nothing
        Me.btnClearSearch.UseVisualStyleBackColor = True
        '
        'btnDeleteSearch
        '
        Me.btnDeleteSearch.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnDeleteSearch.Location = New System.Drawing.Point(91, 154)
        Me.btnDeleteSearch.Name = "btnDeleteSearch"
        Me.btnDeleteSearch.Size = New System.Drawing.Size(52, 23)
        Me.btnDeleteSearch.TabIndex = 9
        Me.btnDeleteSearch.Text = "削除"
        Me.btnDeleteSearch.ToolTipText = Nothing
        Me.btnDeleteSearch.UseVisualStyleBackColor = True
        '
        'dgvSort
        '
        Me.dgvSort.AllowUserToAddRows = False
        Me.dgvSort.AllowUserToResizeRows = False
        Me.dgvSort.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvSort.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSort.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.dgvSort.Location = New System.Drawing.Point(33, 471)
        Me.dgvSort.Name = "dgvSort"
        Me.dgvSort.RowTemplate.Height = 21
        Me.dgvSort.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSort.Size = New System.Drawing.Size(819, 91)
        Me.dgvSort.TabIndex = 18
        Me.dgvSort.ToolTipText = Nothing
        '
        'btnDownSort
        '
        Me.btnDownSort.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnDownSort.Location = New System.Drawing.Point(61, 442)
        Me.btnDownSort.Name = "btnDownSort"
        Me.btnDownSort.Size = New System.Drawing.Size(27, 23)
        Me.btnDownSort.TabIndex = 15
        Me.btnDownSort.Text = "▼"
        Me.btnDownSort.ToolTipText = Nothing
        Me.btnDownSort.UseVisualStyleBackColor = True
        '
        'btnUpSort
        '
        Me.btnUpSort.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnUpSort.Location = New System.Drawing.Point(33, 442)
        Me.btnUpSort.Name = "btnUpSort"
        Me.btnUpSort.Size = New System.Drawing.Size(27, 23)
        Me.btnUpSort.TabIndex = 14
        Me.btnUpSort.Text = "▲"
        Me.btnUpSort.ToolTipText = Nothing
        Me.btnUpSort.UseVisualStyleBackColor = True
        '
        'btnClearSort
        '
        Me.btnClearSort.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnClearSort.Location = New System.Drawing.Point(149, 442)
        Me.btnClearSort.Name = "btnClearSort"
        Me.btnClearSort.Size = New System.Drawing.Size(52, 23)
        Me.btnClearSort.TabIndex = 17
        Me.btnClearSort.Text = "クリア"
        Me.btnClearSort.ToolTipText = Nothing
        Me.btnClearSort.UseVisualStyleBackColor = True
        '
        'btnDeleteSort
        '
        Me.btnDeleteSort.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnDeleteSort.Location = New System.Drawing.Point(91, 442)
        Me.btnDeleteSort.Name = "btnDeleteSort"
        Me.btnDeleteSort.Size = New System.Drawing.Size(52, 23)
        Me.btnDeleteSort.TabIndex = 16
        Me.btnDeleteSort.Text = "削除"
        Me.btnDeleteSort.ToolTipText = Nothing
        Me.btnDeleteSort.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnSave.Location = New System.Drawing.Point(434, 82)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(52, 23)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "保存"
        Me.btnSave.ToolTipText = Nothing
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnDelete.Location = New System.Drawing.Point(492, 82)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(52, 23)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "削除"
        Me.btnDelete.ToolTipText = Nothing
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'cbSearchPreset
        '
        Me.cbSearchPreset.BorderColor = System.Drawing.Color.LightGray
        Me.cbSearchPreset.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbSearchPreset.BorderWidth = 1
        Me.cbSearchPreset.ColumnName = ""
        Me.cbSearchPreset.DBColumn = ""
        Me.cbSearchPreset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSearchPreset.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbSearchPreset.FormattingEnabled = True
        Me.cbSearchPreset.InitValue = Nothing
        Me.cbSearchPreset.Location = New System.Drawing.Point(128, 81)
        Me.cbSearchPreset.Name = "cbSearchPreset"
        Me.cbSearchPreset.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Hissu
        Me.cbSearchPreset.Size = New System.Drawing.Size(300, 26)
        Me.cbSearchPreset.TabIndex = 2
        Me.cbSearchPreset.ToolTipText = Nothing
        '
        'lblPreset
        '
        Me.lblPreset.AutoSize = True
        Me.lblPreset.DBColumn = Nothing
        Me.lblPreset.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPreset.Location = New System.Drawing.Point(30, 84)
        Me.lblPreset.Name = "lblPreset"
        Me.lblPreset.Size = New System.Drawing.Size(92, 18)
        Me.lblPreset.TabIndex = 1
        Me.lblPreset.Text = "検索プリセット"
        Me.lblPreset.ToolTipText = Nothing
        '
        'pnFooter
        '
        Me.pnFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnFooter.BackColor = System.Drawing.Color.White
        Me.pnFooter.Controls.Add(Me.btnClose)
        Me.pnFooter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnFooter.Location = New System.Drawing.Point(-1, 582)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(886, 48)
        Me.pnFooter.TabIndex = 19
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
        Me.btnClose.Location = New System.Drawing.Point(816, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(65, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = True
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
        Me.pnMenu.Size = New System.Drawing.Size(885, 68)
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
        Me.btnSearch.Location = New System.Drawing.Point(815, 5)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(60, 56)
        Me.btnSearch.TabIndex = 0
        Me.btnSearch.Text = "検索"
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSearch.ToolTipText = Nothing
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'lblLine
        '
        Me.lblLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(119, Byte), Integer))
        Me.lblLine.DBColumn = Nothing
        Me.lblLine.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLine.Location = New System.Drawing.Point(0, 115)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(900, 1)
        Me.lblLine.TabIndex = 5
        Me.lblLine.ToolTipText = Nothing
        '
        'lblSearchCondition
        '
        Me.lblSearchCondition.AutoSize = True
        Me.lblSearchCondition.DBColumn = Nothing
        Me.lblSearchCondition.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSearchCondition.Location = New System.Drawing.Point(30, 131)
        Me.lblSearchCondition.Name = "lblSearchCondition"
        Me.lblSearchCondition.Size = New System.Drawing.Size(56, 18)
        Me.lblSearchCondition.TabIndex = 6
        Me.lblSearchCondition.Text = "検索条件"
        Me.lblSearchCondition.ToolTipText = Nothing
        '
        'lblSort
        '
        Me.lblSort.AutoSize = True
        Me.lblSort.DBColumn = Nothing
        Me.lblSort.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSort.Location = New System.Drawing.Point(30, 421)
        Me.lblSort.Name = "lblSort"
        Me.lblSort.Size = New System.Drawing.Size(56, 18)
        Me.lblSort.TabIndex = 13
        Me.lblSort.Text = "ソート順"
        Me.lblSort.ToolTipText = Nothing
        '
        'frmSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(884, 630)
        Me.Controls.Add(Me.lblSort)
        Me.Controls.Add(Me.btnClearSort)
        Me.Controls.Add(Me.lblSearchCondition)
        Me.Controls.Add(Me.btnDeleteSort)
        Me.Controls.Add(Me.btnDownSearch)
        Me.Controls.Add(Me.dgvSort)
        Me.Controls.Add(Me.lblLine)
        Me.Controls.Add(Me.btnDownSort)
        Me.Controls.Add(Me.btnUpSearch)
        Me.Controls.Add(Me.btnUpSort)
        Me.Controls.Add(Me.btnClearSearch)
        Me.Controls.Add(Me.pnMenu)
        Me.Controls.Add(Me.btnDeleteSearch)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.cbSearchPreset)
        Me.Controls.Add(Me.dgvSearch)
        Me.Controls.Add(Me.lblPreset)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearch"
        Me.ShowInTaskbar = False
        Me.Text = "検索"
        CType(Me.dgvSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvSort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnFooter.ResumeLayout(False)
        Me.pnMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgvSearch As AsysExtendControl.AecDataGridView
    Friend WithEvents btnUpSearch As AsysExtendControl.AecButton
    Friend WithEvents btnDownSearch As AsysExtendControl.AecButton
    Friend WithEvents btnClearSearch As AsysExtendControl.AecButton
    Friend WithEvents btnDeleteSearch As AsysExtendControl.AecButton
    Friend WithEvents btnClose As AsysExtendControl.AecButton
    Friend WithEvents btnSearch As AsysExtendControl.AecButton
    Friend WithEvents dgvSort As AsysExtendControl.AecDataGridView
    Friend WithEvents btnDownSort As AsysExtendControl.AecButton
    Friend WithEvents btnUpSort As AsysExtendControl.AecButton
    Friend WithEvents btnDeleteSort As AsysExtendControl.AecButton
    Friend WithEvents btnClearSort As AsysExtendControl.AecButton
    Friend WithEvents btnSave As AsysExtendControl.AecButton
    Friend WithEvents btnDelete As AsysExtendControl.AecButton
    Friend WithEvents cbSearchPreset As AsysExtendControl.AecComboBox
    Friend WithEvents lblPreset As AsysExtendControl.AecLabel
    Friend WithEvents pnFooter As AsysExtendControl.AecPanel
    Friend WithEvents pnMenu As AsysExtendControl.AecPanel
    Friend WithEvents lblLine As AsysExtendControl.AecLabel
    Friend WithEvents lblSearchCondition As AsysExtendControl.AecLabel
    Friend WithEvents lblSort As AsysExtendControl.AecLabel
End Class
