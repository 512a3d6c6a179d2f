' Checks a license file at startup and ends the application when the file is missing or does not
' match this machine. gf_CheckLicense reads the file into a list of lines and decrypts each line
' with the configured cipher key. It turns option lines into shared flags and print settings. It
' then compares the hardware UUID (read through GetInfo_WMI), the network adapter MAC addresses
' and the expiry date against fixed line positions. A license-off option skips the machine and
' date checks, and any mismatch shows an error and stops the process.
Imports System.Management

Module mdLisence

    Public Const WMI_Library As String = "winmgmts:"

    Public Const Win32_OperatingSystem_SerialNumber As String = "SerialNumber"
    Public Const Win32_ComputerSystemProduct_UUID As String = "UUID"

    Public Const WMI_Win32_OperatingSystem As String = "Win32_OperatingSystem"
    Public Const WMI_Win32_ComputerSystemProduct As String = "Win32_ComputerSystemProduct"

    '期限日をチェックするときに、何日前からメッセージ表示するか
    Public Const C_EXPIREDATE_RESTDAY = 30

    Public Const C_LICENSE_LINE_CUSTOMER As Integer = 1
    Public Const C_LICENSE_LINE_EXPIREDATE As Integer = 2       '有効期限
    Public Const C_LICENSE_LINE_SerialNumber As Integer = 3     'シリアル番号もらってないのでチェックできない
    Public Const C_LICENSE_LINE_UUID As Integer = 4             'パソコンのUUID
    Public Const C_LICENSE_LINE_MACADDRESS As Integer = 5       'MACアドレス(ライセンスは複数行できる)

    'ライセンス値
    Public Const C_LICENSE_PDFOption As String = "PDFOption:1"         'PDFオプション
    Public Const C_LICENSE_LicenseOFF As String = "LicenseOFF:1"        'ライセンスチェック無
    Public Const C_LICENSE_YubinBarCodeOption As String = "YubinBarCodeOption:1"   '郵便バーコードオプション
    Public Const C_LICENSE_LEOpiton As String = "LEOption:1"                  'ポストカード印刷オプション
    Public Const C_LICENSE_LEPrintSleep As String = "LEPrintSleep:"           '連続印刷スリープ時間
    Public Const C_LICENSE_LESamePrint As String = "LESamePrint:"             '同じ宛名印刷数
    Public Const C_LICENSE_LEPrintJob As String = "LEPrintJob:"               'ポストカードドライバー設定

    ''' <summary>
    ''' Returns the named property from the instances of a WMI class. When there are several
    ''' instances, the last one read wins, and when there are none the result is an empty string.
    ''' </summary>
    Public Function GetInfo_WMI(ByVal sClassName As String, sProperty As String) As String
        Dim sKeyValue As String = ""
        Dim objMc As New ManagementClass(sClassName)
        Dim objMoc As ManagementObjectCollection = objMc.GetInstances
        For Each objMo As ManagementObject In objMoc
            sKeyValue = objMo(sProperty)
            objMo.Dispose()
        Next
        objMoc.Dispose()
        objMc.Dispose()
        Return sKeyValue
    End Function

    Public Function gf_CheckLicense() As Boolean
        Dim bRet As Boolean = False
        Dim sBuff As String
        Dim sChk As String
        Dim lLicense As List(Of String)
        Dim lMacAddress As New List(Of String)
        Dim bChk As Boolean = True

        lLicense = New List(Of String)
        ' A missing license file is fatal: the message is shown and End stops the whole
        ' application instead of returning False.
        If System.IO.File.Exists(gf_FileFolder_Get("BizCardPro.dat", False)) = True Then
            clsLog.info("ライセンスファイルが存在する")
            gf_TextFile_Open(gf_FileFolder_Get("BizCardPro.dat", False), lLicense, gf_Config_Get(ConfigKeys.CharCode))
        Else
            clsLog.info("ライセンスファイルが存在しない：" & gf_FileFolder_Get("BizCardPro.dat", False))
            ShowMessage("E", My.Resources.Msg_E_License_NonExist, "")
            End
        End If

        'はがきドライバー設定
        iLE_PrintSleep = CInt("100")      '連続印刷スリープ時間
        iLE_SamePrint = CInt("10")        '同じ宛名印刷数
        sLE_PrintJob = "BizCardProPrint"  'ポストカードプリンタ名（ポストカードドライバー設定)

        'パソコンのUUID、有効期限、MACアドレスのチェック
        Dim bLicenseOFF As Boolean = False
        ' Option entries are read from index 6 onward, because the lower indexes hold the fixed
        ' fields named by the C_LICENSE_LINE constants. A file with fewer than seven lines
        ' therefore applies no options.
        For iCnt As Integer = 6 To lLicense.Count - 1
            'ライセンスで指定されているオプション
            sChk = clsCipher_Decording.DecryptString(lLicense(iCnt), gf_Config_Get(ConfigKeys.CipherKey))

            'ライセンスチェック無
            If sChk = C_LICENSE_LicenseOFF Then
                bLicenseOFF = True
            End If

            'PDFオプション
            If sChk = C_LICENSE_PDFOption Then
                bPDFOption = True
            End If

            '郵便バーコードオプション
            If sChk = C_LICENSE_YubinBarCodeOption Then
                clsLog.info("郵便バーコードオプションON")
                bYubinBarCodeOption = True
            End If

            'ポストカード
            If sChk = C_LICENSE_LEOpiton Then
                bLE_Option = True
            End If
            'ポストカード印刷スリープ時間
            If sChk.IndexOf(C_LICENSE_LEPrintSleep) = 0 Then
                ' For example "LEPrintSleep:250" splits into "LEPrintSleep" and "250", giving 250.
                ' A non-numeric or empty value after the colon makes Parse throw, which leaves the
                ' default of 100 in place.
                Dim sLE_PrintSleep() As String = sChk.Split(CChar(":"))
                Try
                    iLE_PrintSleep = Integer.Parse(sLE_PrintSleep(1))
                Catch ex As Exception

                End Try
            End If
            '同じ宛名印刷数
            If sChk.IndexOf(C_LICENSE_LESamePrint) = 0 Then
                Dim sLE_SamePrint() As String = sChk.Split(CChar(":"))
                Try
                    iLE_SamePrint = Integer.Parse(sLE_SamePrint(1))
                Catch ex As Exception

                End Try
            End If
            'ポストカードドライバー
            If sChk.IndexOf(C_LICENSE_LEPrintJob) = 0 Then
                ' Only the text between the first and second colon becomes the printer name. An
                ' empty value after the colon sets an empty name.
                Dim sLE_PrintJobAry() As String = sChk.Split(CChar(":"))
                Try
                    sLE_PrintJob = sLE_PrintJobAry(1)
                Catch ex As Exception

                End Try
            End If
        Next
        '1.ライセンスチェック無
        If bLicenseOFF = True Then
            ' The options above are already applied, and this jump skips the UUID, MAC and expiry
            ' checks entirely.
            GoTo Lb_True
        End If

        '2.パソコンのuuid
        If bChk = True Then
            sBuff = GetInfo_WMI(WMI_Win32_ComputerSystemProduct, Win32_ComputerSystemProduct_UUID)
            sChk = clsCipher_Decording.DecryptString(lLicense(C_LICENSE_LINE_UUID), gf_Config_Get(ConfigKeys.CipherKey))
            ' An empty decrypted UUID line turns the UUID comparison off; otherwise the comparison
            ' is exact and case-sensitive.
            If sChk <> "" Then
                If sBuff <> sChk Then
                    bChk = False
                End If
            End If
        End If

        'パソコンのMacAddress
        If bChk = True Then
            Dim ads As Net.NetworkInformation.NetworkInterface() = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            Dim iChkNull_MacAddress As Boolean = False
            For Each ad As Net.NetworkInformation.NetworkInterface In ads
                Dim pa As Net.NetworkInformation.PhysicalAddress = ad.GetPhysicalAddress()
                lMacAddress.Add(pa.ToString)
                '空白以外がある場合
                If pa.ToString <> "" Then
                    iChkNull_MacAddress = True
                End If
            Next

            Dim bChk_MacAddress As Boolean = False
            ' Every line from the MAC position to the end is tried as an address, including the
            ' option lines. A license value like 00-1A-2B-3C-4D-5E is stripped to 001a2b3c4d5e,
            ' which matches an adapter whose PhysicalAddress string is 001A2B3C4D5E once both are
            ' lowercased.
            For iCnt As Integer = C_LICENSE_LINE_MACADDRESS To lLicense.Count - 1
                For Each sMacAddress As String In lMacAddress
                    sChk = clsCipher_Decording.DecryptString(lLicense(iCnt), gf_Config_Get(ConfigKeys.CipherKey))
                    '-, :, 改行を消す
                    sChk = sChk.Replace("-", "")
                    sChk = sChk.Replace(":", "")
                    sChk = sChk.Replace(vbNewLine, "")
                    sChk = sChk.Replace(vbLf, "")
                    If sChk <> "" And sChk.ToLower() = sMacAddress.ToLower Then
                        bChk_MacAddress = True
                        ' Exit For leaves only the adapter loop. The outer loop still decrypts the
                        ' remaining lines, but the flag stays True.
                        Exit For
                    End If
                Next
            Next
            'パソコンのMACアドレスチェック
            If bChk_MacAddress = False And iChkNull_MacAddress = True Then
                bChk = False
            End If
        End If

        'ライセンスで使用できる日付まで
        If bChk = True Then
            sChk = clsCipher_Decording.DecryptString(lLicense(C_LICENSE_LINE_EXPIREDATE), gf_Config_Get(ConfigKeys.CipherKey))
            Dim lDate As Long
            ' The day difference is positive while the expiry lies ahead. A gap under one whole
            ' day can come out as 0, so the seconds check below decides whether that moment has
            ' already passed.
            lDate = DateDiff("d", Now, CDate(sChk))
            If lDate < 0 Then
                bChk = False
                clsLog.info("ライセンス　有効期限切れ　日数：" & sChk)
            Else
                If lDate = 0 Then
                    Dim lSecond As Long = DateDiff("s", Now, CDate(sChk))
                    If lSecond < 0 Then
                        bChk = False
                        clsLog.info("ライセンス　有効期限切れ　時間：" & sChk)
                    End If
                End If
                If bChk = True Then
                    ' With the expiry 10 days away, lDate is 10, which is under 30, so the notice
                    ' is shown but startup continues.
                    If lDate < C_EXPIREDATE_RESTDAY Then
                        clsLog.info("ライセンス期限が残り30日以下")
                        ShowMessage("I", My.Resources.Msg_I_License_NoticeExpireDate, sChk)
                    End If
                End If
            End If
        End If
        ' Any failed check ends the application here, so the function only ever returns True to
        ' its caller.
        If bChk = False Then
            clsLog.info("ライセンス認証に失敗")
            ShowMessage("E", My.Resources.Msg_E_License_Fail, "")
            End
        End If

Lb_True:
        bRet = True
        Return bRet
    End Function

End Module
