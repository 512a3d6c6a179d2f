<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAutoPatternSelect
    Inherits ZendaroExtendControl.AefBase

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
        Me.dgvColumn = New ZendaroExtendControl.AecDataGridView()
        Me.btnSave = New ZendaroExtendControl.AecButton()
        Me.dgvAutoPS = New ZendaroExtendControl.AecDataGridView()
        Me.btnClose = New ZendaroExtendControl.AecButton()
        Me.lblBasicPattern = New ZendaroExtendControl.AecLabel()
        Me.cbBasePattern = New ZendaroExtendControl.AecComboBox()
        Me.btnPatternSetting = New ZendaroExtendControl.AecButton()
        Me.btnColumnSave = New ZendaroExtendControl.AecButton()
        Me.btnAllSelect = New ZendaroExtendControl.AecButton()
        Me.btnAllUnSelect = New ZendaroExtendControl.AecButton()
        Me.btnColumnAdd = New ZendaroExtendControl.AecButton()
        Me.btnGroupAdd = New ZendaroExtendControl.AecButton()
        Me.gbJoken = New ZendaroExtendControl.AecGroupBox()
        Me.rbCondition2 = New ZendaroExtendControl.AecRadioButton()
        Me.rbCondition1 = New ZendaroExtendControl.AecRadioButton()
        Me.pnFooter = New ZendaroExtendControl.AecPanel()
        Me.pnMenu = New ZendaroExtendControl.AecPanel()
        Me.lblFileName = New ZendaroExtendControl.AecLabel()
        Me.lblJokenColumn = New ZendaroExtendControl.AecLabel()
        Me.lblJokenSettei = New ZendaroExtendControl.AecLabel()
        Me.btnDelete = New ZendaroExtendControl.AecButton()
        Me.btnGroupDel = New ZendaroExtendControl.AecButton()
        CType(Me.dgvColumn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAutoPS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbJoken.SuspendLayout()
        Me.pnFooter.SuspendLayout()
        Me.pnMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvColumn
        '
        Me.dgvColumn.AllowUserToAddRows = False
        Me.dgvColumn.AllowUserToResizeRows = False
        Me.dgvColumn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvColumn.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvColumn.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvColumn.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvColumn.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.dgvColumn.Location = New System.Drawing.Point(29, 184)
        Me.dgvColumn.Name = "dgvColumn"
        Me.dgvColumn.RowTemplate.Height = 21
        Me.dgvColumn.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvColumn.Size = New System.Drawing.Size(943, 160)
        Me.dgvColumn.TabIndex = 8
        Me.dgvColumn.ToolTipText = Nothing
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Image = My.Resources.Resources.icon_save
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.Location = New System.Drawing.Point(928, 7)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(60, 56)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "保存"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSave.ToolTipText = Nothing
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'dgvAutoPS
        '
        Me.dgvAutoPS.AllowUserToAddRows = False
        Me.dgvAutoPS.AllowUserToResizeRows = False
        Me.dgvAutoPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvAutoPS.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvAutoPS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAutoPS.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.dgvAutoPS.Location = New System.Drawing.Point(29, 448)
        Me.dgvAutoPS.Name = "dgvAutoPS"
        Me.dgvAutoPS.RowTemplate.Height = 21
        Me.dgvAutoPS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvAutoPS.Size = New System.Drawing.Size(943, 244)
        Me.dgvAutoPS.TabIndex = 14
        Me.dgvAutoPS.ToolTipText = Nothing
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
        Me.btnClose.Location = New System.Drawing.Point(942, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'lblBasicPattern
        '
        Me.lblBasicPattern.AutoSize = True
        Me.lblBasicPattern.DBColumn = Nothing
        Me.lblBasicPattern.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblBasicPattern.Location = New System.Drawing.Point(26, 419)
        Me.lblBasicPattern.Name = "lblBasicPattern"
        Me.lblBasicPattern.Size = New System.Drawing.Size(80, 18)
        Me.lblBasicPattern.TabIndex = 11
        Me.lblBasicPattern.Text = "基本パターン"
        Me.lblBasicPattern.ToolTipText = Nothing
        '
        'cbBasePattern
        '
        Me.cbBasePattern.BorderColor = System.Drawing.Color.LightGray
        Me.cbBasePattern.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbBasePattern.BorderWidth = 1
        Me.cbBasePattern.ColumnName = ""
        Me.cbBasePattern.DBColumn = ""
        Me.cbBasePattern.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBasePattern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbBasePattern.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbBasePattern.FormattingEnabled = True
        Me.cbBasePattern.InitValue = Nothing
        Me.cbBasePattern.Location = New System.Drawing.Point(112, 416)
        Me.cbBasePattern.MouseScroll = ZendaroExtendControl.AecComboBox.emMouseScroll.Kinou
        Me.cbBasePattern.Name = "cbBasePattern"
        Me.cbBasePattern.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.Kinou
        Me.cbBasePattern.Size = New System.Drawing.Size(291, 26)
        Me.cbBasePattern.TabIndex = 12
        Me.cbBasePattern.ToolTipText = Nothing
        '
        'btnPatternSetting
        '
        Me.btnPatternSetting.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnPatternSetting.Location = New System.Drawing.Point(409, 417)
        Me.btnPatternSetting.Name = "btnPatternSetting"
        Me.btnPatternSetting.Size = New System.Drawing.Size(52, 23)
        Me.btnPatternSetting.TabIndex = 13
        Me.btnPatternSetting.Text = "適用"
        Me.btnPatternSetting.ToolTipText = Nothing
        Me.btnPatternSetting.UseVisualStyleBackColor = True
        '
        'btnColumnSave
        '
        Me.btnColumnSave.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnColumnSave.Location = New System.Drawing.Point(451, 359)
        Me.btnColumnSave.Name = "btnColumnSave"
        Me.btnColumnSave.Size = New System.Drawing.Size(73, 23)
        Me.btnColumnSave.TabIndex = 9
        Me.btnColumnSave.Text = "↓"
        Me.btnColumnSave.ToolTipText = Nothing
        Me.btnColumnSave.UseVisualStyleBackColor = True
        '
        'btnAllSelect
        '
        Me.btnAllSelect.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnAllSelect.Location = New System.Drawing.Point(29, 155)
        Me.btnAllSelect.Name = "btnAllSelect"
        Me.btnAllSelect.Size = New System.Drawing.Size(52, 23)
        Me.btnAllSelect.TabIndex = 3
        Me.btnAllSelect.Text = "全選択"
        Me.btnAllSelect.ToolTipText = Nothing
        Me.btnAllSelect.UseVisualStyleBackColor = True
        '
        'btnAllUnSelect
        '
        Me.btnAllUnSelect.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnAllUnSelect.Location = New System.Drawing.Point(87, 155)
        Me.btnAllUnSelect.Name = "btnAllUnSelect"
        Me.btnAllUnSelect.Size = New System.Drawing.Size(52, 23)
        Me.btnAllUnSelect.TabIndex = 4
        Me.btnAllUnSelect.Text = "全解除"
        Me.btnAllUnSelect.ToolTipText = Nothing
        Me.btnAllUnSelect.UseVisualStyleBackColor = True
        '
        'btnColumnAdd
        '
        Me.btnColumnAdd.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnColumnAdd.Location = New System.Drawing.Point(145, 155)
        Me.btnColumnAdd.Name = "btnColumnAdd"
        Me.btnColumnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnColumnAdd.TabIndex = 5
        Me.btnColumnAdd.Text = "項目追加"
        Me.btnColumnAdd.ToolTipText = Nothing
        Me.btnColumnAdd.UseVisualStyleBackColor = True
        '
        'btnGroupAdd
        '
        Me.btnGroupAdd.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnGroupAdd.Location = New System.Drawing.Point(226, 155)
        Me.btnGroupAdd.Name = "btnGroupAdd"
        Me.btnGroupAdd.Size = New System.Drawing.Size(92, 23)
        Me.btnGroupAdd.TabIndex = 6
        Me.btnGroupAdd.Text = "グループ追加"
        Me.btnGroupAdd.ToolTipText = Nothing
        Me.btnGroupAdd.UseVisualStyleBackColor = True
        '
        'gbJoken
        '
        Me.gbJoken.Controls.Add(Me.rbCondition2)
        Me.gbJoken.Controls.Add(Me.rbCondition1)
        Me.gbJoken.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbJoken.Location = New System.Drawing.Point(29, 110)
        Me.gbJoken.Name = "gbJoken"
        Me.gbJoken.Size = New System.Drawing.Size(146, 39)
        Me.gbJoken.TabIndex = 2
        Me.gbJoken.TabStop = False
        Me.gbJoken.ToolTipText = Nothing
        '
        'rbCondition2
        '
        Me.rbCondition2.AutoSize = True
        Me.rbCondition2.DBColumn = ""
        Me.rbCondition2.DBValue = Nothing
        Me.rbCondition2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbCondition2.InitValue = False
        Me.rbCondition2.Location = New System.Drawing.Point(74, 14)
        Me.rbCondition2.Name = "rbCondition2"
        Me.rbCondition2.NotInitialize = False
        Me.rbCondition2.Size = New System.Drawing.Size(62, 22)
        Me.rbCondition2.TabIndex = 1
        Me.rbCondition2.Text = "条件２"
        Me.rbCondition2.ToolTipText = Nothing
        Me.rbCondition2.UseVisualStyleBackColor = True
        '
        'rbCondition1
        '
        Me.rbCondition1.AutoSize = True
        Me.rbCondition1.Checked = True
        Me.rbCondition1.DBColumn = ""
        Me.rbCondition1.DBValue = Nothing
        Me.rbCondition1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbCondition1.InitValue = True
        Me.rbCondition1.Location = New System.Drawing.Point(6, 14)
        Me.rbCondition1.Name = "rbCondition1"
        Me.rbCondition1.NotInitialize = False
        Me.rbCondition1.Size = New System.Drawing.Size(62, 22)
        Me.rbCondition1.TabIndex = 0
        Me.rbCondition1.TabStop = True
        Me.rbCondition1.Text = "条件１"
        Me.rbCondition1.ToolTipText = Nothing
        Me.rbCondition1.UseVisualStyleBackColor = True
        '
        'pnFooter
        '
        Me.pnFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnFooter.BackColor = System.Drawing.Color.White
        Me.pnFooter.Controls.Add(Me.btnClose)
        Me.pnFooter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnFooter.Location = New System.Drawing.Point(0, 712)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(1000, 48)
        Me.pnFooter.TabIndex = 15
        Me.pnFooter.ToolTipText = Nothing
        '
        'pnMenu
        '
        Me.pnMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.pnMenu.Controls.Add(Me.lblFileName)
        Me.pnMenu.Controls.Add(Me.btnSave)
        Me.pnMenu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnMenu.Name = "pnMenu"
        Me.pnMenu.Size = New System.Drawing.Size(1000, 73)
        Me.pnMenu.TabIndex = 0
        Me.pnMenu.ToolTipText = Nothing
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.DBColumn = Nothing
        Me.lblFileName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblFileName.ForeColor = System.Drawing.Color.White
        Me.lblFileName.Location = New System.Drawing.Point(29, 26)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(68, 18)
        Me.lblFileName.TabIndex = 0
        Me.lblFileName.Text = "ファイル名"
        Me.lblFileName.ToolTipText = Nothing
        '
        'lblJokenColumn
        '
        Me.lblJokenColumn.AutoSize = True
        Me.lblJokenColumn.DBColumn = Nothing
        Me.lblJokenColumn.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblJokenColumn.Location = New System.Drawing.Point(26, 93)
        Me.lblJokenColumn.Name = "lblJokenColumn"
        Me.lblJokenColumn.Size = New System.Drawing.Size(152, 18)
        Me.lblJokenColumn.TabIndex = 1
        Me.lblJokenColumn.Text = "パターン振分けの条件項目"
        Me.lblJokenColumn.ToolTipText = Nothing
        '
        'lblJokenSettei
        '
        Me.lblJokenSettei.AutoSize = True
        Me.lblJokenSettei.DBColumn = Nothing
        Me.lblJokenSettei.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblJokenSettei.Location = New System.Drawing.Point(26, 388)
        Me.lblJokenSettei.Name = "lblJokenSettei"
        Me.lblJokenSettei.Size = New System.Drawing.Size(128, 18)
        Me.lblJokenSettei.TabIndex = 10
        Me.lblJokenSettei.Text = "条件別パターンの設定"
        Me.lblJokenSettei.ToolTipText = Nothing
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnDelete.Location = New System.Drawing.Point(324, 155)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(51, 23)
        Me.btnDelete.TabIndex = 7
        Me.btnDelete.Text = "削除"
        Me.btnDelete.ToolTipText = Nothing
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnGroupDel
        '
        Me.btnGroupDel.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnGroupDel.Location = New System.Drawing.Point(381, 155)
        Me.btnGroupDel.Name = "btnGroupDel"
        Me.btnGroupDel.Size = New System.Drawing.Size(92, 23)
        Me.btnGroupDel.TabIndex = 16
        Me.btnGroupDel.Text = "グループ解除"
        Me.btnGroupDel.ToolTipText = Nothing
        Me.btnGroupDel.UseVisualStyleBackColor = True
        '
        'frmAutoPatternSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1000, 760)
        Me.Controls.Add(Me.btnGroupDel)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.lblJokenSettei)
        Me.Controls.Add(Me.lblJokenColumn)
        Me.Controls.Add(Me.pnMenu)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.gbJoken)
        Me.Controls.Add(Me.btnGroupAdd)
        Me.Controls.Add(Me.btnColumnAdd)
        Me.Controls.Add(Me.btnAllUnSelect)
        Me.Controls.Add(Me.btnAllSelect)
        Me.Controls.Add(Me.btnColumnSave)
        Me.Controls.Add(Me.btnPatternSetting)
        Me.Controls.Add(Me.cbBasePattern)
        Me.Controls.Add(Me.lblBasicPattern)
        Me.Controls.Add(Me.dgvAutoPS)
        Me.Controls.Add(Me.dgvColumn)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAutoPatternSelect"
        Me.ShowInTaskbar = False
        Me.Text = "条件分岐"
        CType(Me.dgvColumn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAutoPS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbJoken.ResumeLayout(False)
        Me.gbJoken.PerformLayout()
        Me.pnFooter.ResumeLayout(False)
        Me.pnMenu.ResumeLayout(False)
        Me.pnMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgvColumn As ZendaroExtendControl.AecDataGridView
    Friend WithEvents btnSave As ZendaroExtendControl.AecButton
    Friend WithEvents dgvAutoPS As ZendaroExtendControl.AecDataGridView
    Friend WithEvents btnClose As ZendaroExtendControl.AecButton
    Friend WithEvents lblBasicPattern As ZendaroExtendControl.AecLabel
    Friend WithEvents cbBasePattern As ZendaroExtendControl.AecComboBox
    Friend WithEvents btnPatternSetting As ZendaroExtendControl.AecButton
    Friend WithEvents btnColumnSave As ZendaroExtendControl.AecButton
    Friend WithEvents btnAllSelect As ZendaroExtendControl.AecButton
    Friend WithEvents btnAllUnSelect As ZendaroExtendControl.AecButton
    Friend WithEvents btnColumnAdd As ZendaroExtendControl.AecButton
    Friend WithEvents btnGroupAdd As ZendaroExtendControl.AecButton
    Friend WithEvents gbJoken As ZendaroExtendControl.AecGroupBox
    Friend WithEvents rbCondition2 As ZendaroExtendControl.AecRadioButton
    Friend WithEvents rbCondition1 As ZendaroExtendControl.AecRadioButton
    Friend WithEvents pnFooter As ZendaroExtendControl.AecPanel
    Friend WithEvents pnMenu As ZendaroExtendControl.AecPanel
    Friend WithEvents lblJokenColumn As ZendaroExtendControl.AecLabel
    Friend WithEvents lblJokenSettei As ZendaroExtendControl.AecLabel
    Friend WithEvents btnDelete As ZendaroExtendControl.AecButton
    Friend WithEvents lblFileName As ZendaroExtendControl.AecLabel
    Friend WithEvents btnGroupDel As ZendaroExtendControl.AecButton
End Class
