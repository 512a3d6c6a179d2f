<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMenteV3QRConvert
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
        Me.AecbtnV3QRDir = New AsysExtendControl.AecButton()
        Me.AeclblV3QRDir = New AsysExtendControl.AecLabel()
        Me.AectxtV3QRDir = New AsysExtendControl.AecTextBox()
        Me.AecbtnSQL = New AsysExtendControl.AecButton()
        Me.AeclblSQL = New AsysExtendControl.AecLabel()
        Me.AectxtSQL = New AsysExtendControl.AecTextBox()
        Me.AecLabel2 = New AsysExtendControl.AecLabel()
        Me.AebtnEnd = New AsysExtendControl.AecButton()
        Me.AecbtnRun = New AsysExtendControl.AecButton()
        Me.AecLabel1 = New AsysExtendControl.AecLabel()
        Me.SuspendLayout
        '
        'AecbtnV3QRDir
        '
        Me.AecbtnV3QRDir.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.AecbtnV3QRDir.Location = New System.Drawing.Point(664, 14)
        Me.AecbtnV3QRDir.Name = "AecbtnV3QRDir"
        Me.AecbtnV3QRDir.Size = New System.Drawing.Size(52, 23)
        Me.AecbtnV3QRDir.TabIndex = 2
        Me.AecbtnV3QRDir.Text = "参照"
        Me.AecbtnV3QRDir.ToolTipText = ""
        Me.AecbtnV3QRDir.UseVisualStyleBackColor = true
        '
        'AeclblV3QRDir
        '
        Me.AeclblV3QRDir.AutoSize = true
        Me.AeclblV3QRDir.DBColumn = Nothing
        Me.AeclblV3QRDir.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.AeclblV3QRDir.Location = New System.Drawing.Point(28, 14)
        Me.AeclblV3QRDir.Name = "AeclblV3QRDir"
        Me.AeclblV3QRDir.Size = New System.Drawing.Size(100, 18)
        Me.AeclblV3QRDir.TabIndex = 0
        Me.AeclblV3QRDir.Text = "V3QRフォルダ："
        Me.AeclblV3QRDir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AeclblV3QRDir.ToolTipText = ""
        '
        'AectxtV3QRDir
        '
        Me.AectxtV3QRDir.BackColor = System.Drawing.Color.White
        Me.AectxtV3QRDir.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AectxtV3QRDir.ColumnName = ""
        Me.AectxtV3QRDir.CustomBorderColor = System.Drawing.Color.LightGray
        Me.AectxtV3QRDir.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.NONE
        Me.AectxtV3QRDir.DBColumn = ""
        Me.AectxtV3QRDir.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.AectxtV3QRDir.InitValue = Nothing
        Me.AectxtV3QRDir.Location = New System.Drawing.Point(129, 12)
        Me.AectxtV3QRDir.Name = "AectxtV3QRDir"
        Me.AectxtV3QRDir.NotInitialize = false
        Me.AectxtV3QRDir.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NONE
        Me.AectxtV3QRDir.Size = New System.Drawing.Size(529, 25)
        Me.AectxtV3QRDir.String_Type = AsysExtendControl.AecTextBox.emStringType.NONE
        Me.AectxtV3QRDir.TabIndex = 1
        Me.AectxtV3QRDir.ToolTipText = Nothing
        '
        'AecbtnSQL
        '
        Me.AecbtnSQL.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.AecbtnSQL.Location = New System.Drawing.Point(664, 76)
        Me.AecbtnSQL.Name = "AecbtnSQL"
        Me.AecbtnSQL.Size = New System.Drawing.Size(52, 23)
        Me.AecbtnSQL.TabIndex = 6
        Me.AecbtnSQL.Text = "参照"
        Me.AecbtnSQL.ToolTipText = ""
        Me.AecbtnSQL.UseVisualStyleBackColor = true
        '
        'AeclblSQL
        '
        Me.AeclblSQL.AutoSize = true
        Me.AeclblSQL.DBColumn = Nothing
        Me.AeclblSQL.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.AeclblSQL.Location = New System.Drawing.Point(12, 76)
        Me.AeclblSQL.Name = "AeclblSQL"
        Me.AeclblSQL.Size = New System.Drawing.Size(116, 18)
        Me.AeclblSQL.TabIndex = 4
        Me.AeclblSQL.Text = "更新用SQL出力先："
        Me.AeclblSQL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AeclblSQL.ToolTipText = ""
        '
        'AectxtSQL
        '
        Me.AectxtSQL.BackColor = System.Drawing.Color.White
        Me.AectxtSQL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AectxtSQL.ColumnName = ""
        Me.AectxtSQL.CustomBorderColor = System.Drawing.Color.LightGray
        Me.AectxtSQL.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.NONE
        Me.AectxtSQL.DBColumn = ""
        Me.AectxtSQL.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.AectxtSQL.InitValue = Nothing
        Me.AectxtSQL.Location = New System.Drawing.Point(129, 74)
        Me.AectxtSQL.Name = "AectxtSQL"
        Me.AectxtSQL.NotInitialize = false
        Me.AectxtSQL.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NONE
        Me.AectxtSQL.Size = New System.Drawing.Size(529, 25)
        Me.AectxtSQL.String_Type = AsysExtendControl.AecTextBox.emStringType.NONE
        Me.AectxtSQL.TabIndex = 5
        Me.AectxtSQL.ToolTipText = Nothing
        '
        'AecLabel2
        '
        Me.AecLabel2.DBColumn = Nothing
        Me.AecLabel2.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.AecLabel2.Location = New System.Drawing.Point(288, 40)
        Me.AecLabel2.Name = "AecLabel2"
        Me.AecLabel2.Size = New System.Drawing.Size(100, 31)
        Me.AecLabel2.TabIndex = 3
        Me.AecLabel2.Text = "↓"
        Me.AecLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.AecLabel2.ToolTipText = ""
        '
        'AebtnEnd
        '
        Me.AebtnEnd.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.AebtnEnd.Location = New System.Drawing.Point(664, 124)
        Me.AebtnEnd.Name = "AebtnEnd"
        Me.AebtnEnd.Size = New System.Drawing.Size(52, 23)
        Me.AebtnEnd.TabIndex = 8
        Me.AebtnEnd.Text = "終了"
        Me.AebtnEnd.ToolTipText = ""
        Me.AebtnEnd.UseVisualStyleBackColor = true
        '
        'AecbtnRun
        '
        Me.AecbtnRun.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.AecbtnRun.Location = New System.Drawing.Point(596, 124)
        Me.AecbtnRun.Name = "AecbtnRun"
        Me.AecbtnRun.Size = New System.Drawing.Size(52, 23)
        Me.AecbtnRun.TabIndex = 7
        Me.AecbtnRun.Text = "開始"
        Me.AecbtnRun.ToolTipText = ""
        Me.AecbtnRun.UseVisualStyleBackColor = true
        '
        'AecLabel1
        '
        Me.AecLabel1.DBColumn = Nothing
        Me.AecLabel1.Font = New System.Drawing.Font("メイリオ", 9!)
        Me.AecLabel1.ForeColor = System.Drawing.Color.Red
        Me.AecLabel1.Location = New System.Drawing.Point(12, 112)
        Me.AecLabel1.Name = "AecLabel1"
        Me.AecLabel1.Size = New System.Drawing.Size(565, 38)
        Me.AecLabel1.TabIndex = 9
        Me.AecLabel1.Text = "※V3とV5でQRコードに互換性がないので取り敢えず、コンバータとしては簡易的コンバートしか行わないので注意"
        Me.AecLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AecLabel1.ToolTipText = ""
        '
        'frmMenteV3QRConvert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 12!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(744, 159)
        Me.Controls.Add(Me.AecLabel1)
        Me.Controls.Add(Me.AecbtnRun)
        Me.Controls.Add(Me.AebtnEnd)
        Me.Controls.Add(Me.AecLabel2)
        Me.Controls.Add(Me.AecbtnSQL)
        Me.Controls.Add(Me.AeclblSQL)
        Me.Controls.Add(Me.AectxtSQL)
        Me.Controls.Add(Me.AecbtnV3QRDir)
        Me.Controls.Add(Me.AeclblV3QRDir)
        Me.Controls.Add(Me.AectxtV3QRDir)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmMenteV3QRConvert"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "■V3用QRのXMLからV5用パターンマスタ更新用SQL生成"
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents AecbtnV3QRDir As AsysExtendControl.AecButton
    Friend WithEvents AeclblV3QRDir As AsysExtendControl.AecLabel
    Friend WithEvents AectxtV3QRDir As AsysExtendControl.AecTextBox
    Friend WithEvents AecbtnSQL As AsysExtendControl.AecButton
    Friend WithEvents AeclblSQL As AsysExtendControl.AecLabel
    Friend WithEvents AectxtSQL As AsysExtendControl.AecTextBox
    Friend WithEvents AecLabel2 As AsysExtendControl.AecLabel
    Friend WithEvents AebtnEnd As AsysExtendControl.AecButton
    Friend WithEvents AecbtnRun As AsysExtendControl.AecButton
    Friend WithEvents AecLabel1 As AsysExtendControl.AecLabel
End Class
