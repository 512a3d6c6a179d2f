Imports System.Reflection
Imports iTextSharp.text.pdf

''' <summary>
''' J41–J45, J55: printing and PDF output from frmOutput as the list, the editor's preview
''' and the preview open it; and the engine chain (ls_DllInit, JPG preview, merged PDF).
''' The engine and Acrobat are the stand-ins of stubs/Hosts; a print goes to the default printer of stubs/cups.
''' </summary>
Public Class OutputPrintTests

    ''' <summary>
    ''' C_PTN is the ID of this test's own layout row and also the bottom of the 140000–149999 range
    ''' that every clean-up below deletes, so orders start one above it at 140001.
    ''' </summary>
    Private Const C_PTN As Integer = 140000
    ''' <summary>
    ''' sWork is the engine's work folder: each sheet lands directly in it, and the merged PDF goes
    ''' in its "combine" subfolder; lf_Orders wipes and recreates it before each test.
    ''' </summary>
    Private Shared ReadOnly sWork As String = TestEnv.BinDir & "work/"
    ''' <summary>
    ''' The trailing slash matters because lf_Printed appends a printer name straight onto this path
    ''' to look only in that printer's subfolder.
    ''' </summary>
    Private Const C_PRINTED As String = "/var/tmp/bizcardpro-print/"

    ''' <summary>Orders 140001.. (front only, copies as given) on a 91x55 layout of this test's own; work and saved screen values emptied; the printers started, PDF-Envelope the default, nothing printed yet.</summary>
    Private Shared Sub lf_Orders(ParamArray lNum() As Integer)
        ' The print service is started before the old printed PDFs are listed, because lf_Printed
        ' asks lpstat for the queue.
        TestEnv.Init()
        TestEnv.StartStandIn("stubs/cups/start.sh")
        ' lf_Printed first waits for the queue to drain, so a job left over from an earlier test
        ' is written and deleted here instead of being counted by this one.
        For Each sFile As String In lf_Printed()
            IO.File.Delete(sFile)
        Next
        For Each sTable As String In {"tblRirekiGenko", "tblRirekiAddress", "tblRirekiPartsFile"}
            TestEnv.Sql("delete from " & sTable & " where lID in (select lID from tblRirekiMoskm where lMoskmID between 140000 and 149999)")
        Next
        TestEnv.Sql("delete from tblRirekiMoskm where lMoskmID between 140000 and 149999")
        For Each sTable As String In {"tblGenko", "tblAddress", "tblPartsFile"}
            TestEnv.Sql("delete from " & sTable & " where lGenkoID between 140000 and 149999")
        Next
        For Each sTable As String In {"tblMoskm", "tblLock", "tblEPOCH"}
            TestEnv.Sql("delete from " & sTable & " where lMoskmID between 140000 and 149999")
        Next
        ' Layout, imposition and backing-paper rows that individual tests add also sit in the
        ' 140000 range, keyed by lID.
        For Each sTable As String In {"tblPattern", "tblMentsuke", "tblDaishi"}
            TestEnv.Sql("delete from " & sTable & " where lID between 140000 and 149999")
        Next
        ' Offset presets are keyed by name, not ID, so J45's "j14" prefix is what finds them.
        TestEnv.Sql("delete from tblOffset where sName like 'j14%'")
        ' One front-side (lPrintSide 0) layout row that every order's genko points to;
        ' MergedPageOrder adds a side-1 row with the same ID.
        TestEnv.Sql("insert into tblPattern (lID, lPrintSide, sData, sFileName, lBunrui1ID, lBunrui2ID, lDaishiID, lWayOfWrite, lNumChgMode) values (" & C_PTN & ", 0, 'j14横', 'j14.lof', 1, 1, 1, 1, 0)")
        IO.Directory.CreateDirectory(TestEnv.BinDir & "pattern")
        ' The smallest layout file the run accepts in these tests: only a PAGEDEF giving a 91x55
        ' size. The imposition test overwrites it with 89x51.
        IO.File.WriteAllText(TestEnv.BinDir & "pattern/j14.lof", "<PAGEDEF" & vbCrLf & "SIZE=91.00,55.00" & vbCrLf & ">" & vbCrLf)
        ' Order i (counted from 1) gets ID 140000+i and lNum(i-1) copies. For example,
        ' lf_Orders(2, 8) gives 140001 with 2 copies and 140002 with 8. Its sOrderNo J14-i is what
        ' J45 expects as the file name J14-1.pdf.
        For i As Integer = 1 To lNum.Length
            Dim l As Integer = 140000 + i
            TestEnv.Sql("insert into tblMoskm (lMoskmID, lGenkoID, dMoskmDate, sMoskmKaisyaNm, sMoskmNameSei, sMoskmNameMei, lPrintSide, lMoskmNum, sOrderNo) values (" & l & "," & l & ", '2024-05-01', 'j14社', '名刺', '" & i & "郎', 0, " & lNum(i - 1) & ", 'J14-" & i & "')")
            TestEnv.Sql("insert into tblGenko (lGenkoID, lPrintSide, lPatternID, sPatternName, sKaisyaNm, sNameSei, sNameMei) values (" & l & ", 0, " & C_PTN & ", 'j14横', 'j14社', '名刺', '" & i & "郎')")
            ' Each genko gets side-0 address and parts-file rows that set only the keys.
            TestEnv.Sql("insert into tblAddress (lGenkoID, lPrintSide) values (" & l & ", 0)")
            TestEnv.Sql("insert into tblPartsFile (lGenkoID, lPrintSide) values (" & l & ", 0)")
        Next
        ' The utf folder is removed too, so preview.utf, OmoteEps.txt and the sheet PDFs found
        ' later can only come from this test's run.
        For Each sDir As String In {sWork, TestEnv.BinDir & "utf/"}
            If IO.Directory.Exists(sDir) Then IO.Directory.Delete(sDir, True)
        Next
        IO.Directory.CreateDirectory(sWork)
        ' This clears the saved frmOutput values and the saved printers. SavedPrinterGone writes
        ' its own DefaultPrinter.xml after this call.
        For Each sFile As String In {"Output.xml", "DefaultPrinter.xml"}
            IO.File.Delete(TestEnv.BinDir & sFile)
        Next
    End Sub

    ''' <summary>
    ''' Reads rows through the application's data-table class with sWhere as the condition. The
    ''' asserts only count the result or read a column from it.
    ''' </summary>
    Private Shared Function lf_Rows(sTable As String, sWhere As String) As DataRowCollection
        Dim c As New clsDataTable(sTable, Nothing)
        c.DBSelect(sWhere, "", Nothing, 0, False)
        Return c.TableValue.Rows
    End Function

    ''' <summary>
    ''' The reader is closed after counting, so the PDF isn't held open by a later assert or by the
    ''' next test's cleanup.
    ''' </summary>
    Private Shared Function lf_Pages(sFile As String) As Integer
        Dim r As New PdfReader(sFile)
        lf_Pages = r.NumberOfPages
        r.Close()
    End Function

    ''' <summary>
    ''' A folder that was never made, such as "combine" when nothing merged, gives an empty array
    ''' instead of an exception.
    ''' </summary>
    Private Shared Function lf_Files(sDir As String) As String()
        Return If(IO.Directory.Exists(sDir), IO.Directory.GetFiles(sDir, "*.pdf"), New String() {})
    End Function

    ''' <summary>The PDFs the printers wrote (sPrinter's only, if given), once CUPS has no job left.</summary>
    Private Shared Function lf_Printed(Optional sPrinter As String = "") As String()
        ' lpstat -o lists pending jobs, so empty output means CUPS has finished. After 60 s the
        ' wait gives up, and whatever has been written so far is returned.
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do While lf_Lpstat("-o") <> "" AndAlso sw.ElapsedMilliseconds < 60000
            Threading.Thread.Sleep(200)
        Loop
        ' With no printer given, C_PRINTED itself is searched through all subfolders, so every
        ' printer's output counts.
        Return IO.Directory.GetFiles(C_PRINTED & sPrinter, "*.pdf", IO.SearchOption.AllDirectories)
    End Function

    Private Shared Function lf_Lpstat(sArgs As String) As String
        ' Runs lpstat without a shell and returns its trimmed standard output. Reading to the end
        ' before WaitForExit keeps a full output pipe from blocking the child. J44 relies on "-d"
        ' output ending with the default printer's name.
        Dim p As Process = Process.Start(New ProcessStartInfo("lpstat", sArgs) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        lf_Lpstat = p.StandardOutput.ReadToEnd().Trim()
        p.WaitForExit()
    End Function

    Private Shared Function lf_Button(f As Control, sName As String) As Button
        ' Searches every nested control by Name. First throws if no control has that name, and
        ' DirectCast throws if the control isn't a Button.
        Return DirectCast(GetAllControls(f).First(Function(c) c.Name = sName), Button)
    End Function

    ''' <summary>The main window listing this test's orders in ID order (as a search for them would; unsorted, PostgreSQL's row order varies).</summary>
    Private Shared Function lf_List() As frmGenkoList
        ' The form is shown and its pending messages are processed before its private filter and
        ' sort are set, then ListRefreshProc reloads the grid with them.
        Dim fList As New frmGenkoList
        fList.Show()
        Application.DoEvents()
        ' GetField returns Nothing if frmGenkoList has no such private instance field, and
        ' SetValue then throws, so these names must match the form's fields.
        fList.GetType().GetField("_sWhere", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(fList, "lMoskmID between 140000 and 149999")
        fList.GetType().GetField("_sSort", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(fList, "lMoskmID")
        fList.ListRefreshProc()
        Return fList
    End Function

    ''' <summary>
    ''' Clicks sOpener on fFrom (the list's or the preview's 出力), lets setUp set frmOutput's controls,
    ''' clicks sButton there and answers every later dialog with OK (or the handler). Returns the dialogs seen.
    ''' </summary>
    Private Shared Function lf_Output(fFrom As Form, setUp As Action(Of frmOutput), Optional sButton As String = "btnPrint",
                                      Optional handler As Func(Of Form, Boolean) = Nothing) As List(Of String)
        ' Column 0 of each grid row is set True to select it. This is redone on every call because
        ' each output refreshes the list and clears the checks.
        If TypeOf fFrom Is frmGenkoList Then
            ' Each finished output refreshes the list, which clears its checks.
            For Each row As DataGridViewRow In GetAllControls(fFrom).OfType(Of AecDataGridView)().First().Rows
                row.Cells(0).Value = True
            Next
        End If
        ' The watcher's callback is handed each new form and returns True when it takes care of
        ' it. For frmOutput, the setup and button click are queued with BeginInvoke, so they run
        ' on the form's message loop after the callback returns.
        Using w As New DialogWatcher(Function(f)
                                         If TypeOf f Is frmOutput Then
                                             f.BeginInvoke(New Action(Sub()
                                                                          Try
                                                                              setUp(DirectCast(f, frmOutput))
                                                                              lf_Button(f, sButton).PerformClick()
                                                                          Finally
                                                                              ' This runs even when setUp or the click throws, so
                                                                              ' an open frmOutput is closed and the outer
                                                                              ' btnOutput click below can return.
                                                                              If Not f.IsDisposed AndAlso f.Visible Then f.Close()
                                                                          End Try
                                                                      End Sub))
                                             Return True
                                         End If
                                         ' Any other form goes to handler. When there is none, or
                                         ' it returns False, the watcher answers the dialog
                                         ' itself.
                                         Return handler IsNot Nothing AndAlso handler(f)
                                     End Function)
            ' When this click returns, w.Seen lists each dialog as its type name, a colon and its
            ' text. The asserts match strings like "MessageBoxForm:" plus a resource message, or
            ' "frmSelectPrinter:".
            lf_Button(fFrom, "btnOutput").PerformClick()
            Return w.Seen
        End Using
    End Function

    ''' <summary>
    ''' Closes f under a watcher with no callback, so any prompt the close raises gets the watcher's
    ''' own answer instead of blocking the test.
    ''' </summary>
    Private Shared Sub lf_Close(f As Form)
        Using w As New DialogWatcher()
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub J41_PrintFromTheList_MergesTheSheetsPrintsAndWritesHistoryAndLastPrintDate()
        ' Two orders of 100 copies each, both on the 91x55 layout.
        lf_Orders(100, 100)
        Dim fList As frmGenkoList = lf_List()
        ' A checked chkPDFPrint sends the output to the printer; J42 and J45 clear it to get PDF
        ' files instead.
        Dim lstSeen As List(Of String) = lf_Output(fList, Sub(f) f.chkPDFPrint.Checked = True)
        lf_Close(fList)
        Assert.Contains("MessageBoxForm:" & BizCardPro.My.Resources.Msg_I_Print_Success, lstSeen)
        ' Two 1-up sheets, merged into one PDF that went to the printer once.
        Assert.Equal(2, lf_Files(sWork).Length)
        Assert.Equal(2, lf_Pages(lf_Files(sWork & "combine").Single()))
        Assert.Single(lf_Printed())
        ' One history row per printed order, and each order's dLastPrintDate is set to today.
        Assert.Equal(2, lf_Rows("tblRirekiMoskm", "lMoskmID between 140001 and 140002").Count)
        For Each row As DataRow In lf_Rows("tblMoskm", "lMoskmID between 140001 and 140002")
            Assert.Equal(Today, CDate(row("dLastPrintDate")).Date)
        Next
    End Sub

    ''' <summary>The frame line asked for on a layout with no BLKARY.LOF line leaves the layout as it is, and the run prints.</summary>
    <Fact>
    Public Sub FrameLine_OnALayoutWithoutItsAnchor_Prints()
        ' One order; chkWakusen below asks for the frame line on a layout file that has only its
        ' PAGEDEF.
        lf_Orders(100)
        Dim fList As frmGenkoList = lf_List()
        Dim lstSeen As List(Of String) = lf_Output(fList, Sub(f)
                                                           f.chkPDFPrint.Checked = True
                                                           f.chkWakusen.Checked = True
                                                       End Sub)
        lf_Close(fList)
        Assert.Contains("MessageBoxForm:" & BizCardPro.My.Resources.Msg_I_Print_Success, lstSeen)
        Assert.Single(lf_Printed())
    End Sub

    <Fact>
    Public Sub J42_PdfInsteadOfPrint_FromThePreview_CopiesThePdfToTheOutputFolder()
        lf_Orders(100)
        ' A GUID makes the output folder unique, so only this run's PDF can be in it. SetConfig
        ' returns the old value, which Finally puts back.
        Dim sOut As String = IO.Path.Combine(IO.Path.GetTempPath(), "j14pdf" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(sOut)
        Dim sOld As String = TestEnv.SetConfig(ConfigKeys.PDFOutputFolder, sOut)
        Try
            Dim fList As frmGenkoList = lf_List()
            lf_Button(fList, "btnPreview").PerformClick()
            ' Single also asserts that the preview button opened exactly one preview form.
            Dim fPrev As frmPreviewBase = Application.OpenForms.OfType(Of frmPreviewBase)().Single()
            Dim lstSeen As List(Of String) = lf_Output(fPrev, Sub(f) f.chkPDFPrint.Checked = False)
            lf_Close(fPrev)
            lf_Close(fList)
            Assert.Contains("MessageBoxForm:" & BizCardPro.My.Resources.Msg_I_Print_Success, lstSeen)
            Assert.Equal(1, lf_Pages(IO.Directory.GetFiles(sOut, "*.pdf").Single()))
            Assert.Empty(lf_Printed())
            Assert.Single(lf_Rows("tblRirekiMoskm", "lMoskmID=140001"))
        Finally
            TestEnv.SetConfig(ConfigKeys.PDFOutputFolder, sOld)
        End Try
    End Sub

    <Fact>
    Public Sub J43_PostcardPrinting_StaysClosedWithoutTheLicenceOption()
        lf_Orders(100)
        ' Guards the premise: these asserts only mean something while the LE option is off.
        Assert.False(bLE_Option)
        Dim fList As frmGenkoList = lf_List()
        Dim bJobSetting As Boolean
        Dim lstSeen As List(Of String) = lf_Output(fList, Sub(f)
                                                              ' Read inside setUp, because frmOutput's controls
                                                              ' can only be checked while that dialog is open.
                                                              bJobSetting = f.btnJobSetting.Enabled AndAlso f.lstOutput.Items.Contains(BizCardPro.My.Resources.Column_Output_Nohin)
                                                              f.chkPDFPrint.Checked = True
                                                          End Sub)
        lf_Close(fList)
        ' Without LE the job-name setting and the delivery note stay offered and no per-sheet prompt (frmPrintMsg) comes.
        Assert.True(bJobSetting)
        Assert.DoesNotContain(lstSeen, Function(s) s.StartsWith("frmPrintMsg"))
        Assert.Single(lf_Printed())
    End Sub

    <Fact>
    Public Sub J44_DefaultPrinter_SavedPerKind_TheRunPrintsOnTheCardPrinterAndRestoresTheDefault()
        lf_Orders(100)
        ' All three settings are switched on and put back in Finally, so later tests see the old
        ' values.
        Dim sOld1 As String = TestEnv.SetConfig(ConfigKeys.SetAutoPrinter, "1")
        Dim sOld2 As String = TestEnv.SetConfig(ConfigKeys.WithNoAcrobatPrintDialog, "1")
        Dim sOld3 As String = TestEnv.SetConfig(ConfigKeys.PBS, "1")
        Try
            Dim fList As frmGenkoList = lf_List()
            ' プリンタ設定, opened twice: what it shows is read, the card and envelope printers are chosen, then OK (saved) or Cancel.
            Dim sShown As String = ""
            ' The first pass saves the two printers with OK. The second reads what the dialog
            ' reloads, then cancels. So sShown holds the values saved by the first pass, and the
            ' final run proves that Cancel kept them.
            For Each sButton As String In {"btnOK", "btnCancel"}
                ' Here the button clicked in frmOutput is btnSetDefaultPrinter, and the handler
                ' answers the frmSetDefaultPrinter it opens.
                lf_Output(fList, Sub(f) Assert.True(f.btnSetDefaultPrinter.Visible), "btnSetDefaultPrinter",
                          Function(f)
                              If Not TypeOf f Is frmSetDefaultPrinter Then Return False
                              Dim fSet As frmSetDefaultPrinter = DirectCast(f, frmSetDefaultPrinter)
                              fSet.BeginInvoke(New Action(Sub()
                                                              sShown = fSet.cbPrinterNameCard.Text & "," & fSet.cbPrinterEnvelop.Text
                                                              fSet.cbPrinterNameCard.SelectedItem = "PDF-Card"
                                                              fSet.cbPrinterEnvelop.SelectedItem = "PDF-Envelope"
                                                              lf_Button(fSet, sButton).PerformClick()
                                                          End Sub))
                              Return True
                          End Function)
            Next
            Dim lstSeen As List(Of String) = lf_Output(fList, Sub(f) f.chkPDFPrint.Checked = True)
            lf_Close(fList)
            Assert.Equal("PDF-Card,PDF-Envelope", sShown)
            Assert.Contains("MessageBoxForm:" & BizCardPro.My.Resources.Msg_I_Print_Success, lstSeen)
            ' The run made the card printer the default, so the sheet went there; then the default before it came back.
            Assert.Single(lf_Printed("PDF-Card"))
            Assert.Empty(lf_Printed("PDF-Envelope"))
            ' After the run, lpstat -d must again name PDF-Envelope, the default lf_Orders left,
            ' even though the sheet went to PDF-Card.
            Assert.EndsWith(" PDF-Envelope", lf_Lpstat("-d"))
        Finally
            TestEnv.SetConfig(ConfigKeys.SetAutoPrinter, sOld1)
            TestEnv.SetConfig(ConfigKeys.WithNoAcrobatPrintDialog, sOld2)
            TestEnv.SetConfig(ConfigKeys.PBS, sOld3)
        End Try
    End Sub

    <Fact>
    Public Sub SavedPrinterGone_TheRunAsks_AndNoChoiceCancels()
        lf_Orders(100)
        Dim sOld1 As String = TestEnv.SetConfig(ConfigKeys.SetAutoPrinter, "1")
        Dim sOld2 As String = TestEnv.SetConfig(ConfigKeys.WithNoAcrobatPrintDialog, "1")
        Try
            ' A printer saved for business cards that this machine doesn't have: the run asks (frmSelectPrinter), and no choice cancels it.
            IO.File.WriteAllText(TestEnv.BinDir & "DefaultPrinter.xml", "<?xml version=""1.0"" encoding=""utf-8""?><DefaultPrinter><Setting><cbPrinterNameCard>j14-none</cbPrinterNameCard></Setting></DefaultPrinter>")
            Dim fList As frmGenkoList = lf_List()
            Dim lstSeen As List(Of String) = lf_Output(fList, Sub(f) f.chkPDFPrint.Checked = True)
            lf_Close(fList)
            ' No handler is passed, so frmSelectPrinter gets the watcher's own answer, and no
            ' printer is chosen.
            Assert.Contains(lstSeen, Function(s) s.StartsWith("frmSelectPrinter:"))
            Assert.Contains("MessageBoxForm:" & BizCardPro.My.Resources.Msg_I_Print_Cancel, lstSeen)
            ' A cancelled run writes no history row and sends nothing to a printer.
            Assert.Empty(lf_Rows("tblRirekiMoskm", "lMoskmID=140001"))
            Assert.Empty(lf_Printed())
        Finally
            TestEnv.SetConfig(ConfigKeys.SetAutoPrinter, sOld1)
            TestEnv.SetConfig(ConfigKeys.WithNoAcrobatPrintDialog, sOld2)
        End Try
    End Sub

    <Fact>
    Public Sub J45_OffsetPresetSavedAndChosen_JobNameFromTheChosenColumns()
        lf_Orders(100)
        Dim fList As frmGenkoList = lf_List()
        Dim sOffset As String = ""
        lf_Output(fList, Sub(f)
                             ' Clearing the selection makes the typed text a new preset name for
                             ' btnSaveOffset.
                             f.cbOffset.SelectedIndex = -1
                             f.cbOffset.Text = "j14オフセット"
                             f.txtOffsetOX.Text = "1.50"
                             lf_Button(f, "btnSaveOffset").PerformClick()
                             f.cbOffset.SelectedIndex = -1
                             ' Going through -1 before the found index makes the selection really
                             ' change, so the fields reload from the stored preset. Reading back
                             ' "1.5" where "1.50" was typed shows the value came from the store.
                             ' FindIndex gives -1 if the preset is missing, which leaves nothing
                             ' selected.
                             f.cbOffset.SelectedIndex = f.cbOffset.Items.Cast(Of KeyValuePair(Of String, String))().ToList().FindIndex(Function(k) k.Value = "j14オフセット")
                             sOffset = f.txtOffsetOX.Text
                             f.chkPDFPrint.Checked = False
                         End Sub, "btnJobSetting",
                 Function(f)
                     If TypeOf f Is frmJobSetting Then
                         Dim fJob As frmJobSetting = DirectCast(f, frmJobSetting)
                         ' IndexOf gives -1 if the column isn't listed, and SetItemChecked would
                         ' then throw. With 注文No chosen, the job name becomes the order's
                         ' sOrderNo.
                         fJob.clstBox.SetItemChecked(fJob.clstBox.Items.IndexOf("注文No"), True)
                         fJob.BeginInvoke(New Action(Sub()
                                                         ' Saves, then sets DialogResult to close
                                                         ' frmJobSetting as accepted.
                                                         lf_Button(fJob, "btnSave").PerformClick()
                                                         fJob.DialogResult = DialogResult.OK
                                                     End Sub))
                         Return True
                     End If
                     Return False
                 End Function)
        ' Second run with printing off, which writes the sheet into the work folder under the job
        ' name J14-1.pdf.
        lf_Output(fList, Sub(f) f.chkPDFPrint.Checked = False)
        lf_Close(fList)
        Assert.Equal("1.5", sOffset)
        Assert.Single(lf_Rows("tblOffset", "sName='j14オフセット'"))
        Assert.True(IO.File.Exists(sWork & "J14-1.pdf"))
    End Sub

    <Fact>
    Public Sub J55_PbsEnvelope_MadeFromTheWebOrder_ForEachHundredCopies()
        ' One order of 200 copies. Its tblEPOCH row is keyed by lMoskmID 140001 and carries the
        ' order number 9140001.
        lf_Orders(200)
        TestEnv.Sql("insert into tblEPOCH (lMoskmID, lOrderNo, sShohinName, lOrderNum, sNonyuBusho, sNonyuAdd1, sNonyuTanto, sW_BusinessSei, sW_BusinessMei) values (140001, '9140001', '名刺≪両面≫', 2, '総務部', '東京都千代田区', '担当', '名刺', '一郎')")
        Dim sOld As String = TestEnv.SetConfig(ConfigKeys.PBS, "1")
        Try
            Dim fList As frmGenkoList = lf_List()
            ' btnPBSEnvelop is the button clicked in frmOutput instead of btnPrint.
            Dim lstSeen As List(Of String) = lf_Output(fList, Sub(f) f.chkPDFPrint.Checked = True, "btnPBSEnvelop")
            lf_Close(fList)
            Assert.Contains("MessageBoxForm:" & BizCardPro.My.Resources.Msg_I_Print_Success, lstSeen)
            ' 200 copies: envelopes 1/2 and 2/2, merged and printed once; the order number as CODE39.
            Assert.Equal(2, lf_Pages(lf_Files(sWork & "combine").Single()))
            Assert.Single(lf_Printed())
            ' The JPG is named after lOrderNo from the tblEPOCH row.
            Assert.True(IO.File.Exists(sWork & "PrintInfo_9140001.jpg"))
        Finally
            TestEnv.SetConfig(ConfigKeys.PBS, sOld)
        End Try
    End Sub

    ''' <summary>
    ''' The combo items are KeyValuePair(Of String, String) and are matched on Value. Returns -1
    ''' when no item matches.
    ''' </summary>
    Private Shared Function lf_Select(cb As ComboBox, sValue As String) As Integer
        Return cb.Items.Cast(Of KeyValuePair(Of String, String))().ToList().FindIndex(Function(k) k.Value = sValue)
    End Function

    <Fact>
    Public Sub Imposition_ComesFromMenPtrnDat_ThroughClsMentsukeList()
        lf_Orders(100, 100)
        ' MenPtrn.dat is read as text first and written back in Finally, because this test adds
        ' blocks to it.
        Dim sMenPtrn As String = TestEnv.BinDir & "systemdef/MenPtrn.dat"
        Dim sSaved As String = IO.File.ReadAllText(sMenPtrn)
        Try
            ' A4YOKO takes up to 10 cards and gets a block below. A4J14 gets no block in
            ' MenPtrn.dat.
            TestEnv.Sql("insert into tblMentsuke (lID, sMentsukeID, sData, lMaxCnt, lOutput, sUraMentsukeID, lUraAngle) values (140000, 'A4YOKO', 'j14 A4横10面 (10/10)', 10, 1, '', 0)")
            TestEnv.Sql("insert into tblMentsuke (lID, sMentsukeID, sData, lMaxCnt, lOutput, sUraMentsukeID, lUraAngle) values (140001, 'A4J14', 'j14 定義なし (10/10)', 10, 1, '', 0)")
            Dim cList As New clsMentsukeList
            cList.FileLoad(gf_FileFolder_Get("MenPtrn.dat", False))
            ' Adds a block with only its name set, then saves, so MenPtrn.dat now has A4YOKO.
            cList.Add_Block(New clsMentsukeBlock With {._sName = "A4YOKO"})
            cList.FileSave(gf_FileFolder_Get("MenPtrn.dat", False))
            ' Changes the layout to 89x51, so the NONYOKO size asserted later can only come from
            ' this layout and not from the default 91x55.
            IO.File.WriteAllText(TestEnv.BinDir & "pattern/j14.lof", "<PAGEDEF" & vbCrLf & "SIZE=89.00,51.00" & vbCrLf & ">" & vbCrLf)
            Dim fList As frmGenkoList = lf_List()
            Dim lst10 As List(Of String) = lf_Output(fList, Sub(f) f.cbMentsuke.SelectedIndex = lf_Select(f.cbMentsuke, "j14 A4横10面 (10/10)"))
            ' Captured right after the 10-up run, because the next runs write into the same work
            ' folder.
            Dim sHeader As String = IO.File.ReadAllLines(sWork & "OmoteEps.txt")(0)
            Dim iSheets As Integer = lf_Files(sWork).Length
            Dim lstNone As List(Of String) = lf_Output(fList, Sub(f) f.cbMentsuke.SelectedIndex = lf_Select(f.cbMentsuke, "j14 定義なし (10/10)"))
            ' The 単面 run is checked only through what it writes back to MenPtrn.dat.
            lf_Output(fList, Sub(f) f.cbMentsuke.SelectedIndex = lf_Select(f.cbMentsuke, "単面"))
            lf_Close(fList)
            ' Two cards on one 10-up sheet, after the "not a multiple" question.
            Assert.Contains("MessageBoxForm:" & BizCardPro.My.Resources.Msg_C_Print_MentsukeCount.Replace("%BR%", vbCrLf), lst10)
            ' The first line of OmoteEps.txt ties the 10-up sheet to the A4YOKO block.
            Assert.Equal("10-10YOKO|A4YOKO", sHeader)
            Assert.Equal(1, iSheets)
            ' A row whose block is missing from MenPtrn.dat is refused.
            Assert.Contains(lstNone, Function(s) s.StartsWith("MessageBoxForm:" & BizCardPro.My.Resources.Msg_E_Mentsuke_NonExist.Split("%"c)(0)) AndAlso s.EndsWith("A4J14"))
            ' 単面 (NON) writes the layout's own size back as the NONYOKO block.
            cList.FileLoad(gf_FileFolder_Get("MenPtrn.dat", False))
            Dim blk As clsMentsukeBlock = cList.FindBlock("NONYOKO")
            Assert.Equal({89, 51}, {blk._iPaperSize_X, blk._iPaperSize_Y})
            Assert.NotNull(cList.FindBlock("A4YOKO"))
        Finally
            IO.File.WriteAllText(sMenPtrn, sSaved)
        End Try
    End Sub

    <Fact>
    Public Sub CopyCounts_PerBoxBelowTheThreshold_AsOrderedAbove_PlusSpares()
        ' Order 140001 has 2 copies and order 140002 has 8.
        lf_Orders(2, 8)
        Dim fList As frmGenkoList = lf_List()
        lf_Output(fList, Sub(f)
                             f.chkPDFPrint.Checked = True
                             f.chkBusuAuto.Checked = True
                             ' With 3 per box, a threshold of 5 and 1 spare: 2 × 3 + 1 = 7 and 8 +
                             ' 1 = 9, which gives 16 pages.
                             f.txt1HakoMaisu.Text = "3"
                             f.txtHakoMaiShikii.Text = "5"
                             f.txtExtraBusu.Text = "1"
                         End Sub)
        lf_Close(fList)
        ' 2 ≤ 5: 2 × 3 + 1 = 7 sheets; 8 > 5: 8 + 1 = 9 sheets, all in the merged PDF.
        Assert.Equal(16, lf_Pages(lf_Files(sWork & "combine").Single()))
    End Sub

    <Fact>
    Public Sub BackingPaper_SortedByPaper_EachPaperAskedForAndPrintedOnItsOwn()
        lf_Orders(100, 100)
        ' Paper A sorts first (lSort 1), paper B second.
        TestEnv.Sql("insert into tblDaishi (lID, sName, lSort) values (140001, 'j14紙A', 1), (140002, 'j14紙B', 2)")
        TestEnv.Sql("update tblPattern set lDaishiID=140002 where lID=" & C_PTN)
        TestEnv.Sql("insert into tblPattern (lID, lPrintSide, sData, sFileName, lBunrui1ID, lBunrui2ID, lDaishiID, lWayOfWrite, lNumChgMode) values (140001, 0, 'j14横A', 'j14.lof', 1, 1, 140001, 1, 0)")
        ' Order 140001 keeps layout C_PTN (paper B), and order 140002 moves to 140001 (paper A).
        ' So the paper order is the reverse of the order IDs.
        TestEnv.Sql("update tblGenko set lPatternID=140001 where lGenkoID=140002")
        Dim fList As frmGenkoList = lf_List()
        Dim lstSeen As List(Of String) = lf_Output(fList, Sub(f)
                                                              f.chkPDFPrint.Checked = True
                                                              f.chkDaishi.Checked = True
                                                          End Sub)
        lf_Close(fList)
        ' Keeps only the messages that start with the paper-change text, the template cut at its
        ' first %.
        Dim lstPaper As List(Of String) = lstSeen.Where(Function(s) s.Contains(BizCardPro.My.Resources.Msg_I_Daishi_Change.Split("%"c)(0))).ToList()
        Assert.Equal(2, lstPaper.Count)
        Assert.Contains("j14紙A", lstPaper(0))
        Assert.Contains("j14紙B", lstPaper(1))
        ' Two separate print jobs, one for each paper.
        Assert.Equal(2, lf_Printed().Length)
    End Sub

    <Fact>
    Public Sub MergedPageOrder_OneSidedCardGetsABlankBackAmongDoubleSided()
        lf_Orders(100, 100)
        ' A back-side row with the same lID as the front but lPrintSide 1.
        TestEnv.Sql("insert into tblPattern (lID, lPrintSide, sData, sFileName, lBunrui1ID, lBunrui2ID, lDaishiID, lWayOfWrite, lNumChgMode) values (" & C_PTN & ", 1, 'j14裏', 'j14.lof', 1, 1, 1, 1, 0)")
        ' Only order 140001 is double-sided; order 140002 stays front-only.
        TestEnv.Sql("update tblMoskm set lPrintSide=1 where lMoskmID=140001")
        TestEnv.Sql("insert into tblGenko (lGenkoID, lPrintSide, lPatternID, sPatternName, sNameSei, sNameMei) values (140001, 1, " & C_PTN & ", 'j14裏', 'MEISHI', 'ICHIRO')")
        TestEnv.Sql("insert into tblAddress (lGenkoID, lPrintSide) values (140001, 1)")
        TestEnv.Sql("insert into tblPartsFile (lGenkoID, lPrintSide) values (140001, 1)")
        Dim fList As frmGenkoList = lf_List()
        lf_Output(fList, Sub(f)
                             f.chkPDFPrint.Checked = True
                             f.rbRyomen.Checked = True
                             f.chkHyouriDouji.Checked = True
                         End Sub)
        lf_Close(fList)
        ' Front 1, back 1, front 2, blank back 2.
        Dim r As New PdfReader(lf_Files(sWork & "combine").Single())
        ' Each page's content-stream length stands in for how much is printed on it. A blank back
        ' has the least, so page 4 must be shorter than pages 2 and 3.
        Dim iLen = Enumerable.Range(1, r.NumberOfPages).Select(Function(i) r.GetPageContent(i).Length).ToArray()
        r.Close()
        Assert.Equal(4, iLen.Length)
        Assert.True(iLen(3) < iLen(1) AndAlso iLen(3) < iLen(2))
    End Sub

    <Fact>
    Public Sub DllInitGaveTheEngineItsFolders_AndTheJpgPreviewOfASavedOrderIsMade()
        lf_Orders(100)
        ' Today's log file. It is opened with ReadWrite sharing so it can be read while the
        ' application still has it open for writing.
        Dim sLog As String = TestEnv.BinDir & "log/BizCardPro_" & Format(Now, "yyyyMMdd") & ".log"
        Using fs As New IO.FileStream(sLog, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite), sr As New IO.StreamReader(fs)
            ' The init line must name the utf folder as gf_FileFolder_Get resolves it.
            Assert.Contains("ls_DllInit : UTF:" & gf_FileFolder_Get("utf\", False), sr.ReadToEnd())
        End Using
        Dim fList As frmGenkoList = lf_List()
        lf_Button(fList, "btnPreview").PerformClick()
        Dim fPrev As frmPreviewBase = Application.OpenForms.OfType(Of frmPreviewBase)().Single()
        lf_Close(fPrev)
        lf_Close(fList)
        ' fPrev is still referenced after it is closed, so its type can be checked here.
        Assert.IsType(Of frmPreviewJPG)(fPrev)
        Assert.True(IO.File.Exists(TestEnv.BinDir & "utf/preview.utf"))
        ' The front JPG must exist and have content, not just be an empty file.
        Assert.True(New IO.FileInfo(sWork & "PreviewOmote.jpg").Length > 0)
    End Sub

End Class
