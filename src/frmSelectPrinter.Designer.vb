<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSelectPrinter
    Inherits AsysExtendControl.AefBase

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
        Me.btnCancel = New AsysExtendControl.AecButton()
        Me.btnOK = New AsysExtendControl.AecButton()
        Me.lblPrinter = New AsysExtendControl.AecLabel()
        Me.cbPrinter = New AsysExtendControl.AecComboBox()
        Me.btnProperty = New AsysExtendControl.AecButton()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnCancel.Location = New System.Drawing.Point(464, 56)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 18
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.ToolTipText = Nothing
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnOK.Location = New System.Drawing.Point(378, 56)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 17
        Me.btnOK.Text = "OK"
        Me.btnOK.ToolTipText = Nothing
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblPrinter
        '
        Me.lblPrinter.AutoSize = True
        Me.lblPrinter.DBColumn = Nothing
        Me.lblPrinter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPrinter.Location = New System.Drawing.Point(24, 23)
        Me.lblPrinter.Name = "lblPrinter"
        Me.lblPrinter.Size = New System.Drawing.Size(56, 18)
        Me.lblPrinter.TabIndex = 16
        Me.lblPrinter.Text = "プリンタ"
        Me.lblPrinter.ToolTipText = Nothing
        '
        'cbPrinter
        '
        Me.cbPrinter.BorderColor = System.Drawing.Color.LightGray
        Me.cbPrinter.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbPrinter.BorderWidth = 1
        Me.cbPrinter.ColumnName = ""
        Me.cbPrinter.DBColumn = ""
        Me.cbPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPrinter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbPrinter.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbPrinter.FormattingEnabled = True
        Me.cbPrinter.InitValue = Nothing
        Me.cbPrinter.Location = New System.Drawing.Point(86, 20)
        Me.cbPrinter.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Disabled
        Me.cbPrinter.Name = "cbPrinter"
        Me.cbPrinter.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.None
        Me.cbPrinter.Size = New System.Drawing.Size(372, 26)
        Me.cbPrinter.TabIndex = 19
        Me.cbPrinter.ToolTipText = Nothing
        '
        'btnProperty
        '
        Me.btnProperty.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnProperty.Location = New System.Drawing.Point(464, 21)
        Me.btnProperty.Name = "btnProperty"
        Me.btnProperty.Size = New System.Drawing.Size(80, 23)
        Me.btnProperty.TabIndex = 20
        Me.btnProperty.Text = "プロパティ"
        Me.btnProperty.ToolTipText = Nothing
        Me.btnProperty.UseVisualStyleBackColor = True
        '
        'frmSelectPrinter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(561, 91)
        Me.Controls.Add(Me.btnProperty)
        Me.Controls.Add(Me.cbPrinter)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblPrinter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelectPrinter"
        Me.ShowInTaskbar = False
        Me.Text = "プリンタ選択"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As AsysExtendControl.AecButton
    Friend WithEvents btnOK As AsysExtendControl.AecButton
    Friend WithEvents lblPrinter As AsysExtendControl.AecLabel
    Friend WithEvents cbPrinter As AsysExtendControl.AecComboBox
    Friend WithEvents btnProperty As AsysExtendControl.AecButton
End Class
