<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearch_AutoVerification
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.AecLabel1 = New ZendaroExtendControl.AecLabel()
        Me.AecGroupBox1 = New ZendaroExtendControl.AecGroupBox()
        Me.rbLofExist = New ZendaroExtendControl.AecRadioButton()
        Me.rbLofAll = New ZendaroExtendControl.AecRadioButton()
        Me.AecLabel2 = New ZendaroExtendControl.AecLabel()
        Me.AecGroupBox2 = New ZendaroExtendControl.AecGroupBox()
        Me.rbWayOfWriteTate = New ZendaroExtendControl.AecRadioButton()
        Me.rbWayOfWriteYoko = New ZendaroExtendControl.AecRadioButton()
        Me.rbWayOfWriteAll = New ZendaroExtendControl.AecRadioButton()
        Me.btnSearch = New ZendaroExtendControl.AecButton()
        Me.AecLabel3 = New ZendaroExtendControl.AecLabel()
        Me.txtNameMei = New ZendaroExtendControl.AecTextBox()
        Me.txtNameSei = New ZendaroExtendControl.AecTextBox()
        Me.txtOrgaID = New ZendaroExtendControl.AecTextBox()
        Me.AecLabel4 = New ZendaroExtendControl.AecLabel()
        Me.cbSort = New ZendaroExtendControl.AecComboBox()
        Me.AecLabel5 = New ZendaroExtendControl.AecLabel()
        Me.AecGroupBox3 = New ZendaroExtendControl.AecGroupBox()
        Me.rbAsc = New ZendaroExtendControl.AecRadioButton()
        Me.rbDesc = New ZendaroExtendControl.AecRadioButton()
        Me.AecGroupBox1.SuspendLayout()
        Me.AecGroupBox2.SuspendLayout()
        Me.AecGroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'AecLabel1
        '
        Me.AecLabel1.AutoSize = True
        Me.AecLabel1.DBColumn = Nothing
        Me.AecLabel1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel1.Location = New System.Drawing.Point(22, 30)
        Me.AecLabel1.Name = "AecLabel1"
        Me.AecLabel1.Size = New System.Drawing.Size(56, 18)
        Me.AecLabel1.TabIndex = 22
        Me.AecLabel1.Text = "パターン"
        Me.AecLabel1.ToolTipText = Nothing
        '
        'AecGroupBox1
        '
        Me.AecGroupBox1.Controls.Add(Me.rbLofExist)
        Me.AecGroupBox1.Controls.Add(Me.rbLofAll)
        Me.AecGroupBox1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecGroupBox1.Location = New System.Drawing.Point(132, 14)
        Me.AecGroupBox1.Name = "AecGroupBox1"
        Me.AecGroupBox1.Size = New System.Drawing.Size(304, 45)
        Me.AecGroupBox1.TabIndex = 21
        Me.AecGroupBox1.TabStop = False
        Me.AecGroupBox1.ToolTipText = Nothing
        '
        'rbLofExist
        '
        Me.rbLofExist.AutoSize = True
        Me.rbLofExist.DBColumn = "lPattern"
        Me.rbLofExist.DBValue = "1"
        Me.rbLofExist.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbLofExist.InitValue = False
        Me.rbLofExist.Location = New System.Drawing.Point(69, 14)
        Me.rbLofExist.Name = "rbLofExist"
        Me.rbLofExist.NotInitialize = False
        Me.rbLofExist.Size = New System.Drawing.Size(230, 22)
        Me.rbLofExist.TabIndex = 18
        Me.rbLofExist.Text = "パターンファイルが存在するものだけ"
        Me.rbLofExist.ToolTipText = ""
        Me.rbLofExist.UseVisualStyleBackColor = True
        '
        'rbLofAll
        '
        Me.rbLofAll.AutoSize = True
        Me.rbLofAll.Checked = True
        Me.rbLofAll.DBColumn = "lPattern"
        Me.rbLofAll.DBValue = "0"
        Me.rbLofAll.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbLofAll.InitValue = True
        Me.rbLofAll.Location = New System.Drawing.Point(6, 14)
        Me.rbLofAll.Name = "rbLofAll"
        Me.rbLofAll.NotInitialize = False
        Me.rbLofAll.Size = New System.Drawing.Size(50, 22)
        Me.rbLofAll.TabIndex = 17
        Me.rbLofAll.TabStop = True
        Me.rbLofAll.Text = "全て"
        Me.rbLofAll.ToolTipText = ""
        Me.rbLofAll.UseVisualStyleBackColor = True
        '
        'AecLabel2
        '
        Me.AecLabel2.AutoSize = True
        Me.AecLabel2.DBColumn = Nothing
        Me.AecLabel2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel2.Location = New System.Drawing.Point(22, 76)
        Me.AecLabel2.Name = "AecLabel2"
        Me.AecLabel2.Size = New System.Drawing.Size(104, 18)
        Me.AecLabel2.TabIndex = 24
        Me.AecLabel2.Text = "方向（おもて面）"
        Me.AecLabel2.ToolTipText = Nothing
        '
        'AecGroupBox2
        '
        Me.AecGroupBox2.Controls.Add(Me.rbWayOfWriteTate)
        Me.AecGroupBox2.Controls.Add(Me.rbWayOfWriteYoko)
        Me.AecGroupBox2.Controls.Add(Me.rbWayOfWriteAll)
        Me.AecGroupBox2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecGroupBox2.Location = New System.Drawing.Point(132, 60)
        Me.AecGroupBox2.Name = "AecGroupBox2"
        Me.AecGroupBox2.Size = New System.Drawing.Size(304, 45)
        Me.AecGroupBox2.TabIndex = 23
        Me.AecGroupBox2.TabStop = False
        Me.AecGroupBox2.ToolTipText = Nothing
        '
        'rbWayOfWriteTate
        '
        Me.rbWayOfWriteTate.AutoSize = True
        Me.rbWayOfWriteTate.DBColumn = "lWayOfWrite"
        Me.rbWayOfWriteTate.DBValue = "0"
        Me.rbWayOfWriteTate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbWayOfWriteTate.InitValue = False
        Me.rbWayOfWriteTate.Location = New System.Drawing.Point(134, 14)
        Me.rbWayOfWriteTate.Name = "rbWayOfWriteTate"
        Me.rbWayOfWriteTate.NotInitialize = False
        Me.rbWayOfWriteTate.Size = New System.Drawing.Size(50, 22)
        Me.rbWayOfWriteTate.TabIndex = 19
        Me.rbWayOfWriteTate.Text = "たて"
        Me.rbWayOfWriteTate.ToolTipText = ""
        Me.rbWayOfWriteTate.UseVisualStyleBackColor = True
        '
        'rbWayOfWriteYoko
        '
        Me.rbWayOfWriteYoko.AutoSize = True
        Me.rbWayOfWriteYoko.DBColumn = "lWayOfWrite"
        Me.rbWayOfWriteYoko.DBValue = "1"
        Me.rbWayOfWriteYoko.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbWayOfWriteYoko.InitValue = False
        Me.rbWayOfWriteYoko.Location = New System.Drawing.Point(69, 14)
        Me.rbWayOfWriteYoko.Name = "rbWayOfWriteYoko"
        Me.rbWayOfWriteYoko.NotInitialize = False
        Me.rbWayOfWriteYoko.Size = New System.Drawing.Size(50, 22)
        Me.rbWayOfWriteYoko.TabIndex = 18
        Me.rbWayOfWriteYoko.Text = "よこ"
        Me.rbWayOfWriteYoko.ToolTipText = ""
        Me.rbWayOfWriteYoko.UseVisualStyleBackColor = True
        '
        'rbWayOfWriteAll
        '
        Me.rbWayOfWriteAll.AutoSize = True
        Me.rbWayOfWriteAll.Checked = True
        Me.rbWayOfWriteAll.DBColumn = "lWayOfWrite"
        Me.rbWayOfWriteAll.DBValue = "2"
        Me.rbWayOfWriteAll.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbWayOfWriteAll.InitValue = True
        Me.rbWayOfWriteAll.Location = New System.Drawing.Point(6, 14)
        Me.rbWayOfWriteAll.Name = "rbWayOfWriteAll"
        Me.rbWayOfWriteAll.NotInitialize = False
        Me.rbWayOfWriteAll.Size = New System.Drawing.Size(50, 22)
        Me.rbWayOfWriteAll.TabIndex = 17
        Me.rbWayOfWriteAll.TabStop = True
        Me.rbWayOfWriteAll.Text = "全て"
        Me.rbWayOfWriteAll.ToolTipText = ""
        Me.rbWayOfWriteAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnSearch.Location = New System.Drawing.Point(384, 245)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(52, 23)
        Me.btnSearch.TabIndex = 25
        Me.btnSearch.Text = "検索"
        Me.btnSearch.ToolTipText = Nothing
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'AecLabel3
        '
        Me.AecLabel3.AutoSize = True
        Me.AecLabel3.DBColumn = Nothing
        Me.AecLabel3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel3.Location = New System.Drawing.Point(22, 113)
        Me.AecLabel3.Name = "AecLabel3"
        Me.AecLabel3.Size = New System.Drawing.Size(32, 18)
        Me.AecLabel3.TabIndex = 26
        Me.AecLabel3.Text = "氏名"
        Me.AecLabel3.ToolTipText = Nothing
        '
        'txtNameMei
        '
        Me.txtNameMei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNameMei.ColumnName = ""
        Me.txtNameMei.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtNameMei.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.Hour_12
        Me.txtNameMei.DBColumn = "txtNameMei"
        Me.txtNameMei.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtNameMei.InitValue = Nothing
        Me.txtNameMei.Location = New System.Drawing.Point(283, 111)
        Me.txtNameMei.Name = "txtNameMei"
        Me.txtNameMei.NotInitialize = False
        Me.txtNameMei.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtNameMei.Size = New System.Drawing.Size(145, 25)
        Me.txtNameMei.String_Type = ZendaroExtendControl.AecTextBox.emStringType.Whole_Region
        Me.txtNameMei.TabIndex = 28
        Me.txtNameMei.ToolTipText = Nothing
        '
        'txtNameSei
        '
        Me.txtNameSei.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNameSei.ColumnName = ""
        Me.txtNameSei.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtNameSei.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.Hour_12
        Me.txtNameSei.DBColumn = "txtNameSei"
        Me.txtNameSei.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtNameSei.InitValue = Nothing
        Me.txtNameSei.Location = New System.Drawing.Point(132, 111)
        Me.txtNameSei.Name = "txtNameSei"
        Me.txtNameSei.NotInitialize = False
        Me.txtNameSei.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtNameSei.Size = New System.Drawing.Size(145, 25)
        Me.txtNameSei.String_Type = ZendaroExtendControl.AecTextBox.emStringType.Whole_Region
        Me.txtNameSei.TabIndex = 27
        Me.txtNameSei.ToolTipText = Nothing
        '
        'txtOrgaID
        '
        Me.txtOrgaID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrgaID.ColumnName = ""
        Me.txtOrgaID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtOrgaID.DateTimeType = ZendaroExtendControl.AecTextBox.emDateTimeType.Hour_12
        Me.txtOrgaID.DBColumn = "txtOrgaID"
        Me.txtOrgaID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtOrgaID.InitValue = Nothing
        Me.txtOrgaID.Location = New System.Drawing.Point(132, 142)
        Me.txtOrgaID.Name = "txtOrgaID"
        Me.txtOrgaID.NotInitialize = False
        Me.txtOrgaID.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.NonInput
        Me.txtOrgaID.Size = New System.Drawing.Size(145, 25)
        Me.txtOrgaID.String_Type = ZendaroExtendControl.AecTextBox.emStringType.Halt_Size_Num
        Me.txtOrgaID.TabIndex = 29
        Me.txtOrgaID.ToolTipText = Nothing
        '
        'AecLabel4
        '
        Me.AecLabel4.AutoSize = True
        Me.AecLabel4.DBColumn = Nothing
        Me.AecLabel4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel4.Location = New System.Drawing.Point(22, 144)
        Me.AecLabel4.Name = "AecLabel4"
        Me.AecLabel4.Size = New System.Drawing.Size(46, 18)
        Me.AecLabel4.TabIndex = 30
        Me.AecLabel4.Text = "企業ID"
        Me.AecLabel4.ToolTipText = Nothing
        '
        'cbSort
        '
        Me.cbSort.BorderColor = System.Drawing.Color.LightGray
        Me.cbSort.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbSort.BorderWidth = 1
        Me.cbSort.ColumnName = "ソート順"
        Me.cbSort.DBColumn = "lSort"
        Me.cbSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSort.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbSort.FormattingEnabled = True
        Me.cbSort.InitValue = Nothing
        Me.cbSort.Location = New System.Drawing.Point(132, 193)
        Me.cbSort.MouseScroll = ZendaroExtendControl.AecComboBox.emMouseScroll.not_Set
        Me.cbSort.Name = "cbSort"
        Me.cbSort.Required_Input = ZendaroExtendControl.AecComboBox.emRequiredInput.NonInput
        Me.cbSort.Size = New System.Drawing.Size(167, 26)
        Me.cbSort.TabIndex = 34
        Me.cbSort.ToolTipText = Nothing
        '
        'AecLabel5
        '
        Me.AecLabel5.AutoSize = True
        Me.AecLabel5.DBColumn = Nothing
        Me.AecLabel5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel5.Location = New System.Drawing.Point(24, 196)
        Me.AecLabel5.Name = "AecLabel5"
        Me.AecLabel5.Size = New System.Drawing.Size(56, 18)
        Me.AecLabel5.TabIndex = 35
        Me.AecLabel5.Text = "ソート順"
        Me.AecLabel5.ToolTipText = Nothing
        '
        'AecGroupBox3
        '
        Me.AecGroupBox3.Controls.Add(Me.rbAsc)
        Me.AecGroupBox3.Controls.Add(Me.rbDesc)
        Me.AecGroupBox3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecGroupBox3.Location = New System.Drawing.Point(308, 182)
        Me.AecGroupBox3.Name = "AecGroupBox3"
        Me.AecGroupBox3.Size = New System.Drawing.Size(123, 46)
        Me.AecGroupBox3.TabIndex = 22
        Me.AecGroupBox3.TabStop = False
        Me.AecGroupBox3.ToolTipText = Nothing
        '
        'rbAsc
        '
        Me.rbAsc.AutoSize = True
        Me.rbAsc.DBColumn = "lOrder"
        Me.rbAsc.DBValue = "1"
        Me.rbAsc.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbAsc.InitValue = False
        Me.rbAsc.Location = New System.Drawing.Point(62, 17)
        Me.rbAsc.Name = "rbAsc"
        Me.rbAsc.NotInitialize = False
        Me.rbAsc.Size = New System.Drawing.Size(50, 22)
        Me.rbAsc.TabIndex = 18
        Me.rbAsc.Text = "昇順"
        Me.rbAsc.ToolTipText = ""
        Me.rbAsc.UseVisualStyleBackColor = True
        '
        'rbDesc
        '
        Me.rbDesc.AutoSize = True
        Me.rbDesc.Checked = True
        Me.rbDesc.DBColumn = "lOrder"
        Me.rbDesc.DBValue = "0"
        Me.rbDesc.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.rbDesc.InitValue = True
        Me.rbDesc.Location = New System.Drawing.Point(6, 17)
        Me.rbDesc.Name = "rbDesc"
        Me.rbDesc.NotInitialize = False
        Me.rbDesc.Size = New System.Drawing.Size(50, 22)
        Me.rbDesc.TabIndex = 17
        Me.rbDesc.TabStop = True
        Me.rbDesc.Text = "降順"
        Me.rbDesc.ToolTipText = ""
        Me.rbDesc.UseVisualStyleBackColor = True
        '
        'frmSearch_AutoVerification
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(460, 285)
        Me.Controls.Add(Me.AecGroupBox3)
        Me.Controls.Add(Me.AecLabel5)
        Me.Controls.Add(Me.cbSort)
        Me.Controls.Add(Me.AecLabel4)
        Me.Controls.Add(Me.txtOrgaID)
        Me.Controls.Add(Me.txtNameMei)
        Me.Controls.Add(Me.txtNameSei)
        Me.Controls.Add(Me.AecLabel3)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.AecLabel2)
        Me.Controls.Add(Me.AecGroupBox2)
        Me.Controls.Add(Me.AecLabel1)
        Me.Controls.Add(Me.AecGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearch_AutoVerification"
        Me.Text = "検索"
        Me.AecGroupBox1.ResumeLayout(False)
        Me.AecGroupBox1.PerformLayout()
        Me.AecGroupBox2.ResumeLayout(False)
        Me.AecGroupBox2.PerformLayout()
        Me.AecGroupBox3.ResumeLayout(False)
        Me.AecGroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AecLabel1 As ZendaroExtendControl.AecLabel
    Friend WithEvents AecGroupBox1 As ZendaroExtendControl.AecGroupBox
    Friend WithEvents rbLofExist As ZendaroExtendControl.AecRadioButton
    Friend WithEvents rbLofAll As ZendaroExtendControl.AecRadioButton
    Friend WithEvents AecLabel2 As ZendaroExtendControl.AecLabel
    Friend WithEvents AecGroupBox2 As ZendaroExtendControl.AecGroupBox
    Friend WithEvents rbWayOfWriteTate As ZendaroExtendControl.AecRadioButton
    Friend WithEvents rbWayOfWriteYoko As ZendaroExtendControl.AecRadioButton
    Friend WithEvents rbWayOfWriteAll As ZendaroExtendControl.AecRadioButton
    Friend WithEvents btnSearch As ZendaroExtendControl.AecButton
    Friend WithEvents AecLabel3 As ZendaroExtendControl.AecLabel
    Friend WithEvents txtNameMei As ZendaroExtendControl.AecTextBox
    Friend WithEvents txtNameSei As ZendaroExtendControl.AecTextBox
    Friend WithEvents txtOrgaID As ZendaroExtendControl.AecTextBox
    Friend WithEvents AecLabel4 As ZendaroExtendControl.AecLabel
    Friend WithEvents cbSort As ZendaroExtendControl.AecComboBox
    Friend WithEvents AecLabel5 As ZendaroExtendControl.AecLabel
    Friend WithEvents AecGroupBox3 As ZendaroExtendControl.AecGroupBox
    Friend WithEvents rbAsc As ZendaroExtendControl.AecRadioButton
    Friend WithEvents rbDesc As ZendaroExtendControl.AecRadioButton
End Class
