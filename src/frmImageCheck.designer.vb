<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImageCheck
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
        Me.gbImageCheck = New ZendaroExtendControl.AecGroupBox()
        Me.AecLabel1 = New ZendaroExtendControl.AecLabel()
        Me.txtExt = New ZendaroExtendControl.AecTextBox()
        Me.btnCheck = New ZendaroExtendControl.AecButton()
        Me.btnReferenceFolder = New ZendaroExtendControl.AecButton()
        Me.lblFolder = New ZendaroExtendControl.AecLabel()
        Me.txtFolder = New ZendaroExtendControl.AecTextBox()
        Me.AecGroupBox1 = New ZendaroExtendControl.AecGroupBox()
        Me.btnPDFOutput = New ZendaroExtendControl.AecButton()
        Me.AecLabel3 = New ZendaroExtendControl.AecLabel()
        Me.txtImagePath = New ZendaroExtendControl.AecTextBox()
        Me.AecGroupBox2 = New ZendaroExtendControl.AecGroupBox()
        Me.btnSaveImage = New ZendaroExtendControl.AecButton()
        Me.AecLabel2 = New ZendaroExtendControl.AecLabel()
        Me.txtImagePath2 = New ZendaroExtendControl.AecTextBox()
        Me.pgImageCheck = New System.Windows.Forms.ProgressBar()
        Me.gbImageCheck.SuspendLayout()
        Me.AecGroupBox1.SuspendLayout()
        Me.AecGroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbImageCheck
        '
        Me.gbImageCheck.Controls.Add(Me.AecLabel1)
        Me.gbImageCheck.Controls.Add(Me.txtExt)
        Me.gbImageCheck.Controls.Add(Me.btnCheck)
        Me.gbImageCheck.Controls.Add(Me.btnReferenceFolder)
        Me.gbImageCheck.Controls.Add(Me.lblFolder)
        Me.gbImageCheck.Controls.Add(Me.txtFolder)
        Me.gbImageCheck.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.gbImageCheck.Location = New System.Drawing.Point(12, 12)
        Me.gbImageCheck.Name = "gbImageCheck"
        Me.gbImageCheck.Size = New System.Drawing.Size(746, 132)
        Me.gbImageCheck.TabIndex = 61
        Me.gbImageCheck.TabStop = False
        Me.gbImageCheck.Text = "画像チェック（画像ファイルがPDFに出力できるかどうかのチェック）"
        Me.gbImageCheck.ToolTipText = Nothing
        '
        'AecLabel1
        '
        Me.AecLabel1.AutoSize = True
        Me.AecLabel1.DBColumn = Nothing
        Me.AecLabel1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel1.Location = New System.Drawing.Point(21, 64)
        Me.AecLabel1.Name = "AecLabel1"
        Me.AecLabel1.Size = New System.Drawing.Size(164, 18)
        Me.AecLabel1.TabIndex = 18
        Me.AecLabel1.Text = "フォルダ内で取得する拡張子"
        Me.AecLabel1.ToolTipText = Nothing
        '
        'txtExt
        '
        Me.txtExt.BackColor = System.Drawing.Color.White
        Me.txtExt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExt.ColumnName = ""
        Me.txtExt.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtExt.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.None
        Me.txtExt.DBColumn = "txtFolder"
        Me.txtExt.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtExt.InitValue = Nothing
        Me.txtExt.Location = New System.Drawing.Point(191, 62)
        Me.txtExt.Name = "txtExt"
        Me.txtExt.NotInitialize = False
        Me.txtExt.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.None
        Me.txtExt.Size = New System.Drawing.Size(484, 25)
        Me.txtExt.String_Type = ZendaroExtendControl.AecTextBox.emStringType.Halfwidth
        Me.txtExt.TabIndex = 17
        Me.txtExt.Text = ".jpg;.bmp;.tif"
        Me.txtExt.ToolTipText = Nothing
        '
        'btnCheck
        '
        Me.btnCheck.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnCheck.Location = New System.Drawing.Point(681, 93)
        Me.btnCheck.Name = "btnCheck"
        Me.btnCheck.Size = New System.Drawing.Size(52, 23)
        Me.btnCheck.TabIndex = 16
        Me.btnCheck.Text = "開始"
        Me.btnCheck.ToolTipText = Nothing
        Me.btnCheck.UseVisualStyleBackColor = True
        '
        'btnReferenceFolder
        '
        Me.btnReferenceFolder.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReferenceFolder.Location = New System.Drawing.Point(681, 31)
        Me.btnReferenceFolder.Name = "btnReferenceFolder"
        Me.btnReferenceFolder.Size = New System.Drawing.Size(52, 23)
        Me.btnReferenceFolder.TabIndex = 15
        Me.btnReferenceFolder.Text = "参照"
        Me.btnReferenceFolder.ToolTipText = Nothing
        Me.btnReferenceFolder.UseVisualStyleBackColor = True
        '
        'lblFolder
        '
        Me.lblFolder.AutoSize = True
        Me.lblFolder.DBColumn = Nothing
        Me.lblFolder.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblFolder.Location = New System.Drawing.Point(21, 33)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.Size = New System.Drawing.Size(56, 18)
        Me.lblFolder.TabIndex = 13
        Me.lblFolder.Text = "フォルダ"
        Me.lblFolder.ToolTipText = Nothing
        '
        'txtFolder
        '
        Me.txtFolder.BackColor = System.Drawing.Color.White
        Me.txtFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFolder.ColumnName = ""
        Me.txtFolder.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtFolder.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.None
        Me.txtFolder.DBColumn = "txtFolder"
        Me.txtFolder.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtFolder.InitValue = Nothing
        Me.txtFolder.Location = New System.Drawing.Point(91, 31)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.NotInitialize = False
        Me.txtFolder.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.None
        Me.txtFolder.Size = New System.Drawing.Size(584, 25)
        Me.txtFolder.String_Type = ZendaroExtendControl.AecTextBox.emStringType.None
        Me.txtFolder.TabIndex = 14
        Me.txtFolder.ToolTipText = Nothing
        '
        'AecGroupBox1
        '
        Me.AecGroupBox1.Controls.Add(Me.btnPDFOutput)
        Me.AecGroupBox1.Controls.Add(Me.AecLabel3)
        Me.AecGroupBox1.Controls.Add(Me.txtImagePath)
        Me.AecGroupBox1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecGroupBox1.Location = New System.Drawing.Point(12, 150)
        Me.AecGroupBox1.Name = "AecGroupBox1"
        Me.AecGroupBox1.Size = New System.Drawing.Size(746, 189)
        Me.AecGroupBox1.TabIndex = 62
        Me.AecGroupBox1.TabStop = False
        Me.AecGroupBox1.Text = "画像PDF出力チェック（色味確認用）"
        Me.AecGroupBox1.ToolTipText = Nothing
        '
        'btnPDFOutput
        '
        Me.btnPDFOutput.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnPDFOutput.Location = New System.Drawing.Point(681, 151)
        Me.btnPDFOutput.Name = "btnPDFOutput"
        Me.btnPDFOutput.Size = New System.Drawing.Size(52, 23)
        Me.btnPDFOutput.TabIndex = 16
        Me.btnPDFOutput.Text = "開始"
        Me.btnPDFOutput.ToolTipText = Nothing
        Me.btnPDFOutput.UseVisualStyleBackColor = True
        '
        'AecLabel3
        '
        Me.AecLabel3.AutoSize = True
        Me.AecLabel3.DBColumn = Nothing
        Me.AecLabel3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel3.Location = New System.Drawing.Point(21, 33)
        Me.AecLabel3.Name = "AecLabel3"
        Me.AecLabel3.Size = New System.Drawing.Size(128, 18)
        Me.AecLabel3.TabIndex = 13
        Me.AecLabel3.Text = "画像パス（絶対パス）"
        Me.AecLabel3.ToolTipText = Nothing
        '
        'txtImagePath
        '
        Me.txtImagePath.BackColor = System.Drawing.Color.White
        Me.txtImagePath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtImagePath.ColumnName = ""
        Me.txtImagePath.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtImagePath.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.None
        Me.txtImagePath.DBColumn = "txtFolder"
        Me.txtImagePath.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtImagePath.InitValue = Nothing
        Me.txtImagePath.Location = New System.Drawing.Point(24, 54)
        Me.txtImagePath.MaxLength = 500000
        Me.txtImagePath.Multiline = True
        Me.txtImagePath.Name = "txtImagePath"
        Me.txtImagePath.NotInitialize = False
        Me.txtImagePath.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.None
        Me.txtImagePath.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtImagePath.Size = New System.Drawing.Size(709, 91)
        Me.txtImagePath.String_Type = ZendaroExtendControl.AecTextBox.emStringType.None
        Me.txtImagePath.TabIndex = 14
        Me.txtImagePath.ToolTipText = Nothing
        '
        'AecGroupBox2
        '
        Me.AecGroupBox2.Controls.Add(Me.btnSaveImage)
        Me.AecGroupBox2.Controls.Add(Me.AecLabel2)
        Me.AecGroupBox2.Controls.Add(Me.txtImagePath2)
        Me.AecGroupBox2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecGroupBox2.Location = New System.Drawing.Point(12, 345)
        Me.AecGroupBox2.Name = "AecGroupBox2"
        Me.AecGroupBox2.Size = New System.Drawing.Size(746, 202)
        Me.AecGroupBox2.TabIndex = 63
        Me.AecGroupBox2.TabStop = False
        Me.AecGroupBox2.Text = "画像を開いてそのまま保存（画像のヘッダーの画像情報と拡張子が異なる可能性があるもの）"
        Me.AecGroupBox2.ToolTipText = Nothing
        '
        'btnSaveImage
        '
        Me.btnSaveImage.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnSaveImage.Location = New System.Drawing.Point(681, 167)
        Me.btnSaveImage.Name = "btnSaveImage"
        Me.btnSaveImage.Size = New System.Drawing.Size(52, 23)
        Me.btnSaveImage.TabIndex = 16
        Me.btnSaveImage.Text = "開始"
        Me.btnSaveImage.ToolTipText = Nothing
        Me.btnSaveImage.UseVisualStyleBackColor = True
        '
        'AecLabel2
        '
        Me.AecLabel2.AutoSize = True
        Me.AecLabel2.DBColumn = Nothing
        Me.AecLabel2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel2.Location = New System.Drawing.Point(21, 33)
        Me.AecLabel2.Name = "AecLabel2"
        Me.AecLabel2.Size = New System.Drawing.Size(128, 18)
        Me.AecLabel2.TabIndex = 13
        Me.AecLabel2.Text = "画像パス（絶対パス）"
        Me.AecLabel2.ToolTipText = Nothing
        '
        'txtImagePath2
        '
        Me.txtImagePath2.BackColor = System.Drawing.Color.White
        Me.txtImagePath2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtImagePath2.ColumnName = ""
        Me.txtImagePath2.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtImagePath2.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.None
        Me.txtImagePath2.DBColumn = "txtFolder"
        Me.txtImagePath2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtImagePath2.InitValue = Nothing
        Me.txtImagePath2.Location = New System.Drawing.Point(24, 54)
        Me.txtImagePath2.MaxLength = 500000
        Me.txtImagePath2.Multiline = True
        Me.txtImagePath2.Name = "txtImagePath2"
        Me.txtImagePath2.NotInitialize = False
        Me.txtImagePath2.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.None
        Me.txtImagePath2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtImagePath2.Size = New System.Drawing.Size(709, 107)
        Me.txtImagePath2.String_Type = ZendaroExtendControl.AecTextBox.emStringType.None
        Me.txtImagePath2.TabIndex = 14
        Me.txtImagePath2.ToolTipText = Nothing
        '
        'pgImageCheck
        '
        Me.pgImageCheck.Location = New System.Drawing.Point(12, 553)
        Me.pgImageCheck.Name = "pgImageCheck"
        Me.pgImageCheck.Size = New System.Drawing.Size(746, 20)
        Me.pgImageCheck.TabIndex = 64
        Me.pgImageCheck.Visible = False
        '
        'frmImageCheck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(777, 583)
        Me.Controls.Add(Me.pgImageCheck)
        Me.Controls.Add(Me.AecGroupBox2)
        Me.Controls.Add(Me.AecGroupBox1)
        Me.Controls.Add(Me.gbImageCheck)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImageCheck"
        Me.ShowInTaskbar = False
        Me.Text = "画像検証"
        Me.gbImageCheck.ResumeLayout(False)
        Me.gbImageCheck.PerformLayout()
        Me.AecGroupBox1.ResumeLayout(False)
        Me.AecGroupBox1.PerformLayout()
        Me.AecGroupBox2.ResumeLayout(False)
        Me.AecGroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gbImageCheck As ZendaroExtendControl.AecGroupBox
    Friend WithEvents AecLabel1 As ZendaroExtendControl.AecLabel
    Friend WithEvents txtExt As ZendaroExtendControl.AecTextBox
    Friend WithEvents btnCheck As ZendaroExtendControl.AecButton
    Friend WithEvents btnReferenceFolder As ZendaroExtendControl.AecButton
    Friend WithEvents lblFolder As ZendaroExtendControl.AecLabel
    Friend WithEvents txtFolder As ZendaroExtendControl.AecTextBox
    Friend WithEvents AecGroupBox1 As ZendaroExtendControl.AecGroupBox
    Friend WithEvents btnPDFOutput As ZendaroExtendControl.AecButton
    Friend WithEvents AecLabel3 As ZendaroExtendControl.AecLabel
    Friend WithEvents txtImagePath As ZendaroExtendControl.AecTextBox
    Friend WithEvents AecGroupBox2 As ZendaroExtendControl.AecGroupBox
    Friend WithEvents btnSaveImage As ZendaroExtendControl.AecButton
    Friend WithEvents AecLabel2 As ZendaroExtendControl.AecLabel
    Friend WithEvents txtImagePath2 As ZendaroExtendControl.AecTextBox
    Friend WithEvents pgImageCheck As System.Windows.Forms.ProgressBar
End Class
