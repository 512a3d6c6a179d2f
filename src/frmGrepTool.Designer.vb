<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGrepTool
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
        Me.txtSearchPath = New AsysExtendControl.AecTextBox()
        Me.txtReplace = New AsysExtendControl.AecTextBox()
        Me.AecLabel1 = New AsysExtendControl.AecLabel()
        Me.AecLabel2 = New AsysExtendControl.AecLabel()
        Me.chkBigSmall = New AsysExtendControl.AecCheckBox()
        Me.AecLabel3 = New AsysExtendControl.AecLabel()
        Me.chkSubFolder = New AsysExtendControl.AecCheckBox()
        Me.AecLabel4 = New AsysExtendControl.AecLabel()
        Me.rbPattern = New AsysExtendControl.AecRadioButton()
        Me.rbFile = New AsysExtendControl.AecRadioButton()
        Me.lblExtExplanation = New AsysExtendControl.AecLabel()
        Me.txtFolder = New AsysExtendControl.AecTextBox()
        Me.txtExt = New AsysExtendControl.AecTextBox()
        Me.btnRef = New AsysExtendControl.AecButton()
        Me.AecLabel6 = New AsysExtendControl.AecLabel()
        Me.cbCharCode = New AsysExtendControl.AecComboBox()
        Me.btnGrep = New AsysExtendControl.AecButton()
        Me.AecLabel5 = New AsysExtendControl.AecLabel()
        Me.AecLabel7 = New AsysExtendControl.AecLabel()
        Me.SuspendLayout()
        '
        'txtSearchPath
        '
        Me.txtSearchPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearchPath.ColumnName = ""
        Me.txtSearchPath.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtSearchPath.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.EM_DATETIME_NONE
        Me.txtSearchPath.DBColumn = ""
        Me.txtSearchPath.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtSearchPath.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtSearchPath.InitValue = ""
        Me.txtSearchPath.Location = New System.Drawing.Point(141, 27)
        Me.txtSearchPath.Name = "txtSearchPath"
        Me.txtSearchPath.NotInitialize = False
        Me.txtSearchPath.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NULL_ALLOWED
        Me.txtSearchPath.Size = New System.Drawing.Size(377, 25)
        Me.txtSearchPath.String_Type = AsysExtendControl.AecTextBox.emStringType.HANKAKU_NONE
        Me.txtSearchPath.TabIndex = 0
        Me.txtSearchPath.ToolTipText = ""
        '
        'txtReplace
        '
        Me.txtReplace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReplace.ColumnName = ""
        Me.txtReplace.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtReplace.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.EM_DATETIME_NONE
        Me.txtReplace.DBColumn = ""
        Me.txtReplace.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtReplace.InitValue = ""
        Me.txtReplace.Location = New System.Drawing.Point(141, 81)
        Me.txtReplace.Name = "txtReplace"
        Me.txtReplace.NotInitialize = False
        Me.txtReplace.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NULL_ALLOWED
        Me.txtReplace.Size = New System.Drawing.Size(377, 25)
        Me.txtReplace.String_Type = AsysExtendControl.AecTextBox.emStringType.HANKAKU_NONE
        Me.txtReplace.TabIndex = 1
        Me.txtReplace.ToolTipText = ""
        '
        'AecLabel1
        '
        Me.AecLabel1.AutoSize = True
        Me.AecLabel1.DBColumn = Nothing
        Me.AecLabel1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel1.Location = New System.Drawing.Point(28, 29)
        Me.AecLabel1.Name = "AecLabel1"
        Me.AecLabel1.Size = New System.Drawing.Size(68, 18)
        Me.AecLabel1.TabIndex = 2
        Me.AecLabel1.Text = "検索文字列"
        Me.AecLabel1.ToolTipText = Nothing
        '
        'AecLabel2
        '
        Me.AecLabel2.AutoSize = True
        Me.AecLabel2.DBColumn = Nothing
        Me.AecLabel2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel2.Location = New System.Drawing.Point(28, 83)
        Me.AecLabel2.Name = "AecLabel2"
        Me.AecLabel2.Size = New System.Drawing.Size(68, 18)
        Me.AecLabel2.TabIndex = 3
        Me.AecLabel2.Text = "置換文字列"
        Me.AecLabel2.ToolTipText = Nothing
        '
        'chkBigSmall
        '
        Me.chkBigSmall.AutoSize = True
        Me.chkBigSmall.DBColumn = ""
        Me.chkBigSmall.DBValue = ""
        Me.chkBigSmall.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkBigSmall.InitValue = False
        Me.chkBigSmall.Location = New System.Drawing.Point(141, 58)
        Me.chkBigSmall.Name = "chkBigSmall"
        Me.chkBigSmall.Size = New System.Drawing.Size(159, 22)
        Me.chkBigSmall.TabIndex = 4
        Me.chkBigSmall.Text = "大文字小文字を区別する"
        Me.chkBigSmall.ToolTipText = ""
        Me.chkBigSmall.UseVisualStyleBackColor = True
        '
        'AecLabel3
        '
        Me.AecLabel3.AutoSize = True
        Me.AecLabel3.DBColumn = Nothing
        Me.AecLabel3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel3.Location = New System.Drawing.Point(28, 121)
        Me.AecLabel3.Name = "AecLabel3"
        Me.AecLabel3.Size = New System.Drawing.Size(80, 18)
        Me.AecLabel3.TabIndex = 5
        Me.AecLabel3.Text = "検索フォルダ"
        Me.AecLabel3.ToolTipText = Nothing
        '
        'chkSubFolder
        '
        Me.chkSubFolder.AutoSize = True
        Me.chkSubFolder.DBColumn = ""
        Me.chkSubFolder.DBValue = ""
        Me.chkSubFolder.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkSubFolder.InitValue = False
        Me.chkSubFolder.Location = New System.Drawing.Point(141, 150)
        Me.chkSubFolder.Name = "chkSubFolder"
        Me.chkSubFolder.Size = New System.Drawing.Size(147, 22)
        Me.chkSubFolder.TabIndex = 7
        Me.chkSubFolder.Text = "サブフォルダを含める"
        Me.chkSubFolder.ToolTipText = ""
        Me.chkSubFolder.UseVisualStyleBackColor = True
        '
        'AecLabel4
        '
        Me.AecLabel4.AutoSize = True
        Me.AecLabel4.DBColumn = Nothing
        Me.AecLabel4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel4.Location = New System.Drawing.Point(28, 188)
        Me.AecLabel4.Name = "AecLabel4"
        Me.AecLabel4.Size = New System.Drawing.Size(104, 18)
        Me.AecLabel4.TabIndex = 8
        Me.AecLabel4.Text = "変換するファイル"
        Me.AecLabel4.ToolTipText = Nothing
        '
        'rbPattern
        '
        Me.rbPattern.AutoSize = True
        Me.rbPattern.Checked = True
        Me.rbPattern.DBColumn = ""
        Me.rbPattern.DBValue = ""
        Me.rbPattern.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbPattern.InitValue = False
        Me.rbPattern.Location = New System.Drawing.Point(141, 186)
        Me.rbPattern.Name = "rbPattern"
        Me.rbPattern.NotInitialize = False
        Me.rbPattern.Size = New System.Drawing.Size(170, 22)
        Me.rbPattern.TabIndex = 9
        Me.rbPattern.TabStop = True
        Me.rbPattern.Text = "BizCard パターンファイル"
        Me.rbPattern.ToolTipText = ""
        Me.rbPattern.UseVisualStyleBackColor = True
        '
        'rbFile
        '
        Me.rbFile.AutoSize = True
        Me.rbFile.DBColumn = ""
        Me.rbFile.DBValue = ""
        Me.rbFile.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbFile.InitValue = False
        Me.rbFile.Location = New System.Drawing.Point(141, 251)
        Me.rbFile.Name = "rbFile"
        Me.rbFile.NotInitialize = False
        Me.rbFile.Size = New System.Drawing.Size(110, 22)
        Me.rbFile.TabIndex = 10
        Me.rbFile.Text = "その他ファイル"
        Me.rbFile.ToolTipText = ""
        Me.rbFile.UseVisualStyleBackColor = True
        '
        'lblExtExplanation
        '
        Me.lblExtExplanation.AutoSize = True
        Me.lblExtExplanation.DBColumn = Nothing
        Me.lblExtExplanation.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblExtExplanation.Location = New System.Drawing.Point(285, 253)
        Me.lblExtExplanation.Name = "lblExtExplanation"
        Me.lblExtExplanation.Size = New System.Drawing.Size(221, 18)
        Me.lblExtExplanation.TabIndex = 11
        Me.lblExtExplanation.Text = "拡張子（.txtなど頭に . をつけて指定）"
        Me.lblExtExplanation.ToolTipText = Nothing
        '
        'txtFolder
        '
        Me.txtFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFolder.ColumnName = ""
        Me.txtFolder.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtFolder.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.EM_DATETIME_NONE
        Me.txtFolder.DBColumn = ""
        Me.txtFolder.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtFolder.InitValue = ""
        Me.txtFolder.Location = New System.Drawing.Point(141, 119)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.NotInitialize = False
        Me.txtFolder.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NULL_ALLOWED
        Me.txtFolder.Size = New System.Drawing.Size(377, 25)
        Me.txtFolder.String_Type = AsysExtendControl.AecTextBox.emStringType.HANKAKU_NONE
        Me.txtFolder.TabIndex = 6
        Me.txtFolder.ToolTipText = ""
        '
        'txtExt
        '
        Me.txtExt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExt.ColumnName = ""
        Me.txtExt.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtExt.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.EM_DATETIME_NONE
        Me.txtExt.DBColumn = ""
        Me.txtExt.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtExt.InitValue = ""
        Me.txtExt.Location = New System.Drawing.Point(505, 250)
        Me.txtExt.Name = "txtExt"
        Me.txtExt.NotInitialize = False
        Me.txtExt.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NULL_ALLOWED
        Me.txtExt.Size = New System.Drawing.Size(76, 25)
        Me.txtExt.String_Type = AsysExtendControl.AecTextBox.emStringType.HANKAKU_NONE
        Me.txtExt.TabIndex = 12
        Me.txtExt.ToolTipText = ""
        '
        'btnRef
        '
        Me.btnRef.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnRef.Location = New System.Drawing.Point(524, 121)
        Me.btnRef.Name = "btnRef"
        Me.btnRef.Size = New System.Drawing.Size(57, 23)
        Me.btnRef.TabIndex = 13
        Me.btnRef.Text = "参照"
        Me.btnRef.ToolTipText = Nothing
        Me.btnRef.UseVisualStyleBackColor = True
        '
        'AecLabel6
        '
        Me.AecLabel6.AutoSize = True
        Me.AecLabel6.DBColumn = Nothing
        Me.AecLabel6.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel6.Location = New System.Drawing.Point(28, 280)
        Me.AecLabel6.Name = "AecLabel6"
        Me.AecLabel6.Size = New System.Drawing.Size(68, 18)
        Me.AecLabel6.TabIndex = 14
        Me.AecLabel6.Text = "文字コード"
        Me.AecLabel6.ToolTipText = Nothing
        '
        'cbCharCode
        '
        Me.cbCharCode.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cbCharCode.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbCharCode.BorderWidth = 1
        Me.cbCharCode.ColumnName = ""
        Me.cbCharCode.DBColumn = ""
        Me.cbCharCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCharCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbCharCode.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbCharCode.FormattingEnabled = True
        Me.cbCharCode.InitValue = ""
        Me.cbCharCode.Location = New System.Drawing.Point(141, 277)
        Me.cbCharCode.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Enabled
        Me.cbCharCode.Name = "cbCharCode"
        Me.cbCharCode.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.NULL_ALLOWED
        Me.cbCharCode.Size = New System.Drawing.Size(181, 26)
        Me.cbCharCode.TabIndex = 15
        Me.cbCharCode.ToolTipText = ""
        '
        'btnGrep
        '
        Me.btnGrep.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnGrep.Location = New System.Drawing.Point(505, 299)
        Me.btnGrep.Name = "btnGrep"
        Me.btnGrep.Size = New System.Drawing.Size(76, 23)
        Me.btnGrep.TabIndex = 16
        Me.btnGrep.Text = "Grep開始"
        Me.btnGrep.ToolTipText = Nothing
        Me.btnGrep.UseVisualStyleBackColor = True
        '
        'AecLabel5
        '
        Me.AecLabel5.AutoSize = True
        Me.AecLabel5.DBColumn = Nothing
        Me.AecLabel5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel5.Location = New System.Drawing.Point(28, 338)
        Me.AecLabel5.Name = "AecLabel5"
        Me.AecLabel5.Size = New System.Drawing.Size(435, 54)
        Me.AecLabel5.TabIndex = 17
        Me.AecLabel5.Text = "パス変換する場合、全角でパスを入力後変換して半角にすると" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "¥マークがU+005CではなくU+00A5になり、置換されないことがあるので注意" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（\マークを入力す" &
    "るときは半角にするかコピペしましょう）"
        Me.AecLabel5.ToolTipText = Nothing
        '
        'AecLabel7
        '
        Me.AecLabel7.AutoSize = True
        Me.AecLabel7.DBColumn = Nothing
        Me.AecLabel7.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel7.Location = New System.Drawing.Point(153, 207)
        Me.AecLabel7.Name = "AecLabel7"
        Me.AecLabel7.Size = New System.Drawing.Size(353, 36)
        Me.AecLabel7.TabIndex = 18
        Me.AecLabel7.Text = ".LOF、.DTFそれぞれGrepする。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & ".DTFをGrepする際は検索文字列内の\を\\にしてからGrepする"
        Me.AecLabel7.ToolTipText = Nothing
        '
        'frmGrepTool
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(604, 412)
        Me.Controls.Add(Me.AecLabel7)
        Me.Controls.Add(Me.AecLabel5)
        Me.Controls.Add(Me.btnGrep)
        Me.Controls.Add(Me.cbCharCode)
        Me.Controls.Add(Me.AecLabel6)
        Me.Controls.Add(Me.btnRef)
        Me.Controls.Add(Me.txtExt)
        Me.Controls.Add(Me.lblExtExplanation)
        Me.Controls.Add(Me.rbFile)
        Me.Controls.Add(Me.rbPattern)
        Me.Controls.Add(Me.AecLabel4)
        Me.Controls.Add(Me.chkSubFolder)
        Me.Controls.Add(Me.txtFolder)
        Me.Controls.Add(Me.AecLabel3)
        Me.Controls.Add(Me.chkBigSmall)
        Me.Controls.Add(Me.AecLabel2)
        Me.Controls.Add(Me.AecLabel1)
        Me.Controls.Add(Me.txtReplace)
        Me.Controls.Add(Me.txtSearchPath)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGrepTool"
        Me.ShowInTaskbar = False
        Me.Text = "GrepTool"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtSearchPath As AsysExtendControl.AecTextBox
    Friend WithEvents txtReplace As AsysExtendControl.AecTextBox
    Friend WithEvents AecLabel1 As AsysExtendControl.AecLabel
    Friend WithEvents AecLabel2 As AsysExtendControl.AecLabel
    Friend WithEvents chkBigSmall As AsysExtendControl.AecCheckBox
    Friend WithEvents AecLabel3 As AsysExtendControl.AecLabel
    Friend WithEvents chkSubFolder As AsysExtendControl.AecCheckBox
    Friend WithEvents AecLabel4 As AsysExtendControl.AecLabel
    Friend WithEvents rbPattern As AsysExtendControl.AecRadioButton
    Friend WithEvents rbFile As AsysExtendControl.AecRadioButton
    Friend WithEvents lblExtExplanation As AsysExtendControl.AecLabel
    Friend WithEvents txtFolder As AsysExtendControl.AecTextBox
    Friend WithEvents txtExt As AsysExtendControl.AecTextBox
    Friend WithEvents btnRef As AsysExtendControl.AecButton
    Friend WithEvents AecLabel6 As AsysExtendControl.AecLabel
    Friend WithEvents cbCharCode As AsysExtendControl.AecComboBox
    Friend WithEvents btnGrep As AsysExtendControl.AecButton
    Friend WithEvents AecLabel5 As AsysExtendControl.AecLabel
    Friend WithEvents AecLabel7 As AsysExtendControl.AecLabel
End Class
