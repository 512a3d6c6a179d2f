<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterInputSeisakuTanto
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
        Me.pnMenu = New ZendaroExtendControl.AecPanel()
        Me.lblMasterName = New ZendaroExtendControl.AecLabel()
        Me.btnSave = New ZendaroExtendControl.AecButton()
        Me.pnFooter = New ZendaroExtendControl.AecPanel()
        Me.btnClose = New ZendaroExtendControl.AecButton()
        Me.txtSeisakuTantoName = New ZendaroExtendControl.AecTextBox()
        Me.lblTantoName = New ZendaroExtendControl.AecLabel()
        Me.txtSeisakuTantoID = New ZendaroExtendControl.AecTextBox()
        Me.lblID = New ZendaroExtendControl.AecLabel()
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
        Me.pnMenu.Size = New System.Drawing.Size(595, 73)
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
        Me.lblMasterName.Size = New System.Drawing.Size(56, 18)
        Me.lblMasterName.TabIndex = 0
        Me.lblMasterName.Text = "制作担当"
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
        Me.btnSave.Location = New System.Drawing.Point(525, 7)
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
        Me.pnFooter.Size = New System.Drawing.Size(595, 48)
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
        Me.btnClose.Location = New System.Drawing.Point(537, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'txtSeisakuTantoName
        '
        Me.txtSeisakuTantoName.BackColor = System.Drawing.Color.White
        Me.txtSeisakuTantoName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSeisakuTantoName.ColumnName = "担当者名"
        Me.txtSeisakuTantoName.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtSeisakuTantoName.DBColumn = "sData"
        Me.txtSeisakuTantoName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtSeisakuTantoName.InitValue = Nothing
        Me.txtSeisakuTantoName.Location = New System.Drawing.Point(114, 93)
        Me.txtSeisakuTantoName.Name = "txtSeisakuTantoName"
        Me.txtSeisakuTantoName.NotInitialize = False
        Me.txtSeisakuTantoName.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.ON
        Me.txtSeisakuTantoName.Size = New System.Drawing.Size(443, 25)
        Me.txtSeisakuTantoName.String_Type = ZendaroExtendControl.AecTextBox.emStringType.文字列
        Me.txtSeisakuTantoName.TabIndex = 2
        Me.txtSeisakuTantoName.ToolTipText = Nothing
        '
        'lblTantoName
        '
        Me.lblTantoName.AutoSize = True
        Me.lblTantoName.DBColumn = Nothing
        Me.lblTantoName.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblTantoName.Location = New System.Drawing.Point(28, 96)
        Me.lblTantoName.Name = "lblTantoName"
        Me.lblTantoName.Size = New System.Drawing.Size(56, 18)
        Me.lblTantoName.TabIndex = 1
        Me.lblTantoName.Text = "担当者名"
        Me.lblTantoName.ToolTipText = Nothing
        '
        'txtSeisakuTantoID
        '
        Me.txtSeisakuTantoID.BackColor = System.Drawing.Color.White
        Me.txtSeisakuTantoID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSeisakuTantoID.ColumnName = Nothing
        Me.txtSeisakuTantoID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtSeisakuTantoID.DBColumn = "lID"
        Me.txtSeisakuTantoID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtSeisakuTantoID.InitValue = "0"
        Me.txtSeisakuTantoID.Location = New System.Drawing.Point(114, 124)
        Me.txtSeisakuTantoID.Name = "txtSeisakuTantoID"
        Me.txtSeisakuTantoID.NotInitialize = False
        Me.txtSeisakuTantoID.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.OFF
        Me.txtSeisakuTantoID.Size = New System.Drawing.Size(50, 25)
        Me.txtSeisakuTantoID.String_Type = ZendaroExtendControl.AecTextBox.emStringType.文字列
        Me.txtSeisakuTantoID.TabIndex = 4
        Me.txtSeisakuTantoID.ToolTipText = Nothing
        Me.txtSeisakuTantoID.Visible = False
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.DBColumn = Nothing
        Me.lblID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblID.Location = New System.Drawing.Point(28, 127)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(22, 18)
        Me.lblID.TabIndex = 3
        Me.lblID.Text = "ID"
        Me.lblID.ToolTipText = Nothing
        Me.lblID.Visible = False
        '
        'frmMasterInputSeisakuTanto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(594, 224)
        Me.Controls.Add(Me.txtSeisakuTantoName)
        Me.Controls.Add(Me.lblTantoName)
        Me.Controls.Add(Me.txtSeisakuTantoID)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.pnMenu)
        Me.Controls.Add(Me.pnFooter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMasterInputSeisakuTanto"
        Me.ShowInTaskbar = False
        Me.Text = "マスタ登録"
        Me.pnMenu.ResumeLayout(False)
        Me.pnMenu.PerformLayout()
        Me.pnFooter.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnMenu As ZendaroExtendControl.AecPanel
    Friend WithEvents lblMasterName As ZendaroExtendControl.AecLabel
    Friend WithEvents btnSave As ZendaroExtendControl.AecButton
    Friend WithEvents pnFooter As ZendaroExtendControl.AecPanel
    Friend WithEvents btnClose As ZendaroExtendControl.AecButton
    Friend WithEvents txtSeisakuTantoName As ZendaroExtendControl.AecTextBox
    Friend WithEvents lblTantoName As ZendaroExtendControl.AecLabel
    Friend WithEvents txtSeisakuTantoID As ZendaroExtendControl.AecTextBox
    Friend WithEvents lblID As ZendaroExtendControl.AecLabel
End Class
