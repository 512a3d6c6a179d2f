<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMatch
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
        Me.gbMatch1 = New AsysExtendControl.AecGroupBox()
        Me.rbPerfect = New AsysExtendControl.AecRadioButton()
        Me.rbPartial = New AsysExtendControl.AecRadioButton()
        Me.btnOK = New AsysExtendControl.AecButton()
        Me.gbMatch1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbMatch1
        '
        Me.gbMatch1.Controls.Add(Me.rbPerfect)
        Me.gbMatch1.Controls.Add(Me.rbPartial)
        Me.gbMatch1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbMatch1.Location = New System.Drawing.Point(12, 2)
        Me.gbMatch1.Name = "gbMatch1"
        Me.gbMatch1.Size = New System.Drawing.Size(161, 34)
        Me.gbMatch1.TabIndex = 60
        Me.gbMatch1.TabStop = False
        Me.gbMatch1.ToolTipText = Nothing
        '
        'rbPerfect
        '
        Me.rbPerfect.AutoSize = True
        Me.rbPerfect.DBColumn = "lMatch1"
        Me.rbPerfect.DBValue = "1"
        Me.rbPerfect.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbPerfect.InitValue = False
        Me.rbPerfect.Location = New System.Drawing.Point(82, 10)
        Me.rbPerfect.Name = "rbPerfect"
        Me.rbPerfect.NotInitialize = False
        Me.rbPerfect.Size = New System.Drawing.Size(74, 22)
        Me.rbPerfect.TabIndex = 1
        Me.rbPerfect.TabStop = True
        Me.rbPerfect.Text = "完全一致"
        Me.rbPerfect.ToolTipText = ""
        Me.rbPerfect.UseVisualStyleBackColor = True
        '
        'rbPartial
        '
        Me.rbPartial.AutoSize = True
        Me.rbPartial.Checked = True
        Me.rbPartial.DBColumn = "lMatch1"
        Me.rbPartial.DBValue = "0"
        Me.rbPartial.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbPartial.InitValue = True
        Me.rbPartial.Location = New System.Drawing.Point(6, 10)
        Me.rbPartial.Name = "rbPartial"
        Me.rbPartial.NotInitialize = False
        Me.rbPartial.Size = New System.Drawing.Size(74, 22)
        Me.rbPartial.TabIndex = 0
        Me.rbPartial.TabStop = True
        Me.rbPartial.Text = "部分一致"
        Me.rbPartial.ToolTipText = ""
        Me.rbPartial.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnOK.Location = New System.Drawing.Point(121, 40)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(52, 23)
        Me.btnOK.TabIndex = 61
        Me.btnOK.Text = "確定"
        Me.btnOK.ToolTipText = Nothing
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmMatch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(189, 69)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.gbMatch1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMatch"
        Me.ShowInTaskbar = False
        Me.Text = "一致条件"
        Me.gbMatch1.ResumeLayout(False)
        Me.gbMatch1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbMatch1 As AsysExtendControl.AecGroupBox
    Friend WithEvents rbPerfect As AsysExtendControl.AecRadioButton
    Friend WithEvents rbPartial As AsysExtendControl.AecRadioButton
    Friend WithEvents btnOK As AsysExtendControl.AecButton
End Class
