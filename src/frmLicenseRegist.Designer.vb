<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicenseRegist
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
        Me.AecLabel1 = New AsysExtendControl.AecLabel()
        Me.AecLabel2 = New AsysExtendControl.AecLabel()
        Me.AecLabel3 = New AsysExtendControl.AecLabel()
        Me.txtSerialNumber = New AsysExtendControl.AecTextBox()
        Me.txtUUID = New AsysExtendControl.AecTextBox()
        Me.txtMACAddress = New AsysExtendControl.AecTextBox()
        Me.AecLabel4 = New AsysExtendControl.AecLabel()
        Me.txtExpireDate = New AsysExtendControl.AecTextBox()
        Me.btn1Year = New AsysExtendControl.AecButton()
        Me.btnMakeLicense = New AsysExtendControl.AecButton()
        Me.btnReadLicense = New AsysExtendControl.AecButton()
        Me.txtKey = New AsysExtendControl.AecTextBox()
        Me.AecLabel5 = New AsysExtendControl.AecLabel()
        Me.txtCustomer = New AsysExtendControl.AecTextBox()
        Me.AecLabel6 = New AsysExtendControl.AecLabel()
        Me.chkPDFOption = New AsysExtendControl.AecCheckBox()
        Me.AecLabel7 = New AsysExtendControl.AecLabel()
        Me.chkLicenseOFF = New AsysExtendControl.AecCheckBox()
        Me.AecLabel8 = New AsysExtendControl.AecLabel()
        Me.btnReadPCInfo = New AsysExtendControl.AecButton()
        Me.lblYubinBarCode = New AsysExtendControl.AecLabel()
        Me.chkYubinBarCodeOption = New AsysExtendControl.AecCheckBox()
        Me.AecLabel9 = New AsysExtendControl.AecLabel()
        Me.chkLEOption = New AsysExtendControl.AecCheckBox()
        Me.lblEPrintSleep = New AsysExtendControl.AecLabel()
        Me.txtLEPrintSleep = New AsysExtendControl.AecTextBox()
        Me.lblLESamePrint = New AsysExtendControl.AecLabel()
        Me.txtLESamePrint = New AsysExtendControl.AecTextBox()
        Me.txtLEPrintJob = New AsysExtendControl.AecTextBox()
        Me.lblLEPrintJob = New AsysExtendControl.AecLabel()
        Me.txtReadLicense = New AsysExtendControl.AecTextBox()
        Me.txtReadPCInfo = New AsysExtendControl.AecTextBox()
        Me.btnPCInfoMakeAndRead = New AsysExtendControl.AecButton()
        Me.SuspendLayout()
        '
        'AecLabel1
        '
        Me.AecLabel1.AutoSize = True
        Me.AecLabel1.DBColumn = Nothing
        Me.AecLabel1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel1.Location = New System.Drawing.Point(41, 548)
        Me.AecLabel1.Name = "AecLabel1"
        Me.AecLabel1.Size = New System.Drawing.Size(121, 18)
        Me.AecLabel1.TabIndex = 2
        Me.AecLabel1.Text = "OSシリアルナンバー"
        Me.AecLabel1.ToolTipText = Nothing
        Me.AecLabel1.Visible = False
        '
        'AecLabel2
        '
        Me.AecLabel2.AutoSize = True
        Me.AecLabel2.DBColumn = Nothing
        Me.AecLabel2.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel2.Location = New System.Drawing.Point(25, 51)
        Me.AecLabel2.Name = "AecLabel2"
        Me.AecLabel2.Size = New System.Drawing.Size(40, 18)
        Me.AecLabel2.TabIndex = 2
        Me.AecLabel2.Text = "UUID"
        Me.AecLabel2.ToolTipText = Nothing
        '
        'AecLabel3
        '
        Me.AecLabel3.AutoSize = True
        Me.AecLabel3.DBColumn = Nothing
        Me.AecLabel3.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel3.Location = New System.Drawing.Point(25, 82)
        Me.AecLabel3.Name = "AecLabel3"
        Me.AecLabel3.Size = New System.Drawing.Size(82, 18)
        Me.AecLabel3.TabIndex = 4
        Me.AecLabel3.Text = "MACアドレス"
        Me.AecLabel3.ToolTipText = Nothing
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSerialNumber.ColumnName = ""
        Me.txtSerialNumber.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtSerialNumber.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.emNON
        Me.txtSerialNumber.DBColumn = ""
        Me.txtSerialNumber.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtSerialNumber.InitValue = ""
        Me.txtSerialNumber.Location = New System.Drawing.Point(194, 546)
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.NotInitialize = False
        Me.txtSerialNumber.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.emNon
        Me.txtSerialNumber.Size = New System.Drawing.Size(467, 25)
        Me.txtSerialNumber.String_Type = AsysExtendControl.AecTextBox.emStringType.Numeric
        Me.txtSerialNumber.TabIndex = 3
        Me.txtSerialNumber.Text = "SerialNumber"
        Me.txtSerialNumber.ToolTipText = ""
        Me.txtSerialNumber.Visible = False
        '
        'txtUUID
        '
        Me.txtUUID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUUID.ColumnName = ""
        Me.txtUUID.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtUUID.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.emNON
        Me.txtUUID.DBColumn = ""
        Me.txtUUID.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtUUID.InitValue = ""
        Me.txtUUID.Location = New System.Drawing.Point(178, 49)
        Me.txtUUID.Name = "txtUUID"
        Me.txtUUID.NotInitialize = False
        Me.txtUUID.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.emExists
        Me.txtUUID.Size = New System.Drawing.Size(467, 25)
        Me.txtUUID.String_Type = AsysExtendControl.AecTextBox.emStringType.Numeric
        Me.txtUUID.TabIndex = 3
        Me.txtUUID.ToolTipText = ""
        '
        'txtMACAddress
        '
        Me.txtMACAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMACAddress.ColumnName = ""
        Me.txtMACAddress.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtMACAddress.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.emNON
        Me.txtMACAddress.DBColumn = ""
        Me.txtMACAddress.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtMACAddress.InitValue = ""
        Me.txtMACAddress.Location = New System.Drawing.Point(178, 80)
        Me.txtMACAddress.Multiline = True
        Me.txtMACAddress.Name = "txtMACAddress"
        Me.txtMACAddress.NotInitialize = False
        Me.txtMACAddress.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.emExists
        Me.txtMACAddress.Size = New System.Drawing.Size(467, 122)
        Me.txtMACAddress.String_Type = AsysExtendControl.AecTextBox.emStringType.Numeric
        Me.txtMACAddress.TabIndex = 5
        Me.txtMACAddress.ToolTipText = ""
        '
        'AecLabel4
        '
        Me.AecLabel4.AutoSize = True
        Me.AecLabel4.DBColumn = Nothing
        Me.AecLabel4.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel4.Location = New System.Drawing.Point(25, 210)
        Me.AecLabel4.Name = "AecLabel4"
        Me.AecLabel4.Size = New System.Drawing.Size(56, 18)
        Me.AecLabel4.TabIndex = 6
        Me.AecLabel4.Text = "有効期限"
        Me.AecLabel4.ToolTipText = Nothing
        '
        'txtExpireDate
        '
        Me.txtExpireDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExpireDate.ColumnName = ""
        Me.txtExpireDate.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtExpireDate.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.emDate
        Me.txtExpireDate.DBColumn = "dMoskmDate"
        Me.txtExpireDate.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtExpireDate.InitValue = Nothing
        Me.txtExpireDate.Location = New System.Drawing.Point(178, 208)
        Me.txtExpireDate.Name = "txtExpireDate"
        Me.txtExpireDate.NotInitialize = False
        Me.txtExpireDate.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.emExists
        Me.txtExpireDate.Size = New System.Drawing.Size(80, 25)
        Me.txtExpireDate.String_Type = AsysExtendControl.AecTextBox.emStringType.DateTime
        Me.txtExpireDate.TabIndex = 7
        Me.txtExpireDate.ToolTipText = Nothing
        '
        'btn1Year
        '
        Me.btn1Year.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btn1Year.Location = New System.Drawing.Point(264, 208)
        Me.btn1Year.Name = "btn1Year"
        Me.btn1Year.Size = New System.Drawing.Size(64, 23)
        Me.btn1Year.TabIndex = 8
        Me.btn1Year.Text = "1年後"
        Me.btn1Year.ToolTipText = Nothing
        Me.btn1Year.UseVisualStyleBackColor = True
        '
        'btnMakeLicense
        '
        Me.btnMakeLicense.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnMakeLicense.Location = New System.Drawing.Point(28, 519)
        Me.btnMakeLicense.Name = "btnMakeLicense"
        Me.btnMakeLicense.Size = New System.Drawing.Size(171, 23)
        Me.btnMakeLicense.TabIndex = 29
        Me.btnMakeLicense.Text = "ライセンスファイル作成"
        Me.btnMakeLicense.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMakeLicense.ToolTipText = Nothing
        Me.btnMakeLicense.UseVisualStyleBackColor = True
        '
        'btnReadLicense
        '
        Me.btnReadLicense.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReadLicense.Location = New System.Drawing.Point(28, 490)
        Me.btnReadLicense.Name = "btnReadLicense"
        Me.btnReadLicense.Size = New System.Drawing.Size(171, 23)
        Me.btnReadLicense.TabIndex = 27
        Me.btnReadLicense.Text = "ライセンスファイル読込"
        Me.btnReadLicense.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReadLicense.ToolTipText = Nothing
        Me.btnReadLicense.UseVisualStyleBackColor = True
        '
        'txtKey
        '
        Me.txtKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKey.ColumnName = ""
        Me.txtKey.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtKey.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.emNON
        Me.txtKey.DBColumn = ""
        Me.txtKey.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtKey.InitValue = ""
        Me.txtKey.Location = New System.Drawing.Point(178, 239)
        Me.txtKey.Name = "txtKey"
        Me.txtKey.NotInitialize = False
        Me.txtKey.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.emNon
        Me.txtKey.Size = New System.Drawing.Size(467, 25)
        Me.txtKey.String_Type = AsysExtendControl.AecTextBox.emStringType.Numeric
        Me.txtKey.TabIndex = 10
        Me.txtKey.ToolTipText = ""
        '
        'AecLabel5
        '
        Me.AecLabel5.AutoSize = True
        Me.AecLabel5.DBColumn = Nothing
        Me.AecLabel5.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel5.Location = New System.Drawing.Point(25, 241)
        Me.AecLabel5.Name = "AecLabel5"
        Me.AecLabel5.Size = New System.Drawing.Size(68, 18)
        Me.AecLabel5.TabIndex = 9
        Me.AecLabel5.Text = "暗号化キー"
        Me.AecLabel5.ToolTipText = Nothing
        '
        'txtCustomer
        '
        Me.txtCustomer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustomer.ColumnName = ""
        Me.txtCustomer.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtCustomer.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.emNON
        Me.txtCustomer.DBColumn = ""
        Me.txtCustomer.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtCustomer.InitValue = ""
        Me.txtCustomer.Location = New System.Drawing.Point(178, 20)
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.NotInitialize = False
        Me.txtCustomer.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.emExists
        Me.txtCustomer.Size = New System.Drawing.Size(467, 25)
        Me.txtCustomer.String_Type = AsysExtendControl.AecTextBox.emStringType.Numeric
        Me.txtCustomer.TabIndex = 1
        Me.txtCustomer.ToolTipText = ""
        '
        'AecLabel6
        '
        Me.AecLabel6.AutoSize = True
        Me.AecLabel6.DBColumn = Nothing
        Me.AecLabel6.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel6.Location = New System.Drawing.Point(25, 22)
        Me.AecLabel6.Name = "AecLabel6"
        Me.AecLabel6.Size = New System.Drawing.Size(44, 18)
        Me.AecLabel6.TabIndex = 0
        Me.AecLabel6.Text = "顧客名"
        Me.AecLabel6.ToolTipText = Nothing
        '
        'chkPDFOption
        '
        Me.chkPDFOption.AutoSize = True
        Me.chkPDFOption.DBColumn = ""
        Me.chkPDFOption.DBValue = ""
        Me.chkPDFOption.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkPDFOption.InitValue = False
        Me.chkPDFOption.Location = New System.Drawing.Point(178, 270)
        Me.chkPDFOption.Name = "chkPDFOption"
        Me.chkPDFOption.Size = New System.Drawing.Size(87, 22)
        Me.chkPDFOption.TabIndex = 12
        Me.chkPDFOption.Text = "有効にする"
        Me.chkPDFOption.ToolTipText = ""
        Me.chkPDFOption.UseVisualStyleBackColor = True
        '
        'AecLabel7
        '
        Me.AecLabel7.AutoSize = True
        Me.AecLabel7.DBColumn = Nothing
        Me.AecLabel7.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel7.Location = New System.Drawing.Point(25, 271)
        Me.AecLabel7.Name = "AecLabel7"
        Me.AecLabel7.Size = New System.Drawing.Size(91, 18)
        Me.AecLabel7.TabIndex = 11
        Me.AecLabel7.Text = "PDFオプション"
        Me.AecLabel7.ToolTipText = Nothing
        '
        'chkLicenseOFF
        '
        Me.chkLicenseOFF.AutoSize = True
        Me.chkLicenseOFF.DBColumn = ""
        Me.chkLicenseOFF.DBValue = ""
        Me.chkLicenseOFF.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkLicenseOFF.InitValue = False
        Me.chkLicenseOFF.Location = New System.Drawing.Point(178, 359)
        Me.chkLicenseOFF.Name = "chkLicenseOFF"
        Me.chkLicenseOFF.Size = New System.Drawing.Size(51, 22)
        Me.chkLicenseOFF.TabIndex = 24
        Me.chkLicenseOFF.Text = "する"
        Me.chkLicenseOFF.ToolTipText = ""
        Me.chkLicenseOFF.UseVisualStyleBackColor = True
        '
        'AecLabel8
        '
        Me.AecLabel8.AutoSize = True
        Me.AecLabel8.DBColumn = Nothing
        Me.AecLabel8.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel8.Location = New System.Drawing.Point(25, 360)
        Me.AecLabel8.Name = "AecLabel8"
        Me.AecLabel8.Size = New System.Drawing.Size(116, 36)
        Me.AecLabel8.TabIndex = 23
        Me.AecLabel8.Text = "ライセンス認証オフ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（デモ機等）"
        Me.AecLabel8.ToolTipText = Nothing
        '
        'btnReadPCInfo
        '
        Me.btnReadPCInfo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnReadPCInfo.Location = New System.Drawing.Point(28, 428)
        Me.btnReadPCInfo.Name = "btnReadPCInfo"
        Me.btnReadPCInfo.Size = New System.Drawing.Size(171, 23)
        Me.btnReadPCInfo.TabIndex = 25
        Me.btnReadPCInfo.Text = "PC環境ファイル読込"
        Me.btnReadPCInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReadPCInfo.ToolTipText = Nothing
        Me.btnReadPCInfo.UseVisualStyleBackColor = True
        '
        'lblYubinBarCode
        '
        Me.lblYubinBarCode.AutoSize = True
        Me.lblYubinBarCode.DBColumn = Nothing
        Me.lblYubinBarCode.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblYubinBarCode.Location = New System.Drawing.Point(271, 271)
        Me.lblYubinBarCode.Name = "lblYubinBarCode"
        Me.lblYubinBarCode.Size = New System.Drawing.Size(152, 18)
        Me.lblYubinBarCode.TabIndex = 13
        Me.lblYubinBarCode.Text = "郵便バーコードオプション"
        Me.lblYubinBarCode.ToolTipText = Nothing
        '
        'chkYubinBarCodeOption
        '
        Me.chkYubinBarCodeOption.AutoSize = True
        Me.chkYubinBarCodeOption.DBColumn = ""
        Me.chkYubinBarCodeOption.DBValue = ""
        Me.chkYubinBarCodeOption.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkYubinBarCodeOption.InitValue = False
        Me.chkYubinBarCodeOption.Location = New System.Drawing.Point(431, 270)
        Me.chkYubinBarCodeOption.Name = "chkYubinBarCodeOption"
        Me.chkYubinBarCodeOption.Size = New System.Drawing.Size(87, 22)
        Me.chkYubinBarCodeOption.TabIndex = 14
        Me.chkYubinBarCodeOption.Text = "有効にする"
        Me.chkYubinBarCodeOption.ToolTipText = ""
        Me.chkYubinBarCodeOption.UseVisualStyleBackColor = True
        '
        'AecLabel9
        '
        Me.AecLabel9.AutoSize = True
        Me.AecLabel9.DBColumn = Nothing
        Me.AecLabel9.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.AecLabel9.Location = New System.Drawing.Point(25, 295)
        Me.AecLabel9.Name = "AecLabel9"
        Me.AecLabel9.Size = New System.Drawing.Size(100, 18)
        Me.AecLabel9.TabIndex = 15
        Me.AecLabel9.Text = "簡易(MIP)モード"
        Me.AecLabel9.ToolTipText = Nothing
        '
        'chkLEOption
        '
        Me.chkLEOption.AutoSize = True
        Me.chkLEOption.DBColumn = ""
        Me.chkLEOption.DBValue = ""
        Me.chkLEOption.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.chkLEOption.InitValue = False
        Me.chkLEOption.Location = New System.Drawing.Point(178, 294)
        Me.chkLEOption.Name = "chkLEOption"
        Me.chkLEOption.Size = New System.Drawing.Size(87, 22)
        Me.chkLEOption.TabIndex = 16
        Me.chkLEOption.Text = "有効にする"
        Me.chkLEOption.ToolTipText = ""
        Me.chkLEOption.UseVisualStyleBackColor = True
        '
        'lblEPrintSleep
        '
        Me.lblEPrintSleep.AutoSize = True
        Me.lblEPrintSleep.DBColumn = Nothing
        Me.lblEPrintSleep.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblEPrintSleep.Location = New System.Drawing.Point(271, 295)
        Me.lblEPrintSleep.Name = "lblEPrintSleep"
        Me.lblEPrintSleep.Size = New System.Drawing.Size(108, 18)
        Me.lblEPrintSleep.TabIndex = 17
        Me.lblEPrintSleep.Text = "印刷ディレイ(ms)"
        Me.lblEPrintSleep.ToolTipText = Nothing
        '
        'txtLEPrintSleep
        '
        Me.txtLEPrintSleep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLEPrintSleep.ColumnName = ""
        Me.txtLEPrintSleep.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtLEPrintSleep.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.emNON
        Me.txtLEPrintSleep.DBColumn = ""
        Me.txtLEPrintSleep.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtLEPrintSleep.InitValue = ""
        Me.txtLEPrintSleep.Location = New System.Drawing.Point(385, 293)
        Me.txtLEPrintSleep.Name = "txtLEPrintSleep"
        Me.txtLEPrintSleep.NotInitialize = False
        Me.txtLEPrintSleep.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.emExists
        Me.txtLEPrintSleep.Size = New System.Drawing.Size(56, 25)
        Me.txtLEPrintSleep.String_Type = AsysExtendControl.AecTextBox.emStringType.Integer
        Me.txtLEPrintSleep.TabIndex = 18
        Me.txtLEPrintSleep.Text = "100"
        Me.txtLEPrintSleep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLEPrintSleep.ToolTipText = ""
        '
        'lblLESamePrint
        '
        Me.lblLESamePrint.AutoSize = True
        Me.lblLESamePrint.DBColumn = Nothing
        Me.lblLESamePrint.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLESamePrint.Location = New System.Drawing.Point(447, 295)
        Me.lblLESamePrint.Name = "lblLESamePrint"
        Me.lblLESamePrint.Size = New System.Drawing.Size(104, 18)
        Me.lblLESamePrint.TabIndex = 19
        Me.lblLESamePrint.Text = "同時出力最大件数"
        Me.lblLESamePrint.ToolTipText = Nothing
        '
        'txtLESamePrint
        '
        Me.txtLESamePrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLESamePrint.ColumnName = ""
        Me.txtLESamePrint.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtLESamePrint.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.emNON
        Me.txtLESamePrint.DBColumn = ""
        Me.txtLESamePrint.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtLESamePrint.InitValue = ""
        Me.txtLESamePrint.Location = New System.Drawing.Point(557, 291)
        Me.txtLESamePrint.Name = "txtLESamePrint"
        Me.txtLESamePrint.NotInitialize = False
        Me.txtLESamePrint.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.emExists
        Me.txtLESamePrint.Size = New System.Drawing.Size(56, 25)
        Me.txtLESamePrint.String_Type = AsysExtendControl.AecTextBox.emStringType.Integer
        Me.txtLESamePrint.TabIndex = 20
        Me.txtLESamePrint.Text = "10"
        Me.txtLESamePrint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLESamePrint.ToolTipText = ""
        '
        'txtLEPrintJob
        '
        Me.txtLEPrintJob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLEPrintJob.ColumnName = ""
        Me.txtLEPrintJob.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtLEPrintJob.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.emNON
        Me.txtLEPrintJob.DBColumn = ""
        Me.txtLEPrintJob.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtLEPrintJob.InitValue = ""
        Me.txtLEPrintJob.Location = New System.Drawing.Point(274, 324)
        Me.txtLEPrintJob.Name = "txtLEPrintJob"
        Me.txtLEPrintJob.NotInitialize = False
        Me.txtLEPrintJob.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.emExists
        Me.txtLEPrintJob.Size = New System.Drawing.Size(152, 25)
        Me.txtLEPrintJob.String_Type = AsysExtendControl.AecTextBox.emStringType.Integer
        Me.txtLEPrintJob.TabIndex = 22
        Me.txtLEPrintJob.Text = "BizCardPro出力データ"
        Me.txtLEPrintJob.ToolTipText = ""
        '
        'lblLEPrintJob
        '
        Me.lblLEPrintJob.AutoSize = True
        Me.lblLEPrintJob.DBColumn = Nothing
        Me.lblLEPrintJob.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lblLEPrintJob.Location = New System.Drawing.Point(175, 326)
        Me.lblLEPrintJob.Name = "lblLEPrintJob"
        Me.lblLEPrintJob.Size = New System.Drawing.Size(80, 18)
        Me.lblLEPrintJob.TabIndex = 21
        Me.lblLEPrintJob.Text = "印刷ジョブ名"
        Me.lblLEPrintJob.ToolTipText = Nothing
        '
        'txtReadLicense
        '
        Me.txtReadLicense.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReadLicense.ColumnName = ""
        Me.txtReadLicense.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtReadLicense.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.emNON
        Me.txtReadLicense.DBColumn = ""
        Me.txtReadLicense.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtReadLicense.InitValue = ""
        Me.txtReadLicense.Location = New System.Drawing.Point(205, 490)
        Me.txtReadLicense.Name = "txtReadLicense"
        Me.txtReadLicense.NotInitialize = False
        Me.txtReadLicense.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.emExists
        Me.txtReadLicense.Size = New System.Drawing.Size(440, 25)
        Me.txtReadLicense.String_Type = AsysExtendControl.AecTextBox.emStringType.Numeric
        Me.txtReadLicense.TabIndex = 28
        Me.txtReadLicense.ToolTipText = ""
        '
        'txtReadPCInfo
        '
        Me.txtReadPCInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReadPCInfo.ColumnName = ""
        Me.txtReadPCInfo.CustomBorderColor = System.Drawing.Color.LightGray
        Me.txtReadPCInfo.DateTimeType = AsysExtendControl.AecTextBox.emDateTimeType.emNON
        Me.txtReadPCInfo.DBColumn = ""
        Me.txtReadPCInfo.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.txtReadPCInfo.InitValue = ""
        Me.txtReadPCInfo.Location = New System.Drawing.Point(205, 428)
        Me.txtReadPCInfo.Name = "txtReadPCInfo"
        Me.txtReadPCInfo.NotInitialize = False
        Me.txtReadPCInfo.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.emExists
        Me.txtReadPCInfo.Size = New System.Drawing.Size(440, 25)
        Me.txtReadPCInfo.String_Type = AsysExtendControl.AecTextBox.emStringType.Numeric
        Me.txtReadPCInfo.TabIndex = 26
        Me.txtReadPCInfo.ToolTipText = ""
        '
        'btnPCInfoMakeAndRead
        '
        Me.btnPCInfoMakeAndRead.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.btnPCInfoMakeAndRead.Location = New System.Drawing.Point(28, 457)
        Me.btnPCInfoMakeAndRead.Name = "btnPCInfoMakeAndRead"
        Me.btnPCInfoMakeAndRead.Size = New System.Drawing.Size(171, 23)
        Me.btnPCInfoMakeAndRead.TabIndex = 30
        Me.btnPCInfoMakeAndRead.Text = "PC環境ファイル生成、読込"
        Me.btnPCInfoMakeAndRead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPCInfoMakeAndRead.ToolTipText = Nothing
        Me.btnPCInfoMakeAndRead.UseVisualStyleBackColor = True
        '
        'frmLicenseRegist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(682, 562)
        Me.Controls.Add(Me.btnPCInfoMakeAndRead)
        Me.Controls.Add(Me.txtReadPCInfo)
        Me.Controls.Add(Me.txtReadLicense)
        Me.Controls.Add(Me.txtLEPrintJob)
        Me.Controls.Add(Me.lblLEPrintJob)
        Me.Controls.Add(Me.txtLESamePrint)
        Me.Controls.Add(Me.lblLESamePrint)
        Me.Controls.Add(Me.txtLEPrintSleep)
        Me.Controls.Add(Me.lblEPrintSleep)
        Me.Controls.Add(Me.AecLabel9)
        Me.Controls.Add(Me.chkLEOption)
        Me.Controls.Add(Me.lblYubinBarCode)
        Me.Controls.Add(Me.chkYubinBarCodeOption)
        Me.Controls.Add(Me.btnReadPCInfo)
        Me.Controls.Add(Me.AecLabel8)
        Me.Controls.Add(Me.chkLicenseOFF)
        Me.Controls.Add(Me.AecLabel7)
        Me.Controls.Add(Me.chkPDFOption)
        Me.Controls.Add(Me.txtCustomer)
        Me.Controls.Add(Me.AecLabel6)
        Me.Controls.Add(Me.txtKey)
        Me.Controls.Add(Me.AecLabel5)
        Me.Controls.Add(Me.btnReadLicense)
        Me.Controls.Add(Me.btnMakeLicense)
        Me.Controls.Add(Me.btn1Year)
        Me.Controls.Add(Me.txtExpireDate)
        Me.Controls.Add(Me.AecLabel4)
        Me.Controls.Add(Me.txtMACAddress)
        Me.Controls.Add(Me.txtUUID)
        Me.Controls.Add(Me.txtSerialNumber)
        Me.Controls.Add(Me.AecLabel3)
        Me.Controls.Add(Me.AecLabel2)
        Me.Controls.Add(Me.AecLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLicenseRegist"
        Me.ShowInTaskbar = False
        Me.Text = "ライセンス登録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents AecLabel1 As AsysExtendControl.AecLabel
    Friend WithEvents AecLabel2 As AsysExtendControl.AecLabel
    Friend WithEvents AecLabel3 As AsysExtendControl.AecLabel
    Friend WithEvents txtSerialNumber As AsysExtendControl.AecTextBox
    Friend WithEvents txtUUID As AsysExtendControl.AecTextBox
    Friend WithEvents txtMACAddress As AsysExtendControl.AecTextBox
    Friend WithEvents AecLabel4 As AsysExtendControl.AecLabel
    Friend WithEvents txtExpireDate As AsysExtendControl.AecTextBox
    Friend WithEvents btn1Year As AsysExtendControl.AecButton
    Friend WithEvents btnMakeLicense As AsysExtendControl.AecButton
    Friend WithEvents btnReadLicense As AsysExtendControl.AecButton
    Friend WithEvents txtKey As AsysExtendControl.AecTextBox
    Friend WithEvents AecLabel5 As AsysExtendControl.AecLabel
    Friend WithEvents txtCustomer As AsysExtendControl.AecTextBox
    Friend WithEvents AecLabel6 As AsysExtendControl.AecLabel
    Friend WithEvents chkPDFOption As AsysExtendControl.AecCheckBox
    Friend WithEvents AecLabel7 As AsysExtendControl.AecLabel
    Friend WithEvents chkLicenseOFF As AsysExtendControl.AecCheckBox
    Friend WithEvents AecLabel8 As AsysExtendControl.AecLabel
    Friend WithEvents btnReadPCInfo As AsysExtendControl.AecButton
    Friend WithEvents lblYubinBarCode As AsysExtendControl.AecLabel
    Friend WithEvents chkYubinBarCodeOption As AsysExtendControl.AecCheckBox
    Friend WithEvents AecLabel9 As AsysExtendControl.AecLabel
    Friend WithEvents chkLEOption As AsysExtendControl.AecCheckBox
    Friend WithEvents lblEPrintSleep As AsysExtendControl.AecLabel
    Friend WithEvents txtLEPrintSleep As AsysExtendControl.AecTextBox
    Friend WithEvents lblLESamePrint As AsysExtendControl.AecLabel
    Friend WithEvents txtLESamePrint As AsysExtendControl.AecTextBox
    Friend WithEvents txtLEPrintJob As AsysExtendControl.AecTextBox
    Friend WithEvents lblLEPrintJob As AsysExtendControl.AecLabel
    Friend WithEvents txtReadLicense As AsysExtendControl.AecTextBox
    Friend WithEvents txtReadPCInfo As AsysExtendControl.AecTextBox
    Friend WithEvents btnPCInfoMakeAndRead As AsysExtendControl.AecButton
End Class
