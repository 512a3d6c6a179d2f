Imports AsysExtendControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMente
    Inherits AsysExtendControl.AefBase

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Me.AecGroupBox1 = New AsysExtendControl.AecGroupBox()
        Me.chkNotOutputLog = New AsysExtendControl.AecCheckBox()
        Me.AecLabel7 = New AsysExtendControl.AecLabel()
        Me.cbTable = New AsysExtendControl.AecComboBox()
        Me.txtReferenceFolderbcpw = New AsysExtendControl.AecButton()
        Me.btnDBConvert = New AsysExtendControl.AecButton()
        Me.AecLabel6 = New AsysExtendControl.AecLabel()
        Me.AecLabel4 = New AsysExtendControl.AecLabel()
        Me.txtFolderbcpwini = New AsysExtendControl.AecTextBox()
        Me.txtPassword = New AsysExtendControl.AecTextBox()
        Me.txtID = New AsysExtendControl.AecTextBox()
        Me.txtDatabase = New AsysExtendControl.AecTextBox()
        Me.AecLabel3 = New AsysExtendControl.AecLabel()
        Me.AecLabel2 = New AsysExtendControl.AecLabel()
        Me.AecLabel1 = New AsysExtendControl.AecLabel()
        Me.txtServer = New AsysExtendControl.AecTextBox()
        Me.AecGroupBox2 = New AsysExtendControl.AecGroupBox()
        Me.btnFileConvert = New AsysExtendControl.AecButton()
        Me.AecLabel5 = New AsysExtendControl.AecLabel()
        Me.cmbFileType = New AsysExtendControl.AecComboBox()
        Me.btnReferenceFolder = New AsysExtendControl.AecButton()
        Me.lblFolder = New AsysExtendControl.AecLabel()
        Me.txtFolder = New AsysExtendControl.AecTextBox()
        Me.txtResult = New AsysExtendControl.AecTextBox()
        Me.AecGroupBox3 = New AsysExtendControl.AecGroupBox()
        Me.AecLabel9 = New AsysExtendControl.AecLabel()
        Me.cmbExt = New AsysExtendControl.AecComboBox()
        Me.btnCharCodeConvert = New AsysExtendControl.AecButton()
        Me.btnReferenceCharCodeFolder = New AsysExtendControl.AecButton()
        Me.AecLabel8 = New AsysExtendControl.AecLabel()
        Me.txtFolderCharCode = New AsysExtendControl.AecTextBox()
        Me.AecGroupBox4 = New AsysExtendControl.AecGroupBox()
        Me.btnPatternConvert = New AsysExtendControl.AecButton()
        Me.btnReferencePatternTo = New AsysExtendControl.AecButton()
        Me.AecLabel11 = New AsysExtendControl.AecLabel()
        Me.txtPatternFolderTo = New AsysExtendControl.AecTextBox()
        Me.btnReferencePatternFrom = New AsysExtendControl.AecButton()
        Me.AecLabel10 = New AsysExtendControl.AecLabel()
        Me.txtPatternFolderFrom = New AsysExtendControl.AecTextBox()
        Me.chkSpaceCut = New AsysExtendControl.AecCheckBox()
        Me.AecGroupBox1.SuspendLayout()
        Me.AecGroupBox2.SuspendLayout()
        Me.AecGroupBox3.SuspendLayout()
        Me.AecGroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'AecGroupBox1
        '
        Me.AecGroupBox1.Controls.Add(Me.chkSpaceCut)
        Me.AecGroupBox1.Controls.Add(Me.chkNotOutputLog)
        Me.AecGroupBox1.Controls.Add(Me.AecLabel7)
        Me.AecGroupBox1.Controls.Add(Me.cbTable)
        Me.AecGroupBox1.Controls.Add(Me.txtReferenceFolderbcpw)
        Me.AecGroupBox1.Controls.Add(Me.btnDBConvert)
        Me.AecGroupBox1.Controls.Add(Me.AecLabel6)
        Me.AecGroupBox1.Controls.Add(Me.AecLabel4)
        Me.AecGroupBox1.Controls.Add(Me.txtFolderbcpwini)
        Me.AecGroupBox1.Controls.Add(Me.txtPassword)
        Me.AecGroupBox1.Controls.Add(Me.txtID)
        Me.AecGroupBox1.Controls.Add(Me.txtDatabase)
        Me.AecGroupBox1.Controls.Add(Me.AecLabel3)
        Me.AecGroupBox1.Controls.Add(Me.AecLabel2)
        Me.AecGroupBox1.Controls.Add(Me.AecLabel1)
        Me.AecGroupBox1.Controls.Add(Me.txtServer)
        Me.AecGroupBox1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecGroupBox1.Location = New System.Drawing.Point(41, 19)
        Me.AecGroupBox1.Name = "AecGroupBox1"
        Me.AecGroupBox1.Size = New System.Drawing.Size(707, 236)
        Me.AecGroupBox1.TabIndex = 10
        Me.AecGroupBox1.TabStop = False
        Me.AecGroupBox1.Text = "DB変換"
        Me.AecGroupBox1.ToolTipText = Nothing
        '
        'chkNotOutputLog
        '
        Me.chkNotOutputLog.AutoSize = True
        Me.chkNotOutputLog.DBColumn = "chkPDF"
        Me.chkNotOutputLog.DBValue = Nothing
        Me.chkNotOutputLog.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkNotOutputLog.InitValue = False
        Me.chkNotOutputLog.Location = New System.Drawing.Point(383, 205)
        Me.chkNotOutputLog.Name = "chkNotOutputLog"
        Me.chkNotOutputLog.Size = New System.Drawing.Size(111, 22)
        Me.chkNotOutputLog.TabIndex = 45
        Me.chkNotOutputLog.Text = "ログ出力しない"
        Me.chkNotOutputLog.ToolTipText = Nothing
        Me.chkNotOutputLog.UseVisualStyleBackColor = True
        '
        'AecLabel7
        '
        Me.AecLabel7.AutoSize = True
        Me.AecLabel7.DBColumn = Nothing
        Me.AecLabel7.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel7.Location = New System.Drawing.Point(21, 204)
        Me.AecLabel7.Name = "AecLabel7"
        Me.AecLabel7.Size = New System.Drawing.Size(80, 18)
        Me.AecLabel7.TabIndex = 24
        Me.AecLabel7.Text = "移行テーブル"
        Me.AecLabel7.ToolTipText = Nothing
        '
        'cbTable
        '
        Me.cbTable.BorderColor = System.Drawing.Color.LightGray
        Me.cbTable.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cbTable.BorderWidth = 1
        Me.cbTable.ColumnName = ""
        Me.cbTable.DBColumn = ""
        Me.cbTable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbTable.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cbTable.FormattingEnabled = True
        Me.cbTable.InitValue = ""
        Me.cbTable.Location = New System.Drawing.Point(129, 201)
        Me.cbTable.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.invalid
        Me.cbTable.Name = "cbTable"
        Me.cbTable.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.invalid
        Me.cbTable.Size = New System.Drawing.Size(195, 26)
        Me.cbTable.TabIndex = 23
        Me.cbTable.ToolTipText = ""
        '
        'txtReferenceFolderbcpw
        '
        Me.txtReferenceFolderbcpw.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtReferenceFolderbcpw.Location = New System.Drawing.Point(635, 172)
        Me.txtReferenceFolderbcpw.Name = "txtReferenceFolderbcpw"
        Me.txtReferenceFolderbcpw.Size = New System.Drawing.Size(52, 23)
        Me.txtReferenceFolderbcpw.TabIndex = 22
        Me.txtReferenceFolderbcpw.Text = "参照"
        Me.txtReferenceFolderbcpw.ToolTipText = Nothing
        Me.txtReferenceFolderbcpw.UseVisualStyleBackColor = True
        '
        'btnDBConvert
        '
        Me.btnDBConvert.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnDBConvert.Location = New System.Drawing.Point(635, 207)
        Me.btnDBConvert.Name = "btnDBConvert"
        Me.btnDBConvert.Size = New System.Drawing.Size(52, 23)
        Me.btnDBConvert.TabIndex = 18
        Me.btnDBConvert.Text = "開始"
        Me.btnDBConvert.ToolTipText = Nothing
        Me.btnDBConvert.UseVisualStyleBackColor = True
        '
        'AecLabel6
        '
        Me.AecLabel6.AutoSize = True
        Me.AecLabel6.DBColumn = Nothing
        Me.AecLabel6.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel6.Location = New System.Drawing.Point(21, 149)
        Me.AecLabel6.Name = "AecLabel6"
        Me.AecLabel6.Size = New System.Drawing.Size(306, 18)
        Me.AecLabel6.TabIndex = 20
        Me.AecLabel6.Text = "旧bcpw.ini保存先フォルダ（オフセット移行のみ必須）"
        Me.AecLabel6.ToolTipText = Nothing
        '
        'AecLabel4
        '
        Me.AecLabel4.AutoSize = True
        Me.AecLabel4.DBColumn = Nothing
        Me.AecLabel4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel4.Location = New System.Drawing.Point(21, 118)
        Me.AecLabel4.Name = "AecLabel4"
        Me.AecLabel4.Size = New System.Drawing.Size(39, 18)
        Me.AecLabel4.TabIndex = 17
        Me.AecLabel4.Text = "PASS"
        Me.AecLabel4.ToolTipText = Nothing
        '
        'txtFolderbcpwini
        '
        Me.txtFolderbcpwini.BackColor = System.Drawing.Color.White
        Me.txtFolderbcpwini.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFolderbcpwini.ColumnName = ""
        Me.txtFolderbcpwini.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtFolderbcpwini.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtFolderbcpwini.DBColumn = ""
        Me.txtFolderbcpwini.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtFolderbcpwini.InitValue = Nothing
        Me.txtFolderbcpwini.Location = New System.Drawing.Point(129, 170)
        Me.txtFolderbcpwini.Name = "txtFolderbcpwini"
        Me.txtFolderbcpwini.NotInitialize = False
        Me.txtFolderbcpwini.ReadOnly = True
        Me.txtFolderbcpwini.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.invalid
        Me.txtFolderbcpwini.Size = New System.Drawing.Size(500, 25)
        Me.txtFolderbcpwini.String_Type = AsysExtendControl.AecTextBox.emStringType.NORMAL
        Me.txtFolderbcpwini.TabIndex = 21
        Me.txtFolderbcpwini.ToolTipText = Nothing
        '
        'txtPassword
        '
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.ColumnName = ""
        Me.txtPassword.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPassword.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtPassword.DBColumn = ""
        Me.txtPassword.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPassword.InitValue = ""
        Me.txtPassword.Location = New System.Drawing.Point(129, 116)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.NotInitialize = False
        Me.txtPassword.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.invalid
        Me.txtPassword.Size = New System.Drawing.Size(288, 25)
        Me.txtPassword.String_Type = AsysExtendControl.AecTextBox.emStringType.AN
        Me.txtPassword.TabIndex = 16
        Me.txtPassword.ToolTipText = ""
        '
        'txtID
        '
        Me.txtID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtID.ColumnName = ""
        Me.txtID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtID.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtID.DBColumn = ""
        Me.txtID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtID.InitValue = ""
        Me.txtID.Location = New System.Drawing.Point(129, 85)
        Me.txtID.Name = "txtID"
        Me.txtID.NotInitialize = False
        Me.txtID.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.invalid
        Me.txtID.Size = New System.Drawing.Size(288, 25)
        Me.txtID.String_Type = AsysExtendControl.AecTextBox.emStringType.AN
        Me.txtID.TabIndex = 15
        Me.txtID.ToolTipText = ""
        '
        'txtDatabase
        '
        Me.txtDatabase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDatabase.ColumnName = ""
        Me.txtDatabase.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtDatabase.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtDatabase.DBColumn = ""
        Me.txtDatabase.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtDatabase.InitValue = ""
        Me.txtDatabase.Location = New System.Drawing.Point(129, 54)
        Me.txtDatabase.Name = "txtDatabase"
        Me.txtDatabase.NotInitialize = False
        Me.txtDatabase.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.invalid
        Me.txtDatabase.Size = New System.Drawing.Size(288, 25)
        Me.txtDatabase.String_Type = AsysExtendControl.AecTextBox.emStringType.AN
        Me.txtDatabase.TabIndex = 14
        Me.txtDatabase.ToolTipText = ""
        '
        'AecLabel3
        '
        Me.AecLabel3.AutoSize = True
        Me.AecLabel3.DBColumn = Nothing
        Me.AecLabel3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel3.Location = New System.Drawing.Point(21, 87)
        Me.AecLabel3.Name = "AecLabel3"
        Me.AecLabel3.Size = New System.Drawing.Size(22, 18)
        Me.AecLabel3.TabIndex = 13
        Me.AecLabel3.Text = "ID"
        Me.AecLabel3.ToolTipText = Nothing
        '
        'AecLabel2
        '
        Me.AecLabel2.AutoSize = True
        Me.AecLabel2.DBColumn = Nothing
        Me.AecLabel2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel2.Location = New System.Drawing.Point(21, 56)
        Me.AecLabel2.Name = "AecLabel2"
        Me.AecLabel2.Size = New System.Drawing.Size(37, 18)
        Me.AecLabel2.TabIndex = 12
        Me.AecLabel2.Text = "DB名"
        Me.AecLabel2.ToolTipText = Nothing
        '
        'AecLabel1
        '
        Me.AecLabel1.AutoSize = True
        Me.AecLabel1.DBColumn = Nothing
        Me.AecLabel1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel1.Location = New System.Drawing.Point(21, 26)
        Me.AecLabel1.Name = "AecLabel1"
        Me.AecLabel1.Size = New System.Drawing.Size(56, 18)
        Me.AecLabel1.TabIndex = 11
        Me.AecLabel1.Text = "サーバー"
        Me.AecLabel1.ToolTipText = Nothing
        '
        'txtServer
        '
        Me.txtServer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtServer.ColumnName = ""
        Me.txtServer.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtServer.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtServer.DBColumn = ""
        Me.txtServer.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtServer.InitValue = ""
        Me.txtServer.Location = New System.Drawing.Point(129, 24)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.NotInitialize = False
        Me.txtServer.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.invalid
        Me.txtServer.Size = New System.Drawing.Size(288, 25)
        Me.txtServer.String_Type = AsysExtendControl.AecTextBox.emStringType.AN
        Me.txtServer.TabIndex = 0
        Me.txtServer.ToolTipText = ""
        '
        'AecGroupBox2
        '
        Me.AecGroupBox2.Controls.Add(Me.btnFileConvert)
        Me.AecGroupBox2.Controls.Add(Me.AecLabel5)
        Me.AecGroupBox2.Controls.Add(Me.cmbFileType)
        Me.AecGroupBox2.Controls.Add(Me.btnReferenceFolder)
        Me.AecGroupBox2.Controls.Add(Me.lblFolder)
        Me.AecGroupBox2.Controls.Add(Me.txtFolder)
        Me.AecGroupBox2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecGroupBox2.Location = New System.Drawing.Point(41, 261)
        Me.AecGroupBox2.Name = "AecGroupBox2"
        Me.AecGroupBox2.Size = New System.Drawing.Size(707, 129)
        Me.AecGroupBox2.TabIndex = 12
        Me.AecGroupBox2.TabStop = False
        Me.AecGroupBox2.Text = "ファイル変換"
        Me.AecGroupBox2.ToolTipText = Nothing
        '
        'btnFileConvert
        '
        Me.btnFileConvert.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnFileConvert.Location = New System.Drawing.Point(635, 90)
        Me.btnFileConvert.Name = "btnFileConvert"
        Me.btnFileConvert.Size = New System.Drawing.Size(52, 23)
        Me.btnFileConvert.TabIndex = 19
        Me.btnFileConvert.Text = "開始"
        Me.btnFileConvert.ToolTipText = Nothing
        Me.btnFileConvert.UseVisualStyleBackColor = True
        '
        'AecLabel5
        '
        Me.AecLabel5.AutoSize = True
        Me.AecLabel5.DBColumn = Nothing
        Me.AecLabel5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel5.Location = New System.Drawing.Point(11, 30)
        Me.AecLabel5.Name = "AecLabel5"
        Me.AecLabel5.Size = New System.Drawing.Size(56, 18)
        Me.AecLabel5.TabIndex = 16
        Me.AecLabel5.Text = "変換種別"
        Me.AecLabel5.ToolTipText = Nothing
        '
        'cmbFileType
        '
        Me.cmbFileType.BorderColor = System.Drawing.Color.LightGray
        Me.cmbFileType.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cmbFileType.BorderWidth = 1
        Me.cmbFileType.ColumnName = ""
        Me.cmbFileType.DBColumn = ""
        Me.cmbFileType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFileType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbFileType.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cmbFileType.FormattingEnabled = True
        Me.cmbFileType.InitValue = ""
        Me.cmbFileType.Location = New System.Drawing.Point(129, 27)
        Me.cmbFileType.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.invalid
        Me.cmbFileType.Name = "cmbFileType"
        Me.cmbFileType.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.invalid
        Me.cmbFileType.Size = New System.Drawing.Size(251, 26)
        Me.cmbFileType.TabIndex = 15
        Me.cmbFileType.ToolTipText = ""
        '
        'btnReferenceFolder
        '
        Me.btnReferenceFolder.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReferenceFolder.Location = New System.Drawing.Point(635, 61)
        Me.btnReferenceFolder.Name = "btnReferenceFolder"
        Me.btnReferenceFolder.Size = New System.Drawing.Size(52, 23)
        Me.btnReferenceFolder.TabIndex = 14
        Me.btnReferenceFolder.Text = "参照"
        Me.btnReferenceFolder.ToolTipText = Nothing
        Me.btnReferenceFolder.UseVisualStyleBackColor = True
        '
        'lblFolder
        '
        Me.lblFolder.AutoSize = True
        Me.lblFolder.DBColumn = Nothing
        Me.lblFolder.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblFolder.Location = New System.Drawing.Point(11, 61)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.Size = New System.Drawing.Size(112, 18)
        Me.lblFolder.TabIndex = 12
        Me.lblFolder.Text = "旧BizCardフォルダ"
        Me.lblFolder.ToolTipText = Nothing
        '
        'txtFolder
        '
        Me.txtFolder.BackColor = System.Drawing.Color.White
        Me.txtFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFolder.ColumnName = ""
        Me.txtFolder.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtFolder.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtFolder.DBColumn = ""
        Me.txtFolder.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtFolder.InitValue = Nothing
        Me.txtFolder.Location = New System.Drawing.Point(129, 59)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.NotInitialize = False
        Me.txtFolder.ReadOnly = True
        Me.txtFolder.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.invalid
        Me.txtFolder.Size = New System.Drawing.Size(500, 25)
        Me.txtFolder.String_Type = AsysExtendControl.AecTextBox.emStringType.NORMAL
        Me.txtFolder.TabIndex = 13
        Me.txtFolder.ToolTipText = Nothing
        '
        'txtResult
        '
        Me.txtResult.BackColor = System.Drawing.Color.White
        Me.txtResult.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResult.ColumnName = ""
        Me.txtResult.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtResult.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtResult.DBColumn = ""
        Me.txtResult.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtResult.InitValue = Nothing
        Me.txtResult.Location = New System.Drawing.Point(754, 28)
        Me.txtResult.Multiline = True
        Me.txtResult.Name = "txtResult"
        Me.txtResult.NotInitialize = False
        Me.txtResult.ReadOnly = True
        Me.txtResult.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.invalid
        Me.txtResult.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtResult.Size = New System.Drawing.Size(288, 499)
        Me.txtResult.String_Type = AsysExtendControl.AecTextBox.emStringType.NORMAL
        Me.txtResult.TabIndex = 13
        Me.txtResult.ToolTipText = Nothing
        '
        'AecGroupBox3
        '
        Me.AecGroupBox3.Controls.Add(Me.AecLabel9)
        Me.AecGroupBox3.Controls.Add(Me.cmbExt)
        Me.AecGroupBox3.Controls.Add(Me.btnCharCodeConvert)
        Me.AecGroupBox3.Controls.Add(Me.btnReferenceCharCodeFolder)
        Me.AecGroupBox3.Controls.Add(Me.AecLabel8)
        Me.AecGroupBox3.Controls.Add(Me.txtFolderCharCode)
        Me.AecGroupBox3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecGroupBox3.Location = New System.Drawing.Point(41, 396)
        Me.AecGroupBox3.Name = "AecGroupBox3"
        Me.AecGroupBox3.Size = New System.Drawing.Size(707, 131)
        Me.AecGroupBox3.TabIndex = 14
        Me.AecGroupBox3.TabStop = False
        Me.AecGroupBox3.Text = "対象フォルダ文字コード変換（対象フォルダ内の拡張子のファイルをShift-JISからUTF8に変換"
        Me.AecGroupBox3.ToolTipText = Nothing
        '
        'AecLabel9
        '
        Me.AecLabel9.AutoSize = True
        Me.AecLabel9.DBColumn = Nothing
        Me.AecLabel9.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel9.Location = New System.Drawing.Point(11, 27)
        Me.AecLabel9.Name = "AecLabel9"
        Me.AecLabel9.Size = New System.Drawing.Size(44, 18)
        Me.AecLabel9.TabIndex = 22
        Me.AecLabel9.Text = "拡張子"
        Me.AecLabel9.ToolTipText = Nothing
        '
        'cmbExt
        '
        Me.cmbExt.BorderColor = System.Drawing.Color.LightGray
        Me.cmbExt.BorderStyle = System.Windows.Forms.ButtonBorderStyle.Solid
        Me.cmbExt.BorderWidth = 1
        Me.cmbExt.ColumnName = ""
        Me.cmbExt.DBColumn = ""
        Me.cmbExt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbExt.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.cmbExt.FormattingEnabled = True
        Me.cmbExt.InitValue = ""
        Me.cmbExt.Location = New System.Drawing.Point(129, 24)
        Me.cmbExt.MouseScroll = AsysExtendControl.AecComboBox.emMouseScroll.invalid
        Me.cmbExt.Name = "cmbExt"
        Me.cmbExt.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.invalid
        Me.cmbExt.Size = New System.Drawing.Size(251, 26)
        Me.cmbExt.TabIndex = 21
        Me.cmbExt.ToolTipText = ""
        '
        'btnCharCodeConvert
        '
        Me.btnCharCodeConvert.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnCharCodeConvert.Location = New System.Drawing.Point(635, 88)
        Me.btnCharCodeConvert.Name = "btnCharCodeConvert"
        Me.btnCharCodeConvert.Size = New System.Drawing.Size(52, 23)
        Me.btnCharCodeConvert.TabIndex = 20
        Me.btnCharCodeConvert.Text = "開始"
        Me.btnCharCodeConvert.ToolTipText = Nothing
        Me.btnCharCodeConvert.UseVisualStyleBackColor = True
        '
        'btnReferenceCharCodeFolder
        '
        Me.btnReferenceCharCodeFolder.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReferenceCharCodeFolder.Location = New System.Drawing.Point(635, 58)
        Me.btnReferenceCharCodeFolder.Name = "btnReferenceCharCodeFolder"
        Me.btnReferenceCharCodeFolder.Size = New System.Drawing.Size(52, 23)
        Me.btnReferenceCharCodeFolder.TabIndex = 16
        Me.btnReferenceCharCodeFolder.Text = "参照"
        Me.btnReferenceCharCodeFolder.ToolTipText = Nothing
        Me.btnReferenceCharCodeFolder.UseVisualStyleBackColor = True
        '
        'AecLabel8
        '
        Me.AecLabel8.AutoSize = True
        Me.AecLabel8.DBColumn = Nothing
        Me.AecLabel8.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel8.Location = New System.Drawing.Point(11, 58)
        Me.AecLabel8.Name = "AecLabel8"
        Me.AecLabel8.Size = New System.Drawing.Size(56, 18)
        Me.AecLabel8.TabIndex = 15
        Me.AecLabel8.Text = "フォルダ"
        Me.AecLabel8.ToolTipText = Nothing
        '
        'txtFolderCharCode
        '
        Me.txtFolderCharCode.BackColor = System.Drawing.Color.White
        Me.txtFolderCharCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFolderCharCode.ColumnName = ""
        Me.txtFolderCharCode.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtFolderCharCode.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtFolderCharCode.DBColumn = ""
        Me.txtFolderCharCode.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtFolderCharCode.InitValue = Nothing
        Me.txtFolderCharCode.Location = New System.Drawing.Point(129, 56)
        Me.txtFolderCharCode.Name = "txtFolderCharCode"
        Me.txtFolderCharCode.NotInitialize = False
        Me.txtFolderCharCode.ReadOnly = True
        Me.txtFolderCharCode.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.invalid
        Me.txtFolderCharCode.Size = New System.Drawing.Size(500, 25)
        Me.txtFolderCharCode.String_Type = AsysExtendControl.AecTextBox.emStringType.NORMAL
        Me.txtFolderCharCode.TabIndex = 14
        Me.txtFolderCharCode.ToolTipText = Nothing
        '
        'AecGroupBox4
        '
        Me.AecGroupBox4.Controls.Add(Me.btnPatternConvert)
        Me.AecGroupBox4.Controls.Add(Me.btnReferencePatternTo)
        Me.AecGroupBox4.Controls.Add(Me.AecLabel11)
        Me.AecGroupBox4.Controls.Add(Me.txtPatternFolderTo)
        Me.AecGroupBox4.Controls.Add(Me.btnReferencePatternFrom)
        Me.AecGroupBox4.Controls.Add(Me.AecLabel10)
        Me.AecGroupBox4.Controls.Add(Me.txtPatternFolderFrom)
        Me.AecGroupBox4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecGroupBox4.Location = New System.Drawing.Point(41, 533)
        Me.AecGroupBox4.Name = "AecGroupBox4"
        Me.AecGroupBox4.Size = New System.Drawing.Size(707, 121)
        Me.AecGroupBox4.TabIndex = 15
        Me.AecGroupBox4.TabStop = False
        Me.AecGroupBox4.Text = "パターン変換（パターンをDTFで開いて保存し直す　文字色をRGBからCMYKに変換）"
        Me.AecGroupBox4.ToolTipText = Nothing
        '
        'btnPatternConvert
        '
        Me.btnPatternConvert.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnPatternConvert.Location = New System.Drawing.Point(635, 86)
        Me.btnPatternConvert.Name = "btnPatternConvert"
        Me.btnPatternConvert.Size = New System.Drawing.Size(52, 23)
        Me.btnPatternConvert.TabIndex = 23
        Me.btnPatternConvert.Text = "開始"
        Me.btnPatternConvert.ToolTipText = Nothing
        Me.btnPatternConvert.UseVisualStyleBackColor = True
        '
        'btnReferencePatternTo
        '
        Me.btnReferencePatternTo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReferencePatternTo.Location = New System.Drawing.Point(635, 57)
        Me.btnReferencePatternTo.Name = "btnReferencePatternTo"
        Me.btnReferencePatternTo.Size = New System.Drawing.Size(52, 23)
        Me.btnReferencePatternTo.TabIndex = 22
        Me.btnReferencePatternTo.Text = "参照"
        Me.btnReferencePatternTo.ToolTipText = Nothing
        Me.btnReferencePatternTo.UseVisualStyleBackColor = True
        '
        'AecLabel11
        '
        Me.AecLabel11.AutoSize = True
        Me.AecLabel11.DBColumn = Nothing
        Me.AecLabel11.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel11.Location = New System.Drawing.Point(11, 57)
        Me.AecLabel11.Name = "AecLabel11"
        Me.AecLabel11.Size = New System.Drawing.Size(92, 18)
        Me.AecLabel11.TabIndex = 21
        Me.AecLabel11.Text = "保存先フォルダ"
        Me.AecLabel11.ToolTipText = Nothing
        '
        'txtPatternFolderTo
        '
        Me.txtPatternFolderTo.BackColor = System.Drawing.Color.White
        Me.txtPatternFolderTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPatternFolderTo.ColumnName = ""
        Me.txtPatternFolderTo.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPatternFolderTo.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtPatternFolderTo.DBColumn = ""
        Me.txtPatternFolderTo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPatternFolderTo.InitValue = Nothing
        Me.txtPatternFolderTo.Location = New System.Drawing.Point(129, 55)
        Me.txtPatternFolderTo.Name = "txtPatternFolderTo"
        Me.txtPatternFolderTo.NotInitialize = False
        Me.txtPatternFolderTo.ReadOnly = True
        Me.txtPatternFolderTo.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.invalid
        Me.txtPatternFolderTo.Size = New System.Drawing.Size(500, 25)
        Me.txtPatternFolderTo.String_Type = AsysExtendControl.AecTextBox.emStringType.NORMAL
        Me.txtPatternFolderTo.TabIndex = 20
        Me.txtPatternFolderTo.ToolTipText = Nothing
        '
        'btnReferencePatternFrom
        '
        Me.btnReferencePatternFrom.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReferencePatternFrom.Location = New System.Drawing.Point(635, 26)
        Me.btnReferencePatternFrom.Name = "btnReferencePatternFrom"
        Me.btnReferencePatternFrom.Size = New System.Drawing.Size(52, 23)
        Me.btnReferencePatternFrom.TabIndex = 19
        Me.btnReferencePatternFrom.Text = "参照"
        Me.btnReferencePatternFrom.ToolTipText = Nothing
        Me.btnReferencePatternFrom.UseVisualStyleBackColor = True
        '
        'AecLabel10
        '
        Me.AecLabel10.AutoSize = True
        Me.AecLabel10.DBColumn = Nothing
        Me.AecLabel10.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel10.Location = New System.Drawing.Point(11, 26)
        Me.AecLabel10.Name = "AecLabel10"
        Me.AecLabel10.Size = New System.Drawing.Size(104, 18)
        Me.AecLabel10.TabIndex = 18
        Me.AecLabel10.Text = "パターンフォルダ"
        Me.AecLabel10.ToolTipText = Nothing
        '
        'txtPatternFolderFrom
        '
        Me.txtPatternFolderFrom.BackColor = System.Drawing.Color.White
        Me.txtPatternFolderFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPatternFolderFrom.ColumnName = ""
        Me.txtPatternFolderFrom.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtPatternFolderFrom.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.None
        Me.txtPatternFolderFrom.DBColumn = ""
        Me.txtPatternFolderFrom.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtPatternFolderFrom.InitValue = Nothing
        Me.txtPatternFolderFrom.Location = New System.Drawing.Point(129, 24)
        Me.txtPatternFolderFrom.Name = "txtPatternFolderFrom"
        Me.txtPatternFolderFrom.NotInitialize = False
        Me.txtPatternFolderFrom.ReadOnly = True
        Me.txtPatternFolderFrom.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.invalid
        Me.txtPatternFolderFrom.Size = New System.Drawing.Size(500, 25)
        Me.txtPatternFolderFrom.String_Type = AsysExtendControl.AecTextBox.emStringType.NORMAL
        Me.txtPatternFolderFrom.TabIndex = 17
        Me.txtPatternFolderFrom.ToolTipText = Nothing
        '
        'chkSpaceCut
        '
        Me.chkSpaceCut.AutoSize = True
        Me.chkSpaceCut.DBColumn = "chkPDF"
        Me.chkSpaceCut.DBValue = Nothing
        Me.chkSpaceCut.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkSpaceCut.InitValue = False
        Me.chkSpaceCut.Location = New System.Drawing.Point(500, 205)
        Me.chkSpaceCut.Name = "chkSpaceCut"
        Me.chkSpaceCut.Size = New System.Drawing.Size(135, 22)
        Me.chkSpaceCut.TabIndex = 46
        Me.chkSpaceCut.Text = "スペースカットする"
        Me.chkSpaceCut.ToolTipText = Nothing
        Me.chkSpaceCut.UseVisualStyleBackColor = True
        '
        'frmMente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1064, 666)
        Me.Controls.Add(Me.AecGroupBox4)
        Me.Controls.Add(Me.AecGroupBox3)
        Me.Controls.Add(Me.txtResult)
        Me.Controls.Add(Me.AecGroupBox2)
        Me.Controls.Add(Me.AecGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMente"
        Me.ShowInTaskbar = False
        Me.Text = "メンテ"
        Me.AecGroupBox1.ResumeLayout(False)
        Me.AecGroupBox1.PerformLayout()
        Me.AecGroupBox2.ResumeLayout(False)
        Me.AecGroupBox2.PerformLayout()
        Me.AecGroupBox3.ResumeLayout(False)
        Me.AecGroupBox3.PerformLayout()
        Me.AecGroupBox4.ResumeLayout(False)
        Me.AecGroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AecGroupBox1 As AecGroupBox
    Friend WithEvents btnDBConvert As AecButton
    Friend WithEvents AecLabel4 As AecLabel
    Friend WithEvents txtPassword As AecTextBox
    Friend WithEvents txtID As AecTextBox
    Friend WithEvents txtDatabase As AecTextBox
    Friend WithEvents AecLabel3 As AecLabel
    Friend WithEvents AecLabel2 As AecLabel
    Friend WithEvents AecLabel1 As AecLabel
    Friend WithEvents txtServer As AecTextBox
    Friend WithEvents AecGroupBox2 As AecGroupBox
    Friend WithEvents AecLabel5 As AecLabel
    Friend WithEvents cmbFileType As AecComboBox
    Friend WithEvents btnReferenceFolder As AecButton
    Friend WithEvents lblFolder As AecLabel
    Friend WithEvents txtFolder As AecTextBox
    Friend WithEvents btnFileConvert As AecButton
    Friend WithEvents txtResult As AecTextBox
    Friend WithEvents txtReferenceFolderbcpw As AecButton
    Friend WithEvents AecLabel6 As AecLabel
    Friend WithEvents txtFolderbcpwini As AecTextBox
    Friend WithEvents cbTable As AecComboBox
    Friend WithEvents AecLabel7 As AecLabel
    Friend WithEvents AecGroupBox3 As AecGroupBox
    Friend WithEvents btnCharCodeConvert As AecButton
    Friend WithEvents btnReferenceCharCodeFolder As AecButton
    Friend WithEvents AecLabel8 As AecLabel
    Friend WithEvents txtFolderCharCode As AecTextBox
    Friend WithEvents AecLabel9 As AecLabel
    Friend WithEvents cmbExt As AecComboBox
    Friend WithEvents AecGroupBox4 As AecGroupBox
    Friend WithEvents btnPatternConvert As AecButton
    Friend WithEvents btnReferencePatternTo As AecButton
    Friend WithEvents AecLabel11 As AecLabel
    Friend WithEvents txtPatternFolderTo As AecTextBox
    Friend WithEvents btnReferencePatternFrom As AecButton
    Friend WithEvents AecLabel10 As AecLabel
    Friend WithEvents txtPatternFolderFrom As AecTextBox
    Friend WithEvents chkNotOutputLog As AecCheckBox
    Friend WithEvents chkSpaceCut As AecCheckBox
End Class
