' Stand-in for System.Management (WMI), whose Mono version throws NotImplementedException. Answers
' the classes src asks for from this machine's own facts: Win32_ComputerSystemProduct and
' Win32_BaseBoard (/sys/class/dmi/id, UUID else /etc/machine-id), Win32_OperatingSystem
' (/etc/os-release, /proc/meminfo, Environment), Win32_Processor (/proc/cpuinfo),
' Win32_NetworkAdapterConfiguration (System.Net.NetworkInformation) and Win32_Printer (the
' printers System.Drawing.Printing lists; SetDefaultPrinter runs CUPS' lpoptions -d).
Imports System.Collections
Imports System.Globalization
Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Net.Sockets

Namespace System.Management

    Public Class ManagementBaseObject
        Protected ReadOnly _dicProperty As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New()
        End Sub

        ''' <summary>Property value; "" for a property this stand-in doesn't know.</summary>
        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                ' A property the instance lacks gives "" here, whereas the System.Management
                ' indexer throws ManagementException (Not found).
                If _dicProperty.ContainsKey(propertyName) Then Return _dicProperty(propertyName)
                Return ""
            End Get
        End Property

        Friend Sub SetProperty(ByVal sName As String, ByVal oValue As Object)
            _dicProperty(sName) = oValue
        End Sub

        Public Sub Dispose()
        End Sub
    End Class

    Public Class ManagementObject
        Inherits ManagementBaseObject

        Private ReadOnly _sClassName As String

        Friend Sub New(ByVal sClassName As String)
            _sClassName = sClassName
        End Sub

        ''' <summary>Win32_Printer.SetDefaultPrinter only; returnValue is lpoptions' exit code.</summary>
        Public Function InvokeMethod(ByVal methodName As String, ByVal inParameters As ManagementBaseObject, ByVal options As Object) As ManagementBaseObject
            Dim outParams As New ManagementBaseObject()
            If String.Equals(_sClassName, "Win32_Printer", StringComparison.OrdinalIgnoreCase) AndAlso methodName = "SetDefaultPrinter" Then
                Dim p As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("lpoptions", "-d """ & CStr(Me("Name")) & """") With {.UseShellExecute = False})
                p.WaitForExit()
                outParams.SetProperty("returnValue", CUInt(p.ExitCode))
            Else
                ' Any other class or method throws NotSupportedException in this stub;
                ' System.Management reports an unknown method with ManagementException.
                Throw New NotSupportedException(_sClassName & "." & methodName)
            End If
            Return outParams
        End Function
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable, IDisposable

        Private ReadOnly _lstObject As List(Of ManagementObject)

        Friend Sub New(ByVal lstObject As List(Of ManagementObject))
            _lstObject = lstObject
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _lstObject.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _lstObject.GetEnumerator()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementClass
        Implements IDisposable

        Private ReadOnly _sClassName As String

        Public Sub New(ByVal path As String)
            ' The path is kept whole as the class name, so a namespace path such as
            ' root\cimv2:Win32_Printer matches no case in GetInstances and yields no instances,
            ' where System.Management resolves it.
            _sClassName = path
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            Return New ManagementObjectCollection(WmiData.GetInstances(_sClassName))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementObjectSearcher
        Implements IDisposable

        Private ReadOnly _sClassName As String

        ''' <summary>WQL "SELECT ... FROM class [WHERE ...]": only the class is used.</summary>
        Public Sub New(ByVal queryString As String)
            Dim sWord() As String = queryString.Split(New Char() {" "c, vbTab}, StringSplitOptions.RemoveEmptyEntries)
            For i As Integer = 0 To sWord.Length - 2
                If String.Equals(sWord(i), "from", StringComparison.OrdinalIgnoreCase) Then _sClassName = sWord(i + 1)
            Next
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            ' A query without a FROM word leaves the class Nothing, and GetInstances then throws
            ' NullReferenceException on ToLowerInvariant; System.Management throws
            ' ManagementException for an invalid query.
            Return New ManagementObjectCollection(WmiData.GetInstances(_sClassName))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>The instances of each class, read from this machine.</summary>
    Friend Module WmiData

        Friend Function GetInstances(ByVal sClassName As String) As List(Of ManagementObject)
            Dim lst As New List(Of ManagementObject)
            Dim mo As ManagementObject
            ' A class not listed below gives an empty collection here, unlike System.Management,
            ' which throws ManagementException (Invalid class) when the instances are enumerated.
            Select Case sClassName.ToLowerInvariant()
                Case "win32_computersystemproduct"
                    mo = New ManagementObject(sClassName)
                    mo.SetProperty("UUID", lf_Uuid())
                    mo.SetProperty("Name", lf_Dmi("product_name"))
                    mo.SetProperty("Vendor", lf_Dmi("sys_vendor"))
                    lst.Add(mo)
                Case "win32_baseboard"
                    mo = New ManagementObject(sClassName)
                    mo.SetProperty("Manufacturer", lf_Dmi("board_vendor"))
                    mo.SetProperty("Product", lf_Dmi("board_name"))
                    mo.SetProperty("Version", lf_Dmi("board_version"))
                    lst.Add(mo)
                Case "win32_operatingsystem"
                    mo = New ManagementObject(sClassName)
                    mo.SetProperty("Caption", lf_KeyValue("/etc/os-release", "PRETTY_NAME", "="c).Trim(""""c))
                    mo.SetProperty("OSArchitecture", If(Environment.Is64BitOperatingSystem, "64-bit", "32-bit"))
                    mo.SetProperty("Version", Environment.OSVersion.Version.ToString())
                    mo.SetProperty("BuildNumber", Environment.OSVersion.Version.Build.ToString())
                    mo.SetProperty("OSLanguage", CUInt(CultureInfo.CurrentCulture.LCID))
                    mo.SetProperty("Locale", CultureInfo.CurrentCulture.LCID.ToString("X4"))
                    mo.SetProperty("CountryCode", RegionInfo.CurrentRegion.TwoLetterISORegionName)
                    mo.SetProperty("CSName", Environment.MachineName)
                    mo.SetProperty("SerialNumber", lf_ReadFirstLine("/etc/machine-id"))
                    ' Kept as a string of kilobytes, whereas WMI gives TotalVisibleMemorySize as a
                    ' UInt64.
                    mo.SetProperty("TotalVisibleMemorySize", lf_KeyValue("/proc/meminfo", "MemTotal", ":"c).Replace("kB", "").Trim())
                    lst.Add(mo)
                Case "win32_processor"
                    mo = New ManagementObject(sClassName)
                    mo.SetProperty("Name", lf_KeyValue("/proc/cpuinfo", "model name", ":"c))
                    mo.SetProperty("Description", lf_KeyValue("/proc/cpuinfo", "vendor_id", ":"c) & " Family " & lf_KeyValue("/proc/cpuinfo", "cpu family", ":"c) & " Model " & lf_KeyValue("/proc/cpuinfo", "model", ":"c) & " Stepping " & lf_KeyValue("/proc/cpuinfo", "stepping", ":"c))
                    mo.SetProperty("ProcessorId", lf_KeyValue("/proc/cpuinfo", "cpu family", ":"c) & "-" & lf_KeyValue("/proc/cpuinfo", "model", ":"c) & "-" & lf_KeyValue("/proc/cpuinfo", "stepping", ":"c))
                    lst.Add(mo)
                Case "win32_networkadapterconfiguration"
                    For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                        If nic.NetworkInterfaceType = NetworkInterfaceType.Loopback Then Continue For
                        Dim lstIP As New List(Of String)
                        For Each ua As UnicastIPAddressInformation In nic.GetIPProperties().UnicastAddresses
                            lstIP.Add(ua.Address.ToString())
                        Next
                        Dim bMac() As Byte = nic.GetPhysicalAddress().GetAddressBytes()
                        mo = New ManagementObject(sClassName)
                        mo.SetProperty("Caption", nic.Name & " " & nic.Description)
                        mo.SetProperty("IPEnabled", nic.OperationalStatus = OperationalStatus.Up AndAlso lstIP.Count > 0)
                        mo.SetProperty("MacAddress", String.Join(":", Array.ConvertAll(bMac, Function(b) b.ToString("X2"))))
                        ' An adapter with no addresses gets an empty array here; WMI gives Nothing
                        ' for IPAddress on an adapter that is not IP-enabled.
                        mo.SetProperty("IPAddress", lstIP.ToArray())
                        lst.Add(mo)
                    Next
                Case "win32_printer"
                    For Each sPrinter As String In Drawing.Printing.PrinterSettings.InstalledPrinters
                        mo = New ManagementObject(sClassName)
                        mo.SetProperty("Name", sPrinter)
                        lst.Add(mo)
                    Next
            End Select
            Return lst
        End Function

        ''' <summary>SMBIOS UUID (upper case, as WMI gives it); without access, /etc/machine-id as a UUID.</summary>
        Private Function lf_Uuid() As String
            Dim sUuid As String = lf_Dmi("product_uuid")
            If sUuid = "" Then
                Dim sId As String = lf_ReadFirstLine("/etc/machine-id")
                If sId.Length = 32 Then sUuid = sId.Substring(0, 8) & "-" & sId.Substring(8, 4) & "-" & sId.Substring(12, 4) & "-" & sId.Substring(16, 4) & "-" & sId.Substring(20)
            End If
            Return sUuid.ToUpperInvariant()
        End Function

        Private Function lf_Dmi(ByVal sName As String) As String
            Return lf_ReadFirstLine("/sys/class/dmi/id/" & sName)
        End Function

        Private Function lf_ReadFirstLine(ByVal sFile As String) As String
            Try
                Return File.ReadAllText(sFile).Trim()
            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>Value of the first "key: value" / "key=value" line of a text file.</summary>
        Private Function lf_KeyValue(ByVal sFile As String, ByVal sKey As String, ByVal cSep As Char) As String
            Try
                For Each sLine As String In File.ReadAllLines(sFile)
                    Dim i As Integer = sLine.IndexOf(cSep)
                    If i > 0 AndAlso sLine.Substring(0, i).Trim() = sKey Then Return sLine.Substring(i + 1).Trim()
                Next
            Catch ex As Exception
            End Try
            Return ""
        End Function

    End Module

End Namespace
