Imports System.Reflection
Imports ClosedXML.Excel
Imports R = BizCardPro.My.Resources.Resources

''' <summary>
''' The CSV exports and Excel documents of frmOutput (J46–J54), opened on the orders the
''' list extracts, and the rules of mdReport and CSVExportToFile they rest on. Orders 150001–150099.
''' </summary>
Public Class ReportCsvTests

    ''' <summary>
    ''' Holds the value each key had before its first change in this run. Nothing marks a key that
    ''' was absent. xUnit makes a new instance for each test, so nothing is shared between tests.
    ''' </summary>
    Private ReadOnly _dicOld As New Dictionary(Of String, String)

    ''' <summary>Sets config values in memory; each test puts them back.</summary>
    Private Sub Cfg(ParamArray kv() As String)
        Dim dic As Dictionary(Of String, String) = TestEnv.Config()
        ' Arguments come as key, value pairs. An odd count makes kv(i+1) run past the end and
        ' throw.
        For i As Integer = 0 To kv.Length - 1 Step 2
            ' Only the first change of a key is recorded, so calling Cfg twice for the same key
            ' still restores the value from before the run.
            If Not _dicOld.ContainsKey(kv(i)) Then _dicOld(kv(i)) = If(dic.ContainsKey(kv(i)), dic(kv(i)), Nothing)
            dic(kv(i)) = kv(i + 1)
        Next
    End Sub

    Private Sub RestoreCfg()
        Dim dic As Dictionary(Of String, String) = TestEnv.Config()
        For Each kv In _dicOld
            ' Keys that did not exist before are removed, not left holding Nothing.
            If kv.Value Is Nothing Then dic.Remove(kv.Key) Else dic(kv.Key) = kv.Value
        Next
        ' Cleared so that the next Cfg/RestoreCfg round, such as each pass of the label loop,
        ' records fresh originals.
        _dicOld.Clear()
    End Sub

    ''' <summary>Four orders: two for J15S1 at H1 (one-sided 100, two-sided 200), two for J15S2 (one at H2, one without address).</summary>
    Private Shared Sub MakeOrders()
        TestEnv.Init()
        TestEnv.Sql("delete from tblMoskm where lMoskmID between 150000 and 159999")
        TestEnv.Sql("delete from tblGenko where lGenkoID between 150000 and 159999")
        TestEnv.Sql("delete from tblPattern where lID between 150000 and 159999")
        TestEnv.Sql("insert into tblPattern (lID, lPrintSide, sData) values (150001, 0, '標準'), (150002, 0, '特注')")
        ' Each row holds nine SQL literals. The first eight fill the tblMoskm columns after ID and
        ' date, and the ninth chooses the pattern. Splitting on commas works only because no
        ' literal contains one.
        Dim rows = {"'山田商事','山田',100,0,'H1','本社','東京都','J15S1','標準'", "'山田商事','佐藤',200,1,'H1','本社','東京都','J15S1','標準'",
                    "'川口工業','鈴木',50,0,'H2','工場','大阪府','J15S2','特注'", "'川口工業','田中',0,1,'','','','J15S2','特注'"}
        ' Counting from 1 gives IDs 150001–150004. The same number is used for the order and its
        ' layout row.
        For i As Integer = 1 To rows.Length
            Dim v() As String = rows(i - 1).Split(","c)
            TestEnv.Sql(String.Format("insert into tblMoskm (lMoskmID, dMoskmDate, lGenkoID, sMoskmKaisyaNm, sMoskmNameSei, lMoskmNum, lPrintSide, sHaisoID, sHaisoName, sHaisoAdd1, sSeikyuID) values ({0}, '2024-05-01', {0}, {1})",
                                      150000 + i, String.Join(",", v.Take(8))))
            ' Each order gets only a side-0 layout row. '標準' maps to pattern 150001 and anything
            ' else to 150002.
            TestEnv.Sql(String.Format("insert into tblGenko (lGenkoID, lPrintSide, lPatternID, sKaisyaNm) values ({0}, 0, {1}, {2})", 150000 + i, If(v(8) = "'標準'", 150001, 150002), v(0)))
        Next
    End Sub

    ''' <summary>frmOutput on the checked orders, extracted by the list's own code (in the list's sort, if given), with no saved screen values.</summary>
    Private Shared Function OpenOutput(sItem As String, Optional sSort As String = "") As frmOutput
        ' Removes the saved screen values, so each form opens with its defaults.
        File.Delete(Path.Combine(TestEnv.BinDir, "Output.xml"))
        Dim cData As New clsDataTable("MSD", Nothing)
        ' Builds one "lMoskmID=n" entry for each of the four orders, 150001 through 150004, so all
        ' of them count as checked.
        Dim lstID As New List(Of String)(Enumerable.Range(150001, 4).Select(Function(i) "lMoskmID=" & i))
        Assert.True(gf_Table_DataExtractCheckData_Improved(lstID, cData, 1000, "lMoskmID between 150000 and 159999", sSort))
        Dim f As New frmOutput(Nothing, cData, sSort, True, "")
        f.Show()
        Application.DoEvents()
        ' Choosing the list item switches the form to that output's controls.
        f.lstOutput.SelectedItem = sItem
        Return f
    End Function

    ''' <summary>Clicks a button, answers the save dialog with sFile (if given) and every message with OK; returns what was shown.</summary>
    Private Shared Function Click(f As frmOutput, btn As Button, Optional sFile As String = Nothing) As List(Of String)
        ' AndAlso makes the callback answer only when sFile was given, so SaveAs is never called
        ' without a file name.
        Using w As New DialogWatcher(Function(d) sFile IsNot Nothing AndAlso OrderListTests.SaveAs(d, sFile))
            btn.PerformClick()
            ' The form is closed while the watcher is still active, so messages raised on closing
            ' are recorded as well.
            f.Close()
            Return w.Seen
        End Using
    End Function

    Private Shared Function Csv(f As frmOutput) As String()
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "j15_" & Guid.NewGuid().ToString("N") & ".csv")
        Assert.Contains("MessageBoxForm:" & R.Msg_I_Export_Success, Click(f, f.btnOutputCSV, sFile))
        Return File.ReadAllLines(sFile)
    End Function

    ''' <summary>The workbook the last run saved in work\ (yyyyMMddHHmmss + template name).</summary>
    Friend Shared Function Book(sName As String, dtFrom As DateTime) As XLWorkbook
        ' Takes the newest file in work ending with the name and written no earlier than one
        ' second before dtFrom. The second of slack allows for write times recorded just before
        ' dtFrom. No match makes the next assertion fail.
        Dim sFile As String = Directory.GetFiles(Path.Combine(TestEnv.BinDir, "work"), "*" & sName).
            Where(Function(x) File.GetLastWriteTime(x) >= dtFrom.AddSeconds(-1)).OrderBy(Function(x) File.GetLastWriteTime(x)).LastOrDefault()
        Assert.NotNull(sFile)
        Return New XLWorkbook(sFile)
    End Function

    Private Shared Function Col(ws As IXLWorksheet, sCol As String) As String
        ' Enumerable.Range(8, 20) reads rows 8 to 27 of the column, drops blanks, and joins the
        ' rest with commas.
        Return String.Join(",", Enumerable.Range(8, 20).Select(Function(i) ws.Cell(sCol & i).GetString()).Where(Function(s) s <> ""))
    End Function

    <Fact>
    Public Sub J46_OrderCsv_EachLayout()
        MakeOrders()
        Try
            Dim f As frmOutput = OpenOutput(R.Column_Output_CSV)
            f.rbCSVBCP.Checked = True
            Dim lines() As String = Csv(f)
            Assert.StartsWith("ID,申込日,申込会社,申込者姓", lines(0))
            ' Order 150002 shows an empty first name, 1 as its two-sided flag and the pattern name
            ' quoted.
            Assert.Contains(lines, Function(s) s.StartsWith("150002,") AndAlso s.Contains(",""山田商事"",""佐藤"","""",1,""標準"","))
            Dim cMoskm As New clsDataTable("tblMoskm", Nothing)
            cMoskm.DBSelect("lMoskmID between 150001 and 150004", "", Nothing, 0, False)
            ' Exporting must stamp today's date into dLastCSVDate for every order exported.
            Assert.All(cMoskm.GetAllRows().Cast(Of DataRow), Sub(r) Assert.Equal(Now.Date, CDate(r("dLastCSVDate")).Date))

            ' Web: one line per side, lPAPR_MODE appended
            f = OpenOutput(R.Column_Output_CSV)
            f.rbCSVWeb.Checked = True
            lines = Csv(f)
            Assert.Equal("ID,パターンID,面,会社名,姓,名,外字,枚数,lPAPR_MODE", lines(0))
            ' The Web layout writes one line per side. Side 0 carries pattern 150001 and the
            ' company, side 1 carries pattern 0 and empty texts, and both end with mode 1.
            Assert.Equal({"150002,150001,0,""山田商事"","""","""","""",200,1", "150002,0,1,"""","""","""","""",200,1"}, lines.Where(Function(s) s.StartsWith("150002,")))
            Cfg("CSV.Web1Row", "1", "Paspo.CSV", "1")
            f = OpenOutput(R.Column_Output_CSV)
            f.rbCSVWeb.Checked = True
            lines = Csv(f)
            ' With Web1Row set, the file has the header plus one line for each of the four orders,
            ' so five lines.
            Assert.Equal(5, lines.Length)
            Assert.Contains("150002,150001,""山田商事"","""","""","""",0,0,200", lines)
            ' PASPO, tab-separated
            f = OpenOutput(R.Column_Output_CSV)
            ' The PASPO choice becomes visible only because Paspo.CSV was set above.
            Assert.True(f.rbCSVPASPO.Visible)
            f.rbCSVPASPO.Checked = True
            f.rbCSVSepTab.Checked = True
            lines = Csv(f)
            ' lines(4) is the fourth data line, order 150004. Its first four tab-separated fields
            ' are two empty quoted texts, the ID and the quoted side word.
            Assert.Equal("""""" & vbTab & """""" & vbTab & "150004" & vbTab & """両面""", String.Join(vbTab, lines(4).Split(vbTab).Take(4)))
        Finally
            RestoreCfg()
        End Try
    End Sub

    <Fact>
    Public Sub J47_DeliveryNoteAndReceipt_WithPdf()
        MakeOrders()
        ' Taken before the run so that Book can find the workbooks written from this moment on.
        Dim dtFrom As DateTime = Now
        Try
            Cfg("Report.PDFExport", "1")
            Dim f As frmOutput = OpenOutput(R.Column_Output_Nohin)
            f.chkNohin.Checked = True
            f.chkJyuryo.Checked = True
            f.txtNohinTitle.Text = "五月分"
            f.txtNohinTanto.Text = "高橋"
            Assert.Equal(Format(Now, "yyyy/MM/dd"), f.txtNohinDate.Text)
            Assert.Contains("MessageBoxForm:" & R.Msg_I_Report_Success, Click(f, f.btnOutputReport))
        Finally
            RestoreCfg()
        End Try
        For Each sName In {"納品書", "受領書"}
            Using wb = Book(sName & ".xlsx", dtFrom)
                Dim ws = wb.Worksheet(1)
                Assert.Equal(1, wb.Worksheets.Count)
                ' G28 holds the quantity total, 100+200+50+0 = 350, and K1 holds the page label
                ' 1/1, since four orders fit on one sheet.
                Assert.Equal({sName, "五月分", "高橋", "1/1", "合計", "350"}, {"A1", "B4", "G3", "K1", "B28", "G28"}.Select(Function(a) ws.Cell(a).GetString()))
                Assert.Equal(Today, CDate(ws.Cell("G2").Value))
                ' The unsorted extraction lists the orders from 150004 down to 150001.
                Assert.Equal("150004,150003,150002,150001", Col(ws, "B"))
                Assert.Equal("川口工業,川口工業,山田商事,山田商事", Col(ws, "C"))
            End Using
        Next
        ' the Excel stand-in exported the saved workbook as PDF beside it
        Assert.Contains(Directory.GetFiles(Path.Combine(TestEnv.BinDir, "work"), "*納品書.pdf"), Function(s) File.GetLastWriteTime(s) >= dtFrom.AddSeconds(-1))
    End Sub

    <Fact>
    Public Sub J48_Invoice_SumsPerBillingGroup()
        MakeOrders()
        TestEnv.Sql("update tblMoskm set lPrice = 777 where lMoskmID = 150004")
        Dim dtFrom As DateTime = Now
        Try
            ' Sets a unit price of 10 and starts a new sheet whenever sSeikyuID changes, which
            ' puts J15S1 on Sheet1 and J15S2 on Sheet2.
            Cfg("Print.SeikyuPrint", "1", "ReportSeikyu.Tanka", "10", "ReportSeikyu.RePageColumn", "sSeikyuID")
            Dim f As frmOutput = OpenOutput(R.Column_Output_Nohin, "lMoskmID desc")
            f.chkNohin.Checked = False
            f.chkJyuryo.Checked = False
            f.chkSeikyu.Checked = True
            Assert.Contains("MessageBoxForm:" & R.Msg_I_Report_Success, Click(f, f.btnOutputReport))
        Finally
            RestoreCfg()
        End Try
        Using wb = Book("請求書.xlsx", dtFrom)
            ' one-sided 100×10, two-sided 200×10×2; an entered price stands
            Assert.Equal("1000,4000", Col(wb.Worksheet("Sheet1"), "H"))
            Assert.Equal({"2", "5000", "1", "1/1"}, {"G28", "G29", "M1", "K1"}.Select(Function(a) wb.Worksheet("Sheet1").Cell(a).GetString()))
            ' On Sheet2, 50×10 = 500, while order 150004 keeps the price of 777 written into it
            ' above, so the total is 1277.
            Assert.Equal("500,777", Col(wb.Worksheet("Sheet2"), "H"))
            Assert.Equal({"2", "1277"}, {"G28", "G29"}.Select(Function(a) wb.Worksheet("Sheet2").Cell(a).GetString()))
        End Using
    End Sub

    <Fact>
    Public Sub J49_CardPrintLedger_CountsOneAndTwoSided()
        MakeOrders()
        Dim dtFrom As DateTime = Now
        Try
            Cfg("Print.DaichoPrint", "1")
            Dim f As frmOutput = OpenOutput(R.Column_Output_Nohin, "lMoskmID desc")
            f.chkNohin.Checked = False
            f.chkJyuryo.Checked = False
            f.chkDaicho.Checked = True
            Assert.Contains("MessageBoxForm:" & R.Msg_I_Report_Success, Click(f, f.btnOutputReport))
        Finally
            RestoreCfg()
        End Try
        Using wb = Book("名刺印刷管理簿.xlsx", dtFrom)
            Dim ws = wb.Worksheet(1)
            Assert.Equal("100,200,50,0", Col(ws, "G"))
            ' C28 counts the 4 orders, E28 and G28 the 2 one-sided and 2 two-sided ones. E29 is
            ' 100+50 = 150 for one-sided and G29 is 200+0 = 200 for two-sided.
            Assert.Equal({"4", "2", "2", "150", "200", "1"}, {"C28", "E28", "G28", "E29", "G29", "M1"}.Select(Function(a) ws.Cell(a).GetString()))
        End Using
    End Sub

    <Fact>
    Public Sub J50_QuavelinDeliveryNote_FromItsButton()
        MakeOrders()
        Dim dtFrom As DateTime = Now
        Try
            Cfg("Print.BenrinetPrint", "1", "Report.BenrinetPrintArea", "A1:K30")
            Dim f As frmOutput = OpenOutput(R.Column_Output_Nohin)
            Assert.True(f.btnBenrinetPrint.Visible)
            Assert.Equal("べんり", f.btnBenrinetPrint.Text)
            f.chkNohin.Checked = True
            f.chkJyuryo.Checked = True
            Assert.Contains("MessageBoxForm:" & R.Msg_I_Report_Success, Click(f, f.btnBenrinetPrint))
        Finally
            RestoreCfg()
        End Try
        For Each sBook As String In {"納品書quavelin.xlsx", "受領書quavelin.xlsx"}
            Using wb = Book(sBook, dtFrom)
                Dim ws = wb.Worksheet(1)
                Assert.Equal("150004,150003,150002,150001", Col(ws, "B"))
                ' The quantity cell must hold a number, not text.
                Assert.Equal(XLDataType.Number, ws.Cell("G10").DataType)
                Assert.Equal({"1/1", "350"}, {"K1", "G28"}.Select(Function(a) ws.Cell(a).GetString()))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub J51_StatementOfDetails_OneBlockPerPattern()
        MakeOrders()
        Dim dtFrom As DateTime = Now
        Try
            Cfg("Print.MeisaiPrint", "1")
            Dim f As frmOutput = OpenOutput(R.Column_Output_Meisai)
            ' Both J15S1 and J15S2 are reported under "J15S", so the billing ID condition matches
            ' more than exact equality.
            f.txtSeikyuID.Text = "J15S"
            Assert.Contains("MessageBoxForm:" & R.Msg_I_Report_Success, Click(f, f.btnOutputReport))
        Finally
            RestoreCfg()
        End Try
        Using wb = Book("内訳明細書.xlsx", dtFrom)
            ' One sheet per pattern. V6 and W6 hold its one-sided and two-sided quantities: 100
            ' and 200 for 標準, 50 and 0 for 特注.
            Assert.Equal(2, wb.Worksheets.Count)
            Assert.Equal({"標準", "100", "200"}, {"P6", "V6", "W6"}.Select(Function(a) wb.Worksheet("Sheet1").Cell(a).GetString()))
            Assert.Equal({"特注", "50", "0"}, {"P6", "V6", "W6"}.Select(Function(a) wb.Worksheet("Sheet2").Cell(a).GetString()))
        End Using
    End Sub

    <Fact>
    Public Sub J52_DetailCsv_FilteredAndSorted()
        MakeOrders()
        Try
            Cfg("Print.MeisaiPrint", "1")
            Dim f As frmOutput = OpenOutput(R.Column_Output_Meisai)
            f.txtSeikyuID.Text = "J15S"
            ' The delivery filter "H" leaves out 150004, which has no delivery ID, so three orders
            ' remain.
            f.txtNohinID.Text = "H"
            Dim lines() As String = Csv(f)
            Assert.Equal("ID,申込日,申込会社,申込者姓,申込者名,パターン,枚数,請求先ID,配送先ID", lines(0))
            Assert.Equal({"150002", "150001", "150003"}, lines.Skip(1).Select(Function(s) s.Split(","c)(0)))
            Assert.EndsWith(",""特注"",50,""J15S2"",""H2""", lines(3))
        Finally
            RestoreCfg()
        End Try
    End Sub

    <Fact>
    Public Sub J53_AddressLabels_EachLayout_FromTheClickedStartPosition()
        MakeOrders()
        ' key, label clicked, its position, first row written, labels written (Galnofen and ZenlaFen skip the order without address)
        For Each t In {({"Lorsara.LabelPrint", "lblLabelStartPosition05", "５", "5", "山田商事,川口工業,川口工業"}),
                       ({"MYPlus.LabelPrint", "lblLabelStartPosition05", "４", "4", "山田商事,川口工業"}),
                       ({"Galnofen.LabelPrint", "lblLabelStartPosition19", "１３", "13", "山田商事,川口工業"})}
            Dim dtFrom As DateTime = Now
            Try
                Cfg(t(0), "1")
                Dim f As frmOutput = OpenOutput(R.Column_Output_Label)
                Dim lbl As Control = f.Controls.Find(t(1), True)(0)
                ' Label has no PerformClick, so the protected OnClick is invoked through
                ' reflection to fire the click handler.
                GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lbl, {EventArgs.Empty})
                Assert.Equal(t(2), f.lblStartPosition.Text)
                Assert.Contains("MessageBoxForm:" & R.Msg_I_Label_Success, Click(f, f.btnOutputReport))
            Finally
                RestoreCfg()
            End Try
            Using wb = Book("ラベル印刷.xlsx", dtFrom)
                Dim ws = wb.Worksheet(1)
                ' Only the used cells of column B are read, so the skipped positions leave no
                ' blank entries in the comparison.
                Assert.Equal(t(4), String.Join(",", ws.Column("B").CellsUsed().Select(Function(c) c.GetString())))
                Assert.Equal(CInt(t(3)), ws.Column("B").FirstCellUsed().Address.RowNumber)
            End Using
            ' Waits a second so the next layout's workbook gets a different name and Book cannot
            ' pick up the previous one.
            Threading.Thread.Sleep(1000)   ' the saved name carries the second
        Next
    End Sub

    <Fact>
    Public Sub J54_OrderSheet_OneSheetPerOrder_MarksThemSent()
        MakeOrders()
        Dim dtFrom As DateTime = Now
        ' Declared outside Try so the form can still be examined after the Finally block.
        Dim f As frmOutput
        Try
            Cfg("Norrarix.OrderSheet", "1")
            f = OpenOutput(R.Column_Output_OrderSheet)
            Assert.Contains("MessageBoxForm:" & R.Msg_I_OrderSheet_Success, Click(f, f.btnOutputReport))
        Finally
            RestoreCfg()
        End Try
        Assert.True(f.Print)
        Using wb = Book("注文書.xlsx", dtFrom)
            ' One sheet per order in ID order, each with the order ID in B7. Sheet3 is order
            ' 150003.
            Assert.Equal({"150001", "150002", "150003", "150004"}, wb.Worksheets.Select(Function(ws) ws.Cell("B7").GetString()))
            Assert.Equal({"鈴木", "50"}, {"B9", "B10"}.Select(Function(a) wb.Worksheet("Sheet3").Cell(a).GetString()))
        End Using
        Dim cMoskm As New clsDataTable("tblMoskm", Nothing)
        ' After the run, all four orders must carry iOrderSheetPrint = 1.
        cMoskm.DBSelect("lMoskmID between 150001 and 150004 and iOrderSheetPrint = 1", "", Nothing, 0, False)
        Assert.Equal(4, cMoskm.TableValue.Rows.Count)
    End Sub

    ''' <summary>mdReport: a sheet closes at the row limit or on a key change; the sum goes only on a group's last sheet, the page labels count sheets per group.</summary>
    <Fact>
    Public Sub Rule_PageBreaks_ByRowLimitAndKey_SumsPerGroup()
        TestEnv.Init()
        TestEnv.Sql("delete from tblMoskm where lMoskmID between 150000 and 159999")
        ' Uses PostgreSQL's generate_series to insert 23 orders, 150101–150123, with quantity g.
        ' The first 22 go to billing group A and the last to group B.
        TestEnv.Sql("insert into tblMoskm (lMoskmID, sSeikyuID, lMoskmNum) select 150100 + g, case when g <= 22 then 'A' else 'B' end, g from generate_series(1, 23) g")
        Dim dtFrom As DateTime = Now
        Try
            Cfg("Report.RePageColumn", "sSeikyuID")
            Dim cMSD As New clsDataTable("MSD", Nothing)
            cMSD.DBSelect("lMoskmID between 150000 and 159999", "sSeikyuID,lMoskmID", Nothing, 0, False)
            Dim lstPage As List(Of String) = gf_Report_NohinJuryoCountPage(cMSD)
            ' Group A's 22 rows need two sheets, because rows 8–27 hold 20 each. Group B fits on
            ' one sheet, and each group counts its own pages.
            Assert.Equal({"1/2", "2/2", "1/1"}, lstPage)
            Assert.True(gf_Report_NohinJuryoMake(gf_FileFolder_Get("納品書.xlsx", False), cMSD, New Dictionary(Of String, String), lstPage))
        Finally
            RestoreCfg()
        End Try
        Using wb = Book("納品書.xlsx", dtFrom)
            Assert.Equal({"Sheet1", "Sheet2", "Sheet3"}, wb.Worksheets.Select(Function(ws) ws.Name))
            Assert.Equal({"1/2", "2/2", "1/1"}, wb.Worksheets.Select(Function(ws) ws.Cell("K1").GetString()))
            ' The first sheet of A has no total. Its last sheet holds 1+2+…+22 = 253, and B holds
            ' 23.
            Assert.Equal({"", "253", "23"}, wb.Worksheets.Select(Function(ws) ws.Cell("G28").GetString()))
            ' Sheet2 continues at row 8 with 150121, so Sheet1 held the first 20 orders.
            Assert.Equal({"150121", "150122"}, {"B8", "B9"}.Select(Function(a) wb.Worksheet("Sheet2").Cell(a).GetString()))
        End Using
    End Sub

    ''' <summary>Labels: past the last position a new sheet starts at the top; positions outside the layout are refused.</summary>
    <Fact>
    Public Sub Rule_LabelStartPosition_WrapsToNewSheet_AndOutOfRangeIsRefused()
        MakeOrders()
        Dim dtFrom As DateTime = Now
        Try
            Cfg("Lorsara.LabelPrint", "1")
            Dim f As frmOutput = OpenOutput(R.Column_Output_Label)
            ' The private label method takes the start position as a string.
            Dim mi As MethodInfo = GetType(frmOutput).GetMethod("ls_Label_Print", BindingFlags.NonPublic Or BindingFlags.Instance)
            Using w As New DialogWatcher()
                ' Position 22 lies outside the layout, so it is refused with the error message and
                ' nothing is written. Position 20 then succeeds.
                mi.Invoke(f, {"22"})
                mi.Invoke(f, {"20"})
                f.Close()
                Assert.Equal({"MessageBoxForm:" & R.Msg_E_Label_NonExistStartPosition, "MessageBoxForm:" & R.Msg_I_Label_Success}, w.Seen)
            End Using
        Finally
            RestoreCfg()
        End Try
        Using wb = Book("ラベル印刷.xlsx", dtFrom)
            ' Starting at 20, the labels fill B20 and B21. B1 of Sheet1 stays empty, and the third
            ' label wraps to B1 of Sheet2.
            Assert.Equal({"山田商事", "川口工業", ""}, {"B20", "B21", "B1"}.Select(Function(a) wb.Worksheet("Sheet1").Cell(a).GetString()))
            Assert.Equal("川口工業", wb.Worksheet("Sheet2").Cell("B1").GetString())
        End Using
    End Sub

    ''' <summary>CSV columns come from tblCSVExportDef (lOutput=1, lSort order); numbers blank → 0, dates and strings quoted (a quote inside doubled), other types bare.</summary>
    <Fact>
    Public Sub Rule_CsvColumnDefinitions_AndQuoting()
        MakeOrders()
        ' A double quote inside 150004's company name checks that quotes are doubled in the
        ' output.
        TestEnv.Sql("update tblMoskm set sMoskmKaisyaNm='川口""工業' where lMoskmID=150004")
        TestEnv.Sql("delete from tblCSVExportDef where lID between 150000 and 159999")
        ' Output order follows lSort: company, quantity, then delivery. 備考 has lOutput 0 and is
        ' left out. lNoSuchColumn matches no data column and, being numeric, is written as 0.
        TestEnv.Sql("insert into tblCSVExportDef (lID, sName, sDBColName, sHeaderColName, lDBColType, lType, lSort, lOutput) values " &
                    "(150001,'t','lMoskmNum','枚数',1,150,2,1), (150002,'t','sMoskmKaisyaNm','会社',3,150,1,1), (150003,'t','sBiko','備考',3,150,3,0)," &
                    "(150004,'t','sHaisoID','配送',4,150,4,1), (150005,'t','lNoSuchColumn','無し',1,150,5,1)")
        Dim cData As New clsDataTable("MSD", Nothing)
        cData.DBSelect("lMoskmID in (150003, 150004)", "lMoskmID", Nothing, 0, False)
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "j15_rule.csv")
        Try
            CSVExportToFile(150, sFile, cData, ",", False, True)
            ' The header is quoted. For 150003, the quantity 50 and the type-4 value H2 are
            ' written bare. For 150004, the quote is doubled, the quantity is 0 and the delivery
            ' field is empty.
            Assert.Equal({"""会社"",""枚数"",""配送"",""無し""", """川口工業"",50,H2,0", """川口""""工業"",0,,0"}, File.ReadAllLines(sFile))
        Finally
            ' The definitions are removed in Finally, so they cannot leak into other CSV exports
            ' of type 150.
            TestEnv.Sql("delete from tblCSVExportDef where lID between 150000 and 159999")
        End Try
    End Sub

End Class
