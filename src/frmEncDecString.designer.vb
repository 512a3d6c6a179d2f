<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEncDecString
    Inherits AsysExtendControl.AefBase

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Me.AecGroupBox1 = New AsysExtendControl.AecGroupBox()
        Me.btnDecodeFile = New AsysExtendControl.AecButton()
        Me.btnReferenceFile = New AsysExtendControl.AecButton()
        Me.lblFile = New AsysExtendControl.AecLabel()
        Me.txtFile = New AsysExtendControl.AecTextBox()
        Me.AecGroupBox2 = New AsysExtendControl.AecGroupBox()
        Me.btnDecrypt = New AsysExtendControl.AecButton()
        Me.AecLabel3 = New AsysExtendControl.AecLabel()
        Me.AecLabel2 = New AsysExtendControl.AecLabel()
        Me.AecLabel1 = New AsysExtendControl.AecLabel()
        Me.btnEncrypt = New AsysExtendControl.AecButton()
        Me.txtResult = New AsysExtendControl.AecTextBox()
        Me.txtKey = New AsysExtendControl.AecTextBox()
        Me.txtString = New AsysExtendControl.AecTextBox()
        Me.AecGroupBox3 = New AsysExtendControl.AecGroupBox()
        Me.btnEncodeFile = New AsysExtendControl.AecButton()
        Me.btnReferenceFile2 = New AsysExtendControl.AecButton()
        Me.AecLabel4 = New AsysExtendControl.AecLabel()
        Me.txtCSVFile = New AsysExtendControl.AecTextBox()
        Me.AecGroupBox1.SuspendLayout()
        Me.AecGroupBox2.SuspendLayout()
        Me.AecGroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'AecGroupBox1
        '
        Me.AecGroupBox1.Controls.Add(Me.btnDecodeFile)
        Me.AecGroupBox1.Controls.Add(Me.btnReferenceFile)
        Me.AecGroupBox1.Controls.Add(Me.lblFile)
        Me.AecGroupBox1.Controls.Add(Me.txtFile)
        Me.AecGroupBox1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecGroupBox1.Location = New System.Drawing.Point(23, 210)
        Me.AecGroupBox1.Name = "AecGroupBox1"
        Me.AecGroupBox1.Size = New System.Drawing.Size(662, 84)
        Me.AecGroupBox1.TabIndex = 12
        Me.AecGroupBox1.TabStop = False
        Me.AecGroupBox1.Text = "bwdファイルデコード　CSVファイル作成"
        Me.AecGroupBox1.ToolTipText = Nothing
        '
        'btnDecodeFile
        '
        Me.btnDecodeFile.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnDecodeFile.Location = New System.Drawing.Point(580, 54)
        Me.btnDecodeFile.Name = "btnDecodeFile"
        Me.btnDecodeFile.Size = New System.Drawing.Size(74, 23)
        Me.btnDecodeFile.TabIndex = 15
        Me.btnDecodeFile.Text = "復号化"
        Me.btnDecodeFile.ToolTipText = Nothing
        Me.btnDecodeFile.UseVisualStyleBackColor = True
        '
        'btnReferenceFile
        '
        Me.btnReferenceFile.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReferenceFile.Location = New System.Drawing.Point(602, 25)
        Me.btnReferenceFile.Name = "btnReferenceFile"
        Me.btnReferenceFile.Size = New System.Drawing.Size(52, 23)
        Me.btnReferenceFile.TabIndex = 14
        Me.btnReferenceFile.Text = "参照"
        Me.btnReferenceFile.ToolTipText = Nothing
        Me.btnReferenceFile.UseVisualStyleBackColor = True
        '
        'lblFile
        '
        Me.lblFile.AutoSize = True
        Me.lblFile.DBColumn = Nothing
        Me.lblFile.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblFile.Location = New System.Drawing.Point(8, 25)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(56, 18)
        Me.lblFile.TabIndex = 12
        Me.lblFile.Text = "ファイル"
        Me.lblFile.ToolTipText = Nothing
        '
        'txtFile
        '
        Me.txtFile.BackColor = System.Drawing.Color.White
        Me.txtFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFile.ColumnName = ""
        Me.txtFile.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtFile.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Time_UNKNOWN
        Me.txtFile.DBColumn = ""
        Me.txtFile.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtFile.InitValue = Nothing
        Me.txtFile.Location = New System.Drawing.Point(81, 23)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.NotInitialize = False
        Me.txtFile.ReadOnly = True
        Me.txtFile.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NO_INPUT
        Me.txtFile.Size = New System.Drawing.Size(515, 25)
        Me.txtFile.String_Type = AsysExtendControl.AecTextBox.emStringType.STR_NONE
        Me.txtFile.TabIndex = 13
        Me.txtFile.ToolTipText = Nothing
        '
        'AecGroupBox2
        '
        Me.AecGroupBox2.Controls.Add(Me.btnDecrypt)
        Me.AecGroupBox2.Controls.Add(Me.AecLabel3)
        Me.AecGroupBox2.Controls.Add(Me.AecLabel2)
        Me.AecGroupBox2.Controls.Add(Me.AecLabel1)
        Me.AecGroupBox2.Controls.Add(Me.btnEncrypt)
        Me.AecGroupBox2.Controls.Add(Me.txtResult)
        Me.AecGroupBox2.Controls.Add(Me.txtKey)
        Me.AecGroupBox2.Controls.Add(Me.txtString)
        Me.AecGroupBox2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecGroupBox2.Location = New System.Drawing.Point(23, 12)
        Me.AecGroupBox2.Name = "AecGroupBox2"
        Me.AecGroupBox2.Size = New System.Drawing.Size(662, 192)
        Me.AecGroupBox2.TabIndex = 13
        Me.AecGroupBox2.TabStop = False
        Me.AecGroupBox2.Text = "文字列エンコード・デコード"
        Me.AecGroupBox2.ToolTipText = Nothing
        '
        'btnDecrypt
        '
        Me.btnDecrypt.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnDecrypt.Location = New System.Drawing.Point(366, 108)
        Me.btnDecrypt.Name = "btnDecrypt"
        Me.btnDecrypt.Size = New System.Drawing.Size(75, 23)
        Me.btnDecrypt.TabIndex = 15
        Me.btnDecrypt.Text = "復号化"
        Me.btnDecrypt.ToolTipText = Nothing
        Me.btnDecrypt.UseVisualStyleBackColor = True
        '
        'AecLabel3
        '
        Me.AecLabel3.AutoSize = True
        Me.AecLabel3.DBColumn = Nothing
        Me.AecLabel3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel3.Location = New System.Drawing.Point(15, 144)
        Me.AecLabel3.Name = "AecLabel3"
        Me.AecLabel3.Size = New System.Drawing.Size(32, 18)
        Me.AecLabel3.TabIndex = 14
        Me.AecLabel3.Text = "結果"
        Me.AecLabel3.ToolTipText = Nothing
        '
        'AecLabel2
        '
        Me.AecLabel2.AutoSize = True
        Me.AecLabel2.DBColumn = Nothing
        Me.AecLabel2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel2.Location = New System.Drawing.Point(15, 72)
        Me.AecLabel2.Name = "AecLabel2"
        Me.AecLabel2.Size = New System.Drawing.Size(32, 18)
        Me.AecLabel2.TabIndex = 13
        Me.AecLabel2.Text = "キー"
        Me.AecLabel2.ToolTipText = Nothing
        '
        'AecLabel1
        '
        Me.AecLabel1.AutoSize = True
        Me.AecLabel1.DBColumn = Nothing
        Me.AecLabel1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel1.Location = New System.Drawing.Point(15, 37)
        Me.AecLabel1.Name = "AecLabel1"
        Me.AecLabel1.Size = New System.Drawing.Size(44, 18)
        Me.AecLabel1.TabIndex = 12
        Me.AecLabel1.Text = "文字列"
        Me.AecLabel1.ToolTipText = Nothing
        '
        'btnEncrypt
        '
        Me.btnEncrypt.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnEncrypt.Location = New System.Drawing.Point(220, 108)
        Me.btnEncrypt.Name = "btnEncrypt"
        Me.btnEncrypt.Size = New System.Drawing.Size(75, 23)
        Me.btnEncrypt.TabIndex = 11
        Me.btnEncrypt.Text = "暗号化"
        Me.btnEncrypt.ToolTipText = Nothing
        Me.btnEncrypt.UseVisualStyleBackColor = True
        '
        'txtResult
        '
        Me.txtResult.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResult.ColumnName = ""
        Me.txtResult.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtResult.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Time_UNKNOWN
        Me.txtResult.DBColumn = ""
        Me.txtResult.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtResult.InitValue = ""
        Me.txtResult.Location = New System.Drawing.Point(74, 137)
        Me.txtResult.Name = "txtResult"
        Me.txtResult.NotInitialize = False
        Me.txtResult.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NO_INPUT
        Me.txtResult.Size = New System.Drawing.Size(573, 25)
        Me.txtResult.String_Type = AsysExtendControl.AecTextBox.emStringType.STR_NONE
        Me.txtResult.TabIndex = 10
        Me.txtResult.ToolTipText = ""
        '
        'txtKey
        '
        Me.txtKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKey.ColumnName = ""
        Me.txtKey.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtKey.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Time_UNKNOWN
        Me.txtKey.DBColumn = ""
        Me.txtKey.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtKey.InitValue = ""
        Me.txtKey.Location = New System.Drawing.Point(74, 70)
        Me.txtKey.Name = "txtKey"
        Me.txtKey.NotInitialize = False
        Me.txtKey.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NO_INPUT
        Me.txtKey.Size = New System.Drawing.Size(573, 25)
        Me.txtKey.String_Type = AsysExtendControl.AecTextBox.emStringType.STR_NONE
        Me.txtKey.TabIndex = 9
        Me.txtKey.ToolTipText = ""
        '
        'txtString
        '
        Me.txtString.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtString.ColumnName = ""
        Me.txtString.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtString.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Time_UNKNOWN
        Me.txtString.DBColumn = ""
        Me.txtString.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtString.InitValue = ""
        Me.txtString.Location = New System.Drawing.Point(74, 30)
        Me.txtString.Name = "txtString"
        Me.txtString.NotInitialize = False
        Me.txtString.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NO_INPUT
        Me.txtString.Size = New System.Drawing.Size(573, 25)
        Me.txtString.String_Type = AsysExtendControl.AecTextBox.emStringType.STR_NONE
        Me.txtString.TabIndex = 8
        Me.txtString.ToolTipText = ""
        '
        'AecGroupBox3
        '
        Me.AecGroupBox3.Controls.Add(Me.btnEncodeFile)
        Me.AecGroupBox3.Controls.Add(Me.btnReferenceFile2)
        Me.AecGroupBox3.Controls.Add(Me.AecLabel4)
        Me.AecGroupBox3.Controls.Add(Me.txtCSVFile)
        Me.AecGroupBox3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecGroupBox3.Location = New System.Drawing.Point(23, 300)
        Me.AecGroupBox3.Name = "AecGroupBox3"
        Me.AecGroupBox3.Size = New System.Drawing.Size(662, 87)
        Me.AecGroupBox3.TabIndex = 16
        Me.AecGroupBox3.TabStop = False
        Me.AecGroupBox3.Text = "CSVファイルエンコード　bwdファイル作成"
        Me.AecGroupBox3.ToolTipText = Nothing
        '
        'btnEncodeFile
        '
        Me.btnEncodeFile.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnEncodeFile.Location = New System.Drawing.Point(580, 54)
        Me.btnEncodeFile.Name = "btnEncodeFile"
        Me.btnEncodeFile.Size = New System.Drawing.Size(74, 23)
        Me.btnEncodeFile.TabIndex = 15
        Me.btnEncodeFile.Text = "暗号化"
        Me.btnEncodeFile.ToolTipText = Nothing
        Me.btnEncodeFile.UseVisualStyleBackColor = True
        '
        'btnReferenceFile2
        '
        Me.btnReferenceFile2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReferenceFile2.Location = New System.Drawing.Point(602, 25)
        Me.btnReferenceFile2.Name = "btnReferenceFile2"
        Me.btnReferenceFile2.Size = New System.Drawing.Size(52, 23)
        Me.btnReferenceFile2.TabIndex = 14
        Me.btnReferenceFile2.Text = "参照"
        Me.btnReferenceFile2.ToolTipText = Nothing
        Me.btnReferenceFile2.UseVisualStyleBackColor = True
        '
        'AecLabel4
        '
        Me.AecLabel4.AutoSize = True
        Me.AecLabel4.DBColumn = Nothing
        Me.AecLabel4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel4.Location = New System.Drawing.Point(8, 25)
        Me.AecLabel4.Name = "AecLabel4"
        Me.AecLabel4.Size = New System.Drawing.Size(56, 18)
        Me.AecLabel4.TabIndex = 12
        Me.AecLabel4.Text = "ファイル"
        Me.AecLabel4.ToolTipText = Nothing
        '
        'txtCSVFile
        '
        Me.txtCSVFile.BackColor = System.Drawing.Color.White
        Me.txtCSVFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCSVFile.ColumnName = ""
        Me.txtCSVFile.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtCSVFile.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Time_UNKNOWN
        Me.txtCSVFile.DBColumn = ""
        Me.txtCSVFile.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtCSVFile.InitValue = Nothing
        Me.txtCSVFile.Location = New System.Drawing.Point(81, 23)
        Me.txtCSVFile.Name = "txtCSVFile"
        Me.txtCSVFile.NotInitialize = False
        Me.txtCSVFile.ReadOnly = True
        Me.txtCSVFile.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NO_INPUT
        Me.txtCSVFile.Size = New System.Drawing.Size(515, 25)
        Me.txtCSVFile.String_Type = AsysExtendControl.AecTextBox.emStringType.STR_NONE
        Me.txtCSVFile.TabIndex = 13
        Me.txtCSVFile.ToolTipText = Nothing
        '
        'frmEncDecString
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(716, 401)
        Me.Controls.Add(Me.AecGroupBox3)
        Me.Controls.Add(Me.AecGroupBox2)
        Me.Controls.Add(Me.AecGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEncDecString"
        Me.ShowInTaskbar = False
        Me.Text = "エンコードデコード"
        Me.AecGroupBox1.ResumeLayout(False)
        Me.AecGroupBox1.PerformLayout()
        Me.AecGroupBox2.ResumeLayout(False)
        Me.AecGroupBox2.PerformLayout()
        Me.AecGroupBox3.ResumeLayout(False)
        Me.AecGroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents AecGroupBox1 As AsysExtendControl.AecGroupBox
    Friend WithEvents btnDecodeFile As AsysExtendControl.AecButton
    Friend WithEvents btnReferenceFile As AsysExtendControl.AecButton
    Friend WithEvents lblFile As AsysExtendControl.AecLabel
    Friend WithEvents txtFile As AsysExtendControl.AecTextBox
    Friend WithEvents AecGroupBox2 As AsysExtendControl.AecGroupBox
    Friend WithEvents btnDecrypt As AsysExtendControl.AecButton
    Friend WithEvents AecLabel3 As AsysExtendControl.AecLabel
    Friend WithEvents AecLabel2 As AsysExtendControl.AecLabel
    Friend WithEvents AecLabel1 As AsysExtendControl.AecLabel
    Friend WithEvents btnEncrypt As AsysExtendControl.AecButton
    Friend WithEvents txtResult As AsysExtendControl.AecTextBox
    Friend WithEvents txtKey As AsysExtendControl.AecTextBox
    Friend WithEvents txtString As AsysExtendControl.AecTextBox
    Friend WithEvents AecGroupBox3 As AsysExtendControl.AecGroupBox
    Friend WithEvents btnEncodeFile As AsysExtendControl.AecButton
    Friend WithEvents btnReferenceFile2 As AsysExtendControl.AecButton
    Friend WithEvents AecLabel4 As AsysExtendControl.AecLabel
    Friend WithEvents txtCSVFile As AsysExtendControl.AecTextBox
End Class
