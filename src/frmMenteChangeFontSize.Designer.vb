<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenteChangeFontSize
    Inherits AsysExtendControl.AefBase

    'フォーム をオーバーライドしてクリーンアップ メソッドを使用します。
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
        Me.btnReferencePattern = New AsysExtendControl.AecButton()
        Me.AecLabel10 = New AsysExtendControl.AecLabel()
        Me.txtPatternFolder = New AsysExtendControl.AecTextBox()
        Me.chkNotOutputLog = New AsysExtendControl.AecCheckBox()
        Me.AecLabel1 = New AsysExtendControl.AecLabel()
        Me.cbFontWabun = New AsysExtendControl.AecComboBox()
        Me.cbFontObun = New AsysExtendControl.AecComboBox()
        Me.AecLabel2 = New AsysExtendControl.AecLabel()
        Me.cbFontNum = New AsysExtendControl.AecComboBox()
        Me.AecLabel3 = New AsysExtendControl.AecLabel()
        Me.txtRatio = New AsysExtendControl.AecTextBox()
        Me.AecLabel4 = New AsysExtendControl.AecLabel()
        Me.btnConvert = New AsysExtendControl.AecButton()
        Me.btnClearWabun = New AsysExtendControl.AecButton()
        Me.btnClearObun = New AsysExtendControl.AecButton()
        Me.btnClearNum = New AsysExtendControl.AecButton()
        Me.dgvList = New AsysExtendControl.AecDataGridView()
        Me.btnAdd = New AsysExtendControl.AecButton()
        Me.btnClear = New AsysExtendControl.AecButton()
        Me.btnDelete = New AsysExtendControl.AecButton()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnReferencePattern
        '
        Me.btnReferencePattern.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReferencePattern.Location = New System.Drawing.Point(674, 26)
        Me.btnReferencePattern.Name = "btnReferencePattern"
        Me.btnReferencePattern.Size = New System.Drawing.Size(52, 23)
        Me.btnReferencePattern.TabIndex = 22
        Me.btnReferencePattern.Text = "参照"
        Me.btnReferencePattern.ToolTipText = Nothing
        Me.btnReferencePattern.UseVisualStyleBackColor = True
        '
        'AecLabel10
        '
        Me.AecLabel10.AutoSize = True
        Me.AecLabel10.DBColumn = Nothing
        Me.AecLabel10.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel10.Location = New System.Drawing.Point(21, 26)
        Me.AecLabel10.Name = "AecLabel10"
        Me.AecLabel10.Size = New System.Drawing.Size(104, 18)
        Me.AecLabel10.TabIndex = 21
        Me.AecLabel10.Text = "パターンフォルダ"
        Me.AecLabel10.ToolTipText = Nothing
        '
        'txtPatternFolder
        '
        Me.txtPatternFolder.BackColor = System.Drawing.Color.White
        Me.txtPatternFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPatternFolder.ColumnName = ""
        Me.txtPatternFolder.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPatternFolder.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtPatternFolder.DBColumn = ""
        Me.txtPatternFolder.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPatternFolder.InitValue = Nothing
        Me.txtPatternFolder.Location = New System.Drawing.Point(139, 24)
        Me.txtPatternFolder.Name = "txtPatternFolder"
        Me.txtPatternFolder.NotInitialize = False
        Me.txtPatternFolder.ReadOnly = True
        Me.txtPatternFolder.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtPatternFolder.Size = New System.Drawing.Size(529, 25)
        Me.txtPatternFolder.String_Type = AsysExtendControl.AecTextBox.emStringType.HanEisu
        Me.txtPatternFolder.TabIndex = 20
        Me.txtPatternFolder.Text = "C:\BizCardV5\Pattern"
        Me.txtPatternFolder.ToolTipText = Nothing
        '
        'chkNotOutputLog
        '
        Me.chkNotOutputLog.AutoSize = True
        Me.chkNotOutputLog.DBColumn = "chkPatternSubFolder"
        Me.chkNotOutputLog.DBValue = Nothing
        Me.chkNotOutputLog.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkNotOutputLog.InitValue = False
        Me.chkNotOutputLog.Location = New System.Drawing.Point(139, 55)
        Me.chkNotOutputLog.Name = "chkNotOutputLog"
        Me.chkNotOutputLog.Size = New System.Drawing.Size(147, 22)
        Me.chkNotOutputLog.TabIndex = 46
        Me.chkNotOutputLog.Text = "サブフォルダも含める"
        Me.chkNotOutputLog.ToolTipText = Nothing
        Me.chkNotOutputLog.UseVisualStyleBackColor = True
        Me.chkNotOutputLog.Visible = False
        '
        'AecLabel1
        '
        Me.AecLabel1.AutoSize = True
        Me.AecLabel1.DBColumn = Nothing
        Me.AecLabel1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel1.Location = New System.Drawing.Point(21, 86)
        Me.AecLabel1.Name = "AecLabel1"
        Me.AecLabel1.Size = New System.Drawing.Size(80, 18)
        Me.AecLabel1.TabIndex = 47
        Me.AecLabel1.Text = "和文フォント"
        Me.AecLabel1.ToolTipText = Nothing
        '
        'cbFontWabun
        '
        Me.cbFontWabun.BorderColor = System.Drawing.Color.LightGray
        Me.cbFontWabun.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbFontWabun.BorderWidth = 1
        Me.cbFontWabun.ColumnName = ""
        Me.cbFontWabun.DBColumn = ""
        Me.cbFontWabun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFontWabun.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFontWabun.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbFontWabun.FormattingEnabled = True
        Me.cbFontWabun.InitValue = ""
        Me.cbFontWabun.Location = New System.Drawing.Point(139, 83)
        Me.cbFontWabun.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Non
        Me.cbFontWabun.Name = "cbFontWabun"
        Me.cbFontWabun.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.None
        Me.cbFontWabun.Size = New System.Drawing.Size(529, 26)
        Me.cbFontWabun.TabIndex = 48
        Me.cbFontWabun.ToolTipText = ""
        '
        'cbFontObun
        '
        Me.cbFontObun.BorderColor = System.Drawing.Color.LightGray
        Me.cbFontObun.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbFontObun.BorderWidth = 1
        Me.cbFontObun.ColumnName = ""
        Me.cbFontObun.DBColumn = ""
        Me.cbFontObun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFontObun.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFontObun.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbFontObun.FormattingEnabled = True
        Me.cbFontObun.InitValue = ""
        Me.cbFontObun.Location = New System.Drawing.Point(139, 115)
        Me.cbFontObun.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Non
        Me.cbFontObun.Name = "cbFontObun"
        Me.cbFontObun.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.None
        Me.cbFontObun.Size = New System.Drawing.Size(529, 26)
        Me.cbFontObun.TabIndex = 50
        Me.cbFontObun.ToolTipText = ""
        '
        'AecLabel2
        '
        Me.AecLabel2.AutoSize = True
        Me.AecLabel2.DBColumn = Nothing
        Me.AecLabel2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel2.Location = New System.Drawing.Point(21, 118)
        Me.AecLabel2.Name = "AecLabel2"
        Me.AecLabel2.Size = New System.Drawing.Size(80, 18)
        Me.AecLabel2.TabIndex = 49
        Me.AecLabel2.Text = "欧文フォント"
        Me.AecLabel2.ToolTipText = Nothing
        '
        'cbFontNum
        '
        Me.cbFontNum.BorderColor = System.Drawing.Color.LightGray
        Me.cbFontNum.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbFontNum.BorderWidth = 1
        Me.cbFontNum.ColumnName = ""
        Me.cbFontNum.DBColumn = ""
        Me.cbFontNum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFontNum.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFontNum.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbFontNum.FormattingEnabled = True
        Me.cbFontNum.InitValue = ""
        Me.cbFontNum.Location = New System.Drawing.Point(139, 147)
        Me.cbFontNum.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.Non
        Me.cbFontNum.Name = "cbFontNum"
        Me.cbFontNum.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.None
        Me.cbFontNum.Size = New System.Drawing.Size(529, 26)
        Me.cbFontNum.TabIndex = 52
        Me.cbFontNum.ToolTipText = ""
        '
        'AecLabel3
        '
        Me.AecLabel3.AutoSize = True
        Me.AecLabel3.DBColumn = Nothing
        Me.AecLabel3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel3.Location = New System.Drawing.Point(21, 150)
        Me.AecLabel3.Name = "AecLabel3"
        Me.AecLabel3.Size = New System.Drawing.Size(80, 18)
        Me.AecLabel3.TabIndex = 51
        Me.AecLabel3.Text = "数字フォント"
        Me.AecLabel3.ToolTipText = Nothing
        '
        'txtRatio
        '
        Me.txtRatio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRatio.ColumnName = ""
        Me.txtRatio.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtRatio.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Non
        Me.txtRatio.DBColumn = ""
        Me.txtRatio.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtRatio.InitValue = ""
        Me.txtRatio.Location = New System.Drawing.Point(139, 179)
        Me.txtRatio.Name = "txtRatio"
        Me.txtRatio.NotInitialize = False
        Me.txtRatio.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.None
        Me.txtRatio.Size = New System.Drawing.Size(52, 25)
        Me.txtRatio.String_Type = AsysExtendControl.AecTextBox.emStringType.Suuji
        Me.txtRatio.TabIndex = 53
        Me.txtRatio.ToolTipText = ""
        '
        'AecLabel4
        '
        Me.AecLabel4.AutoSize = True
        Me.AecLabel4.DBColumn = Nothing
        Me.AecLabel4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel4.Location = New System.Drawing.Point(21, 181)
        Me.AecLabel4.Name = "AecLabel4"
        Me.AecLabel4.Size = New System.Drawing.Size(32, 18)
        Me.AecLabel4.TabIndex = 54
        Me.AecLabel4.Text = "倍率"
        Me.AecLabel4.ToolTipText = Nothing
        '
        'btnConvert
        '
        Me.btnConvert.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnConvert.Location = New System.Drawing.Point(690, 503)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.Size = New System.Drawing.Size(52, 23)
        Me.btnConvert.TabIndex = 59
        Me.btnConvert.Text = "変換"
        Me.btnConvert.ToolTipText = Nothing
        Me.btnConvert.UseVisualStyleBackColor = True
        '
        'btnClearWabun
        '
        Me.btnClearWabun.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnClearWabun.Location = New System.Drawing.Point(674, 84)
        Me.btnClearWabun.Name = "btnClearWabun"
        Me.btnClearWabun.Size = New System.Drawing.Size(52, 23)
        Me.btnClearWabun.TabIndex = 60
        Me.btnClearWabun.Text = "クリア"
        Me.btnClearWabun.ToolTipText = Nothing
        Me.btnClearWabun.UseVisualStyleBackColor = True
        '
        'btnClearObun
        '
        Me.btnClearObun.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnClearObun.Location = New System.Drawing.Point(674, 118)
        Me.btnClearObun.Name = "btnClearObun"
        Me.btnClearObun.Size = New System.Drawing.Size(52, 23)
        Me.btnClearObun.TabIndex = 61
        Me.btnClearObun.Text = "クリア"
        Me.btnClearObun.ToolTipText = Nothing
        Me.btnClearObun.UseVisualStyleBackColor = True
        '
        'btnClearNum
        '
        Me.btnClearNum.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnClearNum.Location = New System.Drawing.Point(674, 150)
        Me.btnClearNum.Name = "btnClearNum"
        Me.btnClearNum.Size = New System.Drawing.Size(52, 23)
        Me.btnClearNum.TabIndex = 62
        Me.btnClearNum.Text = "クリア"
        Me.btnClearNum.ToolTipText = Nothing
        Me.btnClearNum.UseVisualStyleBackColor = True
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToResizeRows = False
        Me.dgvList.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvList.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvList.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.dgvList.Location = New System.Drawing.Point(28, 213)
        Me.dgvList.Name = "dgvList"
        Me.dgvList.RowTemplate.Height = 21
        Me.dgvList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvList.Size = New System.Drawing.Size(714, 284)
        Me.dgvList.TabIndex = 63
        Me.dgvList.ToolTipText = Nothing
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnAdd.Location = New System.Drawing.Point(345, 181)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(52, 23)
        Me.btnAdd.TabIndex = 64
        Me.btnAdd.Text = "追加"
        Me.btnAdd.ToolTipText = Nothing
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnClear.Location = New System.Drawing.Point(82, 503)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(52, 23)
        Me.btnClear.TabIndex = 65
        Me.btnClear.Text = "クリア"
        Me.btnClear.ToolTipText = Nothing
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnDelete.Location = New System.Drawing.Point(24, 503)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(52, 23)
        Me.btnDelete.TabIndex = 66
        Me.btnDelete.Text = "削除"
        Me.btnDelete.ToolTipText = Nothing
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'frmMenteChangeFontSize
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(765, 546)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.btnClearNum)
        Me.Controls.Add(Me.btnClearObun)
        Me.Controls.Add(Me.btnClearWabun)
        Me.Controls.Add(Me.btnConvert)
        Me.Controls.Add(Me.AecLabel4)
        Me.Controls.Add(Me.txtRatio)
        Me.Controls.Add(Me.cbFontNum)
        Me.Controls.Add(Me.AecLabel3)
        Me.Controls.Add(Me.cbFontObun)
        Me.Controls.Add(Me.AecLabel2)
        Me.Controls.Add(Me.cbFontWabun)
        Me.Controls.Add(Me.AecLabel1)
        Me.Controls.Add(Me.chkNotOutputLog)
        Me.Controls.Add(Me.btnReferencePattern)
        Me.Controls.Add(Me.AecLabel10)
        Me.Controls.Add(Me.txtPatternFolder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMenteChangeFontSize"
        Me.Text = "パターン文字倍率変更"
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnReferencePattern As AsysExtendControl.AecButton
    Friend WithEvents AecLabel10 As AsysExtendControl.AecLabel
    Friend WithEvents txtPatternFolder As AsysExtendControl.AecTextBox
    Friend WithEvents chkNotOutputLog As AsysExtendControl.AecCheckBox
    Friend WithEvents AecLabel1 As AsysExtendControl.AecLabel
    Friend WithEvents cbFontWabun As AsysExtendControl.AecComboBox
    Friend WithEvents cbFontObun As AsysExtendControl.AecComboBox
    Friend WithEvents AecLabel2 As AsysExtendControl.AecLabel
    Friend WithEvents cbFontNum As AsysExtendControl.AecComboBox
    Friend WithEvents AecLabel3 As AsysExtendControl.AecLabel
    Friend WithEvents txtRatio As AsysExtendControl.AecTextBox
    Friend WithEvents AecLabel4 As AsysExtendControl.AecLabel
    Friend WithEvents btnConvert As AsysExtendControl.AecButton
    Friend WithEvents btnClearWabun As AsysExtendControl.AecButton
    Friend WithEvents btnClearObun As AsysExtendControl.AecButton
    Friend WithEvents btnClearNum As AsysExtendControl.AecButton
    Protected WithEvents dgvList As AsysExtendControl.AecDataGridView
    Friend WithEvents btnAdd As AsysExtendControl.AecButton
    Friend WithEvents btnClear As AsysExtendControl.AecButton
    Friend WithEvents btnDelete As AsysExtendControl.AecButton
End Class
