Imports System.Text

''' <summary>
''' The maintenance menu's tools, backup and restore, the licence screens (J02–J05, J28, J71–J80);
''' and the config loading and the refused licence sign-in.
''' </summary>
Public Class MaintenanceTests

    Private Shared Function NewDir() As String
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "j18_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        Return sDir
    End Function

    ''' <summary>Clicks a button and returns the modal windows it opened (answered with the given answer).</summary>
    Private Shared Function Click(btn As Button, Optional answer As DialogResult = DialogResult.OK) As List(Of String)
        Using w As New DialogWatcher(answer:=answer)
            btn.PerformClick()
            Application.DoEvents()
            Return w.Seen
        End Using
    End Function

    Private Shared Function TodayLog() As String
        Dim sFile As String = Path.Combine(TestEnv.BinDir, "log", "BizCardPro_" & Format(Now, "yyyyMMdd") & ".log")
        Using fs As New FileStream(sFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite), sr As New StreamReader(fs)
            Return sr.ReadToEnd()
        End Using
    End Function

#Region "config"
    <Fact>
    Public Sub Config_ShippedFileLoads_AndGivesTheDSNDecrypted()
        TestEnv.Init()
        Assert.True(clsXML.LoadConfig())
        Dim sDSN As String = gf_Config_Get(ConfigKeys.DSN)
        Assert.Contains("DATABASE=bizcardpro;", sDSN)
        Assert.Contains("PWD=bizcardpro;", sDSN)
    End Sub

    <Fact>
    Public Sub Config_Missing_LoadConfigReturnsFalse()
        TestEnv.Init()
        Dim sConfig As String = AppDomain.CurrentDomain.BaseDirectory & "config"
        Dim sAside As String = sConfig & "_j18aside"
        Directory.Move(sConfig, sAside)
        Try
            Assert.False(clsXML.LoadConfig())
        Finally
            Directory.Move(sAside, sConfig)
            Assert.True(clsXML.LoadConfig())
        End Try
    End Sub
#End Region

#Region "J05 licence (the sign-in refuses)"
    <Fact>
    Public Sub LicenseLogin_RefusesTheSignIn()
        TestEnv.Init()
        Using f As New frmLicenseLogin
            f.Show()
            f.txtUser.Text = "admin"
            f.txtPassword.Text = "admin"
            Dim lstSeen As List(Of String) = Click(f.btnLogin)
            Assert.False(f._bOK)
            Assert.Contains("MessageBoxForm:" & BizCardPro.My.Resources.Msg_E_License_Fail.Replace("%BR%", vbCrLf), lstSeen)
            Assert.Equal("", f.txtPassword.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LicenseRegist_GarbageFileGivesNoLicence_PCInfoIsReadThroughWMI()
        TestEnv.Init()
        Dim sFile As String = Path.Combine(NewDir(), "BizCardPro.dat")
        File.WriteAllLines(sFile, {"garbage", "not a licence", "!!", "x", "y", "z"})
        Using f As New frmLicenseRegist
            f.Show()
            f.txtReadLicense.Text = sFile
            Click(f.btnReadLicense)
            Assert.Equal("", f.txtCustomer.Text)
            Assert.Equal("", f.txtExpireDate.Text)
            Assert.Equal("", f.txtUUID.Text)
            Assert.False(f.chkPDFOption.Checked)
            Assert.Equal(sFile, f.txtReadLicense.Text)

            ' PC information: written through the WMI stand-in into the install folder, then read back.
            Dim lstBefore As String() = Directory.GetFiles(TestEnv.BinDir, "PCInfo_*.dat")
            Dim lstSeen As List(Of String) = Click(f.btnPCInfoMakeAndRead)
            Dim lstMade As List(Of String) = Directory.GetFiles(TestEnv.BinDir, "PCInfo_*.dat").Except(lstBefore).ToList()
            Try
                Assert.Single(lstMade)
                Assert.Contains(lstSeen, Function(s) s.Contains("処理を終了しました"))
                Dim sMachineId As String = If(File.Exists("/etc/machine-id"), File.ReadAllText("/etc/machine-id").Trim(), "")
                Assert.Equal(sMachineId, f.txtSerialNumber.Text)
                Assert.NotEqual("", f.txtUUID.Text)
                Assert.Equal("", f.txtReadLicense.Text)
            Finally
                lstMade.ForEach(Sub(s) File.Delete(s))
            End Try
        End Using
    End Sub
#End Region

#Region "J03, J28 restore and backup"
    Private Shared Function SeisakuTantoRows() As List(Of String)
        Dim dt As DataTable = New clsDataTable("tblSeisakuTanto", Nothing).DBSelect("", "lID")
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("lID") & ":" & r("sData"))).ToList()
    End Function

    <Fact>
    Public Sub ManualBackup_ThenRestoreOfThatFile_BringsBackTheBackedUpRows()
        TestEnv.Init()
        Dim sDir As String = NewDir()
        Dim sConfigFile As String = Path.Combine(TestEnv.BinDir, "config", "BCPConfig.xml")
        Dim sConfigText As String = File.ReadAllText(sConfigFile)
        Dim sOld As String = TestEnv.SetConfig(ConfigKeys.Backup, "1")
        Dim lstBackedUp As List(Of String) = SeisakuTantoRows()
        Try
            Using f As New frmSetting
                f.Show()
                f.lstSetting.SelectedItem = BizCardPro.My.Resources.Column_Setting_Backup
                f.txtBackup.Text = sDir
                f.chkBackUpFolder.Checked = False
                Assert.Contains(Click(f.btnExecute), Function(s) s.Contains(BizCardPro.My.Resources.Msg_I_Process_Success))
            End Using
            ' Without the folder copy only the database backup is copied to the chosen folder.
            Dim sBak As String = Path.Combine(sDir, "SQLServer.bak")
            Assert.Equal({sBak}, Directory.GetFileSystemEntries(sDir))

            TestEnv.Sql("insert into tblSeisakuTanto (lID, sData) values (180001, 'j18 after the backup')")
            Using f As New frmRestore
                f.Show()
                f.txtRestore.Text = sBak
                Assert.Contains(Click(f.btnOK), Function(s) s.Contains(BizCardPro.My.Resources.Msg_I_Process_Success))
            End Using
            Assert.Equal(lstBackedUp, SeisakuTantoRows())
        Finally
            TestEnv.SetConfig(ConfigKeys.Backup, sOld)
            File.WriteAllText(sConfigFile, sConfigText)
            TestEnv.Sql("delete from tblSeisakuTanto where lID = 180001")
        End Try
    End Sub

    <Fact>
    Public Sub Restore_OfAFileThatIsNoBackup_TakesTheErrorPath()
        TestEnv.Init()
        Dim sBak As String = Path.Combine(NewDir(), "SQLServer.bak")
        File.WriteAllText(sBak, "not a backup")
        Using f As New frmRestore
            f.Show()
            f.txtRestore.Text = sBak
            Assert.Contains(Click(f.btnOK), Function(s) s.Contains(BizCardPro.My.Resources.Msg_E_Restore_Fail))
        End Using
        Assert.Contains("データベースのリストアに失敗", TodayLog())
    End Sub
#End Region

#Region "J71 encryption"
    <Fact>
    Public Sub EncDec_StringAndBwdFile_RoundTrip()
        TestEnv.Init()
        Dim sText As String = "名刺 BizCard 123"
        Using f As New frmEncDecString
            f.Show()
            f.txtString.Text = sText
            f.txtKey.Text = "j18key"
            f.btnEncrypt.PerformClick()
            Dim sEnc As String = f.txtResult.Text
            Assert.NotEqual("", sEnc)
            Assert.NotEqual(sText, sEnc)
            f.txtString.Text = sEnc
            f.btnDecrypt.PerformClick()
            Assert.Equal(sText, f.txtResult.Text)
            f.txtKey.Text = "another key"
            f.btnDecrypt.PerformClick()
            Assert.NotEqual(sText, f.txtResult.Text)

            ' .bwd: the CSV is encrypted beside itself with the configured key, and decrypted back.
            Dim sCsv As String = Path.Combine(NewDir(), "list.csv")
            File.WriteAllText(sCsv, "会社,氏名" & vbCrLf & "見本,山田" & vbCrLf, Encoding.UTF8)
            f.txtCSVFile.Text = sCsv
            Click(f.btnEncodeFile)
            Assert.NotEqual(File.ReadAllBytes(sCsv), File.ReadAllBytes(sCsv & ".bwd"))
            f.txtFile.Text = sCsv & ".bwd"
            Dim lstSeen As List(Of String) = Click(f.btnDecodeFile)
            Assert.Contains(lstSeen, Function(s) s.Contains(sCsv & ".bwd_DEC.csv"))
            Assert.Equal(File.ReadAllBytes(sCsv), File.ReadAllBytes(sCsv & ".bwd_DEC.csv"))
        End Using
    End Sub
#End Region

#Region "J72 migration tools"
    <Fact>
    Public Sub Mente_CharCodeConvert_RewritesOnlyShiftJisFilesInTheConfiguredCode()
        TestEnv.Init()
        Dim sDir As String = NewDir()
        Dim sSjis As String = Path.Combine(sDir, "a.DTF")
        Dim sUtf As String = Path.Combine(sDir, "b.DTF")
        File.WriteAllText(sSjis, "名刺パターン=表面" & vbCrLf, Encoding.GetEncoding(932))
        File.WriteAllText(sUtf, "名刺パターン=裏面" & vbCrLf, New UTF8Encoding(False))
        Dim bUtf As Byte() = File.ReadAllBytes(sUtf)
        Using f As New frmMente
            f.Show()
            f.txtFolderCharCode.Text = sDir
            f.cmbExt.Text = ".DTF"
            Click(f.btnCharCodeConvert)
            Assert.Contains(".DTF　変換終了", f.txtResult.Text)
        End Using
        Assert.Equal("名刺パターン=表面", File.ReadAllLines(sSjis, Encoding.UTF8)(0))
        Assert.Equal(bUtf, File.ReadAllBytes(sUtf))
    End Sub

    <Fact>
    Public Sub Mente_FileConvertImage_CopiesTheOldImageFolder()
        TestEnv.Init()
        Dim sOld As String = NewDir()
        Directory.CreateDirectory(Path.Combine(sOld, "image"))
        Dim sName As String = "j18_" & Guid.NewGuid().ToString("N") & ".png"
        File.WriteAllBytes(Path.Combine(sOld, "image", sName), {137, 80, 78, 71})
        Dim sNew As String = Path.Combine(TestEnv.BinDir, "image", sName)
        Try
            Using f As New frmMente
                f.Show()
                f.cmbFileType.SelectedItem = "Image"
                f.txtFolder.Text = sOld
                Click(f.btnFileConvert)
                Assert.Contains("Image　コピー終了", f.txtResult.Text)
            End Using
            Assert.True(File.Exists(sNew))
        Finally
            File.Delete(sNew)
        End Try
    End Sub

    <Fact>
    Public Sub Mente_DBConvertGaiji_GivesEachCodeOfTheOldDatabaseItsRow()
        TestEnv.Init()
        ImportTests.OldDatabase("create table tblGaiji (sFontCode varchar(50), sFontCodeA varchar(50), sFontCodeB varchar(50), sFontCodeC varchar(50), sFontCodeD varchar(50), sFontCodeE varchar(50))",
                                "insert into tblGaiji values ('889F', '88A0', '', '', '', '88A1'), ('', '', '', '', '', '')")
        Using f As New frmMente
            f.Show()
            f.txtServer.Text = "127.0.0.1"
            f.txtDatabase.Text = "j24old"
            f.txtID.Text = "bizcardpro"
            f.txtPassword.Text = "bizcardpro"
            f.cbTable.SelectedItem = "tblGaiji"
            Click(f.btnDBConvert)
            Assert.Contains("tblGaiji　変換終了", f.txtResult.Text)
        End Using
        ' Codes A–E become types 1–5, in Unicode (CharCode UTF8); a row without codes gives none.
        Assert.Equal("1,1,4E9C,5516|2,5,4E9C,5A03",
                     ImportTests.Scalar("select string_agg(concat_ws(',', lID, lGaijiType, sFontCode, sConvFontCode), '|' order by lID) as v from tblGaiji"))
    End Sub
#End Region

#Region "J73 batch typesetting check"
    <Fact>
    Public Sub AutoVerification_WritesAPdfPerPattern()
        TestEnv.Init()
        For Each sTable As String In {"tblMoskm", "tblGenko", "tblAddress", "tblPartsFile"}
            TestEnv.Sql("delete from " & sTable & If(sTable = "tblMoskm", " where lMoskmID", " where lGenkoID") & " between 180000 and 189999")
        Next
        TestEnv.Sql("delete from tblPattern where lID between 180000 and 189999")
        TestEnv.Sql("insert into tblPattern (lID, lPrintSide, sData, sFileName, lBunrui1ID, lBunrui2ID, lDaishiID) values (180000, 0, 'j18', 'j18_180000.lof', 1, 1, 1)")
        TestEnv.Sql("insert into tblMoskm (lMoskmID, lGenkoID, lPrintSide, lMoskmNum) values (180000, 180000, 0, 100)")
        TestEnv.Sql("insert into tblGenko (lGenkoID, lPrintSide, lPatternID, sPatternName, sKaisyaNm, sNameSei, sNameMei) values (180000, 0, 180000, 'j18', N'検査株式会社', N'検査', N'太郎')")
        TestEnv.Sql("insert into tblAddress (lGenkoID, lPrintSide) values (180000, 0)")
        TestEnv.Sql("insert into tblPartsFile (lGenkoID, lPrintSide) values (180000, 0)")
        Dim sPattern As String = Path.Combine(TestEnv.BinDir, "pattern", "j18_180000.lof")
        Directory.CreateDirectory(Path.GetDirectoryName(sPattern))
        File.WriteAllLines(sPattern, {"<PAGEDEF", "SIZE=91.00,55.00", ">"})
        Dim sOut As String = NewDir()
        Using f As New frmAutoVerification
            f.Show()
            f.txtFolder.Text = sOut
            Dim lstSeen As List(Of String) = Click(f.btnOutput)
            Assert.Contains(lstSeen, Function(s) s.Contains("完了しました"))
        End Using
        Dim sPdf As String = Path.Combine(sOut, "180000_Omote.pdf")
        Assert.True(File.Exists(sPdf))
        Assert.Equal("%PDF", Encoding.ASCII.GetString(File.ReadAllBytes(sPdf), 0, 4))
        Assert.True(File.Exists(Path.Combine(sOut, "180000", "OmoteEps.txt")))
    End Sub
#End Region

#Region "J74 grep and replace"
    Private Shared Function RunGrep(sDir As String, sSearch As String, sReplace As String, bMatchCase As Boolean, Optional sExt As String = "") As List(Of String)
        Using f As New frmGrepTool
            f.Show()
            f.txtFolder.Text = sDir
            f.txtSearchPath.Text = sSearch
            f.txtReplace.Text = sReplace
            f.chkBigSmall.Checked = bMatchCase
            If sExt <> "" Then
                f.rbFile.Checked = True
                f.txtExt.Text = sExt
            End If
            Return Click(f.btnGrep)
        End Using
    End Function

    <Fact>
    Public Sub Grep_PatternMode_ReplacesInLofAndDtf_WithDoubledBackslashesInDtf()
        TestEnv.Init()
        Dim sDir As String = NewDir()
        File.WriteAllLines(Path.Combine(sDir, "a.LOF"), {"IMG=C:\Img\logo.jpg", "img=c:\img\mark.jpg", "T=名刺"})
        File.WriteAllLines(Path.Combine(sDir, "a.DTF"), {"Image=C:\\Img\\logo.jpg"})
        File.WriteAllLines(Path.Combine(sDir, "a.txt"), {"C:\Img\logo.jpg"})
        Dim lstSeen As List(Of String) = RunGrep(sDir, "C:\Img", "D:\画像", False)
        Assert.Contains(lstSeen, Function(s) s.Contains("Grep完了しました"))
        ' Case is ignored unless "match case" is on.
        Assert.Equal({"IMG=D:\画像\logo.jpg", "img=D:\画像\mark.jpg", "T=名刺"}, File.ReadAllLines(Path.Combine(sDir, "a.LOF")))
        Assert.Equal({"Image=D:\\画像\\logo.jpg"}, File.ReadAllLines(Path.Combine(sDir, "a.DTF")))
        Assert.Equal({"C:\Img\logo.jpg"}, File.ReadAllLines(Path.Combine(sDir, "a.txt")))
    End Sub

    <Fact>
    Public Sub Grep_MatchCase_AndFileModeByExtension()
        TestEnv.Init()
        Dim sDir As String = NewDir()
        File.WriteAllLines(Path.Combine(sDir, "a.txt"), {"Logo logo LOGO"})
        File.WriteAllLines(Path.Combine(sDir, "a.LOF"), {"logo"})
        RunGrep(sDir, "logo", "mark", True, ".txt")
        Assert.Equal({"Logo mark LOGO"}, File.ReadAllLines(Path.Combine(sDir, "a.txt")))
        Assert.Equal({"logo"}, File.ReadAllLines(Path.Combine(sDir, "a.LOF")))
    End Sub
#End Region

#Region "J75 image check and merge"
    Private Shared Sub SaveImage(sFile As String, fmt As Drawing.Imaging.ImageFormat, iWidth As Integer, iHeight As Integer)
        Using bmp As New Drawing.Bitmap(iWidth, iHeight)
            Using g As Drawing.Graphics = Drawing.Graphics.FromImage(bmp)
                g.Clear(Drawing.Color.White)
                g.FillRectangle(Drawing.Brushes.Black, 2, 2, iWidth \ 2, iHeight \ 2)
            End Using
            bmp.Save(sFile, fmt)
        End Using
    End Sub

    <Fact>
    Public Sub ImageCheck_ChecksTheFolder_MergesToPdf_AndResavesAMisnamedImage()
        TestEnv.Init()
        Dim sDir As String = NewDir()
        Dim sJpg As String = Path.Combine(sDir, "a.jpg")
        Dim sBmp As String = Path.Combine(sDir, "b.bmp")
        Dim sWrong As String = Path.Combine(sDir, "c.jpg")
        SaveImage(sJpg, Drawing.Imaging.ImageFormat.Jpeg, 40, 30)
        SaveImage(sBmp, Drawing.Imaging.ImageFormat.Bmp, 30, 40)
        Using f As New frmImageCheck
            f.Show()
            f.txtFolder.Text = sDir
            Dim lstSeen As List(Of String) = Click(f.btnCheck)
            Assert.Contains(lstSeen, Function(s) s.Contains("エラー画像はありませんでした"))
            ' a broken image is listed, the good ones are not
            File.WriteAllText(Path.Combine(sDir, "bad.jpg"), "not an image")
            lstSeen = Click(f.btnCheck)
            Assert.Contains(lstSeen, Function(s) s.Contains("エラー画像一覧"))
            Assert.EndsWith("bad.jpg", Assert.Single(File.ReadAllLines(Path.Combine(TestEnv.BinDir, "ErrorImageList.txt"))))
            File.Delete(Path.Combine(sDir, "bad.jpg"))

            ' Merge: one A4 sheet with both images.
            f.txtImagePath.Text = sJpg & vbCrLf & sBmp
            lstSeen = Click(f.btnPDFOutput)
            Assert.Contains(lstSeen, Function(s) s.Contains("完了しました"))
            Dim sCombine As String = Path.Combine(TestEnv.BinDir, "work", "Combine.pdf")
            Dim rd As New iTextSharp.text.pdf.PdfReader(sCombine)
            Assert.Equal(1, rd.NumberOfPages)
            rd.Close()

            ' A BMP named .jpg is re-saved as the JPEG its name claims.
            SaveImage(sWrong, Drawing.Imaging.ImageFormat.Bmp, 20, 20)
            f.txtImagePath2.Text = sWrong
            Click(f.btnSaveImage)
            Dim b As Byte() = File.ReadAllBytes(sWrong)
            Assert.Equal({CByte(&HFF), CByte(&HD8)}, b.Take(2).ToArray())
        End Using
    End Sub
#End Region

#Region "J76 gaiji images"
    <Fact>
    Public Sub GaijiImgMake_DrawsEachCodeIntoItsSubfolder()
        TestEnv.Init()
        Dim sDir As String = NewDir()
        Using f As New frmGaijiImgMake
            f.Show()
            Assert.NotEmpty(f.cbWindowsFont.Items)
            f.cbWindowsFont.Text = f.cbWindowsFont.Items.Cast(Of String).FirstOrDefault(Function(s) s.Contains("CJK JP"))
            f.txtFontCode.Text = "A" & vbCrLf & "3042" & vbCrLf & "4E00"
            f.txtGaijiPath.Text = sDir
            Click(f.btnMake)
        End Using
        For Each sCode As String In {"3042", "4E00"}
            Dim sFile As String = Path.Combine(sDir, sCode.Substring(0, 2), sCode & ".jpg")
            Assert.True(File.Exists(sFile), sFile)
            Using img As New Drawing.Bitmap(New MemoryStream(File.ReadAllBytes(sFile)))
                Dim bDark As Boolean = False
                For x As Integer = 0 To img.Width - 1
                    For y As Integer = 0 To img.Height - 1
                        If img.GetPixel(x, y).GetBrightness() < 0.3 Then bDark = True
                    Next
                Next
                Assert.True(bDark, sCode & " has no glyph")
            End Using
        Next
        ' A one-character code goes to the subfolder of that character.
        Assert.True(File.Exists(Path.Combine(sDir, "A", "A.jpg")))
    End Sub
#End Region

#Region "J77 Web substitute fonts"
    <Fact>
    Public Sub FontCheckWeb_OpensTheListInTheTextEditor_ThenTheMasters()
        TestEnv.Init()
        Dim sDir As String = NewDir()
        Dim sEditor As String = Path.Combine(sDir, "editor.sh")
        File.WriteAllText(sEditor, "#!/bin/sh" & vbLf & "cp ""$(printf '%s' ""$1"" | tr '\\' /)"" """ & sDir & "/seen.csv""" & vbLf)
        Process.Start("chmod", "+x " & sEditor).WaitForExit()
        Dim sCsv As String = Path.Combine(TestEnv.BinDir, "ftf", "Web代替フォント一覧.csv")
        Dim bMade As Boolean = Not File.Exists(sCsv)
        If bMade Then
            Directory.CreateDirectory(Path.GetDirectoryName(sCsv))
            File.WriteAllText(sCsv, "フォント,代替" & vbCrLf)
        End If
        Dim sOld As String = TestEnv.SetConfig(ConfigKeys.TextEditor, sEditor)
        Try
            Using f As New frmMenteMenu
                f.Show()
                Dim lstSeen As List(Of String) = Click(f.btnFontCheckWeb, DialogResult.Cancel)
                Assert.Contains(lstSeen, Function(s) s.StartsWith("frmMasterList:"))
            End Using
            Dim sw As Stopwatch = Stopwatch.StartNew()
            Do Until File.Exists(Path.Combine(sDir, "seen.csv")) OrElse sw.ElapsedMilliseconds > 5000
                Threading.Thread.Sleep(100)
            Loop
            Assert.Equal(File.ReadAllText(sCsv), File.ReadAllText(Path.Combine(sDir, "seen.csv")))
        Finally
            TestEnv.SetConfig(ConfigKeys.TextEditor, sOld)
            If bMade Then File.Delete(sCsv)
        End Try
    End Sub
#End Region

#Region "J78, J79 font tools"
    ''' <summary>Writes a font table (the DTCTBL2 stand-in's format) and returns its path.</summary>
    Private Shared Function WriteFtf(sFile As String) As String
        Directory.CreateDirectory(Path.GetDirectoryName(sFile))
        File.WriteAllLines(sFile, {"J" & vbTab & "5" & vbTab & "明朝" & vbTab & "IPAMincho",
                                   "J" & vbTab & "6" & vbTab & "ゴシック" & vbTab & "IPAGothic",
                                   "E" & vbTab & "3" & vbTab & "Serif" & vbTab & "DejaVu Serif",
                                   "N" & vbTab & "2" & vbTab & "数字" & vbTab & "DejaVu Sans"})
        Return sFile
    End Function

    <Fact>
    Public Sub ChangeFontSize_RescalesTheSizesOfTheChosenFont()
        TestEnv.Init()
        Dim sDir As String = NewDir()
        File.WriteAllText(Path.Combine(sDir, "p.LOF"), String.Join(vbCrLf, {"FONT=5", "CSIZE=10.5", "CSIZEN=9", "FONT=6", "CSIZE=10.5"}) & vbCrLf)
        File.WriteAllText(Path.Combine(sDir, "p.DTF"), String.Join(vbCrLf, {"FontNOJ=5", "FontSizeJ=10.5", "FontNOJ=6", "FontSizeJ=10.5"}) & vbCrLf)
        ' A numeral or Western font set in one file does not carry over to the next.
        File.WriteAllText(Path.Combine(sDir, "a.LOF"), String.Join(vbCrLf, {"FONTN=2", "FONT=5", "CSIZEN=9", "CSIZEE=9"}) & vbCrLf)
        File.WriteAllText(Path.Combine(sDir, "b.LOF"), String.Join(vbCrLf, {"FONTE=3", "FONT=5", "CSIZEN=9", "CSIZEE=9"}) & vbCrLf)
        Dim sFtf As String = gf_FileFolder_Get("NameCard_TT.ftf", False).Replace("\", "/")
        Dim sFtfOld As String = If(File.Exists(sFtf), File.ReadAllText(sFtf), Nothing)
        WriteFtf(sFtf)
        Try
            Using f As New frmMenteChangeFontSize
                f.Show()
                f.cbFontWabun.SelectedItem = f.cbFontWabun.Items.Cast(Of String).First(Function(s) s.StartsWith("005 : "))
                f.txtRatio.Text = "1.2"
                Click(f.btnAdd)
                f.txtPatternFolder.Text = sDir
                Dim lstSeen As List(Of String) = Click(f.btnConvert)
                Assert.Contains(lstSeen, Function(s) s.Contains("完了しました"))
            End Using
        Finally
            If sFtfOld Is Nothing Then File.Delete(sFtf) Else File.WriteAllText(sFtf, sFtfOld)
        End Try
        ' LOF sizes round to 2 decimals, DTF sizes to whole numbers; the numeral size follows the Japanese font when none is set.
        Assert.Equal({"FONT=5", "CSIZE=12.6", "CSIZEN=10.8", "FONT=6", "CSIZE=10.5"}, File.ReadAllLines(Path.Combine(sDir, "p.LOF")))
        Assert.Equal({"FontNOJ=5", "FontSizeJ=13", "FontNOJ=6", "FontSizeJ=10.5"}, File.ReadAllLines(Path.Combine(sDir, "p.DTF")))
        Assert.Equal({"FONTN=2", "FONT=5", "CSIZEN=9", "CSIZEE=10.8"}, File.ReadAllLines(Path.Combine(sDir, "a.LOF")))
        Assert.Equal({"FONTE=3", "FONT=5", "CSIZEN=10.8", "CSIZEE=9"}, File.ReadAllLines(Path.Combine(sDir, "b.LOF")))
    End Sub

    <Fact>
    Public Sub UseFontCheck_MarksTheFontsEachPatternUses()
        TestEnv.Init()
        Dim sDir As String = NewDir()
        Dim sFtf As String = WriteFtf(Path.Combine(sDir, "ftf", "NameCard_TT.ftf"))
        File.WriteAllText(Path.Combine(sDir, "p1.dtf"), String.Join(vbCrLf, {"FontNOJ=5", "FontNOE=3", "FontNOJ=5"}))
        File.WriteAllText(Path.Combine(sDir, "p2.dtf"), String.Join(vbCrLf, {"FontNOJ=6"}))
        Using f As New frmMentUseFontCheck
            f.Show()
            f.txtDir.Text = sDir
            f.txtFTF.Text = sFtf
            Dim lstSeen As List(Of String) = Click(f.btnRun)
            Assert.Contains(lstSeen, Function(s) s.Contains("チェック完了"))
        End Using
        Dim lstLine As String() = File.ReadAllText(Path.Combine(TestEnv.BinDir, "log", "UseFontCheck_Reuslt.log")).Split({vbCrLf}, StringSplitOptions.None)
        ' One column per font (the blank ID 0 entries included), one row per pattern, ● where the pattern uses the font.
        Assert.Equal(String.Join(vbTab, {"パターンファイル", "J:0:", "J:5:IPAMincho", "J:6:IPAGothic", "E:0:", "E:3:DejaVu Serif", "N:0:", "N:2:DejaVu Sans"}), lstLine(0))
        Assert.Equal({String.Join(vbTab, {"p1.dtf", "", "●", "", "", "●", "", ""}), String.Join(vbTab, {"p2.dtf", "", "", "●", "", "", "", ""})}, lstLine.Skip(1).OrderBy(Function(s) s).ToArray())
    End Sub
#End Region

#Region "J80 V3 QR conversion"
    <Fact>
    Public Sub V3QRConvert_WritesAnUpdateScriptThatRuns()
        TestEnv.Init()
        Dim sDir As String = NewDir()
        File.WriteAllText(Path.Combine(sDir, "qr_pattern_180001.xml"),
            "<?xml version=""1.0"" encoding=""utf-8""?><document><data>" &
            "<rowdata><printside>0</printside><no>1</no><type>ブックマーク登録</type><selvalue>EMail1</selvalue><value>社員's メモ</value><color>#000000</color></rowdata>" &
            "<rowdata><printside>1</printside><no>2</no><type>電話帳登録</type><selvalue>企業名</selvalue><value>x</value><color>Red</color></rowdata>" &
            "</data></document>", New UTF8Encoding(False))
        File.WriteAllText(Path.Combine(sDir, "qr_pattern_180002@old.xml"), "<document/>")
        Using f As New frmMenteV3QRConvert
            f.Show()
            f.AectxtV3QRDir.Text = sDir
            f.AectxtSQL.Text = Path.Combine(sDir, "SQL")
            Click(f.AecbtnRun)
        End Using
        Dim lstSql As String() = File.ReadAllLines(Path.Combine(sDir, "SQL", "tblPattern_update.sql"))
        Assert.Equal({"update tblPattern set  sQR1='URL' ,sQRColumn1='sEmail' ,sQRMemo1='社員''s メモ' ,sQRColor1='#000000' where lID=180001 and lPrintSide=0",
                      "update tblPattern set  sQR2='連絡先' ,sQRColumn2='' ,sQRMemo2='' ,sQRColor2='Red' where lID=180001 and lPrintSide=1"}, lstSql)

        ' The script runs on the database and sets the pattern's QR columns.
        TestEnv.Sql("delete from tblPattern where lID between 180000 and 189999")
        TestEnv.Sql("insert into tblPattern (lID, lPrintSide, sData, sFileName) values (180001, 0, 'j18', 'j18.lof'), (180001, 1, 'j18', 'j18.lof')")
        For Each sSql As String In lstSql
            TestEnv.Sql(sSql)
        Next
        Dim tbl As New clsDataTable("tblPattern", Nothing)
        tbl.DBSelect("lID=180001", "lPrintSide")
        Assert.Equal("URL", tbl.GetRow(0)("sQR1"))
        Assert.Equal("社員's メモ", tbl.GetRow(0)("sQRMemo1"))
        Assert.Equal("連絡先", tbl.GetRow(1)("sQR2"))
    End Sub
#End Region

End Class
