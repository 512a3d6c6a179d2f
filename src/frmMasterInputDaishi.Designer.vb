<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterInputDaishi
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
        Me.btnSave = New AsysExtendControl.AecButton()
        Me.pnFooter = New AsysExtendControl.AecPanel()
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.txtDaishiName = New AsysExtendControl.AecTextBox()
        Me.lblName = New AsysExtendControl.AecLabel()
        Me.txtSort = New AsysExtendControl.AecTextBox()
        Me.lblSort = New AsysExtendControl.AecLabel()
        Me.txtID = New AsysExtendControl.AecTextBox()
        Me.lblID = New AsysExtendControl.AecLabel()
        Me.pnMenu.SuspendLayout()
        Me.pnFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnMenu
        '
        Me.pnMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.pnMenu.Controls.Add(Me.lblMasterName)
        Me.pnMenu.Controls.Add(Me.btnSave)
        Me.pnMenu.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnMenu.Location = New System.Drawing.Point(0, 0)
        Me.pnMenu.Name = "pnMenu"
        Me.pnMenu.Size = New System.Drawing.Size(623, 73)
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
        Me.lblMasterName.Size = New System.Drawing.Size(32, 18)
        Me.lblMasterName.TabIndex = 0
        Me.lblMasterName.Text = "台紙"
        Me.lblMasterName.ToolTipText = Nothing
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
        Me.btnSave.Location = New System.Drawing.Point(553, 7)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(60, 56)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "保存"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSave.ToolTipText = Nothing
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'pnFooter
        '
        Me.pnFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnFooter.BackColor = System.Drawing.Color.White
        Me.pnFooter.Controls.Add(Me.btnClose)
        Me.pnFooter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.pnFooter.Location = New System.Drawing.Point(0, 193)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(623, 48)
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
        Me.btnClose.Location = New System.Drawing.Point(565, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'txtDaishiName
        '
        Me.txtDaishiName.BackColor = System.Drawing.Color.White
        Me.txtDaishiName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDaishiName.ColumnName = "台紙名"
        Me.txtDaishiName.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDaishiName.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.dDateTime
        Me.txtDaishiName.DBColumn = "sName"
        Me.txtDaishiName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDaishiName.InitValue = Nothing
        Me.txtDaishiName.Location = New System.Drawing.Point(104, 93)
        Me.txtDaishiName.Name = "txtDaishiName"
        Me.txtDaishiName.NotInitialize = False
        Me.txtDaishiName.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.rIssue
        Me.txtDaishiName.Size = New System.Drawing.Size(500, 25)
        Me.txtDaishiName.String_Type = AsysExtendControl.AecTextBox.emStringType.None
        Me.txtDaishiName.TabIndex = 2
        Me.txtDaishiName.ToolTipText = Nothing
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.DBColumn = Nothing
        Me.lblName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblName.Location = New System.Drawing.Point(40, 95)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(44, 18)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "台紙名"
        Me.lblName.ToolTipText = Nothing
        '
        'txtSort
        '
        Me.txtSort.BackColor = System.Drawing.Color.White
        Me.txtSort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSort.ColumnName = "ソート順"
        Me.txtSort.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtSort.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.dDateTime
        Me.txtSort.DBColumn = "lSort"
        Me.txtSort.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtSort.InitValue = "1"
        Me.txtSort.Location = New System.Drawing.Point(104, 124)
        Me.txtSort.Name = "txtSort"
        Me.txtSort.NotInitialize = False
        Me.txtSort.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.rIssue
        Me.txtSort.Size = New System.Drawing.Size(50, 25)
        Me.txtSort.String_Type = AsysExtendControl.AecTextBox.emStringType.sSuji
        Me.txtSort.TabIndex = 4
        Me.txtSort.ToolTipText = Nothing
        '
        'lblSort
        '
        Me.lblSort.AutoSize = True
        Me.lblSort.DBColumn = Nothing
        Me.lblSort.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSort.Location = New System.Drawing.Point(28, 127)
        Me.lblSort.Name = "lblSort"
        Me.lblSort.Size = New System.Drawing.Size(56, 18)
        Me.lblSort.TabIndex = 3
        Me.lblSort.Text = "ソート順"
        Me.lblSort.ToolTipText = Nothing
        '
        'txtID
        '
        Me.txtID.BackColor = System.Drawing.Color.White
        Me.txtID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtID.ColumnName = ""
        Me.txtID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtID.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.dDateTime
        Me.txtID.DBColumn = "lID"
        Me.txtID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtID.InitValue = "0"
        Me.txtID.Location = New System.Drawing.Point(104, 155)
        Me.txtID.Name = "txtID"
        Me.txtID.NotInitialize = False
        Me.txtID.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtID.Size = New System.Drawing.Size(50, 25)
        Me.txtID.String_Type = AsysExtendControl.AecTextBox.emStringType.None
        Me.txtID.TabIndex = 6
        Me.txtID.ToolTipText = Nothing
        Me.txtID.Visible = False
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.DBColumn = Nothing
        Me.lblID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblID.Location = New System.Drawing.Point(62, 157)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(22, 18)
        Me.lblID.TabIndex = 5
        Me.lblID.Text = "ID"
        Me.lblID.ToolTipText = Nothing
        Me.lblID.Visible = False
        '
        'frmMasterInputDaishi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(622, 241)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.txtDaishiName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtSort)
        Me.Controls.Add(Me.lblSort)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.pnMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMasterInputDaishi"
        Me.ShowInTaskbar = False
        Me.Text = "マスタ登録"
        Me.pnMenu.ResumeLayout(False)
        Me.pnMenu.PerformLayout()
        Me.pnFooter.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnMenu As AsysExtendControl.AecPanel
    Friend WithEvents lblMasterName As AsysExtendControl.AecLabel
    Friend WithEvents btnSave As AsysExtendControl.AecButton
    Friend WithEvents pnFooter As AsysExtendControl.AecPanel
    Friend WithEvents btnClose As AsysExtendControl.AecButton
    Friend WithEvents txtDaishiName As AsysExtendControl.AecTextBox
    Friend WithEvents lblName As AsysExtendControl.AecLabel
    Friend WithEvents txtSort As AsysExtendControl.AecTextBox
    Friend WithEvents lblSort As AsysExtendControl.AecLabel
    Friend WithEvents txtID As AsysExtendControl.AecTextBox
    Friend WithEvents lblID As AsysExtendControl.AecLabel
End Class
