<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterInputFontRule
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
        Me.pnMenu = New AsysExtendControl.AecPanel()
        Me.lblMasterName = New AsysExtendControl.AecLabel()
        Me.btnNew = New AsysExtendControl.AecButton()
        Me.btnUpdate = New AsysExtendControl.AecButton()
        Me.btnDelete = New AsysExtendControl.AecButton()
        Me.lblRuleNo = New AsysExtendControl.AecLabel()
        Me.cbRuleNo = New AsysExtendControl.AecComboBox()
        Me.lblColumn = New AsysExtendControl.AecLabel()
        Me.cbColumn = New AsysExtendControl.AecComboBox()
        Me.dgvList = New AsysExtendControl.AecDataGridView()
        Me.lblCount = New AsysExtendControl.AecLabel()
        Me.pnFooter = New AsysExtendControl.AecPanel()
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.pnMenu.SuspendLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnMenu
        '
        Me.pnMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.pnMenu.Controls.Add(Me.lblMasterName)
        Me.pnMenu.Controls.Add(Me.btnNew)
        Me.pnMenu.Controls.Add(Me.btnUpdate)
        Me.pnMenu.Controls.Add(Me.btnDelete)
        Me.pnMenu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnMenu.Name = "pnMenu"
        Me.pnMenu.Size = New System.Drawing.Size(800, 73)
        Me.pnMenu.TabIndex = 0
        Me.pnMenu.ToolTipText = Nothing
        '
        'lblMasterName
        '
        Me.lblMasterName.AutoSize = True
        Me.lblMasterName.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.lblMasterName.DBColumn = Nothing
        Me.lblMasterName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMasterName.ForeColor = System.Drawing.Color.White
        Me.lblMasterName.Location = New System.Drawing.Point(28, 28)
        Me.lblMasterName.Name = "lblMasterName"
        Me.lblMasterName.Size = New System.Drawing.Size(92, 18)
        Me.lblMasterName.TabIndex = 0
        Me.lblMasterName.Text = "フォントルール"
        Me.lblMasterName.ToolTipText = Nothing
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
        Me.btnNew.Location = New System.Drawing.Point(596, 7)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(60, 56)
        Me.btnNew.TabIndex = 1
        Me.btnNew.Text = "追加"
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
        Me.btnUpdate.Location = New System.Drawing.Point(662, 7)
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
        Me.btnDelete.Location = New System.Drawing.Point(728, 7)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(60, 56)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "削除"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDelete.ToolTipText = Nothing
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'lblRuleNo
        '
        Me.lblRuleNo.AutoSize = True
        Me.lblRuleNo.DBColumn = Nothing
        Me.lblRuleNo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblRuleNo.Location = New System.Drawing.Point(12, 87)
        Me.lblRuleNo.Name = "lblRuleNo"
        Me.lblRuleNo.Size = New System.Drawing.Size(44, 18)
        Me.lblRuleNo.TabIndex = 1
        Me.lblRuleNo.Text = "ルール"
        Me.lblRuleNo.ToolTipText = Nothing
        '
        'cbRuleNo
        '
        Me.cbRuleNo.BorderColor = System.Drawing.Color.LightGray
        Me.cbRuleNo.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbRuleNo.BorderWidth = 1
        Me.cbRuleNo.ColumnName = "ルール"
        Me.cbRuleNo.DBColumn = ""
        Me.cbRuleNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRuleNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbRuleNo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbRuleNo.FormattingEnabled = True
        Me.cbRuleNo.InitValue = Nothing
        Me.cbRuleNo.Location = New System.Drawing.Point(62, 84)
        Me.cbRuleNo.Name = "cbRuleNo"
        Me.cbRuleNo.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Required
        Me.cbRuleNo.Size = New System.Drawing.Size(110, 26)
        Me.cbRuleNo.TabIndex = 2
        Me.cbRuleNo.ToolTipText = Nothing
        '
        'lblColumn
        '
        Me.lblColumn.AutoSize = True
        Me.lblColumn.DBColumn = Nothing
        Me.lblColumn.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblColumn.Location = New System.Drawing.Point(190, 87)
        Me.lblColumn.Name = "lblColumn"
        Me.lblColumn.Size = New System.Drawing.Size(32, 18)
        Me.lblColumn.TabIndex = 3
        Me.lblColumn.Text = "項目"
        Me.lblColumn.ToolTipText = Nothing
        '
        'cbColumn
        '
        Me.cbColumn.BorderColor = System.Drawing.Color.LightGray
        Me.cbColumn.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbColumn.BorderWidth = 1
        Me.cbColumn.ColumnName = "項目"
        Me.cbColumn.DBColumn = ""
        Me.cbColumn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbColumn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbColumn.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbColumn.FormattingEnabled = True
        Me.cbColumn.InitValue = Nothing
        Me.cbColumn.Location = New System.Drawing.Point(228, 84)
        Me.cbColumn.Name = "cbColumn"
        Me.cbColumn.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Required
        Me.cbColumn.Size = New System.Drawing.Size(200, 26)
        Me.cbColumn.TabIndex = 4
        Me.cbColumn.ToolTipText = Nothing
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
        Me.dgvList.Location = New System.Drawing.Point(12, 118)
        Me.dgvList.Name = "dgvList"
        Me.dgvList.RowTemplate.Height = 21
        Me.dgvList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvList.Size = New System.Drawing.Size(776, 320)
        Me.dgvList.TabIndex = 5
        Me.dgvList.ToolTipText = Nothing
        '
        'lblCount
        '
        Me.lblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCount.AutoSize = True
        Me.lblCount.DBColumn = Nothing
        Me.lblCount.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblCount.Location = New System.Drawing.Point(12, 444)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(31, 18)
        Me.lblCount.TabIndex = 6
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
        Me.pnFooter.Location = New System.Drawing.Point(0, 468)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(800, 48)
        Me.pnFooter.TabIndex = 7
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
        Me.btnClose.Location = New System.Drawing.Point(742, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'frmMasterInputFontRule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(800, 516)
        Me.Controls.Add(Me.pnMenu)
        Me.Controls.Add(Me.lblRuleNo)
        Me.Controls.Add(Me.cbRuleNo)
        Me.Controls.Add(Me.lblColumn)
        Me.Controls.Add(Me.cbColumn)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.pnFooter)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMasterInputFontRule"
        Me.ShowInTaskbar = False
        Me.Text = "フォントルール設定"
        Me.pnMenu.ResumeLayout(False)
        Me.pnMenu.PerformLayout()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnFooter.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnMenu As AsysExtendControl.AecPanel
    Friend WithEvents lblMasterName As AsysExtendControl.AecLabel
    Friend WithEvents btnNew As AsysExtendControl.AecButton
    Friend WithEvents btnUpdate As AsysExtendControl.AecButton
    Friend WithEvents btnDelete As AsysExtendControl.AecButton
    Friend WithEvents lblRuleNo As AsysExtendControl.AecLabel
    Friend WithEvents cbRuleNo As AsysExtendControl.AecComboBox
    Friend WithEvents lblColumn As AsysExtendControl.AecLabel
    Friend WithEvents cbColumn As AsysExtendControl.AecComboBox
    Friend WithEvents dgvList As AsysExtendControl.AecDataGridView
    Friend WithEvents lblCount As AsysExtendControl.AecLabel
    Friend WithEvents pnFooter As AsysExtendControl.AecPanel
    Friend WithEvents btnClose As AsysExtendControl.AecButton
End Class
