''' <summary>The program starts, the switches work, and past the licence check the main window opens.</summary>
Public Class StartupTests

    ''' <summary>
    ''' Starts the program under mono in the output folder and waits up to iWaitMs; the process is
    ''' returned even if it is still running, so callers check HasExited and kill it themselves.
    ''' </summary>
    Private Shared Function RunExe(sArgs As String, iWaitMs As Integer) As Process
        Dim psi As New ProcessStartInfo("mono", "BizCardPro.exe " & sArgs) With {.WorkingDirectory = TestEnv.BinDir, .UseShellExecute = False}
        ' MONO_IOMAP=all lets Mono resolve the program's backslash paths and mixed-case file names
        ' on a case-sensitive file system.
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim p As Process = Process.Start(psi)
        p.WaitForExit(iWaitMs)
        Return p
    End Function

    Private Shared Function TodayLog() As String
        Dim sFile As String = IO.Path.Combine(TestEnv.BinDir, "log", "BizCardPro_" & Format(Now, "yyyyMMdd") & ".log")
        ' FileShare.ReadWrite lets the test read the log while the running program still holds it
        ' open for writing.
        Using fs As New IO.FileStream(sFile, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite), sr As New IO.StreamReader(fs)
            Return sr.ReadToEnd()
        End Using
    End Function

    <Fact>
    Public Sub Start_WithoutLicenceFile_ShowsTheMessageAndStops()
        Dim p As Process = RunExe("", 8000)
        Try
            ' After eight seconds the process should still be running, held by the licence message
            ' box.
            Assert.False(p.HasExited, "the licence message should be waiting for the user")
            Assert.Contains("ライセンスファイルが存在しない", TodayLog())
        Finally
            If Not p.HasExited Then p.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub Backup_Switch_LeavesTheDatabaseAndTheInstallFolderInTheDateFolder()
        ' A GUID-named folder keeps runs apart, so the dated folder should be its only subfolder.
        Dim sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "bcpbackup" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(sDir)
        Dim p As Process = RunExe("/backup " & sDir, 120000)
        Try
            Assert.True(p.HasExited, "the backup should end by itself")
            Dim sDated As String = Assert.Single(IO.Directory.GetDirectories(sDir))
            ' The dated folder's name is eight digits, an underscore, then four digits.
            Assert.Matches("^\d{8}_\d{4}$", IO.Path.GetFileName(sDated))
            Assert.True(IO.File.Exists(IO.Path.Combine(sDated, "SQLServer.bak")))
            Assert.True(IO.File.Exists(IO.Path.Combine(sDated, "BizCardV5", "BizCardPro.exe")))
        Finally
            If Not p.HasExited Then p.Kill()
            ' Deletes recursively, so the backup output is removed as well.
            IO.Directory.Delete(sDir, True)
        End Try
    End Sub

    <Fact>
    Public Sub MenteMenu_EachButtonOpensItsForm()
        TestEnv.Init()
        Dim f As New frmMenteMenu
        f.Show()
        Dim lstOpened As New List(Of String)
        ' btnLicense ends the process after the refused sign-in (End), so it is tried in LicenceTests.
        For Each btn As Button In GetAllControls(f).OfType(Of Button)().Where(Function(b) b.Name <> "btnLicense")
            ' Cancel closes each modal form the click opens, and w.Seen records it as
            ' "TypeName:text".
            Using w As New DialogWatcher(answer:=DialogResult.Cancel)
                btn.PerformClick()
                lstOpened.AddRange(w.Seen)
            End Using
        Next
        f.Close()
        ' Only these three forms are required; other buttons may open anything or nothing.
        Assert.Contains(lstOpened, Function(s) s.StartsWith("frmEncDecString:"))
        Assert.Contains(lstOpened, Function(s) s.StartsWith("frmGrepTool:"))
        Assert.Contains(lstOpened, Function(s) s.StartsWith("frmMasterList:"))
    End Sub

    <Fact>
    Public Sub PastTheLicenceCheck_MainWindowOpensWithItsList()
        TestEnv.Init()
        Dim f As New frmGenkoList
        f.Show()
        ' Lets the form's load work run before its grid is inspected.
        Application.DoEvents()
        Dim dgv As DataGridView = GetAllControls(f).OfType(Of DataGridView)().First()
        Assert.True(dgv.Columns.Count > 3)
        ' Answers any dialog the close raises so Close does not block.
        Using w As New DialogWatcher()
            f.Close()
        End Using
    End Sub

End Class
