<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSearchDate
    Inherits AsysExtendControl.AefBase

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        btnOK = New AsysExtendControl.AecButton()
        rbToday = New AsysExtendControl.AecRadioButton()
        rbThen = New AsysExtendControl.AecRadioButton()
        rbBetween = New AsysExtendControl.AecRadioButton()
        btnClose = New AsysExtendControl.AecButton()
        lblBetween = New AsysExtendControl.AecLabel()
        txtTimeE = New AsysExtendControl.AecTextBox()
        txtDateE = New AsysExtendControl.AecTextBox()
        txtTimeS = New AsysExtendControl.AecTextBox()
        txtDateS = New AsysExtendControl.AecTextBox()
        SuspendLayout()
        ' 
        ' btnOK
        ' 
        btnOK.Font = New Font("メイリオ", 9F)
        btnOK.Location = New Point(281, 135)
        btnOK.Name = "btnOK"
        btnOK.Size = New Size(52, 23)
        btnOK.TabIndex = 8
        btnOK.Text = "確定"
        btnOK.ToolTipText = Nothing
        btnOK.UseVisualStyleBackColor = True
        ' 
        ' rbToday
        ' 
        rbToday.AutoSize = True
        rbToday.DBColumn = ""
        rbToday.DBValue = Nothing
        rbToday.Font = New Font("メイリオ", 9F)
        rbToday.InitValue = False
        rbToday.Location = New Point(28, 13)
        rbToday.Name = "rbToday"
        rbToday.NotInitialize = False
        rbToday.Size = New Size(50, 22)
        rbToday.TabIndex = 0
        rbToday.TabStop = True
        rbToday.Text = "今日"
        rbToday.ToolTipText = Nothing
        rbToday.UseVisualStyleBackColor = True
        ' 
        ' rbThen
        ' 
        rbThen.AutoSize = True
        rbThen.DBColumn = ""
        rbThen.DBValue = Nothing
        rbThen.Font = New Font("メイリオ", 9F)
        rbThen.InitValue = False
        rbThen.Location = New Point(28, 41)
        rbThen.Name = "rbThen"
        rbThen.NotInitialize = False
        rbThen.Size = New Size(98, 22)
        rbThen.TabIndex = 1
        rbThen.TabStop = True
        rbThen.Text = "検索時に指定"
        rbThen.ToolTipText = Nothing
        rbThen.UseVisualStyleBackColor = True
        ' 
        ' rbBetween
        ' 
        rbBetween.AutoSize = True
        rbBetween.DBColumn = ""
        rbBetween.DBValue = Nothing
        rbBetween.Font = New Font("メイリオ", 9F)
        rbBetween.InitValue = False
        rbBetween.Location = New Point(28, 69)
        rbBetween.Name = "rbBetween"
        rbBetween.NotInitialize = False
        rbBetween.Size = New Size(74, 22)
        rbBetween.TabIndex = 2
        rbBetween.TabStop = True
        rbBetween.Text = "日付指定"
        rbBetween.ToolTipText = Nothing
        rbBetween.UseVisualStyleBackColor = True
        ' 
        ' btnClose
        ' 
        btnClose.BackColor = Color.WhiteSmoke
        btnClose.FlatStyle = FlatStyle.Popup
        btnClose.Font = New Font("ＭＳ ゴシック", 6F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        btnClose.Location = New Point(318, 12)
        btnClose.Name = "btnClose"
        btnClose.Size = New Size(15, 15)
        btnClose.TabIndex = 9
        btnClose.Text = "×"
        btnClose.ToolTipText = Nothing
        btnClose.UseVisualStyleBackColor = False
        ' 
        ' lblBetween
        ' 
        lblBetween.AutoSize = True
        lblBetween.DBColumn = Nothing
        lblBetween.Font = New Font("メイリオ", 9F)
        lblBetween.Location = New Point(180, 100)
        lblBetween.Name = "lblBetween"
        lblBetween.Size = New Size(20, 18)
        lblBetween.TabIndex = 5
        lblBetween.Text = "～"
        lblBetween.ToolTipText = Nothing
        ' 
        ' txtTimeE
        ' 
        txtTimeE.BorderStyle = BorderStyle.FixedSingle
        txtTimeE.ColumnName = "終了日"
        txtTimeE.CustomBorderColor = Color.LightGray
        txtTimeE.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.TimeOnly
        txtTimeE.DBColumn = ""
        txtTimeE.Font = New Font("メイリオ", 9F)
        txtTimeE.InitValue = "23:59"
        txtTimeE.Location = New Point(288, 97)
        txtTimeE.Name = "txtTimeE"
        txtTimeE.NotInitialize = False
        txtTimeE.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NoInput
        txtTimeE.Size = New Size(50, 25)
        txtTimeE.String_Type = AsysExtendControl.AecTextBox.emStringType.TimeNoneSecond
        txtTimeE.TabIndex = 7
        txtTimeE.Text = "23:59"
        txtTimeE.ToolTipText = Nothing
        ' 
        ' txtDateE
        ' 
        txtDateE.BorderStyle = BorderStyle.FixedSingle
        txtDateE.ColumnName = "終了日"
        txtDateE.CustomBorderColor = Color.LightGray
        txtDateE.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Date
        txtDateE.DBColumn = ""
        txtDateE.Font = New Font("メイリオ", 9F)
        txtDateE.InitValue = Nothing
        txtDateE.Location = New Point(204, 97)
        txtDateE.Name = "txtDateE"
        txtDateE.NotInitialize = False
        txtDateE.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NoInput
        txtDateE.Size = New Size(80, 25)
        txtDateE.String_Type = AsysExtendControl.AecTextBox.emStringType.YYYYMMDD
        txtDateE.TabIndex = 6
        txtDateE.ToolTipText = Nothing
        ' 
        ' txtTimeS
        ' 
        txtTimeS.BorderStyle = BorderStyle.FixedSingle
        txtTimeS.ColumnName = "開始日"
        txtTimeS.CustomBorderColor = Color.LightGray
        txtTimeS.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.TimeOnly
        txtTimeS.DBColumn = ""
        txtTimeS.Font = New Font("メイリオ", 9F)
        txtTimeS.InitValue = "00:00"
        txtTimeS.Location = New Point(127, 97)
        txtTimeS.Name = "txtTimeS"
        txtTimeS.NotInitialize = False
        txtTimeS.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NoInput
        txtTimeS.Size = New Size(50, 25)
        txtTimeS.String_Type = AsysExtendControl.AecTextBox.emStringType.TimeNoneSecond
        txtTimeS.TabIndex = 4
        txtTimeS.Text = "00:00"
        txtTimeS.ToolTipText = Nothing
        ' 
        ' txtDateS
        ' 
        txtDateS.BorderStyle = BorderStyle.FixedSingle
        txtDateS.ColumnName = "開始日"
        txtDateS.CustomBorderColor = Color.LightGray
        txtDateS.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.Date
        txtDateS.DBColumn = ""
        txtDateS.Font = New Font("メイリオ", 9F)
        txtDateS.InitValue = Nothing
        txtDateS.Location = New Point(43, 97)
        txtDateS.Name = "txtDateS"
        txtDateS.NotInitialize = False
        txtDateS.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.NoInput
        txtDateS.Size = New Size(80, 25)
        txtDateS.String_Type = AsysExtendControl.AecTextBox.emStringType.YYYYMMDD
        txtDateS.TabIndex = 3
        txtDateS.ToolTipText = Nothing
        ' 
        ' frmSearchDate
        ' 
        AutoScaleDimensions = New SizeF(6F, 12F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.WhiteSmoke
        ClientSize = New Size(346, 169)
        ControlBox = False
        Controls.Add(lblBetween)
        Controls.Add(txtTimeE)
        Controls.Add(txtDateE)
        Controls.Add(txtTimeS)
        Controls.Add(txtDateS)
        Controls.Add(btnClose)
        Controls.Add(rbBetween)
        Controls.Add(rbThen)
        Controls.Add(rbToday)
        Controls.Add(btnOK)
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        MaximizeBox = False
        MaximumSize = New Size(348, 171)
        MinimizeBox = False
        MinimumSize = New Size(348, 171)
        Name = "frmSearchDate"
        ShowIcon = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.Manual
        Text = ""
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents btnOK As AsysExtendControl.AecButton
    Friend WithEvents rbToday As AsysExtendControl.AecRadioButton
    Friend WithEvents rbThen As AsysExtendControl.AecRadioButton
    Friend WithEvents rbBetween As AsysExtendControl.AecRadioButton
    Friend WithEvents btnClose As AsysExtendControl.AecButton
    Friend WithEvents lblBetween As AsysExtendControl.AecLabel
    Friend WithEvents txtTimeE As AsysExtendControl.AecTextBox
    Friend WithEvents txtDateE As AsysExtendControl.AecTextBox
    Friend WithEvents txtTimeS As AsysExtendControl.AecTextBox
    Friend WithEvents txtDateS As AsysExtendControl.AecTextBox
End Class
