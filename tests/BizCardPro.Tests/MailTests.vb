''' <summary>Mail receive against the loopback dovecot of stubs/TKMP, and the mail settings in frmSetting.</summary>
Public Class MailTests

    Private Const C_TITLE As String = "名刺注文"

    ''' <summary>A stored mail: Japanese subject, a text body and the .bwd (made with the code's own encryption) attached.</summary>
    Private Shared Function MakeMail(sDir As String, sOrderNo As String, Optional sAlsoAttached As String = "") As String
        File.WriteAllText(sDir & sOrderNo & ".csv", "lPrintSide,lPatternID,sMoskmKaisyaNm,sKaisyaNm,sNameSei,sNameMei,lMoskmNum,sOrderNo" & vbCrLf &
                          "0,1,メール商事,メール商事株式会社,田中,三郎,300," & sOrderNo & vbCrLf, Text.Encoding.UTF8)
        clsCipher_Decording.EncryptFile(sDir & sOrderNo & ".csv", sDir & sOrderNo & ".bwd", gf_Config_Get(ConfigKeys.CipherKey))
        Dim sB64 As Func(Of String, String) = Function(s) Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(s))
        Dim sEml As String = "From: web@example.com" & vbCrLf & "To: bizcardpro@localhost" & vbCrLf &
            "Subject: =?UTF-8?B?" & sB64("【" & C_TITLE & "】" & sOrderNo) & "?=" & vbCrLf &
            "MIME-Version: 1.0" & vbCrLf & "Content-Type: multipart/mixed; boundary=""b1""" & vbCrLf & vbCrLf &
            "--b1" & vbCrLf & "Content-Type: text/plain; charset=UTF-8" & vbCrLf & "Content-Transfer-Encoding: base64" & vbCrLf & vbCrLf &
            sB64("ご注文を受け付けました。") & vbCrLf &
            "--b1" & vbCrLf & "Content-Type: application/octet-stream" & vbCrLf & "Content-Transfer-Encoding: base64" & vbCrLf &
            "Content-Disposition: attachment; filename=""" & sOrderNo & ".bwd""" & vbCrLf & vbCrLf &
            Convert.ToBase64String(File.ReadAllBytes(sDir & sOrderNo & ".bwd"), Base64FormattingOptions.InsertLineBreaks) & vbCrLf &
            If(sAlsoAttached = "", "", "--b1" & vbCrLf & "Content-Type: text/plain; charset=UTF-8" & vbCrLf &
               "Content-Disposition: attachment; filename=""" & sAlsoAttached & """" & vbCrLf & vbCrLf & "memo" & vbCrLf) &
            "--b1--" & vbCrLf
        File.WriteAllText(sDir & sOrderNo & ".eml", sEml.Replace(vbCrLf, vbLf))
        Return sDir & sOrderNo & ".eml"
    End Function

    Private Shared Function NewDir() As String
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "j16mail" & Guid.NewGuid().ToString("N")) & "/"
        Directory.CreateDirectory(sDir)
        Return sDir
    End Function

    ''' <summary>Runs the settings screen from the main window's menu, on its mail page, then the given step.</summary>
    Private Shared Function MailSetting(sPort As String, steps As Action(Of frmSetting)) As List(Of String)
        Dim exStep As Exception = Nothing
        MailSetting = ImportTests.ImportFromMainWindow(Sub(f) f.tsmiSetting.PerformClick(),
            Function(frm)
                Dim fs As frmSetting = TryCast(frm, frmSetting)
                If fs Is Nothing Then Return False
                fs.BeginInvoke(Sub()
                                   fs.lstSetting.SelectedItem = BizCardPro.My.Resources.Resources.Column_Setting_Mail
                                   fs.rbPOP3.Checked = True
                                   fs.txtMailServer.Text = "127.0.0.1"
                                   fs.txtPortNo.Text = sPort
                                   fs.txtMailAccount.Text = "bizcardpro"
                                   fs.txtMailPassword.Text = "bizcardpro"
                                   fs.txtMailTitle.Text = C_TITLE
                                   Try
                                       steps(fs)
                                   Catch ex As Exception
                                       exStep = ex
                                   End Try
                                   fs.Close()
                               End Sub)
                Return True
            End Function)
        If exStep IsNot Nothing Then Throw New Exception("step failed", exStep)
    End Function


    <Fact>
    Public Sub MailReader_StoredMail_GivesSubjectAndAttachment()
        TestEnv.Init()
        Dim sDir As String = NewDir()
        Using fs As FileStream = File.OpenRead(MakeMail(sDir, "J16R1"))
            Dim reader As New TKMP.Reader.MailReader(fs, False)
            Assert.Equal("【" & C_TITLE & "】J16R1", reader.HeaderCollection.First(Function(h) h.Name.ToUpper() = "SUBJECT").Data)
            Assert.Equal(1, reader.FileCount)
            Assert.Equal("J16R1.bwd", reader.FileCollection(0).FileName)
            Directory.CreateDirectory(sDir & "out")
            reader.FileCollection(0).FileSave(sDir & "out\", "a.bwd")
        End Using
        Assert.Equal(File.ReadAllBytes(sDir & "J16R1.bwd"), File.ReadAllBytes(sDir & "out/a.bwd"))
    End Sub

    <Fact>
    Public Sub ConnectionTest_NothingListening_ReportsTheFailure()
        TestEnv.Init()
        Using New ImportTests.ConfigKept()
            Dim lstSeen As List(Of String) = MailSetting("11999", Sub(fs) fs.btnMailConnect.PerformClick())
            Assert.Contains(lstSeen, Function(s) s.Contains(BizCardPro.My.Resources.Resources.Msg_E_MailConnect_Fail))
        End Using
    End Sub

    ''' <summary>Starts the loopback mail server (stubs/TKMP/mailserver.sh) with an empty inbox, then posts the mails.</summary>
    Friend Shared Sub MailServer(ParamArray sMails() As String)
        For Each sOld As String In {"new", "cur"}.Select(Function(s) "/var/tmp/bizcardpro-mail/mail/bizcardpro/" & s).Where(Function(s) Directory.Exists(s)).SelectMany(Function(s) Directory.GetFiles(s))
            File.Delete(sOld)
        Next
        TestEnv.StartStandIn("stubs/TKMP/mailserver.sh", String.Join(" ", sMails))
        For Each sOld As String In Directory.GetFiles(TestEnv.BinDir & "BCPMail/Attach")
            File.Delete(sOld)
        Next
    End Sub


    Private Shared Sub PopConfig(ParamArray sMore() As String)
        ImportTests.SetConfig("Setting", {"Server", "127.0.0.1", "PortNo", "11110", "RecvType", "0", "Account", "bizcardpro", "MailTitle", C_TITLE,
                       "Password", clsCipher_Decording.EncryptString("bizcardpro", gf_Config_Get(ConfigKeys.CipherKey))}.Concat(sMore).ToArray())
    End Sub

    <Fact>
    Public Sub MailSettings_SaveAndConnectionTest_AgainstTheLocalServer()
        TestEnv.Init()
        MailServer()
        Using New ImportTests.ConfigKept()
            Dim sShipped As String = File.ReadAllText(TestEnv.BinDir & "config/BCPConfig.xml")
            Dim lstSeen As List(Of String) = MailSetting("11110", Sub(fs)
                                                                      fs.btnMailConnect.PerformClick()
                                                                      fs.btnSave.PerformClick()
                                                                  End Sub)
            Assert.Contains(lstSeen, Function(s) s.Contains(BizCardPro.My.Resources.Resources.Msg_I_MailConnect_Success))
            Assert.Contains(lstSeen, Function(s) s.Contains(BizCardPro.My.Resources.Resources.Msg_I_Save_Success))
            Dim sXml As String = File.ReadAllText(TestEnv.BinDir & "config/BCPConfig.xml")
            Assert.Contains("<PortNo>11110</PortNo>", sXml)
            Assert.DoesNotContain("<Password>bizcardpro</Password>", sXml)
            Assert.Contains("<Cipher>", sXml)
            ' the other pages' settings are saved back as they were
            For Each sTag As String In {"GenkoSearchMode", "GenkoSearchMode_Easy", "AutoRecvInterval"}
                Assert.Contains(Text.RegularExpressions.Regex.Match(sShipped, "<" & sTag & ">[^<]*</" & sTag & ">").Value, sXml)
            Next
            Assert.True(clsXML.LoadConfig())
            Assert.Equal("bizcardpro", gf_Config_Get(ConfigKeys.MailPassword))
        End Using
    End Sub

    <Fact>
    Public Sub MailReceive_FromMainWindow_ImportsTheAttachedOrder()
        TestEnv.Init()
        ImportTests.DeleteOrders("J16M")
        MailServer(MakeMail(NewDir(), "J16M1"))
        Using New ImportTests.ConfigKept()
            PopConfig()
            Dim lstSeen As List(Of String) = ImportTests.ImportFromMainWindow(Sub(f) f.tsmiMailRecv.PerformClick(), Nothing)
            Assert.Contains(lstSeen, Function(s) s.Contains(BizCardPro.My.Resources.Resources.Msg_I_Mail_Success))
        End Using
        Assert.Equal("メール商事株式会社", ImportTests.Scalar("select g.sKaisyaNm as v from tblMoskm m join tblGenko g on g.lGenkoID=m.lGenkoID where m.sOrderNo='J16M1'"))
        Assert.NotEqual("", ImportTests.Scalar("select sMailID as v from tblMoskm where sOrderNo='J16M1'"))
        Assert.Empty(Directory.GetFiles("/var/tmp/bizcardpro-mail/mail/bizcardpro/new"))
    End Sub

    ''' <summary>A second attachment of the order's name with another extension does not stop the import.</summary>
    <Fact>
    Public Sub MailReceive_TwoAttachmentsOfOneName_ImportsTheOrder()
        TestEnv.Init()
        ImportTests.DeleteOrders("J16M")
        MailServer(MakeMail(NewDir(), "J16M3", "J16M3.txt"))
        Using New ImportTests.ConfigKept()
            PopConfig()
            Dim lstSeen As List(Of String) = ImportTests.ImportFromMainWindow(Sub(f) f.tsmiMailRecv.PerformClick(), Nothing)
            Assert.Contains(lstSeen, Function(s) s.Contains(BizCardPro.My.Resources.Resources.Msg_I_Mail_Success))
        End Using
        Assert.Equal("メール商事株式会社", ImportTests.Scalar("select g.sKaisyaNm as v from tblMoskm m join tblGenko g on g.lGenkoID=m.lGenkoID where m.sOrderNo='J16M3'"))
    End Sub

    <Fact>
    Public Sub MailReceive_InTheBackground_AtTheSetTime_ImportsTheOrder()
        TestEnv.Init()
        ImportTests.DeleteOrders("J16M")
        MailServer(MakeMail(NewDir(), "J16M2"))
        Using New ImportTests.ConfigKept()
            PopConfig("AutoRecv", "1", "AutoRecieveType", "1", "AutoRecieveTime", Format(Now, "HH:mm") & "|" & Format(Now.AddMinutes(1), "HH:mm"))
            ImportTests.MainWindowUntil("select count(*) as v from tblMoskm where sOrderNo='J16M2'", "1")
        End Using
        Assert.Equal("メール商事株式会社", ImportTests.Scalar("select g.sKaisyaNm as v from tblMoskm m join tblGenko g on g.lGenkoID=m.lGenkoID where m.sOrderNo='J16M2'"))
    End Sub

End Class
