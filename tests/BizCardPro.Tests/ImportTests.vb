''' <summary>Order import from Web files (.bwd), CSV through a column mapping, and the automatic CSV import.</summary>
Public Class ImportTests

    ''' <summary>
    ''' Every call adds a new GUID to the folder name, so repeated runs never share files. The
    ''' trailing slash lets callers append a file name directly.
    ''' </summary>
    Private Shared Function NewDir(sName As String) As String
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "j16" & sName & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        Return sDir & "/"
    End Function

    ''' <summary>The first value of the query's column v.</summary>
    Friend Shared Function Scalar(sSQL As String) As String
        ' Each query opens and closes its own connection, separate from any connection the code
        ' under test holds.
        Dim con As New clsDBConnection
        con.DBConnect()
        Dim dt As New DataTable
        ' The one column is named v, and the queries passed in alias their result as v to fill it.
        ' An empty result returns "" rather than throwing.
        dt.Columns.Add("v")
        con.QueryExecuteReader(sSQL, dt)
        con.DBClose()
        Return If(dt.Rows.Count = 0, "", CStr(dt.Rows(0)(0)))
    End Function

    Friend Shared Sub DeleteOrders(sPrefix As String)
        ' Genko rows must go first because the subquery finds them through the tblMoskm rows.
        ' Deleting tblMoskm first would leave those Genko rows behind with nothing pointing at
        ' them.
        TestEnv.Sql("delete from tblGenko where lGenkoID in (select lGenkoID from tblMoskm where sOrderNo like '" & sPrefix & "%')")
        TestEnv.Sql("delete from tblMoskm where sOrderNo like '" & sPrefix & "%'")
    End Sub

    ''' <summary>Keeps the test bin's BCPConfig.xml as it was.</summary>
    Friend Class ConfigKept
        Implements IDisposable
        ''' <summary>
        ''' Both fields are read when the object is built, so the Using block must start before any
        ''' SetConfig call changes the file.
        ''' </summary>
        Private ReadOnly _sFile As String = TestEnv.BinDir & "config/BCPConfig.xml"
        Private ReadOnly _sText As String = File.ReadAllText(TestEnv.BinDir & "config/BCPConfig.xml")
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Writing the saved text back and reloading keeps settings changed inside the Using
            ' block out of later tests.
            File.WriteAllText(_sFile, _sText)
            clsXML.LoadConfig()
        End Sub
    End Class

    ''' <summary>Writes settings into the test bin's BCPConfig.xml with the code's own editor (name, value pairs of one section) and reloads it.</summary>
    Friend Shared Sub SetConfig(sSection As String, ParamArray sPairs() As String)
        Dim lstSection As New List(Of String), lstName As New List(Of String), lstValue As New List(Of String)
        ' sPairs runs name, value, name, value. Stepping by two builds three matching lists that
        ' all share the section. For example, "Mode","1","CSVOneClickImport","1" gives two
        ' entries. An odd count would read past the end of the array.
        For i As Integer = 0 To sPairs.Length - 1 Step 2
            lstSection.Add(sSection) : lstName.Add(sPairs(i)) : lstValue.Add(sPairs(i + 1))
        Next
        Assert.True(clsXML.EditXML(TestEnv.BinDir & "config/BCPConfig.xml", lstSection, lstName, lstValue, True, True))
        Assert.True(clsXML.LoadConfig())
    End Sub

    ''' <summary>Keeps the main window open, its background work running, until the query gives sValue (a minute at most), then stops it.</summary>
    Friend Shared Sub MainWindowUntil(sSql As String, sValue As String)
        ' DoEvents in the loop keeps the form's message loop running, so its background work can
        ' continue while the test waits.
        Dim f As New frmGenkoList
        f.Show()
        Dim sw As Stopwatch = Stopwatch.StartNew()
        ' The loop ends when the query returns sValue or after 60000 ms. A timeout does not fail
        ' the test here; callers check the data afterwards.
        Do Until Scalar(sSql) = sValue OrElse sw.ElapsedMilliseconds > 60000
            Application.DoEvents()
            Threading.Thread.Sleep(300)
        Loop
        ' Background receiving is stopped before the close. The close then runs under a watcher,
        ' so any dialog it raises does not block the test.
        f.BackGroundRecieveStartTime("", False)
        Using w As New DialogWatcher()
            f.Close()
        End Using
    End Sub

    ''' <summary>Clicks one of the main window's import controls, answering its dialogs with the handler.</summary>
    Friend Shared Function ImportFromMainWindow(click As Action(Of frmGenkoList), handler As Func(Of Form, Boolean)) As List(Of String)
        Dim f As New frmGenkoList
        f.Show()
        ' DoEvents lets the shown window finish loading before it is clicked.
        Application.DoEvents()
        Dim lst As New List(Of String)
        Using w As New DialogWatcher(handler)
            ' The click runs inside the watcher, so modal windows it opens reach the handler. Seen
            ' is copied while the watcher is still alive.
            click(f)
            lst.AddRange(w.Seen)
        End Using
        ' A second watcher with no handler covers windows raised while closing.
        Using w As New DialogWatcher()
            f.Close()
        End Using
        Return lst
    End Function

    <Fact>
    Public Sub WebImport_BwdFileMadeWithEncDecString_RegistersTheOrder()
        TestEnv.Init()
        DeleteOrders("J16W")
        Dim sDir As String = NewDir("web")
        ' The CSV header uses database column names. The row carries order number J16W1, which the
        ' queries below look up.
        File.WriteAllText(sDir & "order.csv", "lPrintSide,lPatternID,sMoskmKaisyaNm,sKaisyaNm,sNameSei,sNameMei,lMoskmNum,sOrderNo" & vbCrLf &
                          "0,1,ウェブ商事,ウェブ商事株式会社,佐藤,花子,200,J16W1" & vbCrLf, Text.Encoding.UTF8)
        ' the .bwd is made the way the maintenance tool makes it
        Dim fEnc As New frmEncDecString
        fEnc.Show()
        fEnc.txtCSVFile.Text = sDir & "order.csv"
        Using w As New DialogWatcher()
            ' Encoding runs inside a watcher so its closing message cannot block. The result is
            ' expected next to the source as order.csv.bwd.
            fEnc.btnEncodeFile.PerformClick()
        End Using
        fEnc.Close()
        Assert.True(File.Exists(sDir & "order.csv.bwd"))
        ' The company name must not appear as readable text in the encoded file.
        Assert.DoesNotContain("ウェブ", File.ReadAllText(sDir & "order.csv.bwd"))

        Dim lstSeen As List(Of String) = ImportFromMainWindow(Sub(f) f.tsmiCSVImport.PerformClick(),
            Function(frm)
                Dim fw As frmWEBImport = TryCast(frm, frmWEBImport)
                If fw Is Nothing Then Return False
                ' BeginInvoke queues the work on the dialog's message loop, so it runs once the
                ' modal dialog is showing. The handler itself returns True at once.
                fw.BeginInvoke(Sub()
                                   fw.txtFile.Text = sDir & "order.csv.bwd"
                                   fw.btnImport.PerformClick()
                               End Sub)
                Return True
            End Function)
        ' Seen entries begin with the window's type name and a colon. This finds a message box
        ' whose text holds the import success message.
        Assert.Contains(lstSeen, Function(s) s.StartsWith("MessageBoxForm:") AndAlso s.Contains(BizCardPro.My.Resources.Resources.Msg_I_Import_Success))
        ' The company name is stored on tblGenko, reached through the order's lGenkoID.
        Assert.Equal("ウェブ商事株式会社", Scalar("select g.sKaisyaNm as v from tblMoskm m join tblGenko g on g.lGenkoID=m.lGenkoID where m.sOrderNo='J16W1'"))
        Assert.Equal("200", Scalar("select lMoskmNum as v from tblMoskm where sOrderNo='J16W1'"))
    End Sub


    ''' <summary>
    ''' This Shift-JIS CSV has Japanese headers. Its first data row has a quoted cell containing a
    ''' comma, and the company name is in half-width kana, which the conversion tests widen.
    ''' </summary>
    Private Const C_CSV As String =
        "申込会社,会社名,姓,名,枚数,注文No,住所１－１,電話１" & vbCrLf &
        "見本商事,ｶﾌﾞｼｷｶﾞｲｼｬ見本,鈴木,一郎,100,J16C1,""千代田区1-1, 見本ビル"",03-1111-2222" & vbCrLf &
        "見本商事,ｶﾌﾞｼｷｶﾞｲｼｬ見本,高橋,二郎,50,J16C2,大阪市北区,06-3333-4444" & vbCrLf

    ''' <summary>Opens frmCSVImport from the main window's CSV button, picks the CSV and runs steps on the open dialog.</summary>
    Private Shared Function CSVImportFromMainWindow(sCSV As String, steps As Action(Of frmCSVImport), Optional handler As Func(Of Form, Boolean) = Nothing) As List(Of String)
        ' Exceptions thrown inside the queued steps cannot reach the test thread, so they are kept
        ' here. They are rethrown as the inner exception once the window has closed.
        Dim exStep As Exception = Nothing
        ' The button is found by name through GetAllControls. Assigning to the function's own name
        ' sets its result while the rethrow check below still runs.
        CSVImportFromMainWindow = ImportFromMainWindow(Sub(f) GetAllControls(f).OfType(Of Button)().First(Function(b) b.Name = "btnWEBImport").PerformClick(),
            Function(frm)
                If TypeOf frm Is frmCSVImport Then
                    Dim fc As frmCSVImport = frm
                    fc.BeginInvoke(Sub()
                                       Try
                                           fc.txtCSVFilePath.Text = sCSV
                                           fc.btnReference.PerformClick()
                                           steps(fc)
                                       Catch ex As Exception
                                           exStep = ex
                                       End Try
                                       ' If steps left the dialog open, it is closed here so the
                                       ' modal loop ends and the click can return.
                                       If fc.Visible Then fc.Close()
                                   End Sub)
                    Return True
                End If
                ' the file dialog keeps the path typed in
                If frm.GetType().Name = "DialogForm" OrElse frm.GetType().Name.Contains("FileDialog") Then frm.DialogResult = DialogResult.Cancel : Return True
                Return handler IsNot Nothing AndAlso handler(frm)
            End Function)
        If exStep IsNot Nothing Then Throw New Exception("step failed", exStep)
    End Function

    Private Shared Sub SelectRelationRow(fc As frmCSVImport, sName As String)
        ' This picks the mapping row whose Genko column equals sName. If no row matches, First
        ' throws, and the step's catch turns that into a test failure.
        Dim row As DataGridViewRow = fc.dgvRelation.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(frmCSVImport.emRelation.eGenkoCol).Value) = sName)
        ' Both the current cell and the selection are set to this row before the btnConfig click
        ' that follows.
        fc.dgvRelation.CurrentCell = row.Cells(0)
        row.Selected = True
    End Sub

    ''' <summary>The conversion dialog: half width to full width on its second row, then save.</summary>
    Private Shared Function HanToZenDialog(frm As Form) As Boolean
        Dim fs As frmCSVImportConvertSetting = TryCast(frm, frmCSVImportConvertSetting)
        If fs Is Nothing Then Return False
        fs.BeginInvoke(Sub()
                           ' Row 1 of the conversion grid is ticked in column 0, and column 3 gets
                           ' the half-width-to-full-width text from the resources. Save is then
                           ' clicked.
                           fs.dgvConvert.Item(0, 1).Value = True
                           fs.dgvConvert.Item(3, 1).Value = BizCardPro.My.Resources.Resources.Column_CSVConvert_HanZen_HanToZen
                           fs.btnSave.PerformClick()
                       End Sub)
        Return True
    End Function

    ''' <summary>A pattern of our own right under category 1 (the list a category choice shows).</summary>
    Private Shared Sub OwnPattern()
        ' Clearing 160000–169999 first lets the fixed lID 160001 be inserted again on every run.
        TestEnv.Sql("delete from tblPattern where lID between 160000 and 169999")
        ' lBunrui1ID 1 files the pattern under category 1. The import test picks index 1 in the
        ' category box and the last pattern, then expects lPatternID 160001.
        TestEnv.Sql("insert into tblPattern (lID, lPrintSide, sData, sFileName, lBunrui1ID, lBunrui2ID, lDaishiID) values (160001, 0, 'J16横', 'sample.lof', 1, 0, 1)")
    End Sub

    Private Shared Function WriteCSV(sName As String) As String
        Dim sFile As String = NewDir("csv") & sName
        ' The CSV text is saved in Shift-JIS, not UTF-8.
        File.WriteAllText(sFile, C_CSV, Text.Encoding.GetEncoding("shift_jis"))
        Return sFile
    End Function

    <Fact>
    Public Sub CSVImport_HeaderMappingAndConversion_RegistersTheOrders()
        TestEnv.Init()
        DeleteOrders("J16C")
        OwnPattern()
        Dim lstSeen As List(Of String) = CSVImportFromMainWindow(WriteCSV("orders.csv"),
            Sub(fc)
                ' The header check maps columns by name. 会社名 is then chosen so that btnConfig
                ' opens the conversion dialog, which HanToZenDialog answers.
                fc.btnAllSettingHeaderCheck.PerformClick()
                SelectRelationRow(fc, "会社名")
                fc.btnConfig.PerformClick()
                fc.cbBunrui1O.SelectedIndex = 1
                fc.cbPatternO.SelectedIndex = fc.cbPatternO.Items.Count - 1
                fc.btnImport.PerformClick()
            End Sub, AddressOf HanToZenDialog)
        Assert.Contains(lstSeen, Function(s) s.StartsWith("frmCSVImportConvertSetting:"))
        Assert.Contains(lstSeen, Function(s) s.Contains(BizCardPro.My.Resources.Resources.Msg_I_Import_Success))
        ' For J16C2 the half-width kana company name comes back as full-width katakana, which
        ' shows the conversion ran.
        Assert.Equal("カブシキガイシャ見本", Scalar("select g.sKaisyaNm as v from tblMoskm m join tblGenko g on g.lGenkoID=m.lGenkoID where m.sOrderNo='J16C2'"))
        Assert.Equal("160001", Scalar("select g.lPatternID as v from tblMoskm m join tblGenko g on g.lGenkoID=m.lGenkoID where m.sOrderNo='J16C1'"))
        ' The quoted comma stays in its cell, and the next column stays in place
        Assert.Equal("千代田区1-1, 見本ビル", Scalar("select a.sAddressA1 as v from tblMoskm m join tblAddress a on a.lGenkoID=m.lGenkoID where m.sOrderNo='J16C1'"))
        Assert.Equal("03-1111-2222", Scalar("select a.sTelA1 as v from tblMoskm m join tblAddress a on a.lGenkoID=m.lGenkoID where m.sOrderNo='J16C1'"))
    End Sub

    ''' <summary>
    ''' The read column holds values such as 002|会社名, the CSV column number followed by its header.
    ''' </summary>
    Private Shared Function RelationCell(fc As frmCSVImport, sName As String, iCol As frmCSVImport.emRelation) As String
        Return CStr(fc.dgvRelation.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(frmCSVImport.emRelation.eGenkoCol).Value) = sName).Cells(iCol).Value)
    End Function

    <Fact>
    Public Sub ImportDefinition_SavedWithItsConversion_LoadsBackAndDeletes()
        TestEnv.Init()
        TestEnv.Sql("delete from tblCSVImportDef where sName like 'J16%'")
        Dim sSaved As String = "", sLoaded As String = "", sCount As String = ""
        Dim lstSeen As List(Of String) = CSVImportFromMainWindow(WriteCSV("def.csv"),
            Sub(fc)
                fc.btnAllSettingHeaderCheck.PerformClick()
                SelectRelationRow(fc, "会社名")
                fc.btnConfig.PerformClick()
                ' Typing a new name into the combo's text sets the name to save under. The
                ' expected count of 8 is one row per CSV column.
                fc.cbImportDef.Text = "J16定義"
                fc.btnSaveImportDef.PerformClick()
                ' These queries run inside the steps because the definition is deleted before the
                ' dialog closes.
                sCount = Scalar("select count(*) as v from tblCSVImportDef where sName='J16定義'")
                ' lHanToZen is 1 only where conversion was set, which here is 会社名.
                sSaved = Scalar("select d.lHanToZen as v from tblCSVImportDef d join tblCSVImportColumn c on c.lID=d.lDBCol where d.sName='J16定義' and c.sName='会社名'")
                ' a fresh mapping, then the saved definition chosen again
                fc.btnAllRelease.PerformClick()
                Assert.Equal("", RelationCell(fc, "会社名", frmCSVImport.emRelation.eReadCol))
                ' The combo items are key/value pairs, so the index is found by the value J16定義.
                ' Selecting it loads that definition back into the grid.
                fc.cbImportDef.SelectedIndex = fc.cbImportDef.Items.Cast(Of KeyValuePair(Of String, String))().ToList().FindIndex(Function(kv) kv.Value = "J16定義")
                sLoaded = RelationCell(fc, "会社名", frmCSVImport.emRelation.eReadCol) & "/" & RelationCell(fc, "会社名", frmCSVImport.emRelation.eSetting) & "/" & RelationCell(fc, "電話１", frmCSVImport.emRelation.eReadCol)
                fc.btnDeleteImportDef.PerformClick()
            End Sub, AddressOf HanToZenDialog)
        Assert.Equal("8", sCount)
        Assert.Equal("1", sSaved)
        ' The expected text means: CSV column 2 for 会社名, its conversion setting shown as 有, and
        ' CSV column 8 for 電話１.
        Assert.Equal("002|会社名/有/008|電話１", sLoaded)
        Assert.Equal("0", Scalar("select count(*) as v from tblCSVImportDef where sName='J16定義'"))
        Assert.Contains(lstSeen, Function(s) s.Contains(BizCardPro.My.Resources.Resources.Msg_I_Save_Success))
        Assert.Contains(lstSeen, Function(s) s.Contains(BizCardPro.My.Resources.Resources.Msg_I_Delete_Success))
    End Sub

    ''' <summary>A saved import definition of our own (the CSV above, half width to full width on 会社名) and the auto-import settings that use it.</summary>
    Private Shared Function AutoImportSetting(sFolder As String, ParamArray sMore() As String) As String()
        OwnPattern()
        TestEnv.Sql("delete from tblCSVImportDef where lID between 160000 and 169999")
        Dim iSub As Integer = 0
        ' This writes eight rows, one per CSV column. lSubNo counts from 1, lCSVCol counts from 0,
        ' and lDBCol takes these values in order. Only 11, paired with the 会社名 column, gets
        ' lHanToZen 1.
        For Each iDBCol As Integer In {3, 11, 17, 18, 6, 9, 22, 24}
            TestEnv.Sql(String.Format("insert into tblCSVImportDef (lID, lSubNo, sName, lCSVCol, lDBCol, lHanToZen, lHanToZenOrder) values (160001, {0}, 'J16自動', {1}, {2}, {3}, 1)",
                                      iSub + 1, iSub, iDBCol, If(iDBCol = 11, 1, 0)))
            iSub += 1
        Next
        ' The order numbers become J16A, so these rows never mix with the J16C rows of the manual
        ' import test.
        File.WriteAllText(sFolder & "auto.csv", C_CSV.Replace("J16C", "J16A"), Text.Encoding.GetEncoding("shift_jis"))
        ' These name, value pairs feed SetConfig, and sMore appends callers' extra pairs. The
        ' pattern 160001 comes from OwnPattern above.
        Return {"ImportCount", "1", "Import_DefineName1", "J16自動", "Import_PrintSide1", "0", "Import_OmotePatternID1", "160001",
                "Import_Folder1", sFolder, "IgnoreFirstRow", "1"}.Concat(sMore).ToArray()
    End Function

    <Fact>
    Public Sub AutoCSVImport_InTheBackground_AtTheSetTime_ImportsTheFolder()
        TestEnv.Init()
        DeleteOrders("J16A")
        Dim sDir As String = NewDir("auto")
        Using New ConfigKept()
            ' ImportTime spans this minute and the next, for example 10:05|10:06, so the import
            ' falls due while the window stays open.
            SetConfig("AutoCSVImport", AutoImportSetting(sDir, "AutoImport", "1", "ImportTime", Format(Now, "HH:mm") & "|" & Format(Now.AddMinutes(1), "HH:mm")))
            ' The wait ends when both CSV rows are registered, or after a minute.
            MainWindowUntil("select count(*) as v from tblMoskm where sOrderNo like 'J16A%'", "2")
        End Using
        Assert.Equal("カブシキガイシャ見本", Scalar("select g.sKaisyaNm as v from tblMoskm m join tblGenko g on g.lGenkoID=m.lGenkoID where m.sOrderNo='J16A1'"))
        ' The folder's CSV is expected to be gone once it has been imported.
        Assert.False(File.Exists(sDir & "auto.csv"))
    End Sub

    <Fact>
    Public Sub AutoCSVImport_OneClickInTheEasyList_ImportsTheFolder()
        TestEnv.Init()
        DeleteOrders("J16A")
        Dim sDir As String = NewDir("oneclick")
        Dim lstSeen As New List(Of String)
        Using New ConfigKept()
            SetConfig("AutoCSVImport", AutoImportSetting(sDir))
            ' Easy mode and one-click import are switched on together, so showing the main window
            ' brings up the easy list.
            SetConfig("EasyMode", "Mode", "1", "CSVOneClickImport", "1")
            Dim f As New frmGenkoList
            ' The easy list is matched by type name. Its import button is clicked, then the switch
            ' back to the normal list.
            Using w As New DialogWatcher(Function(frm)
                                             If frm.GetType().Name <> "frmGenkoList_Easy" Then Return False
                                             frm.BeginInvoke(Sub()
                                                                 Dim btns = GetAllControls(frm).OfType(Of Button)()
                                                                 btns.First(Function(b) b.Name = "btnImport").PerformClick()
                                                                 btns.First(Function(b) b.Name = "btnGenkoListNormal").PerformClick()
                                                             End Sub)
                                             Return True
                                         End Function)
                ' Show runs inside the watcher because the easy list opens from it.
                f.Show()
                lstSeen.AddRange(w.Seen)
            End Using
            Using w As New DialogWatcher()
                f.Close()
            End Using
        End Using
        Assert.Contains(lstSeen, Function(s) s.Contains(BizCardPro.My.Resources.Resources.Msg_I_Import_Success))
        Assert.Equal("2", Scalar("select count(*) as v from tblMoskm where sOrderNo like 'J16A%'"))
    End Sub

    ''' <summary>Makes the old version's database j24old on the stand-in anew, with the given SQL.</summary>
    Friend Shared Sub OldDatabase(ParamArray sSQL() As String)
        ' The drop uses force so open sessions cannot block it. The database is then recreated
        ' empty, so each run starts from the given SQL alone.
        TestEnv.Sql("drop database if exists j24old with (force)")
        TestEnv.Sql("create database j24old")
        For Each s As String In sSQL
            ' Statements run against j24old by swapping the database name in the configured DSN.
            ' This depends on the DSN containing DATABASE=bizcardpro; exactly.
            TestEnv.Sql(s, gf_Config_Get(ConfigKeys.DSN).Replace("DATABASE=bizcardpro;", "DATABASE=j24old;"))
        Next
    End Sub

    ''' <summary>frmSetting's データコンバート, opened from the main window, with only the box sBox ticked after fill: the result text and the windows seen.</summary>
    Private Shared Function DataConvert(sBox As String, fill As Action(Of frmSetting)) As (sResult As String, lstSeen As List(Of String))
        Dim sResult As String = ""
        Dim lstSeen As List(Of String)
        Using New ConfigKept()
            ' DataConvert is set to 1 here, and the caption below is selected in the settings
            ' window's list.
            SetConfig("System", "DataConvert", "1")
            lstSeen = ImportFromMainWindow(Sub(f) f.tsmiSetting.PerformClick(),
                Function(frm)
                    Dim fs As frmSetting = TryCast(frm, frmSetting)
                    If fs Is Nothing Then Return False
                    ' Closed even when the conversion throws, so a failure ends the test instead of hanging it.
                    fs.BeginInvoke(Sub()
                                       Try
                                           fs.lstSetting.SelectedItem = BizCardPro.My.Resources.Resources.Column_Setting_DataConvert
                                           ' Every chkDB and chkFile box is set, and only sBox
                                           ' stays ticked, so one conversion runs alone.
                                           For Each chk As CheckBox In GetAllControls(fs).OfType(Of CheckBox)().Where(Function(c) c.Name.StartsWith("chkDB") OrElse c.Name.StartsWith("chkFile"))
                                               chk.Checked = (chk.Name = sBox)
                                           Next
                                           fill(fs)
                                           fs.btnExecute.PerformClick()
                                           ' The result text is read straight after the click,
                                           ' before Finally closes the window.
                                           sResult = fs.txtResult.Text
                                       Finally
                                           fs.Close()
                                       End Try
                                   End Sub)
                    Return True
                End Function)
        End Using
        Return (sResult, lstSeen)
    End Function

    <Fact>
    Public Sub DataConvert_OldFolder_FontRulesAreRewrittenIntoTheNewLayout()
        TestEnv.Init()
        Dim sOld As String = NewDir("old")
        Directory.CreateDirectory(sOld & "rule")
        File.WriteAllLines(sOld & "rule/j16.rle", {"Mincho,1,2,""10:20"",5", ""})
        Dim r = DataConvert("chkFileFontRule", Sub(fs) fs.txtOldBizCardPath.Text = sOld)
        ' The converted rule is written into the bin's rule folder. It is deleted after reading so
        ' the next run starts without it.
        Dim sNew As String = TestEnv.BinDir & "rule/j16.rle"
        Dim sLine As String = File.ReadAllLines(sNew, Text.Encoding.UTF8)(0)
        File.Delete(sNew)
        Assert.Contains(r.lstSeen, Function(s) s.Contains(BizCardPro.My.Resources.Resources.Msg_I_BCPConvert_success))
        Assert.Contains("フォントルール　コピー終了", r.sResult)
        ' The old line Mincho,1,2,"10:20",5 becomes Mincho,1,2,20,10,5 followed by six zeros. The
        ' quoted pair is split and written in reverse order.
        Assert.Equal("Mincho,1,2,20,10,5,0,0,0,0,0,0", sLine)
    End Sub

    <Fact>
    Public Sub DataConvert_OldDatabase_CSVSetupBecomesTheImportDefinitions()
        TestEnv.Init()
        OldDatabase("create table tblCSVSetup (lID integer, lSubNo integer, sName varchar(100), lCSVCol integer, lDBCol integer)",
                    "insert into tblCSVSetup values (1, 1, 'J24旧', 0, 5), (1, 2, 'J24旧', -1, 6), (1, 3, 'J24旧', 2, 7), (2, 1, 'J24別', 1, 3)")
        Dim r = DataConvert("chkDBCSVImport", Sub(fs)
                                                   fs.txtDBServer.Text = "127.0.0.1"
                                                   fs.txtDatabase.Text = "j24old"
                                                   fs.txtID.Text = "bizcardpro"
                                                   fs.txtPass.Text = "bizcardpro"
                                               End Sub)
        Assert.Contains(r.lstSeen, Function(s) s.Contains(BizCardPro.My.Resources.Resources.Msg_I_BCPConvert_success))
        Assert.Contains("tblCSVImportDef　変換終了", r.sResult)
        ' The row without a CSV column (-1) is left out and the next takes its number.
        Assert.Equal("1,1,J24旧,0,5|1,2,J24旧,2,7|2,1,J24別,1,3",
                     Scalar("select string_agg(concat_ws(',', lID, lSubNo, sName, lCSVCol, lDBCol), '|' order by lID, lSubNo) as v from tblCSVImportDef"))
    End Sub

    ''' <summary>The per-column conversions (codes and orders as frmCSVImportConvertSetting stores them; kana per CSVImport.*Kana).</summary>
    <Theory>
    <InlineData("ｱｲｳabc123", 0, 1, 0, 0, 1, 2, "", "アイウａｂｃ１２３")>
    <InlineData("ｱｲｳabc123", 0, 3, 0, 0, 1, 2, "", "ｱｲｳａｂｃ１２３")>
    <InlineData("アイウＡＢＣ１２３", 0, 4, 0, 0, 1, 2, "", "アイウABC123")>
    <InlineData("ABC", 1, 0, 0, 0, 1, 2, "", "abc")>
    <InlineData("2丁目123番", 0, 0, 0, 1, 1, 2, "", "二丁目一二三番")>
    <InlineData("2丁目123番", 0, 0, 0, 2, 1, 2, "", "二丁目百二十三番")>
    <InlineData("100000番", 0, 0, 0, 2, 1, 2, "", "十万番")>
    <InlineData("ｱｲｳ", 0, 1, 2, 0, 1, 2, "", "あいう")>
    <InlineData("ｱｲｳ", 0, 1, 2, 0, 2, 1, "", "アイウ")>
    <InlineData("", 0, 1, 0, 0, 1, 2, "未設定", "未設定")>
    <InlineData("ｱ", 0, 1, 0, 0, 1, 2, "未設定", "ｱ")>
    Public Sub ConvertRules(sText As String, lBig As Long, lHan As Long, lKana As Long, lNum As Long, iHanOrder As Integer, iKanaOrder As Integer, sInit As String, sExpected As String)
        TestEnv.Init()
        ' The sixth and ninth arguments are fixed at 0 and 3. For example, han 3 widens letters
        ' and digits but leaves half-width kana, and number mode 2 reads 123 as 百二十三. With han
        ' order 1 and kana order 2, ｱｲｳ becomes あいう; swapping the orders leaves アイウ. sInit
        ' replaces only empty text.
        Assert.Equal(sExpected, ImportCSVConvert(sText, lBig, lHan, lKana, lNum, 0, iHanOrder, iKanaOrder, 3, sInit))
    End Sub

    <Fact>
    Public Sub WebImport_ErrorRows_AreListedAndNothingIsRegistered()
        TestEnv.Init()
        DeleteOrders("J16E")
        Dim sFile As String = NewDir("err") & "err.csv"
        File.WriteAllText(sFile, "lPrintSide,lPatternID,sKaisyaNm,sOrderNo" & vbCrLf & "0,1,正常商事,J16E1" & vbCrLf &
                          "2,999,誤り|商事,J16E2" & vbCrLf, Text.Encoding.UTF8)
        ' The import is expected to return False, register nothing, and write the errors beside
        ' the file as _ImportError.txt. Even the valid first row is not saved.
        Assert.False(gf_Import_WebDataImport(New List(Of String) From {sFile}, False, New Dictionary(Of String, String), ""))
        Dim sErrors As String = File.ReadAllText(sFile & "_ImportError.txt")
        Assert.Contains("2行目　項目名：パターンID、刷面　内容：パターンID「999」", sErrors)
        Assert.Contains("2行目　項目名：lPrintSide　内容：「2」設定できる値は0か1のみです。", sErrors)
        Assert.Contains("使用不可の文字（パイプ文字：|）", sErrors)
        ' The second data row is reported as 2行目. No 1行目 entry shows the valid first row produced
        ' no error.
        Assert.DoesNotContain("1行目", sErrors)
        Assert.Equal("0", Scalar("select count(*) as v from tblMoskm where sOrderNo like 'J16E%'"))
    End Sub

    <Fact>
    Public Sub WebImport_DuplicateOrderIDs_FirstRowWinsAndAReimportReplaces()
        TestEnv.Init()
        DeleteOrders("J16D")
        ' Clearing the lMoskmID range too means the fixed key 160101 starts absent.
        TestEnv.Sql("delete from tblMoskm where lMoskmID between 160000 and 169999")
        Dim sDir As String = NewDir("dup")
        For Each sName As String In {"a", "b"}
            ' Each file repeats lMoskmID 160101, and its second row, J16D2, must be dropped. File
            ' b is imported after file a, so its row replaces a's and the company reads b商事.
            File.WriteAllText(sDir & sName & ".csv", "lMoskmID,lPrintSide,lPatternID,sKaisyaNm,sOrderNo" & vbCrLf &
                              "160101,0,1," & sName & "商事,J16D1" & vbCrLf & "160101,0,1,重複商事,J16D2" & vbCrLf, Text.Encoding.UTF8)
            Assert.True(gf_Import_WebDataImport(New List(Of String) From {sDir & sName & ".csv"}, False, New Dictionary(Of String, String), ""))
        Next
        Assert.Equal("1", Scalar("select count(*) as v from tblMoskm where lMoskmID=160101"))
        Assert.Equal("0", Scalar("select count(*) as v from tblMoskm where sOrderNo='J16D2'"))
        Assert.Equal("b商事", Scalar("select g.sKaisyaNm as v from tblMoskm m join tblGenko g on g.lGenkoID=m.lGenkoID where m.lMoskmID=160101"))
    End Sub

    ''' <summary>Header check: an exact column name first, else the first free column whose name contains the header.</summary>
    <Fact>
    Public Sub HeaderCheck_MatchesExactNamesThenPartialOnes()
        TestEnv.Init()
        Dim sFile As String = NewDir("hdr") & "hdr.csv"
        ' Expected result: 姓 matches exactly as column 002. 電話 has no exact match, so it goes to
        ' 電話１. The two 住所 headers fill 住所１－１ and then 住所１－２. 不明 matches nothing, leaving four
        ' mappings.
        File.WriteAllText(sFile, "住所,姓,電話,住所,不明" & vbCrLf & "a,b,c,d,e" & vbCrLf, Text.Encoding.UTF8)
        Dim dicMap As New Dictionary(Of String, String)
        CSVImportFromMainWindow(sFile,
            Sub(fc)
                fc.btnAllSettingHeaderCheck.PerformClick()
                For Each r As DataGridViewRow In fc.dgvRelation.Rows
                    If CStr(r.Cells(frmCSVImport.emRelation.eReadCol).Value) <> "" Then dicMap.Add(CStr(r.Cells(frmCSVImport.emRelation.eGenkoCol).Value), CStr(r.Cells(frmCSVImport.emRelation.eReadCol).Value))
                Next
            End Sub)
        Assert.Equal(4, dicMap.Count)
        Assert.Equal("002|姓", dicMap("姓"))
        Assert.Equal("003|電話", dicMap("電話１"))
        Assert.Equal("001|住所", dicMap("住所１－１"))
        Assert.Equal("004|住所", dicMap("住所１－２"))
    End Sub

    <Fact>
    Public Sub AutoImportSetting_UnknownDefinitionAndFolder_AreRefused()
        TestEnv.Init()
        Using New ConfigKept()
            SetConfig("AutoCSVImport", "ImportCount", "1", "Import_DefineName1", "J16無い定義", "Import_Folder1", "/nonexistent/j16", "Import_OmotePatternID1", "1", "AutoImport", "1")
            Dim cAuto As New clsAutoCSVImport
            ' Loading the settings fails for the unknown definition name and the missing folder.
            ' AutoImport still runs and returns error lines that name each one.
            Assert.False(cAuto.AutoCSVSettingLoad())
            Dim lstError As List(Of String) = cAuto.AutoImport()
            Assert.Contains(lstError, Function(s) s.Contains("J16無い定義"))
            Assert.Contains(lstError, Function(s) s.Contains("/nonexistent/j16"))
        End Using
    End Sub

End Class
