<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreviewAcrobat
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPreviewAcrobat))
        Me.apUra = New AxAcroPDFLib.AxAcroPDF()
        Me.apOmote = New AxAcroPDFLib.AxAcroPDF()
        CType(Me.apUra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.apOmote, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'apUra
        '
        Me.apUra.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.apUra.Enabled = True
        Me.apUra.Location = New System.Drawing.Point(604, 126)
        Me.apUra.Name = "apUra"
        Me.apUra.OcxState = CType(resources.GetObject("apUra.OcxState"), System.Windows.Forms.AxHost.State)
        Me.apUra.Size = New System.Drawing.Size(550, 550)
        Me.apUra.TabIndex = 37
        '
        'apOmote
        '
        Me.apOmote.Enabled = True
        Me.apOmote.Location = New System.Drawing.Point(18, 126)
        Me.apOmote.Name = "apOmote"
        Me.apOmote.OcxState = CType(resources.GetObject("apOmote.OcxState"), System.Windows.Forms.AxHost.State)
        Me.apOmote.Size = New System.Drawing.Size(550, 550)
        Me.apOmote.TabIndex = 36
        '
        'frmPreviewAcrobat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1176, 805)
        Me.Controls.Add(Me.apUra)
        Me.Controls.Add(Me.apOmote)
        Me.Name = "frmPreviewAcrobat"
        Me.Controls.SetChildIndex(Me.apOmote, 0)
        Me.Controls.SetChildIndex(Me.apUra, 0)
        CType(Me.apUra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.apOmote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents apUra As AxAcroPDFLib.AxAcroPDF
    Friend WithEvents apOmote As AxAcroPDFLib.AxAcroPDF

End Class
