<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAutoVerification
    Inherits AsysExtendControl.AefBase

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.btnOutput = New AsysExtendControl.AecButton()
        Me.txtFolder = New AsysExtendControl.AecTextBox()
        Me.btnReference = New AsysExtendControl.AecButton()
        Me.lblBCPV5_SJIS = New AsysExtendControl.AecLabel()
        Me.progBar = New System.Windows.Forms.ProgressBar()
        Me.rbOption1 = New AsysExtendControl.AecRadioButton()
        Me.rbOption2 = New AsysExtendControl.AecRadioButton()
        Me.lblProgress = New AsysExtendControl.AecLabel()
        Me.SuspendLayout()
        '
        'btnOutput
        '
        Me.btnOutput.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnOutput.Location = New System.Drawing.Point(677, 144)
        Me.btnOutput.Name = "btnOutput"
        Me.btnOutput.Size = New System.Drawing.Size(52, 23)
        Me.btnOutput.TabIndex = 7
        Me.btnOutput.Text = "出力"
        Me.btnOutput.ToolTipText = Nothing
        Me.btnOutput.UseVisualStyleBackColor = True
        '
        'txtFolder
        '
        Me.txtFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFolder.ColumnName = ""
        Me.txtFolder.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtFolder.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Ignore
        Me.txtFolder.DBColumn = "sNameSei"
        Me.txtFolder.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtFolder.InitValue = Nothing
        Me.txtFolder.Location = New System.Drawing.Point(28, 113)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.NotInitialize = False
        Me.txtFolder.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Ignore
        Me.txtFolder.Size = New System.Drawing.Size(643, 25)
        Me.txtFolder.String_Type = AsysExtendControl.AecTextBox.emStringType.Ignore
        Me.txtFolder.TabIndex = 32
        Me.txtFolder.ToolTipText = Nothing
        '
        'btnReference
        '
        Me.btnReference.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReference.Location = New System.Drawing.Point(677, 113)
        Me.btnReference.Name = "btnReference"
        Me.btnReference.Size = New System.Drawing.Size(52, 23)
        Me.btnReference.TabIndex = 34
        Me.btnReference.Text = "参照"
        Me.btnReference.ToolTipText = Nothing
        Me.btnReference.UseVisualStyleBackColor = True
        '
        'lblBCPV5_SJIS
        '
        Me.lblBCPV5_SJIS.AutoSize = True
        Me.lblBCPV5_SJIS.DBColumn = Nothing
        Me.lblBCPV5_SJIS.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblBCPV5_SJIS.Location = New System.Drawing.Point(25, 92)
        Me.lblBCPV5_SJIS.Name = "lblBCPV5_SJIS"
        Me.lblBCPV5_SJIS.Size = New System.Drawing.Size(104, 18)
        Me.lblBCPV5_SJIS.TabIndex = 36
        Me.lblBCPV5_SJIS.Text = "組版結果出力パス"
        Me.lblBCPV5_SJIS.ToolTipText = Nothing
        '
        'progBar
        '
        Me.progBar.Location = New System.Drawing.Point(28, 144)
        Me.progBar.Name = "progBar"
        Me.progBar.Size = New System.Drawing.Size(643, 23)
        Me.progBar.TabIndex = 37
        Me.progBar.Visible = False
        '
        'rbOption1
        '
        Me.rbOption1.Checked = True
        Me.rbOption1.DBColumn = ""
        Me.rbOption1.DBValue = Nothing
        Me.rbOption1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbOption1.InitValue = True
        Me.rbOption1.Location = New System.Drawing.Point(28, 26)
        Me.rbOption1.Name = "rbOption1"
        Me.rbOption1.NotInitialize = True
        Me.rbOption1.Size = New System.Drawing.Size(126, 28)
        Me.rbOption1.TabIndex = 38
        Me.rbOption1.TabStop = True
        Me.rbOption1.Text = "全パターン出力"
        Me.rbOption1.ToolTipText = Nothing
        Me.rbOption1.UseVisualStyleBackColor = True
        '
        'rbOption2
        '
        Me.rbOption2.DBColumn = ""
        Me.rbOption2.DBValue = Nothing
        Me.rbOption2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbOption2.InitValue = True
        Me.rbOption2.Location = New System.Drawing.Point(28, 51)
        Me.rbOption2.Name = "rbOption2"
        Me.rbOption2.NotInitialize = True
        Me.rbOption2.Size = New System.Drawing.Size(126, 28)
        Me.rbOption2.TabIndex = 39
        Me.rbOption2.Text = "上位100件"
        Me.rbOption2.ToolTipText = Nothing
        Me.rbOption2.UseVisualStyleBackColor = True
        '
        'lblProgress
        '
        Me.lblProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProgress.AutoSize = True
        Me.lblProgress.DBColumn = Nothing
        Me.lblProgress.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblProgress.Location = New System.Drawing.Point(636, 173)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(35, 18)
        Me.lblProgress.TabIndex = 40
        Me.lblProgress.Text = "0 / 0"
        Me.lblProgress.ToolTipText = Nothing
        Me.lblProgress.Visible = False
        '
        'frmAutoVerification
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(742, 200)
        Me.Controls.Add(Me.lblProgress)
        Me.Controls.Add(Me.rbOption2)
        Me.Controls.Add(Me.rbOption1)
        Me.Controls.Add(Me.progBar)
        Me.Controls.Add(Me.lblBCPV5_SJIS)
        Me.Controls.Add(Me.btnReference)
        Me.Controls.Add(Me.txtFolder)
        Me.Controls.Add(Me.btnOutput)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAutoVerification"
        Me.ShowInTaskbar = False
        Me.Text = "組版検証"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOutput As AsysExtendControl.AecButton
    Friend WithEvents txtFolder As AsysExtendControl.AecTextBox
    Friend WithEvents btnReference As AsysExtendControl.AecButton
    Friend WithEvents lblBCPV5_SJIS As AsysExtendControl.AecLabel
    Friend WithEvents progBar As ProgressBar
    Friend WithEvents rbOption1 As AsysExtendControl.AecRadioButton
    Friend WithEvents rbOption2 As AsysExtendControl.AecRadioButton
    Friend WithEvents lblProgress As AsysExtendControl.AecLabel
End Class
