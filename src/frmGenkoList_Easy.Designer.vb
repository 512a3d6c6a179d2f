<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenkoList_Easy
    Inherits ZendaroExtendControl.AefBase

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
        Me.lblSelectRowSum = New ZendaroExtendControl.AecLabel()
        Me.dgvList = New ZendaroExtendControl.AecDataGridView()
        Me.lblOrderSum = New ZendaroExtendControl.AecLabel()
        Me.lblCount = New ZendaroExtendControl.AecLabel()
        Me.btnAllUnSelect = New ZendaroExtendControl.AecButton()
        Me.btnAllSelect = New ZendaroExtendControl.AecButton()
        Me.pnMenu = New ZendaroExtendControl.AecPanel()
        Me.btnNew = New ZendaroExtendControl.AecButton()
        Me.btnUpdate = New ZendaroExtendControl.AecButton()
        Me.btnOutput = New ZendaroExtendControl.AecButton()
        Me.btnImport = New ZendaroExtendControl.AecButton()
        Me.btnPreview = New ZendaroExtendControl.AecButton()
        Me.btnSearch = New ZendaroExtendControl.AecButton()
        Me.btnGenkoListNormal = New ZendaroExtendControl.AecButton()
        Me.btnDelete = New ZendaroExtendControl.AecButton()
        Me.btnSeikyuCSV = New ZendaroExtendControl.AecButton()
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
        Me.pnMenu.Controls.Add(Me.btnNew)
        Me.pnMenu.Controls.Add(Me.btnUpdate)
        Me.pnMenu.Controls.Add(Me.btnOutput)
        Me.pnMenu.Controls.Add(Me.btnImport)
        Me.pnMenu.Controls.Add(Me.btnPreview)
        Me.pnMenu.Controls.Add(Me.btnSearch)
        Me.pnMenu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnMenu.Name = "pnMenu"
        Me.pnMenu.Size = New System.Drawing.Size(97, 561)
        Me.pnMenu.TabIndex = 0
        Me.pnMenu.ToolTipText = Nothing
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.Color.Transparent
        Me.btnNew.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnNew.ForeColor = System.Drawing.Color.White
        Me.btnNew.Image = My.Resources.Resources.icon_new
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNew.Location = New System.Drawing.Point(16, 136)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(60, 56)
        Me.btnNew.TabIndex = 2
        Me.btnNew.Text = "新規"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNew.ToolTipText = Nothing
        Me.btnNew.UseVisualStyleBackColor = False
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
        Me.btnUpdate.Location = New System.Drawing.Point(17, 206)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(60, 56)
        Me.btnUpdate.TabIndex = 3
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
        Me.btnOutput.Location = New System.Drawing.Point(18, 349)
        Me.btnOutput.Name = "btnOutput"
        Me.btnOutput.Size = New System.Drawing.Size(60, 56)
        Me.btnOutput.TabIndex = 5
        Me.btnOutput.Text = "出力"
        Me.btnOutput.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOutput.ToolTipText = Nothing
        Me.btnOutput.UseVisualStyleBackColor = False
        '
        'btnImport
        '
        Me.btnImport.BackColor = System.Drawing.Color.Transparent
        Me.btnImport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.btnImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImport.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnImport.ForeColor = System.Drawing.Color.White
        Me.btnImport.Image = My.Resources.Resources.icon_mail
        Me.btnImport.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnImport.Location = New System.Drawing.Point(6, 12)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(80, 56)
        Me.btnImport.TabIndex = 0
        Me.btnImport.Text = "メール受信"
        Me.btnImport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImport.ToolTipText = Nothing
        Me.btnImport.UseVisualStyleBackColor = False
        '
        'btnPreview
        '
        Me.btnPreview.BackColor = System.Drawing.Color.Transparent
        Me.btnPreview.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreview.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnPreview.ForeColor = System.Drawing.Color.White
        Me.btnPreview.Image = My.Resources.Resources.icon_preview
        Me.btnPreview.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPreview.Location = New System.Drawing.Point(9, 278)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(78, 56)
        Me.btnPreview.TabIndex = 4
        Me.btnPreview.Text = "プレビュー"
        Me.btnPreview.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPreview.ToolTipText = Nothing
        Me.btnPreview.UseVisualStyleBackColor = False
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.Color.Transparent
        Me.btnSearch.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSearch.ForeColor = System.Drawing.Color.White
        Me.btnSearch.Image = My.Resources.Resources.icon_search
        Me.btnSearch.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSearch.Location = New System.Drawing.Point(12, 74)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(70, 56)
        Me.btnSearch.TabIndex = 1
        Me.btnSearch.Text = "検索"
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSearch.ToolTipText = Nothing
        Me.btnSearch.UseVisualStyleBackColor = False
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
        'btnSeikyuCSV
        '
        Me.btnSeikyuCSV.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnSeikyuCSV.Location = New System.Drawing.Point(762, 12)
        Me.btnSeikyuCSV.Name = "btnSeikyuCSV"
        Me.btnSeikyuCSV.Size = New System.Drawing.Size(92, 23)
        Me.btnSeikyuCSV.TabIndex = 8
        Me.btnSeikyuCSV.Text = "請求CSV出力"
        Me.btnSeikyuCSV.ToolTipText = Nothing
        Me.btnSeikyuCSV.UseVisualStyleBackColor = True
        Me.btnSeikyuCSV.Visible = False
        '
        'frmGenkoList_Easy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(984, 561)
        Me.Controls.Add(Me.btnSeikyuCSV)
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
        Me.Name = "frmGenkoList_Easy"
        Me.Text = "BIZ CARD PRO"
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSelectRowSum As ZendaroExtendControl.AecLabel
    Protected WithEvents dgvList As ZendaroExtendControl.AecDataGridView
    Friend WithEvents lblOrderSum As ZendaroExtendControl.AecLabel
    Friend WithEvents lblCount As ZendaroExtendControl.AecLabel
    Friend WithEvents btnAllUnSelect As ZendaroExtendControl.AecButton
    Friend WithEvents btnAllSelect As ZendaroExtendControl.AecButton
    Protected WithEvents btnSearch As ZendaroExtendControl.AecButton
    Protected WithEvents btnPreview As ZendaroExtendControl.AecButton
    Protected WithEvents btnImport As ZendaroExtendControl.AecButton
    Protected WithEvents btnOutput As ZendaroExtendControl.AecButton
    Protected WithEvents btnUpdate As ZendaroExtendControl.AecButton
    Friend WithEvents pnMenu As ZendaroExtendControl.AecPanel
    Friend WithEvents btnGenkoListNormal As ZendaroExtendControl.AecButton
    Friend WithEvents btnDelete As ZendaroExtendControl.AecButton
    Protected WithEvents btnNew As ZendaroExtendControl.AecButton
    Friend WithEvents btnSeikyuCSV As ZendaroExtendControl.AecButton
End Class
