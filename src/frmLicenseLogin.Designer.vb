<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicenseLogin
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
        Me.lblUser = New AsysExtendControl.AecLabel()
        Me.txtUser = New AsysExtendControl.AecTextBox()
        Me.lblPassword = New AsysExtendControl.AecLabel()
        Me.txtPassword = New AsysExtendControl.AecTextBox()
        Me.btnLogin = New AsysExtendControl.AecButton()
        Me.btnClose = New AsysExtendControl.AecButton()
        Me.SuspendLayout()
        '
        'lblUser
        '
        Me.lblUser.AutoSize = True
        Me.lblUser.DBColumn = Nothing
        Me.lblUser.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblUser.Location = New System.Drawing.Point(20, 23)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(56, 18)
        Me.lblUser.TabIndex = 0
        Me.lblUser.Text = "ユーザー"
        Me.lblUser.ToolTipText = Nothing
        '
        'txtUser
        '
        Me.txtUser.BackColor = System.Drawing.Color.White
        Me.txtUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUser.ColumnName = ""
        Me.txtUser.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtUser.DBColumn = ""
        Me.txtUser.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtUser.InitValue = Nothing
        Me.txtUser.Location = New System.Drawing.Point(100, 20)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.NotInitialize = False
        Me.txtUser.Size = New System.Drawing.Size(180, 25)
        Me.txtUser.TabIndex = 1
        Me.txtUser.ToolTipText = Nothing
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.DBColumn = Nothing
        Me.lblPassword.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblPassword.Location = New System.Drawing.Point(20, 57)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(68, 18)
        Me.lblPassword.TabIndex = 2
        Me.lblPassword.Text = "パスワード"
        Me.lblPassword.ToolTipText = Nothing
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.Color.White
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.ColumnName = ""
        Me.txtPassword.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPassword.DBColumn = ""
        Me.txtPassword.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPassword.InitValue = Nothing
        Me.txtPassword.Location = New System.Drawing.Point(100, 54)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.NotInitialize = False
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(180, 25)
        Me.txtPassword.TabIndex = 3
        Me.txtPassword.ToolTipText = Nothing
        '
        'btnLogin
        '
        Me.btnLogin.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnLogin.Location = New System.Drawing.Point(124, 95)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(75, 23)
        Me.btnLogin.TabIndex = 4
        Me.btnLogin.Text = "ログイン"
        Me.btnLogin.ToolTipText = Nothing
        Me.btnLogin.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnClose.Location = New System.Drawing.Point(205, 95)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "閉じる"
        Me.btnClose.ToolTipText = Nothing
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmLicenseLogin
        '
        Me.AcceptButton = Me.btnLogin
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(304, 136)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnLogin)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.lblUser)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLicenseLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ライセンス認証"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblUser As AsysExtendControl.AecLabel
    Friend WithEvents txtUser As AsysExtendControl.AecTextBox
    Friend WithEvents lblPassword As AsysExtendControl.AecLabel
    Friend WithEvents txtPassword As AsysExtendControl.AecTextBox
    Friend WithEvents btnLogin As AsysExtendControl.AecButton
    Friend WithEvents btnClose As AsysExtendControl.AecButton
End Class
