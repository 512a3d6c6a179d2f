<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchText
    Inherits System.Windows.Forms.Form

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
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.btnOK = New AsysExtendControl.AecButton()
        Me.txtString = New AsysExtendControl.AecTextBox()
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
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "×"
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnOK.Location = New System.Drawing.Point(486, 50)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(52, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "確定"
        Me.btnOK.ToolTipText = Nothing
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'txtString
        '
        Me.txtString.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtString.ColumnName = ""
        Me.txtString.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtString.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtString.DBColumn = ""
        Me.txtString.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtString.InitValue = Nothing
        Me.txtString.Location = New System.Drawing.Point(12, 12)
        Me.txtString.Name = "txtString"
        Me.txtString.NotInitialize = False
        Me.txtString.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Non_Text
        Me.txtString.Size = New System.Drawing.Size(500, 25)
        Me.txtString.String_Type = AsysExtendControl.AecTextBox.emStringType.Non
        Me.txtString.TabIndex = 0
        Me.txtString.ToolTipText = Nothing
        '
        'frmSearchText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(550, 85)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtString)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(552, 87)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(552, 87)
        Me.Name = "frmSearchText"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As AsysExtendControl.AecButton
    Friend WithEvents btnOK As AsysExtendControl.AecButton
    Friend WithEvents txtString As AsysExtendControl.AecTextBox
End Class
