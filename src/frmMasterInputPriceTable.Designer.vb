<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterInputPriceTable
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
        Me.txtMoskmNum = New AsysExtendControl.AecTextBox()
        Me.lblMoskmNum = New AsysExtendControl.AecLabel()
        Me.txtPriceKatamen = New AsysExtendControl.AecTextBox()
        Me.lblPriceKatamen = New AsysExtendControl.AecLabel()
        Me.lblPriceRyomen = New AsysExtendControl.AecLabel()
        Me.txtPriceRyomen = New AsysExtendControl.AecTextBox()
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
        Me.pnMenu.Size = New System.Drawing.Size(256, 73)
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
        Me.lblMasterName.Text = "価格"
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
        Me.btnSave.Location = New System.Drawing.Point(186, 7)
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
        Me.pnFooter.Location = New System.Drawing.Point(0, 208)
        Me.pnFooter.Name = "pnFooter"
        Me.pnFooter.Size = New System.Drawing.Size(256, 48)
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
        Me.btnClose.Location = New System.Drawing.Point(198, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 44)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'txtMoskmNum
        '
        Me.txtMoskmNum.BackColor = System.Drawing.Color.White
        Me.txtMoskmNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMoskmNum.ColumnName = "注文数"
        Me.txtMoskmNum.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtMoskmNum.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.[Nothing]
        Me.txtMoskmNum.DBColumn = "lMoskmNum"
        Me.txtMoskmNum.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtMoskmNum.InitValue = "0"
        Me.txtMoskmNum.Location = New System.Drawing.Point(114, 93)
        Me.txtMoskmNum.MaxLength = 6
        Me.txtMoskmNum.Name = "txtMoskmNum"
        Me.txtMoskmNum.NotInitialize = False
        Me.txtMoskmNum.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Nonblank
        Me.txtMoskmNum.Size = New System.Drawing.Size(110, 25)
        Me.txtMoskmNum.String_Type = AsysExtendControl.AecTextBox.emStringType.Sign_Number
        Me.txtMoskmNum.TabIndex = 2
        Me.txtMoskmNum.ToolTipText = Nothing
        '
        'lblMoskmNum
        '
        Me.lblMoskmNum.AutoSize = True
        Me.lblMoskmNum.DBColumn = Nothing
        Me.lblMoskmNum.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMoskmNum.Location = New System.Drawing.Point(28, 96)
        Me.lblMoskmNum.Name = "lblMoskmNum"
        Me.lblMoskmNum.Size = New System.Drawing.Size(44, 18)
        Me.lblMoskmNum.TabIndex = 1
        Me.lblMoskmNum.Text = "注文数"
        Me.lblMoskmNum.ToolTipText = Nothing
        '
        'txtPriceKatamen
        '
        Me.txtPriceKatamen.BackColor = System.Drawing.Color.White
        Me.txtPriceKatamen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPriceKatamen.ColumnName = "片面料金"
        Me.txtPriceKatamen.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPriceKatamen.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.[Nothing]
        Me.txtPriceKatamen.DBColumn = "lPriceKatamen"
        Me.txtPriceKatamen.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPriceKatamen.InitValue = "0"
        Me.txtPriceKatamen.Location = New System.Drawing.Point(114, 124)
        Me.txtPriceKatamen.MaxLength = 6
        Me.txtPriceKatamen.Name = "txtPriceKatamen"
        Me.txtPriceKatamen.NotInitialize = False
        Me.txtPriceKatamen.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Nonblank
        Me.txtPriceKatamen.Size = New System.Drawing.Size(110, 25)
        Me.txtPriceKatamen.String_Type = AsysExtendControl.AecTextBox.emStringType.Manegi_Int
        Me.txtPriceKatamen.TabIndex = 4
        Me.txtPriceKatamen.ToolTipText = Nothing
        '
        'lblPriceKatamen
        '
        Me.lblPriceKatamen.AutoSize = True
        Me.lblPriceKatamen.DBColumn = Nothing
        Me.lblPriceKatamen.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPriceKatamen.Location = New System.Drawing.Point(28, 127)
        Me.lblPriceKatamen.Name = "lblPriceKatamen"
        Me.lblPriceKatamen.Size = New System.Drawing.Size(56, 18)
        Me.lblPriceKatamen.TabIndex = 3
        Me.lblPriceKatamen.Text = "片面料金"
        Me.lblPriceKatamen.ToolTipText = Nothing
        '
        'lblPriceRyomen
        '
        Me.lblPriceRyomen.AutoSize = True
        Me.lblPriceRyomen.DBColumn = Nothing
        Me.lblPriceRyomen.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPriceRyomen.Location = New System.Drawing.Point(28, 157)
        Me.lblPriceRyomen.Name = "lblPriceRyomen"
        Me.lblPriceRyomen.Size = New System.Drawing.Size(56, 18)
        Me.lblPriceRyomen.TabIndex = 5
        Me.lblPriceRyomen.Text = "両面料金"
        Me.lblPriceRyomen.ToolTipText = Nothing
        '
        'txtPriceRyomen
        '
        Me.txtPriceRyomen.BackColor = System.Drawing.Color.White
        Me.txtPriceRyomen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPriceRyomen.ColumnName = "両面料金"
        Me.txtPriceRyomen.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPriceRyomen.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.[Nothing]
        Me.txtPriceRyomen.DBColumn = "lPriceRyomen"
        Me.txtPriceRyomen.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPriceRyomen.InitValue = "0"
        Me.txtPriceRyomen.Location = New System.Drawing.Point(114, 155)
        Me.txtPriceRyomen.MaxLength = 6
        Me.txtPriceRyomen.Name = "txtPriceRyomen"
        Me.txtPriceRyomen.NotInitialize = False
        Me.txtPriceRyomen.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Nonblank
        Me.txtPriceRyomen.Size = New System.Drawing.Size(110, 25)
        Me.txtPriceRyomen.String_Type = AsysExtendControl.AecTextBox.emStringType.Manegi_Int
        Me.txtPriceRyomen.TabIndex = 6
        Me.txtPriceRyomen.ToolTipText = Nothing
        '
        'frmMasterInputPriceTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(255, 256)
        Me.Controls.Add(Me.txtPriceRyomen)
        Me.Controls.Add(Me.lblPriceRyomen)
        Me.Controls.Add(Me.txtMoskmNum)
        Me.Controls.Add(Me.lblMoskmNum)
        Me.Controls.Add(Me.txtPriceKatamen)
        Me.Controls.Add(Me.lblPriceKatamen)
        Me.Controls.Add(Me.pnMenu)
        Me.Controls.Add(Me.pnFooter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMasterInputPriceTable"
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
    Friend WithEvents txtMoskmNum As AsysExtendControl.AecTextBox
    Friend WithEvents lblMoskmNum As AsysExtendControl.AecLabel
    Friend WithEvents txtPriceKatamen As AsysExtendControl.AecTextBox
    Friend WithEvents lblPriceKatamen As AsysExtendControl.AecLabel
    Friend WithEvents lblPriceRyomen As AsysExtendControl.AecLabel
    Friend WithEvents txtPriceRyomen As AsysExtendControl.AecTextBox
End Class
