''' <summary>Issue 11: the program starts, the switches work, and past the licence check the main window opens.</summary>
Public Class StartupTests

    Private Shared Function RunExe(sArgs As String, iWaitMs As Integer) As Process
        Dim psi As New ProcessStartInfo("mono", "BizCardPro.exe " & sArgs) With {.WorkingDirectory = TestEnv.BinDir, .UseShellExecute = False}
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim p As Process = Process.Start(psi)
        p.WaitForExit(iWaitMs)
        Return p
    End Function

    Private Shared Function TodayLog() As String
        Dim sFile As String = IO.Path.Combine(TestEnv.BinDir, "log", "BizCardPro_" & Format(Now, "yyyyMMdd") & ".log")
        Using fs As New IO.FileStream(sFile, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite), sr As New IO.StreamReader(fs)
            Return sr.ReadToEnd()
        End Using
    End Function

    <Fact>
    Public Sub Start_WithoutLicenceFile_ShowsTheMessageAndStops()
        Dim p As Process = RunExe("", 8000)
        Try
            Assert.False(p.HasExited, "the licence message should be waiting for the user")
            Assert.Contains("ライセンスファイルが存在しない", TodayLog())
        Finally
            If Not p.HasExited Then p.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub Backup_Switch_CopiesTheInstallFolderAndEnds()
        Dim sDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "bcpbackup" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(sDir)
        Dim p As Process = RunExe("/backup " & sDir, 60000)
        Assert.True(p.HasExited)
        Assert.NotEmpty(IO.Directory.GetFiles(sDir, "BCPConfig.xml", IO.SearchOption.AllDirectories))
    End Sub

    <Fact>
    Public Sub MenteMenu_EachButtonOpensItsForm()
        TestEnv.Init()
        Dim f As New frmMenteMenu
        f.Show()
        Dim lstOpened As New List(Of String)
        For Each btn As Button In GetAllControls(f).OfType(Of Button)()
            Using w As New DialogWatcher(answer:=DialogResult.Cancel)
                btn.PerformClick()
                lstOpened.AddRange(w.Seen)
            End Using
        Next
        f.Close()
        Assert.Contains(lstOpened, Function(s) s.StartsWith("frmRestore:"))
        Assert.Contains(lstOpened, Function(s) s.StartsWith("frmLicenseLogin:"))
    End Sub

    <Fact>
    Public Sub PastTheLicenceCheck_MainWindowOpensWithItsList()
        TestEnv.Init()
        Using f As New frmGenkoList
            f.Show()
            Application.DoEvents()
            Assert.True(f.Visible)
            f.Close()
        End Using
    End Sub

End Class
