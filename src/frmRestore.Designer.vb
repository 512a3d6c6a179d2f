<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRestore
    Inherits ZendaroExtendControl.AefBase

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
        Me.txtRestore = New ZendaroExtendControl.AecTextBox()
        Me.btnRefRestore = New ZendaroExtendControl.AecButton()
        Me.lblLisence = New ZendaroExtendControl.AecLabel()
        Me.btnCancel = New ZendaroExtendControl.AecButton()
        Me.btnOK = New ZendaroExtendControl.AecButton()
        Me.SuspendLayout()
        '
        'txtRestore
        '
        Me.txtRestore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRestore.ColumnName = ""
        Me.txtRestore.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtRestore.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.Not
        Me.txtRestore.DBColumn = ""
        Me.txtRestore.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtRestore.InitValue = ""
        Me.txtRestore.Location = New System.Drawing.Point(23, 44)
        Me.txtRestore.Name = "txtRestore"
        Me.txtRestore.NotInitialize = False
        Me.txtRestore.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.Enabled
        Me.txtRestore.Size = New System.Drawing.Size(490, 25)
        Me.txtRestore.String_Type = ZendaroExtendControl.AecTextBox.emStringType.NO_LIMITATION
        Me.txtRestore.TabIndex = 0
        Me.txtRestore.ToolTipText = ""
        '
        'btnRefRestore
        '
        Me.btnRefRestore.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnRefRestore.Location = New System.Drawing.Point(519, 44)
        Me.btnRefRestore.Name = "btnRefRestore"
        Me.btnRefRestore.Size = New System.Drawing.Size(52, 23)
        Me.btnRefRestore.TabIndex = 12
        Me.btnRefRestore.Text = "参照"
        Me.btnRefRestore.ToolTipText = Nothing
        Me.btnRefRestore.UseVisualStyleBackColor = True
        '
        'lblLisence
        '
        Me.lblLisence.AutoSize = True
        Me.lblLisence.DBColumn = Nothing
        Me.lblLisence.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLisence.Location = New System.Drawing.Point(20, 23)
        Me.lblLisence.Name = "lblLisence"
        Me.lblLisence.Size = New System.Drawing.Size(320, 18)
        Me.lblLisence.TabIndex = 13
        Me.lblLisence.Text = "リストアするバックアップファイルを指定してください。"
        Me.lblLisence.ToolTipText = Nothing
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnCancel.Location = New System.Drawing.Point(480, 85)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(91, 23)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.ToolTipText = Nothing
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnOK.Location = New System.Drawing.Point(399, 85)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 14
        Me.btnOK.Text = "OK"
        Me.btnOK.ToolTipText = Nothing
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmRestore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(592, 128)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblLisence)
        Me.Controls.Add(Me.btnRefRestore)
        Me.Controls.Add(Me.txtRestore)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRestore"
        Me.Text = "リストア"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtRestore As ZendaroExtendControl.AecTextBox
    Friend WithEvents btnRefRestore As ZendaroExtendControl.AecButton
    Friend WithEvents lblLisence As ZendaroExtendControl.AecLabel
    Friend WithEvents btnCancel As ZendaroExtendControl.AecButton
    Friend WithEvents btnOK As ZendaroExtendControl.AecButton
End Class
