' Windows form for issuing license files: it collects the target machine's identity through WMI,
' and it reads and writes license files with one encrypted value per line. The PC info path works
' in three steps: WMI queries are encrypted line by line into a PC info file, ReadLicense decrypts
' that file, and it fills the serial number, UUID and MAC boxes. A license file read back fills
' every field and option. Making a license encrypts the on-screen fields in a fixed line order
' that btnReadLicense_Click relies on. The form's text boxes are the only shared state.
' txtReadLicense and txtReadPCInfo record the last file used, and they decide whether saving
' overwrites a file or asks for a folder.
Imports System.IO
Imports System.Management

Public Class frmLicenseRegist
#Region "定数定義"
#Region "ライセンス生成関連定数"
    ''' <summary>
    ''' WMI class names passed to ManagementClass by the PC info collectors.
    ''' </summary>
    Public Const WMI_Win32_NetworkAdapterConfiguration As String = "Win32_NetworkAdapterConfiguration"
    Public Const WMI_Win32_OperatingSystem As String = "Win32_OperatingSystem"
    Public Const WMI_Win32_Processor As String = "Win32_Processor"
    Public Const WMI_Win32_NetworkAdapter As String = "Win32_NetworkAdapter"
    Public Const WMI_Win32_ComputerSystemProduct As String = "Win32_ComputerSystemProduct"
    Public Const WMI_Win32_BaseBoard As String = "Win32_BaseBoard"

    ''' <summary>
    ''' WMI property names; each is read from a management object by name in GetInfo and written as
    ''' "name&lt;TAB&gt;value".
    ''' </summary>
    Public Const Win32_Processor_Description As String = "Description"
    Public Const Win32_Processor_Name As String = "Name"
    Public Const Win32_Processor_ProcessorId As String = "ProcessorId"

    Public Const Win32_OperatingSystem_BuildNumber As String = "BuildNumber"
    Public Const Win32_OperatingSystem_Caption As String = "Caption"
    Public Const Win32_OperatingSystem_CountryCode As String = "CountryCode"
    Public Const Win32_OperatingSystem_CSName As String = "CSName"
    Public Const Win32_OperatingSystem_Locale As String = "Locale"
    Public Const Win32_OperatingSystem_OSArchitecture As String = "OSArchitecture"
    Public Const Win32_OperatingSystem_OSLanguage As String = "OSLanguage"
    Public Const Win32_OperatingSystem_TotalVisibleMemorySize As String = "TotalVisibleMemorySize"
    Public Const Win32_OperatingSystem_Version As String = "Version"

    Public Const Win32_BaseBoard_Manufacturer As String = "Manufacturer"
    Public Const Win32_BaseBoard_Product As String = "Product"
    Public Const Win32_BaseBoard_Version As String = "Version"

    Public Const Win32_ComputerSystemProduct_Name As String = "Name"
    Public Const Win32_ComputerSystemProduct_Vendor As String = "Vendor"
#End Region
#End Region

#Region "コンストラクタ"
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

#Region "フォームロード"
    ''' <summary>
    ''' フォームロード処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub frmLicenseRegist_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Pre-fills the encryption key with the configured key; btnMakeLicense_Click falls back to
        ' the same configured key if this box is emptied.
        Me.txtKey.Text = gf_Config_Get(ConfigKeys.CipherKey)
        Me.chkPDFOption.Checked = False
        Me.chkLicenseOFF.Checked = False
    End Sub
#End Region

#Region "処理終了"
    ''' <summary>
    ''' 「1年後」からの有効期限１年後を取得
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btn1Year_Click(sender As Object, e As EventArgs) Handles btn1Year.Click
        ' Uses 365 days rather than a calendar year; the time part is then dropped by lf_GetDate
        ' so only yyyy/MM/dd reaches the box.
        Dim sLimitdate As String = Format(Now.AddDays(365), "yyyy/MM/dd")
        Me.txtExpireDate.Text = lf_GetDate(sLimitdate)
    End Sub

    ''' <summary>
    ''' Returns only the date part of a date or date-time string, or an empty string if IsDate
    ''' rejects it.
    ''' </summary>
    Private Function lf_GetDate(sDate As String) As String
        Dim sDateReturn = ""

        If IsDate(sDate) Then
            ' A stored expiry such as "yyyy/MM/dd 23:59:59" splits into two parts, and the first
            ' is kept; a string with no space is cut to its first ten characters, the width of
            ' yyyy/MM/dd.
            Dim sDates As String() = sDate.Split(" ")
            If sDates.Count = 2 Then
                sDateReturn = sDates(0)
            Else
                sDateReturn = sDate.Substring(0, 10)
            End If
        End If

        Return sDateReturn
    End Function

    ''' <summary>
    ''' 既存のライセンスファイルを読み込む
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnReadLicense_Click(sender As Object, e As EventArgs) Handles btnReadLicense.Click
        Dim aData As List(Of String) = New List(Of String)
        Dim txtInputFile As New AsysExtendControl.AecTextBox
        Dim MACADDRESSIndex As Integer = 5
        Dim sMacAddress As String
        Dim sCharock As String
        Dim sFolder As String = gf_FileFolder_Get("BCPInstallPath", False)
        Dim bAutoSetFile As Boolean = False

        ' If the path box already names an existing file, that file is read directly and the
        ' selection dialog is skipped.
        If Me.txtReadLicense.Text <> "" Then
            Try
                If IO.File.Exists(Me.txtReadLicense.Text) Then
                    bAutoSetFile = True
                    txtInputFile.Text = Me.txtReadLicense.Text
                End If
            Catch ex As Exception
                clsLog.Debug(ex.Message, Nothing)
            End Try
        End If

        If Not bAutoSetFile Then
            '参照ボックスで、取込ファイルの選択を行う
            If Me.txtReadLicense.Text.Length > 0 Then
                ' The dialog starts in the folder of the last license path, otherwise in the
                ' configured install folder.
                sFolder = Path.GetDirectoryName(Me.txtReadLicense.Text)
            End If

            gf_Dialog_FileSelect(txtInputFile, 8, sFolder)

            If txtInputFile.Text = "" Then
                Exit Sub
            End If
        End If

        '画面のラベル、テキストボックスクリア
        lf_FormClear()

        ' Any failure here, such as a file with fewer than five lines or an undecryptable line,
        ' ends the fill silently, and fields already set stay as they are.
        Try
            'ライセンスファイルを読込む
            gf_TextFile_Open(txtInputFile.Text, aData, gf_Config_Get(ConfigKeys.CharCode))

            'データセット
            Me.txtCustomer.Text = clsCipher_Decording.DecryptString(aData(1), gf_Config_Get(ConfigKeys.CipherKey)) '顧客名
            Me.txtSerialNumber.Text = clsCipher_Decording.DecryptString(aData(3), gf_Config_Get(ConfigKeys.CipherKey)) 'SerialNumber
            Me.txtUUID.Text = clsCipher_Decording.DecryptString(aData(4), gf_Config_Get(ConfigKeys.CipherKey)) 'UUID
            Me.txtExpireDate.Text = lf_GetDate(clsCipher_Decording.DecryptString(aData(2), gf_Config_Get(ConfigKeys.CipherKey))) '有効期限
            sMacAddress = ""
            ' Lines from index 5 are either option flags, LE settings or MAC addresses; any line
            ' that matches no known prefix is treated as a MAC address and joined onto a new line
            ' in the MAC box.
            For MACADDRESSIndex = 5 To aData.Count - 1
                sCharock = clsCipher_Decording.DecryptString(aData(MACADDRESSIndex), gf_Config_Get(ConfigKeys.CipherKey))
                If MACADDRESSIndex <> 5 Then
                    sMacAddress = sMacAddress & vbNewLine
                End If
                If sCharock = "PDFOption:1" Then
                    Me.chkPDFOption.Checked = True
                ElseIf sCharock = "LicenseOFF:1" Then
                    Me.chkLicenseOFF.Checked = True

                ElseIf sCharock = "YubinBarCodeOption:1" Then
                    Me.chkYubinBarCodeOption.Checked = True

                ElseIf sCharock = "LEOption:1" Then
                    Me.chkLEOption.Checked = True

                ElseIf sCharock.IndexOf("LEPrintSleep:") > -1 Then
                    Dim cols() As String = Nothing

                    ' Takes the value after the first colon; if there is no value, the index error
                    ' is caught and the box keeps its cleared value.
                    cols = sCharock.Split(":")
                    Try
                        Me.txtLEPrintSleep.Text = cols(1)
                    Catch ex As Exception

                    End Try

                ElseIf sCharock.IndexOf("LESamePrint:") > -1 Then
                    Dim cols() As String = sCharock.Split(":")
                    Try
                        Me.txtLESamePrint.Text = cols(1)
                    Catch ex As Exception

                    End Try

                ElseIf sCharock.IndexOf("LEPrintJob:") > -1 Then
                    Dim cols() As String = sCharock.Split(":")
                    Try
                        Me.txtLEPrintJob.Text = cols(1)
                    Catch ex As Exception

                    End Try

                Else
                    sMacAddress = sMacAddress & sCharock
                End If
            Next MACADDRESSIndex
            Me.txtMACAddress.Text = sMacAddress
            Me.txtReadPCInfo.Text = ""
            ' Remembering this path makes the next license save overwrite this same file after
            ' confirmation.
            Me.txtReadLicense.Text = txtInputFile.Text
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' 「ライセンスファイル作成」ボタンクリック処理
    ''' ※ライセンスファイルを作成する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnMakeLicense_Click(sender As Object, e As EventArgs) Handles btnMakeLicense.Click
        Dim aData As List(Of String) = New List(Of String)
        Dim aShowData As List(Of String) = New List(Of String)
        Dim DirectoryName() As String
        Dim txtOutputFile As New AsysExtendControl.AecTextBox
        Dim sOutputFileName As String
        Dim sKey As String
        Dim i As Integer

        '入力チェック
        If lf_InputCheck() = False Then
            Exit Sub
        End If

        '暗号化キー設定
        If Me.txtKey.Text <> "" Then
            sKey = Me.txtKey.Text
        Else
            sKey = gf_Config_Get(ConfigKeys.CipherKey)
        End If

        'ファイルの内容生成
        aData.Add(clsCipher_Decording.EncryptString("BizCardPro LicenseFile Ver1.0", sKey))
        aShowData.Add("BizCardPro LicenseFile Ver1.0")
        aData.Add(clsCipher_Decording.EncryptString(Me.txtCustomer.Text, sKey))
        aShowData.Add(Me.txtCustomer.Text)
        ' A fixed end-of-day time is added, so the license stays valid for the whole expiry date.
        aData.Add(clsCipher_Decording.EncryptString(Me.txtExpireDate.Text & " 23:59:59", sKey))
        aShowData.Add(Me.txtExpireDate.Text & " 23:59:59")
        aData.Add(clsCipher_Decording.EncryptString(Me.txtSerialNumber.Text, sKey))
        aShowData.Add(Me.txtSerialNumber.Text)
        aData.Add(clsCipher_Decording.EncryptString(Me.txtUUID.Text, sKey))
        aShowData.Add(Me.txtUUID.Text)
        ' The multi-line box separates lines with CR LF. Splitting on CR and removing the leftover
        ' LF turns "AA<CR><LF>BB" into "AA" and "BB". An empty box still writes one empty MAC
        ' line.
        DirectoryName = Me.txtMACAddress.Text.Split(vbCr)
        For i = 0 To DirectoryName.Count - 1
            DirectoryName(i) = DirectoryName(i).Replace(vbLf, "")
            aData.Add(clsCipher_Decording.EncryptString(DirectoryName(i), sKey))
            aShowData.Add(DirectoryName(i))
        Next
        If Me.chkPDFOption.Checked Then
            aData.Add(clsCipher_Decording.EncryptString("PDFOption:1", sKey))
            aShowData.Add("PDFOption:1")
        End If
        If Me.chkLicenseOFF.Checked Then
            aData.Add(clsCipher_Decording.EncryptString("LicenseOFF:1", sKey))
            aShowData.Add("LicenseOFF:1")
        End If

        If Me.chkYubinBarCodeOption.Checked Then
            aData.Add(clsCipher_Decording.EncryptString("YubinBarCodeOption:1", sKey))
            aShowData.Add("YubinBarCodeOption:1")
        End If

        If Me.chkLEOption.Checked Then
            aData.Add(clsCipher_Decording.EncryptString("LEOption:1", sKey))
            aShowData.Add("LEOption:1")
        End If

        ' The LE settings are written whether or not the LE option is checked, so the reader
        ' always finds them.
        aData.Add(clsCipher_Decording.EncryptString("LEPrintSleep:" & Me.txtLEPrintSleep.Text, sKey))
        aShowData.Add("LEPrintSleep:" & Me.txtLEPrintSleep.Text)
        aData.Add(clsCipher_Decording.EncryptString("LESamePrint:" & Me.txtLESamePrint.Text, sKey))
        aShowData.Add("LESamePrint:" & Me.txtLESamePrint.Text)
        aData.Add(clsCipher_Decording.EncryptString("LEPrintJob:" & Me.txtLEPrintJob.Text, sKey))
        aShowData.Add("LEPrintJob:" & Me.txtLEPrintJob.Text)

        '読み込んだライセンスファイルがあれば
        If Me.txtReadLicense.Text <> "" Then
            If ShowMessage("C", "ライセンスファイル：" & Me.txtReadLicense.Text & "を作成します。よろしいですか？", "") = DialogResult.OK Then
                sOutputFileName = Me.txtReadLicense.Text
                gf_TextFile_Save(sOutputFileName, aData, False, gf_Config_Get(ConfigKeys.CharCode), False)
                ShowMessage("I", My.Resources.Msg_I_License_Success, "")

                Me.txtReadLicense.Text = sOutputFileName
                ' Clearing the PC info path marks that the form now reflects a license file rather
                ' than a freshly read PC info file.
                Me.txtReadPCInfo.Text = ""
            End If
        Else
            txtOutputFile.Text = gf_Dialog_FolderSelect(gf_Config_Get(ConfigKeys.BizCardInstallPath), True, False)
            If txtOutputFile.Text <> "" Then
                sOutputFileName = gf_Path_EndsWith(txtOutputFile.Text, "\") & "BizCardPro.dat"
                gf_TextFile_Save(sOutputFileName, aData, False, gf_Config_Get(ConfigKeys.CharCode), False)
                ShowMessage("I", My.Resources.Msg_I_License_Success, "")
                Me.txtReadLicense.Text = sOutputFileName
                Me.txtReadPCInfo.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' カレンダーの日付をテキストボックスにセット
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub txtExpireDate_Click(sender As Object, e As EventArgs) Handles txtExpireDate.Click
        gs_Calender_DateSet(Me.txtExpireDate)
    End Sub

    ''' <summary>
    ''' PC環境ファイルを読み込み、表示する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnReadPCInfo_Click(sender As Object, e As EventArgs) Handles btnReadPCInfo.Click
        Dim ofd As OpenFileDialog = New OpenFileDialog()
        Dim sFile As String = ""

        'ファイル選択ダイアログの表示
        ofd.Filter = "Data File|*.dat"
        ofd.Title = "ファイル選択"

        If Me.txtReadPCInfo.Text.Length > 0 Then
            ' Reopens the dialog in the folder of the last PC info file read.
            ofd.InitialDirectory = Path.GetDirectoryName(Me.txtReadPCInfo.Text)
        End If

        If ofd.ShowDialog() = DialogResult.OK Then
            sFile = ofd.FileName
        End If
        'キャンセルボタン押下ならば、処理を終了
        If sFile = "" Then
            Exit Sub
        End If
        '画面のラベル、テキストボックスクリア
        lf_FormClear()

        Try
            ' Errors from reading or decrypting are ignored, which leaves the form in its cleared
            ' state.
            ReadLicense(sFile)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads a PC info file written by InfoOut: it decrypts each line with the PC info key, which
    ''' is separate from the license key, and picks the identity values out of the decrypted lines.
    ''' </summary>
    Private Sub ReadLicense(sFileName As String)
        Dim aData As List(Of String) = New List(Of String)
        Dim aDatas As List(Of String) = New List(Of String)
        Dim sSerialNumberTitle As String = "SerialNumber"
        Dim sUUIDTitle As String = "UUID"
        Dim sMACADDRESSTitle As String = "MAC アドレス"

        Call gf_TextFile_Open(sFileName, aData, "Default")
        For i = 0 To aData.Count - 1
            ' The PC info file is read with the "Default" encoding, the same encoding InfoOut
            ' saves with.
            aDatas.Add(clsCipher_Decording.DecryptString(aData(i), "YOUR_PCINFO_CIPHER_KEY"))
        Next

        Me.txtSerialNumber.Text = ""
        Me.txtUUID.Text = ""
        Me.txtMACAddress.Text = ""
        For i = 0 To aDatas.Count - 1
            ' Matching uses Contains. "SerialNumber<TAB>X" becomes "X" once the title and tab are
            ' removed. If several lines match, the last one wins for the serial number and UUID.
            If aDatas(i).Contains(sSerialNumberTitle) Then
                aDatas(i) = aDatas(i).Replace(sSerialNumberTitle, "").Replace(vbTab, "")
                Me.txtSerialNumber.Text = aDatas(i)
            End If
            If aDatas(i).Contains(sUUIDTitle) Then
                aDatas(i) = aDatas(i).Replace(sUUIDTitle, "").Replace(vbTab, "")
                Me.txtUUID.Text = aDatas(i)
            End If
            ' MAC lines come from GetInfoNetwork as "MAC アドレス = xx"; removing the title, "=" and
            ' spaces leaves only the address, and each address goes on its own line.
            If aDatas(i).Contains(sMACADDRESSTitle) Then
                aDatas(i) = aDatas(i).Replace(sMACADDRESSTitle, "").Replace("=", "").Replace(" ", "")
                If Me.txtMACAddress.Text <> "" Then
                    Me.txtMACAddress.Text = Me.txtMACAddress.Text & vbNewLine
                End If
                Me.txtMACAddress.Text = Me.txtMACAddress.Text & aDatas(i)

            End If
        Next
        ' Clearing the license path makes the next save ask for a folder, so the license built
        ' from this PC's data never overwrites an earlier license file.
        Me.txtReadLicense.Text = ""
        Me.txtReadPCInfo.Text = sFileName
    End Sub

    ''' <summary>
    ''' 画面クリア処理
    ''' </summary>
    Private Sub lf_FormClear()
        Me.txtCustomer.Text = ""
        Me.txtUUID.Text = ""
        Me.txtMACAddress.Text = ""
        Me.txtExpireDate.Text = ""
        Me.txtKey.Text = gf_Config_Get(ConfigKeys.CipherKey)
        Try
            Me.chkPDFOption.Checked = False
        Catch ex As Exception

        End Try
        Try
            Me.chkYubinBarCodeOption.Checked = False
        Catch ex As Exception

        End Try
        Try
            Me.chkLEOption.Checked = False
        Catch ex As Exception

        End Try

        Try
            Me.txtLEPrintSleep.Text = ""
        Catch ex As Exception

        End Try
        Try
            Me.txtLESamePrint.Text = ""
        Catch ex As Exception

        End Try
        Try
            Me.txtLEPrintJob.Text = ""
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' 入力チェック
    ''' </summary>
    ''' <returns></returns>
    Private Function lf_InputCheck() As Boolean

        ' Assigning the function name sets False as the result for every early Exit Function; only
        ' reaching the end returns True.
        lf_InputCheck = False

        If Me.chkLEOption.Checked Then
            If Me.txtLEPrintSleep.Text.Length = 0 Then
                ShowMessage("E", My.Resources.Msg_E_License_LE_NotNumInputErr_SleepTime, "")
                Me.txtLEPrintSleep.Focus()
                Exit Function
            End If
            ' IsNumeric accepts any numeric text, including decimals and signs; no range is
            ' enforced here.
            If Not IsNumeric(Me.txtLEPrintSleep.Text) Then
                ShowMessage("E", My.Resources.Msg_E_License_LE_NotNumInputErr_SleepTime, "")
                Exit Function
            End If
            If Me.txtLESamePrint.Text.Length = 0 Then
                ShowMessage("E", My.Resources.Msg_E_License_LE_NotNumInputErr_SamePrint, "")
                Me.txtLESamePrint.Focus()
                Exit Function
            End If
            If Not IsNumeric(Me.txtLESamePrint.Text) Then
                ShowMessage("E", My.Resources.Msg_E_License_LE_NotNumInputErr_SamePrint, "")
                Exit Function
            End If
            If Me.txtLEPrintJob.Text.Length = 0 Then
                ShowMessage("E", My.Resources.Msg_E_License_LE_InputErr_PrintJob, "")
                Me.txtLEPrintJob.Focus()
                Exit Function
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Fills only the blank LE fields with defaults when the option is turned on, so a fresh check
    ''' passes lf_InputCheck; existing entries are kept, and nothing is cleared on uncheck.
    ''' </summary>
    Private Sub chkLEOption_CheckedChanged(sender As Object, e As EventArgs) Handles chkLEOption.CheckedChanged
        If Me.chkLEOption.Checked Then
            If Me.txtLEPrintSleep.Text.Trim = "" Then
                Me.txtLEPrintSleep.Text = "100"
            End If
            If Me.txtLESamePrint.Text.Trim = "" Then
                Me.txtLESamePrint.Text = "10"
            End If
            If Me.txtLEPrintJob.Text.Trim = "" Then
                Me.txtLEPrintJob.Text = "BizCardProPrint"

            End If
        End If
    End Sub

    Private Sub btnPCInfoMakeAndRead_Click(sender As Object, e As EventArgs) Handles btnPCInfoMakeAndRead.Click
        Dim sMsg As String
        Dim sFolderName As String = ""
        Dim sFileName As String = ""

        ' Each run writes a new, time-stamped file in the configured install folder.
        sFileName = "PCInfo_" & Format(Now, "yyyyMMddhhmmss") & ".dat"
        sFolderName = gf_Config_Get(ConfigKeys.BizCardInstallPath)

        sFolderName = gf_Path_EndsWith(sFolderName, "\")
        sFileName = sFolderName & sFileName

        ' Network data is collected first. Later GetInfo calls add their sections to the same file
        ' in call order, and each section starts with a dashed header line.
        GetInfoNetwork(WMI_Win32_NetworkAdapterConfiguration, sFileName)
        Dim lstProperty As List(Of String) = New List(Of String)
        lstProperty.Clear()
        lstProperty.Add("Name")

        lstProperty.Add(Win32_Processor_Description)
        lstProperty.Add(Win32_Processor_ProcessorId)
        GetInfo(WMI_Win32_Processor, lstProperty, sFileName)

        lstProperty.Clear()
        lstProperty.Add(Win32_OperatingSystem_Caption)
        lstProperty.Add(Win32_OperatingSystem_OSArchitecture)
        lstProperty.Add("Version")
        lstProperty.Add(Win32_OperatingSystem_BuildNumber)
        lstProperty.Add(Win32_OperatingSystem_OSLanguage)
        lstProperty.Add(Win32_OperatingSystem_CountryCode)
        lstProperty.Add(Win32_OperatingSystem_Locale)

        lstProperty.Add(Win32_OperatingSystem_CSName)
        ' The OS SerialNumber value is the line that ReadLicense later places in the serial number
        ' box.
        lstProperty.Add("SerialNumber")

        lstProperty.Add(Win32_OperatingSystem_TotalVisibleMemorySize)
        GetInfo(WMI_Win32_OperatingSystem, lstProperty, sFileName)

        lstProperty.Clear()
        lstProperty.Add(Win32_BaseBoard_Manufacturer)
        lstProperty.Add(Win32_BaseBoard_Product)
        lstProperty.Add("Version")
        GetInfo(WMI_Win32_BaseBoard, lstProperty, sFileName)

        lstProperty.Clear()
        lstProperty.Add(Win32_ComputerSystemProduct_Vendor)
        lstProperty.Add("Name")
        ' The UUID comes from Win32_ComputerSystemProduct and is the line ReadLicense places in
        ' the UUID box.
        lstProperty.Add("UUID")
        GetInfo(WMI_Win32_ComputerSystemProduct, lstProperty, sFileName)

        lf_FormClear()

        Try
            ' Reads back the file just written, so the identity fields are filled straight from
            ' this machine.
            ReadLicense(sFileName)

        Catch ex As Exception
            clsLog.Debug(ex.Message, Nothing)
        End Try


        sMsg = "処理を終了しました。"
        MessageBox.Show(sMsg, "処理終了", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Writes a dashed header with the class name, then one "property&lt;TAB&gt;value" line for
    ''' every listed property of every instance of the class; an empty class name writes nothing.
    ''' </summary>
    Public Sub GetInfo(sClassName As String, lstProperty As List(Of String), sFileName As String)
        Dim propertyName As Object
        Dim nswITabIndex As Long = -1

        If sClassName = "" Then Exit Sub

        InfoOut(New String("-", 10) + sClassName + New String("-", 10), sFileName)

        Dim mc As New ManagementClass(sClassName)
        Dim moc As ManagementObjectCollection = mc.GetInstances()

        For Each mo As ManagementObject In moc
            For lpsIndex = 0 To lstProperty.Count - 1
                propertyName = lstProperty(lpsIndex)
                ' The indexed property value is converted with ToString before writing, so each
                ' property in the list must exist on the class.
                InfoOut(propertyName & vbTab & mo(propertyName).ToString(), sFileName) '最初の行
            Next

            mo.Dispose()
        Next
        moc.Dispose()
        mc.Dispose()

    End Sub
    ''' <summary>
    ''' Writes one block per network adapter: its caption, then either "Enabled" followed by its MAC
    ''' and IP addresses, or "Disabled". Only IP-enabled adapters therefore contribute MAC lines to
    ''' ReadLicense.
    ''' </summary>
    Public Sub GetInfoNetwork(sClassName As String, sFileName As String)
        If sClassName = "" Then Exit Sub

        InfoOut(New String("-", 10) + sClassName + New String("-", 10), sFileName)
        Dim mc As New ManagementClass(sClassName)
        Dim moc As ManagementObjectCollection = mc.GetInstances()

        For Each mo As ManagementObject In moc
            ' The property name "Caption" is shared with Win32_OperatingSystem, so that class's
            ' constant is reused here.
            InfoOut(mo(Win32_OperatingSystem_Caption), sFileName) '最初の行
            If DirectCast(mo("IPEnabled"), Boolean) Then
                InfoOut("Enabled", sFileName)
                ' The "MAC アドレス = " prefix is the exact title that ReadLicense searches for and
                ' strips.
                InfoOut("MAC アドレス = " + mo("MacAddress"), sFileName)
                Dim arrIPAddress As String() = mo("IPAddress")
                For Each ipadd As String In arrIPAddress
                    InfoOut("IP アドレス = " + ipadd, sFileName)
                Next
            Else
                InfoOut("Disabled", sFileName)
            End If
            mo.Dispose()
        Next
        moc.Dispose()
        mc.Dispose()
    End Sub
    ''' <summary>
    ''' Encrypts one line with the PC info key and saves it with True as the third argument, as
    ''' every collected line goes to the same file in turn; the line break is added before saving.
    ''' </summary>
    Public Sub InfoOut(sInfo As String, sFileName As String)
        Dim sData As String = ""

        sData = clsCipher_Decording.EncryptString(sInfo, "YOUR_PCINFO_CIPHER_KEY")
        sData = sData & vbNewLine
        Call gf_TextFile_Save(sFileName, sData, True, "Default", False)
    End Sub
#End Region
End Class
