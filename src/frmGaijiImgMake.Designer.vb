<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGaijiImgMake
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtFontSize = New AsysExtendControl.AecTextBox()
        Me.lblMoskmID = New AsysExtendControl.AecLabel()
        Me.AecLabel1 = New AsysExtendControl.AecLabel()
        Me.txtX = New AsysExtendControl.AecTextBox()
        Me.AecLabel2 = New AsysExtendControl.AecLabel()
        Me.txtY = New AsysExtendControl.AecTextBox()
        Me.btnPreview = New AsysExtendControl.AecButton()
        Me.txtFontCode = New AsysExtendControl.AecTextBox()
        Me.cbWindowsFont = New AsysExtendControl.AecComboBox()
        Me.btnMake = New AsysExtendControl.AecButton()
        Me.AecLabel3 = New AsysExtendControl.AecLabel()
        Me.txtGaijiPath = New AsysExtendControl.AecTextBox()
        Me.AecLabel4 = New AsysExtendControl.AecLabel()
        Me.btnReferenceFolder = New AsysExtendControl.AecButton()
        Me.AecLabel5 = New AsysExtendControl.AecLabel()
        Me.AecLabel6 = New AsysExtendControl.AecLabel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(233, 211)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(75, 75)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'txtFontSize
        '
        Me.txtFontSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFontSize.ColumnName = ""
        Me.txtFontSize.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtFontSize.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.tYYYYMMDD
        Me.txtFontSize.DBColumn = ""
        Me.txtFontSize.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtFontSize.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtFontSize.InitValue = "30"
        Me.txtFontSize.Location = New System.Drawing.Point(128, 85)
        Me.txtFontSize.Name = "txtFontSize"
        Me.txtFontSize.NotInitialize = False
        Me.txtFontSize.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.eNormal
        Me.txtFontSize.Size = New System.Drawing.Size(50, 25)
        Me.txtFontSize.String_Type = AsysExtendControl.AecTextBox.emStringType.sNumeric
        Me.txtFontSize.TabIndex = 26
        Me.txtFontSize.Text = "30"
        Me.txtFontSize.ToolTipText = Nothing
        '
        'lblMoskmID
        '
        Me.lblMoskmID.AutoSize = True
        Me.lblMoskmID.DBColumn = "lMoskmID"
        Me.lblMoskmID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblMoskmID.Location = New System.Drawing.Point(30, 87)
        Me.lblMoskmID.Name = "lblMoskmID"
        Me.lblMoskmID.Size = New System.Drawing.Size(92, 18)
        Me.lblMoskmID.TabIndex = 27
        Me.lblMoskmID.Text = "フォントサイズ"
        Me.lblMoskmID.ToolTipText = Nothing
        '
        'AecLabel1
        '
        Me.AecLabel1.AutoSize = True
        Me.AecLabel1.DBColumn = "lMoskmID"
        Me.AecLabel1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel1.Location = New System.Drawing.Point(30, 118)
        Me.AecLabel1.Name = "AecLabel1"
        Me.AecLabel1.Size = New System.Drawing.Size(68, 18)
        Me.AecLabel1.TabIndex = 28
        Me.AecLabel1.Text = "表示位置 X"
        Me.AecLabel1.ToolTipText = Nothing
        '
        'txtX
        '
        Me.txtX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtX.ColumnName = ""
        Me.txtX.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtX.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.tYYYYMMDD
        Me.txtX.DBColumn = ""
        Me.txtX.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtX.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtX.InitValue = "0"
        Me.txtX.Location = New System.Drawing.Point(128, 116)
        Me.txtX.Name = "txtX"
        Me.txtX.NotInitialize = False
        Me.txtX.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.eNormal
        Me.txtX.Size = New System.Drawing.Size(50, 25)
        Me.txtX.String_Type = AsysExtendControl.AecTextBox.emStringType.sNumeric
        Me.txtX.TabIndex = 29
        Me.txtX.Text = "0"
        Me.txtX.ToolTipText = Nothing
        '
        'AecLabel2
        '
        Me.AecLabel2.AutoSize = True
        Me.AecLabel2.DBColumn = "lMoskmID"
        Me.AecLabel2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel2.Location = New System.Drawing.Point(30, 149)
        Me.AecLabel2.Name = "AecLabel2"
        Me.AecLabel2.Size = New System.Drawing.Size(68, 18)
        Me.AecLabel2.TabIndex = 30
        Me.AecLabel2.Text = "表示位置 Y"
        Me.AecLabel2.ToolTipText = Nothing
        '
        'txtY
        '
        Me.txtY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtY.ColumnName = ""
        Me.txtY.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtY.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.tYYYYMMDD
        Me.txtY.DBColumn = ""
        Me.txtY.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtY.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtY.InitValue = "0"
        Me.txtY.Location = New System.Drawing.Point(128, 147)
        Me.txtY.Name = "txtY"
        Me.txtY.NotInitialize = False
        Me.txtY.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.eNormal
        Me.txtY.Size = New System.Drawing.Size(50, 25)
        Me.txtY.String_Type = AsysExtendControl.AecTextBox.emStringType.sNumeric
        Me.txtY.TabIndex = 31
        Me.txtY.Text = "0"
        Me.txtY.ToolTipText = Nothing
        '
        'btnPreview
        '
        Me.btnPreview.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnPreview.Location = New System.Drawing.Point(485, 293)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(89, 23)
        Me.btnPreview.TabIndex = 35
        Me.btnPreview.Text = "プレビュー"
        Me.btnPreview.ToolTipText = Nothing
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'txtFontCode
        '
        Me.txtFontCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFontCode.ColumnName = ""
        Me.txtFontCode.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtFontCode.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.tYYYYMMDD
        Me.txtFontCode.DBColumn = ""
        Me.txtFontCode.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtFontCode.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtFontCode.InitValue = Nothing
        Me.txtFontCode.Location = New System.Drawing.Point(128, 209)
        Me.txtFontCode.Multiline = True
        Me.txtFontCode.Name = "txtFontCode"
        Me.txtFontCode.NotInitialize = False
        Me.txtFontCode.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.eNormal
        Me.txtFontCode.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFontCode.Size = New System.Drawing.Size(88, 107)
        Me.txtFontCode.String_Type = AsysExtendControl.AecTextBox.emStringType.sNumeric
        Me.txtFontCode.TabIndex = 36
        Me.txtFontCode.ToolTipText = Nothing
        '
        'cbWindowsFont
        '
        Me.cbWindowsFont.BorderColor = System.Drawing.Color.LightGray
        Me.cbWindowsFont.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbWindowsFont.BorderWidth = 1
        Me.cbWindowsFont.ColumnName = "Windowsフォント名"
        Me.cbWindowsFont.DBColumn = ""
        Me.cbWindowsFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbWindowsFont.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbWindowsFont.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbWindowsFont.FormattingEnabled = True
        Me.cbWindowsFont.InitValue = Nothing
        Me.cbWindowsFont.Location = New System.Drawing.Point(128, 53)
        Me.cbWindowsFont.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.sDisabled
        Me.cbWindowsFont.Name = "cbWindowsFont"
        Me.cbWindowsFont.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.eRequired
        Me.cbWindowsFont.Size = New System.Drawing.Size(541, 26)
        Me.cbWindowsFont.TabIndex = 37
        Me.cbWindowsFont.ToolTipText = Nothing
        '
        'btnMake
        '
        Me.btnMake.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnMake.Location = New System.Drawing.Point(580, 293)
        Me.btnMake.Name = "btnMake"
        Me.btnMake.Size = New System.Drawing.Size(89, 23)
        Me.btnMake.TabIndex = 38
        Me.btnMake.Text = "画像作成"
        Me.btnMake.ToolTipText = Nothing
        Me.btnMake.UseVisualStyleBackColor = True
        '
        'AecLabel3
        '
        Me.AecLabel3.AutoSize = True
        Me.AecLabel3.DBColumn = "lMoskmID"
        Me.AecLabel3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel3.Location = New System.Drawing.Point(30, 56)
        Me.AecLabel3.Name = "AecLabel3"
        Me.AecLabel3.Size = New System.Drawing.Size(56, 18)
        Me.AecLabel3.TabIndex = 39
        Me.AecLabel3.Text = "フォント"
        Me.AecLabel3.ToolTipText = Nothing
        '
        'txtGaijiPath
        '
        Me.txtGaijiPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGaijiPath.ColumnName = ""
        Me.txtGaijiPath.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtGaijiPath.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.tYYYYMMDD
        Me.txtGaijiPath.DBColumn = ""
        Me.txtGaijiPath.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtGaijiPath.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtGaijiPath.InitValue = ""
        Me.txtGaijiPath.Location = New System.Drawing.Point(128, 178)
        Me.txtGaijiPath.Name = "txtGaijiPath"
        Me.txtGaijiPath.NotInitialize = False
        Me.txtGaijiPath.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.eNormal
        Me.txtGaijiPath.Size = New System.Drawing.Size(483, 25)
        Me.txtGaijiPath.String_Type = AsysExtendControl.AecTextBox.emStringType.sString
        Me.txtGaijiPath.TabIndex = 40
        Me.txtGaijiPath.ToolTipText = Nothing
        '
        'AecLabel4
        '
        Me.AecLabel4.AutoSize = True
        Me.AecLabel4.DBColumn = "lMoskmID"
        Me.AecLabel4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel4.Location = New System.Drawing.Point(30, 180)
        Me.AecLabel4.Name = "AecLabel4"
        Me.AecLabel4.Size = New System.Drawing.Size(68, 18)
        Me.AecLabel4.TabIndex = 41
        Me.AecLabel4.Text = "画像保存先"
        Me.AecLabel4.ToolTipText = Nothing
        '
        'btnReferenceFolder
        '
        Me.btnReferenceFolder.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReferenceFolder.Location = New System.Drawing.Point(617, 180)
        Me.btnReferenceFolder.Name = "btnReferenceFolder"
        Me.btnReferenceFolder.Size = New System.Drawing.Size(52, 23)
        Me.btnReferenceFolder.TabIndex = 42
        Me.btnReferenceFolder.Text = "参照"
        Me.btnReferenceFolder.ToolTipText = Nothing
        Me.btnReferenceFolder.UseVisualStyleBackColor = True
        '
        'AecLabel5
        '
        Me.AecLabel5.AutoSize = True
        Me.AecLabel5.DBColumn = "lMoskmID"
        Me.AecLabel5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel5.Location = New System.Drawing.Point(31, 211)
        Me.AecLabel5.Name = "AecLabel5"
        Me.AecLabel5.Size = New System.Drawing.Size(68, 18)
        Me.AecLabel5.TabIndex = 43
        Me.AecLabel5.Text = "文字コード"
        Me.AecLabel5.ToolTipText = Nothing
        '
        'AecLabel6
        '
        Me.AecLabel6.AutoSize = True
        Me.AecLabel6.DBColumn = "lMoskmID"
        Me.AecLabel6.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel6.Location = New System.Drawing.Point(31, 9)
        Me.AecLabel6.Name = "AecLabel6"
        Me.AecLabel6.Size = New System.Drawing.Size(404, 36)
        Me.AecLabel6.TabIndex = 44
        Me.AecLabel6.Text = "外字のサムネイルを作成する場合、外字リンカーでの設定をして下さい。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "外字リンカーの設定を変更した場合は、BizCardも再起動して下さい。"
        Me.AecLabel6.ToolTipText = Nothing
        '
        'frmGaijiImgMake
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(702, 341)
        Me.Controls.Add(Me.AecLabel6)
        Me.Controls.Add(Me.AecLabel5)
        Me.Controls.Add(Me.btnReferenceFolder)
        Me.Controls.Add(Me.AecLabel4)
        Me.Controls.Add(Me.txtGaijiPath)
        Me.Controls.Add(Me.AecLabel3)
        Me.Controls.Add(Me.btnMake)
        Me.Controls.Add(Me.cbWindowsFont)
        Me.Controls.Add(Me.txtFontCode)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.txtY)
        Me.Controls.Add(Me.AecLabel2)
        Me.Controls.Add(Me.txtX)
        Me.Controls.Add(Me.AecLabel1)
        Me.Controls.Add(Me.lblMoskmID)
        Me.Controls.Add(Me.txtFontSize)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGaijiImgMake"
        Me.Text = "外字画像作成"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents txtFontSize As AsysExtendControl.AecTextBox
    Friend WithEvents lblMoskmID As AsysExtendControl.AecLabel
    Friend WithEvents AecLabel1 As AsysExtendControl.AecLabel
    Friend WithEvents txtX As AsysExtendControl.AecTextBox
    Friend WithEvents AecLabel2 As AsysExtendControl.AecLabel
    Friend WithEvents txtY As AsysExtendControl.AecTextBox
    Friend WithEvents btnPreview As AsysExtendControl.AecButton
    Friend WithEvents txtFontCode As AsysExtendControl.AecTextBox
    Friend WithEvents cbWindowsFont As AsysExtendControl.AecComboBox
    Friend WithEvents btnMake As AsysExtendControl.AecButton
    Friend WithEvents AecLabel3 As AsysExtendControl.AecLabel
    Friend WithEvents txtGaijiPath As AsysExtendControl.AecTextBox
    Friend WithEvents AecLabel4 As AsysExtendControl.AecLabel
    Friend WithEvents btnReferenceFolder As AsysExtendControl.AecButton
    Friend WithEvents AecLabel5 As AsysExtendControl.AecLabel
    Friend WithEvents AecLabel6 As AsysExtendControl.AecLabel
End Class
