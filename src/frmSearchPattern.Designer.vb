<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSearchPattern
    Inherits System.Windows.Forms.Form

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
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.btnOK = New AsysExtendControl.AecButton()
        Me.cbPattern = New AsysExtendControl.AecComboBox()
        Me.cbBunrui2 = New AsysExtendControl.AecComboBox()
        Me.cbBunrui1 = New AsysExtendControl.AecComboBox()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnClose.Location = New System.Drawing.Point(523, 12)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(15, 15)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "×"
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnOK.Location = New System.Drawing.Point(486, 82)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(52, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "確定"
        Me.btnOK.ToolTipText = Nothing
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'cbPattern
        '
        Me.cbPattern.BorderColor = System.Drawing.Color.LightGray
        Me.cbPattern.BorderStyle = System.Windows.Forms.ButtonBorderStyle.[Solid]
        Me.cbPattern.BorderWidth = 1
        Me.cbPattern.ColumnName = Nothing
        Me.cbPattern.DBColumn = Nothing
        Me.cbPattern.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPattern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbPattern.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbPattern.FormattingEnabled = True
        Me.cbPattern.InitValue = Nothing
        Me.cbPattern.Location = New System.Drawing.Point(12, 70)
        Me.cbPattern.Name = "cbPattern"
        Me.cbPattern.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Non_Text
        Me.cbPattern.Size = New System.Drawing.Size(500, 26)
        Me.cbPattern.TabIndex = 2
        Me.cbPattern.ToolTipText = Nothing
        Me.cbPattern.Visible = False
        '
        'cbBunrui2
        '
        Me.cbBunrui2.BorderColor = System.Drawing.Color.LightGray
        Me.cbBunrui2.BorderStyle = System.Windows.Forms.ButtonBorderStyle.[Solid]
        Me.cbBunrui2.BorderWidth = 1
        Me.cbBunrui2.ColumnName = Nothing
        Me.cbBunrui2.DBColumn = Nothing
        Me.cbBunrui2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBunrui2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbBunrui2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbBunrui2.FormattingEnabled = True
        Me.cbBunrui2.InitValue = Nothing
        Me.cbBunrui2.Location = New System.Drawing.Point(12, 41)
        Me.cbBunrui2.Name = "cbBunrui2"
        Me.cbBunrui2.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Non_Text
        Me.cbBunrui2.Size = New System.Drawing.Size(500, 26)
        Me.cbBunrui2.TabIndex = 1
        Me.cbBunrui2.ToolTipText = Nothing
        '
        'cbBunrui1
        '
        Me.cbBunrui1.BorderColor = System.Drawing.Color.LightGray
        Me.cbBunrui1.BorderStyle = System.Windows.Forms.ButtonBorderStyle.[Solid]
        Me.cbBunrui1.BorderWidth = 1
        Me.cbBunrui1.ColumnName = Nothing
        Me.cbBunrui1.DBColumn = Nothing
        Me.cbBunrui1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBunrui1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbBunrui1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbBunrui1.FormattingEnabled = True
        Me.cbBunrui1.InitValue = Nothing
        Me.cbBunrui1.Location = New System.Drawing.Point(12, 12)
        Me.cbBunrui1.Name = "cbBunrui1"
        Me.cbBunrui1.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.Non_Text
        Me.cbBunrui1.Size = New System.Drawing.Size(500, 26)
        Me.cbBunrui1.TabIndex = 0
        Me.cbBunrui1.ToolTipText = Nothing
        '
        'frmSearchPattern
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(550, 116)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cbPattern)
        Me.Controls.Add(Me.cbBunrui2)
        Me.Controls.Add(Me.cbBunrui1)
        Me.Controls.Add(Me.btnClose)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearchPattern"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As AsysExtendControl.AecButton
    Friend WithEvents btnOK As AsysExtendControl.AecButton
    Friend WithEvents cbPattern As AsysExtendControl.AecComboBox
    Friend WithEvents cbBunrui2 As AsysExtendControl.AecComboBox
    Friend WithEvents cbBunrui1 As AsysExtendControl.AecComboBox
End Class
