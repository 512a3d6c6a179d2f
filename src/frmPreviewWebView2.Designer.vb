<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreviewWebView2
    Inherits BizCardPro.frmPreviewBase

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.wv2_omote = New Microsoft.Web.WebView2.WinForms.WebView2()
        Me.wv2_ura = New Microsoft.Web.WebView2.WinForms.WebView2()
        CType(Me.wv2_omote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.wv2_ura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'wv2_omote
        '
        Me.wv2_omote.AllowExternalDrop = True
        Me.wv2_omote.CreationProperties = Nothing
        Me.wv2_omote.DefaultBackgroundColor = System.Drawing.Color.White
        Me.wv2_omote.Location = New System.Drawing.Point(17, 126)
        Me.wv2_omote.Name = "wv2_omote"
        Me.wv2_omote.Size = New System.Drawing.Size(550, 550)
        Me.wv2_omote.TabIndex = 38
        Me.wv2_omote.ZoomFactor = 1.0R
        '
        'wv2_ura
        '
        Me.wv2_ura.AllowExternalDrop = True
        Me.wv2_ura.CreationProperties = Nothing
        Me.wv2_ura.DefaultBackgroundColor = System.Drawing.Color.White
        Me.wv2_ura.Location = New System.Drawing.Point(605, 126)
        Me.wv2_ura.Name = "wv2_ura"
        Me.wv2_ura.Size = New System.Drawing.Size(550, 550)
        Me.wv2_ura.TabIndex = 39
        Me.wv2_ura.ZoomFactor = 1.0R
        '
        'frmPreviewWebView2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1176, 805)
        Me.Controls.Add(Me.wv2_ura)
        Me.Controls.Add(Me.wv2_omote)
        Me.Name = "frmPreviewWebView2"
        Me.Controls.SetChildIndex(Me.wv2_omote, 0)
        Me.Controls.SetChildIndex(Me.wv2_ura, 0)
        CType(Me.wv2_omote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.wv2_ura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents wv2_omote As Microsoft.Web.WebView2.WinForms.WebView2
    Friend WithEvents wv2_ura As Microsoft.Web.WebView2.WinForms.WebView2
End Class
