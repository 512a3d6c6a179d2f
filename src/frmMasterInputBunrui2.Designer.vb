<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterInputBunrui2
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
        Me.txtBunrui2ID = New AsysExtendControl.AecTextBox()
        Me.lblID = New AsysExtendControl.AecLabel()
        Me.cbBun2Bunrui1 = New AsysExtendControl.AecComboBox()
        Me.txtBun2Name = New AsysExtendControl.AecTextBox()
        Me.lblBunrui2 = New AsysExtendControl.AecLabel()
        Me.lblBunrui1 = New AsysExtendControl.AecLabel()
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
        Me.pnMenu.Size = New System.Drawing.Size(610, 73)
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
        Me.lblMasterName.Size = New System.Drawing.Size(44, 18)
        Me.lblMasterName.TabIndex = 0
        Me.lblMasterName.Text = "分類２"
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
        Me.btnSave.Location = New System.Drawing.Point(540, 7)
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
        Me.pnFooter.Location = New System.Drawing.Point(0, 195)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(610, 48)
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
        Me.btnClose.Location = New System.Drawing.Point(552, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'txtBunrui2ID
        '
        Me.txtBunrui2ID.BackColor = System.Drawing.Color.White
        Me.txtBunrui2ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBunrui2ID.ColumnName = Nothing
        Me.txtBunrui2ID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtBunrui2ID.DBColumn = "lID"
        Me.txtBunrui2ID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtBunrui2ID.InitValue = "0"
        Me.txtBunrui2ID.Location = New System.Drawing.Point(87, 150)
        Me.txtBunrui2ID.Name = "txtBunrui2ID"
        Me.txtBunrui2ID.NotInitialize = False
        Me.txtBunrui2ID.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.InputOK
        Me.txtBunrui2ID.Size = New System.Drawing.Size(50, 25)
        Me.txtBunrui2ID.String_Type = AsysExtendControl.AecTextBox.emStringType.NumericOnly
        Me.txtBunrui2ID.TabIndex = 6
        Me.txtBunrui2ID.ToolTipText = Nothing
        Me.txtBunrui2ID.Visible = False
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.DBColumn = Nothing
        Me.lblID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblID.Location = New System.Drawing.Point(46, 152)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(22, 18)
        Me.lblID.TabIndex = 5
        Me.lblID.Text = "ID"
        Me.lblID.ToolTipText = Nothing
        Me.lblID.Visible = False
        '
        'cbBun2Bunrui1
        '
        Me.cbBun2Bunrui1.BorderColor = System.Drawing.Color.LightGray
        Me.cbBun2Bunrui1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbBun2Bunrui1.BorderWidth = 1
        Me.cbBun2Bunrui1.ColumnName = "分類１"
        Me.cbBun2Bunrui1.DBColumn = "lBunrui1ID"
        Me.cbBun2Bunrui1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBun2Bunrui1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbBun2Bunrui1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbBun2Bunrui1.FormattingEnabled = True
        Me.cbBun2Bunrui1.InitValue = Nothing
        Me.cbBun2Bunrui1.Location = New System.Drawing.Point(87, 88)
        Me.cbBun2Bunrui1.Name = "cbBun2Bunrui1"
        Me.cbBun2Bunrui1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Required
        Me.cbBun2Bunrui1.Size = New System.Drawing.Size(500, 26)
        Me.cbBun2Bunrui1.TabIndex = 2
        Me.cbBun2Bunrui1.ToolTipText = Nothing
        '
        'txtBun2Name
        '
        Me.txtBun2Name.BackColor = System.Drawing.Color.White
        Me.txtBun2Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBun2Name.ColumnName = "分類２名"
        Me.txtBun2Name.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtBun2Name.DBColumn = "sData"
        Me.txtBun2Name.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtBun2Name.InitValue = Nothing
        Me.txtBun2Name.Location = New System.Drawing.Point(87, 119)
        Me.txtBun2Name.Name = "txtBun2Name"
        Me.txtBun2Name.NotInitialize = False
        Me.txtBun2Name.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Required
        Me.txtBun2Name.Size = New System.Drawing.Size(500, 25)
        Me.txtBun2Name.String_Type = AsysExtendControl.AecTextBox.emStringType.Text
        Me.txtBun2Name.TabIndex = 4
        Me.txtBun2Name.ToolTipText = Nothing
        '
        'lblBunrui2
        '
        Me.lblBunrui2.AutoSize = True
        Me.lblBunrui2.DBColumn = Nothing
        Me.lblBunrui2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblBunrui2.Location = New System.Drawing.Point(12, 122)
        Me.lblBunrui2.Name = "lblBunrui2"
        Me.lblBunrui2.Size = New System.Drawing.Size(56, 18)
        Me.lblBunrui2.TabIndex = 3
        Me.lblBunrui2.Text = "分類２名"
        Me.lblBunrui2.ToolTipText = Nothing
        '
        'lblBunrui1
        '
        Me.lblBunrui1.AutoSize = True
        Me.lblBunrui1.DBColumn = Nothing
        Me.lblBunrui1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblBunrui1.Location = New System.Drawing.Point(24, 91)
        Me.lblBunrui1.Name = "lblBunrui1"
        Me.lblBunrui1.Size = New System.Drawing.Size(44, 18)
        Me.lblBunrui1.TabIndex = 1
        Me.lblBunrui1.Text = "分類１"
        Me.lblBunrui1.ToolTipText = Nothing
        '
        'frmMasterInputBunrui2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(610, 243)
        Me.Controls.Add(Me.txtBunrui2ID)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.cbBun2Bunrui1)
        Me.Controls.Add(Me.txtBun2Name)
        Me.Controls.Add(Me.lblBunrui2)
        Me.Controls.Add(Me.lblBunrui1)
        Me.Controls.Add(Me.pnFooter)
        Me.Controls.Add(Me.pnMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMasterInputBunrui2"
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
    Friend WithEvents txtBunrui2ID As AsysExtendControl.AecTextBox
    Friend WithEvents lblID As AsysExtendControl.AecLabel
    Friend WithEvents cbBun2Bunrui1 As AsysExtendControl.AecComboBox
    Friend WithEvents txtBun2Name As AsysExtendControl.AecTextBox
    Friend WithEvents lblBunrui2 As AsysExtendControl.AecLabel
    Friend WithEvents lblBunrui1 As AsysExtendControl.AecLabel
End Class
