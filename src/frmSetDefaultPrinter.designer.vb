<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetDefaultPrinter
    Inherits AsysExtendControl.AefBase

    'Form は Dispose をオーバーライドして、コンポーネントの一覧をクリーンアップします。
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
        Me.cbPrinterNameCard = New AsysExtendControl.AecComboBox()
        Me.btnCancel = New AsysExtendControl.AecButton()
        Me.btnOK = New AsysExtendControl.AecButton()
        Me.lblPrinterNameCard = New AsysExtendControl.AecLabel()
        Me.cbPrinterEnvelop = New AsysExtendControl.AecComboBox()
        Me.lblPrinterEnvelop = New AsysExtendControl.AecLabel()
        Me.btnClear = New AsysExtendControl.AecButton()
        Me.SuspendLayout()
        '
        'cbPrinterNameCard
        '
        Me.cbPrinterNameCard.BorderColor = System.Drawing.Color.LightGray
        Me.cbPrinterNameCard.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbPrinterNameCard.BorderWidth = 1
        Me.cbPrinterNameCard.ColumnName = ""
        Me.cbPrinterNameCard.DBColumn = "cbPrinterNameCard"
        Me.cbPrinterNameCard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPrinterNameCard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbPrinterNameCard.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbPrinterNameCard.FormattingEnabled = True
        Me.cbPrinterNameCard.InitValue = Nothing
        Me.cbPrinterNameCard.Location = New System.Drawing.Point(110, 22)
        Me.cbPrinterNameCard.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.None
        Me.cbPrinterNameCard.Name = "cbPrinterNameCard"
        Me.cbPrinterNameCard.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.None
        Me.cbPrinterNameCard.Size = New System.Drawing.Size(467, 26)
        Me.cbPrinterNameCard.TabIndex = 23
        Me.cbPrinterNameCard.ToolTipText = Nothing
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnCancel.Location = New System.Drawing.Point(497, 90)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 22
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.ToolTipText = Nothing
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnOK.Location = New System.Drawing.Point(411, 90)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 21
        Me.btnOK.Text = "OK"
        Me.btnOK.ToolTipText = Nothing
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblPrinterNameCard
        '
        Me.lblPrinterNameCard.AutoSize = True
        Me.lblPrinterNameCard.DBColumn = Nothing
        Me.lblPrinterNameCard.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPrinterNameCard.Location = New System.Drawing.Point(12, 25)
        Me.lblPrinterNameCard.Name = "lblPrinterNameCard"
        Me.lblPrinterNameCard.Size = New System.Drawing.Size(92, 18)
        Me.lblPrinterNameCard.TabIndex = 20
        Me.lblPrinterNameCard.Text = "名刺プリンタ名"
        Me.lblPrinterNameCard.ToolTipText = Nothing
        '
        'cbPrinterEnvelop
        '
        Me.cbPrinterEnvelop.BorderColor = System.Drawing.Color.LightGray
        Me.cbPrinterEnvelop.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbPrinterEnvelop.BorderWidth = 1
        Me.cbPrinterEnvelop.ColumnName = ""
        Me.cbPrinterEnvelop.DBColumn = "cbPrinterEnvelop"
        Me.cbPrinterEnvelop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPrinterEnvelop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbPrinterEnvelop.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbPrinterEnvelop.FormattingEnabled = True
        Me.cbPrinterEnvelop.InitValue = Nothing
        Me.cbPrinterEnvelop.Location = New System.Drawing.Point(110, 54)
        Me.cbPrinterEnvelop.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.None
        Me.cbPrinterEnvelop.Name = "cbPrinterEnvelop"
        Me.cbPrinterEnvelop.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.None
        Me.cbPrinterEnvelop.Size = New System.Drawing.Size(467, 26)
        Me.cbPrinterEnvelop.TabIndex = 25
        Me.cbPrinterEnvelop.ToolTipText = Nothing
        '
        'lblPrinterEnvelop
        '
        Me.lblPrinterEnvelop.AutoSize = True
        Me.lblPrinterEnvelop.DBColumn = Nothing
        Me.lblPrinterEnvelop.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPrinterEnvelop.Location = New System.Drawing.Point(12, 57)
        Me.lblPrinterEnvelop.Name = "lblPrinterEnvelop"
        Me.lblPrinterEnvelop.Size = New System.Drawing.Size(92, 18)
        Me.lblPrinterEnvelop.TabIndex = 24
        Me.lblPrinterEnvelop.Text = "封筒プリンタ名"
        Me.lblPrinterEnvelop.ToolTipText = Nothing
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnClear.Location = New System.Drawing.Point(15, 90)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(80, 23)
        Me.btnClear.TabIndex = 26
        Me.btnClear.Text = "クリア"
        Me.btnClear.ToolTipText = Nothing
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'frmSetDefaultPrinter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(593, 125)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.cbPrinterEnvelop)
        Me.Controls.Add(Me.lblPrinterEnvelop)
        Me.Controls.Add(Me.cbPrinterNameCard)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblPrinterNameCard)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetDefaultPrinter"
        Me.ShowInTaskbar = False
        Me.Text = "出力プリンタ設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cbPrinterNameCard As AsysExtendControl.AecComboBox
    Friend WithEvents btnCancel As AsysExtendControl.AecButton
    Friend WithEvents btnOK As AsysExtendControl.AecButton
    Friend WithEvents lblPrinterNameCard As AsysExtendControl.AecLabel
    Friend WithEvents cbPrinterEnvelop As AsysExtendControl.AecComboBox
    Friend WithEvents lblPrinterEnvelop As AsysExtendControl.AecLabel
    Friend WithEvents btnClear As AsysExtendControl.AecButton
End Class
