<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMentUseFontCheck
    Inherits AsysExtendControl.AefBase

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDir = New AsysExtendControl.AecLabel()
        Me.txtDir = New AsysExtendControl.AecTextBox()
        Me.btnDir = New AsysExtendControl.AecButton()
        Me.chkPattern = New AsysExtendControl.AecCheckBox()
        Me.pbMain = New System.Windows.Forms.ProgressBar()
        Me.btnRun = New AsysExtendControl.AecButton()
        Me.pbSub = New System.Windows.Forms.ProgressBar()
        Me.lblFTF = New AsysExtendControl.AecLabel()
        Me.txtFTF = New AsysExtendControl.AecTextBox()
        Me.btnFTF = New AsysExtendControl.AecButton()
        Me.SuspendLayout()
        '
        'lblDir
        '
        Me.lblDir.AutoSize = True
        Me.lblDir.DBColumn = Nothing
        Me.lblDir.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblDir.Location = New System.Drawing.Point(26, 58)
        Me.lblDir.Name = "lblDir"
        Me.lblDir.Size = New System.Drawing.Size(140, 18)
        Me.lblDir.TabIndex = 0
        Me.lblDir.Text = "対象パターンフォルダ："
        Me.lblDir.ToolTipText = Nothing
        '
        'txtDir
        '
        Me.txtDir.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDir.ColumnName = ""
        Me.txtDir.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDir.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.dtDefault
        Me.txtDir.DBColumn = ""
        Me.txtDir.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDir.InitValue = ""
        Me.txtDir.Location = New System.Drawing.Point(172, 53)
        Me.txtDir.Name = "txtDir"
        Me.txtDir.NotInitialize = False
        Me.txtDir.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NormalInput
        Me.txtDir.Size = New System.Drawing.Size(487, 25)
        Me.txtDir.String_Type = AsysExtendControl.AecTextBox.emStringType.StringDefault
        Me.txtDir.TabIndex = 1
        Me.txtDir.ToolTipText = ""
        '
        'btnDir
        '
        Me.btnDir.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnDir.Location = New System.Drawing.Point(665, 53)
        Me.btnDir.Name = "btnDir"
        Me.btnDir.Size = New System.Drawing.Size(75, 23)
        Me.btnDir.TabIndex = 2
        Me.btnDir.Text = "参照"
        Me.btnDir.ToolTipText = Nothing
        Me.btnDir.UseVisualStyleBackColor = True
        '
        'chkPattern
        '
        Me.chkPattern.AutoSize = True
        Me.chkPattern.Checked = True
        Me.chkPattern.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPattern.DBColumn = ""
        Me.chkPattern.DBValue = ""
        Me.chkPattern.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkPattern.InitValue = False
        Me.chkPattern.Location = New System.Drawing.Point(172, 12)
        Me.chkPattern.Name = "chkPattern"
        Me.chkPattern.Size = New System.Drawing.Size(337, 22)
        Me.chkPattern.TabIndex = 3
        Me.chkPattern.Text = "パターンマスタに登録がないパターンも対象(全ファイル)"
        Me.chkPattern.ToolTipText = ""
        Me.chkPattern.UseVisualStyleBackColor = True
        Me.chkPattern.Visible = False
        '
        'pbMain
        '
        Me.pbMain.Location = New System.Drawing.Point(12, 79)
        Me.pbMain.Name = "pbMain"
        Me.pbMain.Size = New System.Drawing.Size(771, 23)
        Me.pbMain.TabIndex = 4
        Me.pbMain.Visible = False
        '
        'btnRun
        '
        Me.btnRun.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnRun.Location = New System.Drawing.Point(665, 143)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(75, 23)
        Me.btnRun.TabIndex = 6
        Me.btnRun.Text = "実行"
        Me.btnRun.ToolTipText = Nothing
        Me.btnRun.UseVisualStyleBackColor = True
        '
        'pbSub
        '
        Me.pbSub.Location = New System.Drawing.Point(12, 121)
        Me.pbSub.Name = "pbSub"
        Me.pbSub.Size = New System.Drawing.Size(771, 23)
        Me.pbSub.TabIndex = 6
        Me.pbSub.Visible = False
        '
        'lblFTF
        '
        Me.lblFTF.AutoSize = True
        Me.lblFTF.DBColumn = Nothing
        Me.lblFTF.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblFTF.Location = New System.Drawing.Point(26, 100)
        Me.lblFTF.Name = "lblFTF"
        Me.lblFTF.Size = New System.Drawing.Size(140, 18)
        Me.lblFTF.TabIndex = 3
        Me.lblFTF.Text = "対象フォントファイル："
        Me.lblFTF.ToolTipText = Nothing
        '
        'txtFTF
        '
        Me.txtFTF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFTF.ColumnName = ""
        Me.txtFTF.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtFTF.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.dtDefault
        Me.txtFTF.DBColumn = ""
        Me.txtFTF.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtFTF.InitValue = ""
        Me.txtFTF.Location = New System.Drawing.Point(172, 98)
        Me.txtFTF.Name = "txtFTF"
        Me.txtFTF.NotInitialize = False
        Me.txtFTF.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NormalInput
        Me.txtFTF.Size = New System.Drawing.Size(487, 25)
        Me.txtFTF.String_Type = AsysExtendControl.AecTextBox.emStringType.StringDefault
        Me.txtFTF.TabIndex = 4
        Me.txtFTF.ToolTipText = ""
        '
        'btnFTF
        '
        Me.btnFTF.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnFTF.Location = New System.Drawing.Point(665, 98)
        Me.btnFTF.Name = "btnFTF"
        Me.btnFTF.Size = New System.Drawing.Size(75, 23)
        Me.btnFTF.TabIndex = 5
        Me.btnFTF.Text = "参照"
        Me.btnFTF.ToolTipText = Nothing
        Me.btnFTF.UseVisualStyleBackColor = True
        '
        'frmMentUseFontCheck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(795, 192)
        Me.Controls.Add(Me.btnFTF)
        Me.Controls.Add(Me.txtFTF)
        Me.Controls.Add(Me.lblFTF)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.chkPattern)
        Me.Controls.Add(Me.btnDir)
        Me.Controls.Add(Me.txtDir)
        Me.Controls.Add(Me.lblDir)
        Me.Controls.Add(Me.pbMain)
        Me.Controls.Add(Me.pbSub)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMentUseFontCheck"
        Me.Text = "使用フォントチェックツール"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblDir As AsysExtendControl.AecLabel
    Friend WithEvents txtDir As AsysExtendControl.AecTextBox
    Friend WithEvents btnDir As AsysExtendControl.AecButton
    Friend WithEvents chkPattern As AsysExtendControl.AecCheckBox
    Friend WithEvents pbMain As System.Windows.Forms.ProgressBar
    Friend WithEvents btnRun As AsysExtendControl.AecButton
    Friend WithEvents pbSub As System.Windows.Forms.ProgressBar
    Friend WithEvents lblFTF As AsysExtendControl.AecLabel
    Friend WithEvents txtFTF As AsysExtendControl.AecTextBox
    Friend WithEvents btnFTF As AsysExtendControl.AecButton
End Class
