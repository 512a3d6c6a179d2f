<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenteMenu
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
        Me.btnEncDec = New AsysExtendControl.AecButton()
        Me.btnLicense = New AsysExtendControl.AecButton()
        Me.btnMentenance = New AsysExtendControl.AecButton()
        Me.btnAutoCheck = New AsysExtendControl.AecButton()
        Me.btnGrep = New AsysExtendControl.AecButton()
        Me.btnImageCheck = New AsysExtendControl.AecButton()
        Me.btnMakeGaijiImage = New AsysExtendControl.AecButton()
        Me.btnChangeFontSize = New AsysExtendControl.AecButton()
        Me.btnFontCheckWeb = New AsysExtendControl.AecButton()
        Me.btnUserFontCheck = New AsysExtendControl.AecButton()
        Me.btnQRGet = New AsysExtendControl.AecButton()
        Me.SuspendLayout()
        '
        'btnEncDec
        '
        Me.btnEncDec.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnEncDec.Location = New System.Drawing.Point(27, 41)
        Me.btnEncDec.Name = "btnEncDec"
        Me.btnEncDec.Size = New System.Drawing.Size(171, 23)
        Me.btnEncDec.TabIndex = 2
        Me.btnEncDec.Text = "エンコード・デコード"
        Me.btnEncDec.ToolTipText = ""
        Me.btnEncDec.UseVisualStyleBackColor = True
        '
        'btnLicense
        '
        Me.btnLicense.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnLicense.Location = New System.Drawing.Point(27, 12)
        Me.btnLicense.Name = "btnLicense"
        Me.btnLicense.Size = New System.Drawing.Size(171, 23)
        Me.btnLicense.TabIndex = 1
        Me.btnLicense.Text = "ライセンス認証"
        Me.btnLicense.ToolTipText = ""
        Me.btnLicense.UseVisualStyleBackColor = True
        '
        'btnMentenance
        '
        Me.btnMentenance.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnMentenance.Location = New System.Drawing.Point(27, 70)
        Me.btnMentenance.Name = "btnMentenance"
        Me.btnMentenance.Size = New System.Drawing.Size(171, 23)
        Me.btnMentenance.TabIndex = 3
        Me.btnMentenance.Text = "メンテナンス"
        Me.btnMentenance.ToolTipText = ""
        Me.btnMentenance.UseVisualStyleBackColor = True
        '
        'btnAutoCheck
        '
        Me.btnAutoCheck.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnAutoCheck.Location = New System.Drawing.Point(27, 128)
        Me.btnAutoCheck.Name = "btnAutoCheck"
        Me.btnAutoCheck.Size = New System.Drawing.Size(171, 23)
        Me.btnAutoCheck.TabIndex = 5
        Me.btnAutoCheck.Text = "組版検証"
        Me.btnAutoCheck.ToolTipText = ""
        Me.btnAutoCheck.UseVisualStyleBackColor = True
        '
        'btnGrep
        '
        Me.btnGrep.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnGrep.Location = New System.Drawing.Point(27, 99)
        Me.btnGrep.Name = "btnGrep"
        Me.btnGrep.Size = New System.Drawing.Size(171, 23)
        Me.btnGrep.TabIndex = 4
        Me.btnGrep.Text = "GrepTool"
        Me.btnGrep.ToolTipText = ""
        Me.btnGrep.UseVisualStyleBackColor = True
        '
        'btnImageCheck
        '
        Me.btnImageCheck.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnImageCheck.Location = New System.Drawing.Point(27, 157)
        Me.btnImageCheck.Name = "btnImageCheck"
        Me.btnImageCheck.Size = New System.Drawing.Size(171, 23)
        Me.btnImageCheck.TabIndex = 6
        Me.btnImageCheck.Text = "画像検証"
        Me.btnImageCheck.ToolTipText = ""
        Me.btnImageCheck.UseVisualStyleBackColor = True
        '
        'btnMakeGaijiImage
        '
        Me.btnMakeGaijiImage.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnMakeGaijiImage.Location = New System.Drawing.Point(27, 215)
        Me.btnMakeGaijiImage.Name = "btnMakeGaijiImage"
        Me.btnMakeGaijiImage.Size = New System.Drawing.Size(171, 23)
        Me.btnMakeGaijiImage.TabIndex = 8
        Me.btnMakeGaijiImage.Text = "外字画像作成"
        Me.btnMakeGaijiImage.ToolTipText = ""
        Me.btnMakeGaijiImage.UseVisualStyleBackColor = True
        '
        'btnChangeFontSize
        '
        Me.btnChangeFontSize.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnChangeFontSize.Location = New System.Drawing.Point(27, 186)
        Me.btnChangeFontSize.Name = "btnChangeFontSize"
        Me.btnChangeFontSize.Size = New System.Drawing.Size(171, 23)
        Me.btnChangeFontSize.TabIndex = 7
        Me.btnChangeFontSize.Text = "フォント倍率変更"
        Me.btnChangeFontSize.ToolTipText = ""
        Me.btnChangeFontSize.UseVisualStyleBackColor = True
        '
        'btnFontCheckWeb
        '
        Me.btnFontCheckWeb.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnFontCheckWeb.Location = New System.Drawing.Point(27, 244)
        Me.btnFontCheckWeb.Name = "btnFontCheckWeb"
        Me.btnFontCheckWeb.Size = New System.Drawing.Size(171, 23)
        Me.btnFontCheckWeb.TabIndex = 9
        Me.btnFontCheckWeb.Text = "フォント検証(WEB用)"
        Me.btnFontCheckWeb.ToolTipText = ""
        Me.btnFontCheckWeb.UseVisualStyleBackColor = True
        '
        'btnUserFontCheck
        '
        Me.btnUserFontCheck.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnUserFontCheck.Location = New System.Drawing.Point(27, 273)
        Me.btnUserFontCheck.Name = "btnUserFontCheck"
        Me.btnUserFontCheck.Size = New System.Drawing.Size(171, 23)
        Me.btnUserFontCheck.TabIndex = 10
        Me.btnUserFontCheck.Text = "使用フォント取得"
        Me.btnUserFontCheck.ToolTipText = ""
        Me.btnUserFontCheck.UseVisualStyleBackColor = True
        '
        'btnQRGet
        '
        Me.btnQRGet.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnQRGet.Location = New System.Drawing.Point(27, 302)
        Me.btnQRGet.Name = "btnQRGet"
        Me.btnQRGet.Size = New System.Drawing.Size(171, 23)
        Me.btnQRGet.TabIndex = 11
        Me.btnQRGet.Text = "V3QRコードコンバート"
        Me.btnQRGet.ToolTipText = ""
        Me.btnQRGet.UseVisualStyleBackColor = True
        '
        'frmMenteMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(221, 338)
        Me.Controls.Add(Me.btnQRGet)
        Me.Controls.Add(Me.btnUserFontCheck)
        Me.Controls.Add(Me.btnFontCheckWeb)
        Me.Controls.Add(Me.btnChangeFontSize)
        Me.Controls.Add(Me.btnMakeGaijiImage)
        Me.Controls.Add(Me.btnImageCheck)
        Me.Controls.Add(Me.btnGrep)
        Me.Controls.Add(Me.btnAutoCheck)
        Me.Controls.Add(Me.btnMentenance)
        Me.Controls.Add(Me.btnLicense)
        Me.Controls.Add(Me.btnEncDec)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMenteMenu"
        Me.Text = "メンテナンスモード"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnEncDec As AsysExtendControl.AecButton
    Friend WithEvents btnLicense As AsysExtendControl.AecButton
    Friend WithEvents btnMentenance As AsysExtendControl.AecButton
    Friend WithEvents btnAutoCheck As AsysExtendControl.AecButton
    Friend WithEvents btnGrep As AsysExtendControl.AecButton
    Friend WithEvents btnImageCheck As AsysExtendControl.AecButton
    Friend WithEvents btnMakeGaijiImage As AsysExtendControl.AecButton
    Friend WithEvents btnChangeFontSize As AsysExtendControl.AecButton
    Friend WithEvents btnFontCheckWeb As AsysExtendControl.AecButton
    Friend WithEvents btnUserFontCheck As AsysExtendControl.AecButton
    Friend WithEvents btnQRGet As AsysExtendControl.AecButton
End Class
