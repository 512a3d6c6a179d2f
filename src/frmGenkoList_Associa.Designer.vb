<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenkoList_Associa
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
        Me.lblSelectRowSum = New AsysExtendControl.AecLabel()
        Me.dgvList = New AsysExtendControl.AecDataGridView()
        Me.lblOrderSum = New AsysExtendControl.AecLabel()
        Me.lblCount = New AsysExtendControl.AecLabel()
        Me.btnAllUnSelect = New AsysExtendControl.AecButton()
        Me.btnAllSelect = New AsysExtendControl.AecButton()
        Me.pnMenu = New AsysExtendControl.AecPanel()
        Me.btnSearch = New AsysExtendControl.AecButton()
        Me.btnUpdate = New AsysExtendControl.AecButton()
        Me.btnOutput = New AsysExtendControl.AecButton()
        Me.btnCSVHeader = New AsysExtendControl.AecButton()
        Me.btnNohinSeikyu = New AsysExtendControl.AecButton()
        Me.btnNohinList = New AsysExtendControl.AecButton()
        Me.btnAtena = New AsysExtendControl.AecButton()
        Me.btnOutputNohin = New AsysExtendControl.AecButton()
        Me.btnGenkoListNormal = New AsysExtendControl.AecButton()
        Me.btnDelete = New AsysExtendControl.AecButton()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblSelectRowSum
        '
        Me.lblSelectRowSum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSelectRowSum.AutoSize = True
        Me.lblSelectRowSum.DBColumn = Nothing
        Me.lblSelectRowSum.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSelectRowSum.Location = New System.Drawing.Point(346, 534)
        Me.lblSelectRowSum.Name = "lblSelectRowSum"
        Me.lblSelectRowSum.Size = New System.Drawing.Size(75, 18)
        Me.lblSelectRowSum.TabIndex = 6
        Me.lblSelectRowSum.Text = "選択行数：0"
        Me.lblSelectRowSum.ToolTipText = Nothing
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
        Me.dgvList.Location = New System.Drawing.Point(119, 41)
        Me.dgvList.Name = "dgvList"
        Me.dgvList.RowTemplate.Height = 21
        Me.dgvList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvList.Size = New System.Drawing.Size(848, 490)
        Me.dgvList.TabIndex = 4
        Me.dgvList.ToolTipText = Nothing
        '
        'lblOrderSum
        '
        Me.lblOrderSum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblOrderSum.AutoSize = True
        Me.lblOrderSum.DBColumn = Nothing
        Me.lblOrderSum.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOrderSum.Location = New System.Drawing.Point(456, 534)
        Me.lblOrderSum.Name = "lblOrderSum"
        Me.lblOrderSum.Size = New System.Drawing.Size(63, 18)
        Me.lblOrderSum.TabIndex = 7
        Me.lblOrderSum.Text = "注文数：0"
        Me.lblOrderSum.ToolTipText = Nothing
        '
        'lblCount
        '
        Me.lblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCount.AutoSize = True
        Me.lblCount.DBColumn = Nothing
        Me.lblCount.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblCount.Location = New System.Drawing.Point(116, 534)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(31, 18)
        Me.lblCount.TabIndex = 5
        Me.lblCount.Text = "0 件"
        Me.lblCount.ToolTipText = Nothing
        '
        'btnAllUnSelect
        '
        Me.btnAllUnSelect.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnAllUnSelect.Location = New System.Drawing.Point(177, 12)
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
        Me.btnAllSelect.Location = New System.Drawing.Point(119, 12)
        Me.btnAllSelect.Name = "btnAllSelect"
        Me.btnAllSelect.Size = New System.Drawing.Size(52, 23)
        Me.btnAllSelect.TabIndex = 0
        Me.btnAllSelect.Text = "全選択"
        Me.btnAllSelect.ToolTipText = Nothing
        Me.btnAllSelect.UseVisualStyleBackColor = True
        '
        'pnMenu
        '
        Me.pnMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.pnMenu.Controls.Add(Me.btnSearch)
        Me.pnMenu.Controls.Add(Me.btnUpdate)
        Me.pnMenu.Controls.Add(Me.btnOutput)
        Me.pnMenu.Controls.Add(Me.btnCSVHeader)
        Me.pnMenu.Controls.Add(Me.btnNohinSeikyu)
        Me.pnMenu.Controls.Add(Me.btnNohinList)
        Me.pnMenu.Controls.Add(Me.btnAtena)
        Me.pnMenu.Controls.Add(Me.btnOutputNohin)
        Me.pnMenu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnMenu.Name = "pnMenu"
        Me.pnMenu.Size = New System.Drawing.Size(97, 561)
        Me.pnMenu.TabIndex = 0
        Me.pnMenu.ToolTipText = Nothing
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.Color.Transparent
        Me.btnSearch.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnSearch.ForeColor = System.Drawing.Color.White
        Me.btnSearch.Image = My.Resources.Resources.icon_search
        Me.btnSearch.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSearch.Location = New System.Drawing.Point(6, 12)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(86, 56)
        Me.btnSearch.TabIndex = 0
        Me.btnSearch.Text = "検索"
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSearch.ToolTipText = Nothing
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.Transparent
        Me.btnUpdate.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnUpdate.ForeColor = System.Drawing.Color.White
        Me.btnUpdate.Image = My.Resources.Resources.icon_edit
        Me.btnUpdate.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUpdate.Location = New System.Drawing.Point(6, 74)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(86, 56)
        Me.btnUpdate.TabIndex = 1
        Me.btnUpdate.Text = "編集"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnUpdate.ToolTipText = Nothing
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'btnOutput
        '
        Me.btnOutput.BackColor = System.Drawing.Color.Transparent
        Me.btnOutput.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.btnOutput.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOutput.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnOutput.ForeColor = System.Drawing.Color.White
        Me.btnOutput.Image = My.Resources.Resources.icon_print
        Me.btnOutput.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOutput.Location = New System.Drawing.Point(6, 136)
        Me.btnOutput.Name = "btnOutput"
        Me.btnOutput.Size = New System.Drawing.Size(86, 56)
        Me.btnOutput.TabIndex = 2
        Me.btnOutput.Text = "出力"
        Me.btnOutput.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOutput.ToolTipText = Nothing
        Me.btnOutput.UseVisualStyleBackColor = False
        '
        'btnCSVHeader
        '
        Me.btnCSVHeader.BackColor = System.Drawing.Color.Transparent
        Me.btnCSVHeader.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.btnCSVHeader.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCSVHeader.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnCSVHeader.ForeColor = System.Drawing.Color.White
        Me.btnCSVHeader.Image = My.Resources.Resources.icon_csv_export
        Me.btnCSVHeader.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCSVHeader.Location = New System.Drawing.Point(6, 198)
        Me.btnCSVHeader.Name = "btnCSVHeader"
        Me.btnCSVHeader.Size = New System.Drawing.Size(86, 56)
        Me.btnCSVHeader.TabIndex = 3
        Me.btnCSVHeader.Text = "ヘッダCSV"
        Me.btnCSVHeader.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCSVHeader.ToolTipText = Nothing
        Me.btnCSVHeader.UseVisualStyleBackColor = False
        '
        'btnNohinSeikyu
        '
        Me.btnNohinSeikyu.BackColor = System.Drawing.Color.Transparent
        Me.btnNohinSeikyu.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.btnNohinSeikyu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNohinSeikyu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnNohinSeikyu.ForeColor = System.Drawing.Color.White
        Me.btnNohinSeikyu.Image = My.Resources.Resources.icon_print
        Me.btnNohinSeikyu.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNohinSeikyu.Location = New System.Drawing.Point(6, 260)
        Me.btnNohinSeikyu.Name = "btnNohinSeikyu"
        Me.btnNohinSeikyu.Size = New System.Drawing.Size(86, 56)
        Me.btnNohinSeikyu.TabIndex = 4
        Me.btnNohinSeikyu.Text = "納品/請求"
        Me.btnNohinSeikyu.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNohinSeikyu.ToolTipText = Nothing
        Me.btnNohinSeikyu.UseVisualStyleBackColor = False
        '
        'btnNohinList
        '
        Me.btnNohinList.BackColor = System.Drawing.Color.Transparent
        Me.btnNohinList.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.btnNohinList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNohinList.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnNohinList.ForeColor = System.Drawing.Color.White
        Me.btnNohinList.Image = My.Resources.Resources.icon_print
        Me.btnNohinList.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNohinList.Location = New System.Drawing.Point(6, 322)
        Me.btnNohinList.Name = "btnNohinList"
        Me.btnNohinList.Size = New System.Drawing.Size(86, 56)
        Me.btnNohinList.TabIndex = 5
        Me.btnNohinList.Text = "納品一覧"
        Me.btnNohinList.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNohinList.ToolTipText = Nothing
        Me.btnNohinList.UseVisualStyleBackColor = False
        '
        'btnAtena
        '
        Me.btnAtena.BackColor = System.Drawing.Color.Transparent
        Me.btnAtena.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.btnAtena.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAtena.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnAtena.ForeColor = System.Drawing.Color.White
        Me.btnAtena.Image = My.Resources.Resources.icon_print
        Me.btnAtena.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAtena.Location = New System.Drawing.Point(6, 384)
        Me.btnAtena.Name = "btnAtena"
        Me.btnAtena.Size = New System.Drawing.Size(86, 56)
        Me.btnAtena.TabIndex = 6
        Me.btnAtena.Text = "宛名印刷"
        Me.btnAtena.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAtena.ToolTipText = Nothing
        Me.btnAtena.UseVisualStyleBackColor = False
        '
        'btnOutputNohin
        '
        Me.btnOutputNohin.BackColor = System.Drawing.Color.Transparent
        Me.btnOutputNohin.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.btnOutputNohin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOutputNohin.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnOutputNohin.ForeColor = System.Drawing.Color.White
        Me.btnOutputNohin.Image = My.Resources.Resources.icon_print
        Me.btnOutputNohin.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOutputNohin.Location = New System.Drawing.Point(6, 446)
        Me.btnOutputNohin.Name = "btnOutputNohin"
        Me.btnOutputNohin.Size = New System.Drawing.Size(86, 56)
        Me.btnOutputNohin.TabIndex = 7
        Me.btnOutputNohin.Text = "納品明細"
        Me.btnOutputNohin.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOutputNohin.ToolTipText = Nothing
        Me.btnOutputNohin.UseVisualStyleBackColor = False
        '
        'btnGenkoListNormal
        '
        Me.btnGenkoListNormal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGenkoListNormal.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnGenkoListNormal.Location = New System.Drawing.Point(889, 12)
        Me.btnGenkoListNormal.Name = "btnGenkoListNormal"
        Me.btnGenkoListNormal.Size = New System.Drawing.Size(78, 23)
        Me.btnGenkoListNormal.TabIndex = 3
        Me.btnGenkoListNormal.Text = "通常画面"
        Me.btnGenkoListNormal.ToolTipText = Nothing
        Me.btnGenkoListNormal.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnDelete.Location = New System.Drawing.Point(282, 12)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(52, 23)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "削除"
        Me.btnDelete.ToolTipText = Nothing
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'frmGenkoList_Associa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(984, 561)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnGenkoListNormal)
        Me.Controls.Add(Me.pnMenu)
        Me.Controls.Add(Me.lblSelectRowSum)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.lblOrderSum)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.btnAllUnSelect)
        Me.Controls.Add(Me.btnAllSelect)
        Me.MinimumSize = New System.Drawing.Size(1000, 600)
        Me.Name = "frmGenkoList_Associa"
        Me.Text = "BIZ CARD PRO"
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSelectRowSum As AsysExtendControl.AecLabel
    Friend WithEvents dgvList As AsysExtendControl.AecDataGridView
    Friend WithEvents lblOrderSum As AsysExtendControl.AecLabel
    Friend WithEvents lblCount As AsysExtendControl.AecLabel
    Friend WithEvents btnAllUnSelect As AsysExtendControl.AecButton
    Friend WithEvents btnAllSelect As AsysExtendControl.AecButton
    Friend WithEvents pnMenu As AsysExtendControl.AecPanel
    Friend WithEvents btnSearch As AsysExtendControl.AecButton
    Friend WithEvents btnUpdate As AsysExtendControl.AecButton
    Friend WithEvents btnOutput As AsysExtendControl.AecButton
    Friend WithEvents btnCSVHeader As AsysExtendControl.AecButton
    Friend WithEvents btnNohinSeikyu As AsysExtendControl.AecButton
    Friend WithEvents btnNohinList As AsysExtendControl.AecButton
    Friend WithEvents btnAtena As AsysExtendControl.AecButton
    Friend WithEvents btnOutputNohin As AsysExtendControl.AecButton
    Friend WithEvents btnGenkoListNormal As AsysExtendControl.AecButton
    Friend WithEvents btnDelete As AsysExtendControl.AecButton
End Class
