<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterInputSendPrice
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
        Me.txtOrgaID = New AsysExtendControl.AecTextBox()
        Me.lblOrgaID = New AsysExtendControl.AecLabel()
        Me.txtPrice = New AsysExtendControl.AecTextBox()
        Me.lblSendPrice = New AsysExtendControl.AecLabel()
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
        Me.pnMenu.Size = New System.Drawing.Size(321, 73)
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
        Me.lblMasterName.Text = "送料"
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
        Me.btnSave.Location = New System.Drawing.Point(251, 7)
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
        Me.pnFooter.Location = New System.Drawing.Point(0, 176)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(321, 48)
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
        Me.btnClose.Location = New System.Drawing.Point(263, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'txtOrgaID
        '
        Me.txtOrgaID.BackColor = System.Drawing.Color.White
        Me.txtOrgaID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrgaID.ColumnName = "企業ID"
        Me.txtOrgaID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOrgaID.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.nothing
        Me.txtOrgaID.DBColumn = "sOrgaID"
        Me.txtOrgaID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOrgaID.InitValue = Nothing
        Me.txtOrgaID.Location = New System.Drawing.Point(114, 93)
        Me.txtOrgaID.Name = "txtOrgaID"
        Me.txtOrgaID.NotInitialize = False
        Me.txtOrgaID.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Necessary
        Me.txtOrgaID.Size = New System.Drawing.Size(164, 25)
        Me.txtOrgaID.String_Type = AsysExtendControl.AecTextBox.emStringType.String_Number
        Me.txtOrgaID.TabIndex = 2
        Me.txtOrgaID.ToolTipText = Nothing
        '
        'lblOrgaID
        '
        Me.lblOrgaID.AutoSize = True
        Me.lblOrgaID.DBColumn = Nothing
        Me.lblOrgaID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblOrgaID.Location = New System.Drawing.Point(28, 96)
        Me.lblOrgaID.Name = "lblOrgaID"
        Me.lblOrgaID.Size = New System.Drawing.Size(46, 18)
        Me.lblOrgaID.TabIndex = 1
        Me.lblOrgaID.Text = "企業ID"
        Me.lblOrgaID.ToolTipText = Nothing
        '
        'txtPrice
        '
        Me.txtPrice.BackColor = System.Drawing.Color.White
        Me.txtPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrice.ColumnName = "送料"
        Me.txtPrice.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPrice.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.nothing
        Me.txtPrice.DBColumn = "lPrice"
        Me.txtPrice.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPrice.InitValue = "0"
        Me.txtPrice.Location = New System.Drawing.Point(114, 124)
        Me.txtPrice.MaxLength = 6
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.NotInitialize = False
        Me.txtPrice.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Necessary
        Me.txtPrice.Size = New System.Drawing.Size(110, 25)
        Me.txtPrice.String_Type = AsysExtendControl.AecTextBox.emStringType.String_Number_Comma
        Me.txtPrice.TabIndex = 4
        Me.txtPrice.ToolTipText = Nothing
        '
        'lblSendPrice
        '
        Me.lblSendPrice.AutoSize = True
        Me.lblSendPrice.DBColumn = Nothing
        Me.lblSendPrice.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblSendPrice.Location = New System.Drawing.Point(28, 127)
        Me.lblSendPrice.Name = "lblSendPrice"
        Me.lblSendPrice.Size = New System.Drawing.Size(32, 18)
        Me.lblSendPrice.TabIndex = 3
        Me.lblSendPrice.Text = "送料"
        Me.lblSendPrice.ToolTipText = Nothing
        '
        'frmMasterInputSendPrice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(320, 224)
        Me.Controls.Add(Me.txtOrgaID)
        Me.Controls.Add(Me.lblOrgaID)
        Me.Controls.Add(Me.txtPrice)
        Me.Controls.Add(Me.lblSendPrice)
        Me.Controls.Add(Me.pnMenu)
        Me.Controls.Add(Me.pnFooter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMasterInputSendPrice"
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
    Friend WithEvents txtOrgaID As AsysExtendControl.AecTextBox
    Friend WithEvents lblOrgaID As AsysExtendControl.AecLabel
    Friend WithEvents txtPrice As AsysExtendControl.AecTextBox
    Friend WithEvents lblSendPrice As AsysExtendControl.AecLabel
End Class
