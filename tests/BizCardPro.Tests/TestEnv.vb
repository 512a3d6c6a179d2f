Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Sets the program up the way ProgramStartInit does past the licence check (which stays in force:
''' no licence file exists), against the PostgreSQL stand-in that .ci/run starts.
''' </summary>
Public Module TestEnv

    Private _bReady As Boolean

    ''' <summary>The output folder (exe, config, templates) with a trailing separator.</summary>
    Public ReadOnly BinDir As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c) & "/"

    Public Sub Init()
        If _bReady Then Return
        Environment.CurrentDirectory = BinDir
        ' Under the test runners BaseDirectory has no trailing separator, so the program's
        ' BaseDirectory & "config\..." names a sibling: point that sibling at the real files.
        Dim sBase As String = AppDomain.CurrentDomain.BaseDirectory
        If Not sBase.EndsWith("/") Then
            For Each sName As String In {"config", "log4net.xml"}
                If Not IO.File.Exists(sBase & sName) AndAlso Not IO.Directory.Exists(sBase & sName) Then
                    Process.Start("ln", "-s """ & BinDir & sName & """ """ & sBase & sName & """").WaitForExit()
                End If
            Next
        End If
        ' Mono's file dialogs fall back to the desktop folder; without one they stop on a message.
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
        clsLog.init()
        ' The port as the README's start command sets it: the data conversion's old-version database
        ' (DRIVER={SQL Server}, no port in the string) reaches the stand-in through it.
        Environment.SetEnvironmentVariable("PGPORT", "15432")
        Assert.True(clsXML.LoadConfig())
        ' ProgramStartInit past gf_CheckLicense: folders, engine set-up, DB check, repairs, locks, paths.
        For Each sFolder As String In {"BCPMail\Mail\", "BCPMail\MailImport\", "BCPMail\Attach\", "utf\", "work\", "PrinterDriverSetting\", "PrintInfodat\"}
            gf_Folder_Create(gf_FileFolder_Get(sFolder, False))
        Next
        ls_DllInit()
        Dim objDB As New clsDataTable("MSD", Nothing)
        CallPrivate(GetType(mdMain), "BugFix")
        CallPrivate(GetType(mdMain), "EditConfig")
        gf_Lock_Release(0)
        CallPrivate(GetType(mdMain), "lf_PathSet_NameCard")
        gf_vCard_FormatMake(0)
        gf_vCard_FormatMake(1)
        _bReady = True
    End Sub

    Public Function CallPrivate(t As Type, sName As String, ParamArray args() As Object) As Object
        Return t.GetMethod(sName, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Static).Invoke(Nothing, args)
    End Function

    ''' <summary>The program's in-memory settings (clsXML's dictionary).</summary>
    Public Function Config() As Dictionary(Of String, String)
        Return GetType(clsXML).GetField("_dcConfigXML", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
    End Function

    ''' <summary>Sets one in-memory setting and returns the old value.</summary>
    Public Function SetConfig(sKey As String, sValue As String) As String
        Dim sOld As String = gf_Config_Get(sKey)
        Config()(sKey) = sValue
        Return sOld
    End Function

    Public Function GetField(o As Object, sName As String) As Object
        Return o.GetType().GetField(sName, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(o)
    End Function

    ''' <summary>
    ''' Answers Mono's file dialog form with sFile once it has settled: pressing its button while it still
    ''' reads the folder can hang it.
    ''' </summary>
    Public Function AnswerFileDialog(d As Form, sFile As String) As Boolean
        Dim dlg As Object = d.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(d)
        If Not TypeOf dlg Is FileDialog Then Return False
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do While sw.ElapsedMilliseconds < 1000
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg), ComboBox).Text = sFile
        CType(GetType(FileDialog).GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg), Button).PerformClick()
        Return True
    End Function

    ''' <summary>Runs a stand-in's start script (sScript, a path in the clone, found above the test bin) and checks it ended well.</summary>
    Public Sub StartStandIn(sScript As String, Optional sArgs As String = "")
        Dim sDir As String = BinDir
        Do Until IO.File.Exists(IO.Path.Combine(sDir, sScript))
            sDir = IO.Path.GetDirectoryName(sDir.TrimEnd("/"c))
        Loop
        Dim p As Process = Process.Start("bash", """" & IO.Path.Combine(sDir, sScript) & """ " & sArgs)
        p.WaitForExit()
        Assert.Equal(0, p.ExitCode)
    End Sub

    ''' <summary>Runs a SQL statement on the stand-in through the program's own connection (to sDSN's database when given).</summary>
    Public Sub Sql(sSQL As String, Optional sDSN As String = "")
        Dim con As New clsDBConnection
        If sDSN <> "" Then con.DB_Init(sDSN)
        con.DBConnect()
        Assert.True(con.QueryExecute(sSQL, False), sSQL)
        con.DBClose()
    End Sub

End Module

''' <summary>
''' Answers the modal windows (message boxes and dialogs) a step opens, as a user would: each is
''' recorded ("TypeName:text") and handed to the handler, or closed with the given answer.
''' </summary>
Public Class DialogWatcher
    Implements IDisposable

    Private WithEvents _timer As New Timer With {.Interval = 150}
    Private ReadOnly _handler As Func(Of Form, Boolean)
    Private ReadOnly _answer As DialogResult
    Private ReadOnly _seen As New HashSet(Of Form)
    Public ReadOnly Seen As New List(Of String)

    Public Sub New(Optional handler As Func(Of Form, Boolean) = Nothing, Optional answer As DialogResult = DialogResult.OK)
        _handler = handler
        _answer = answer
        _timer.Start()
    End Sub

    Public Shared Function Text(f As Form) As String
        Dim fi = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(fi Is Nothing, f.Text, CStr(fi.GetValue(f)))
    End Function

    Private Sub _timer_Tick(sender As Object, e As EventArgs) Handles _timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse _seen.Contains(f) Then Continue For
            _seen.Add(f)
            Seen.Add(f.GetType().Name & ":" & Text(f))
            If _handler Is Nothing OrElse Not _handler(f) Then f.DialogResult = _answer
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Stop()
        _timer.Dispose()
    End Sub
End Class
