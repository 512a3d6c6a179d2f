<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreviewJPG
    Inherits BizCardPro.frmPreviewBase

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
        Me.pic_ura = New System.Windows.Forms.PictureBox()
        Me.pic_omote = New System.Windows.Forms.PictureBox()
        CType(Me.pic_ura, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_omote, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pic_ura
        '
        Me.pic_ura.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_ura.Location = New System.Drawing.Point(605, 126)
        Me.pic_ura.Name = "pic_ura"
        Me.pic_ura.Size = New System.Drawing.Size(550, 550)
        Me.pic_ura.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_ura.TabIndex = 42
        Me.pic_ura.TabStop = False
        Me.pic_ura.WaitOnLoad = True
        '
        'pic_omote
        '
        Me.pic_omote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_omote.Location = New System.Drawing.Point(17, 126)
        Me.pic_omote.Name = "pic_omote"
        Me.pic_omote.Size = New System.Drawing.Size(550, 550)
        Me.pic_omote.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_omote.TabIndex = 41
        Me.pic_omote.TabStop = False
        Me.pic_omote.WaitOnLoad = True
        '
        'frmPreviewJPG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1176, 805)
        Me.Controls.Add(Me.pic_ura)
        Me.Controls.Add(Me.pic_omote)
        Me.Name = "frmPreviewJPG"
        Me.Controls.SetChildIndex(Me.pic_omote, 0)
        Me.Controls.SetChildIndex(Me.pic_ura, 0)
        CType(Me.pic_ura, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_omote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pic_ura As PictureBox
    Friend WithEvents pic_omote As PictureBox
End Class
