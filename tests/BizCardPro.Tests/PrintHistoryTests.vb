Imports R = BizCardPro.My.Resources.Resources

''' <summary>Print history (frmPrintHistory): browse, search, delete, its CSV and the cost CSV.</summary>
Public Class PrintHistoryTests

    ''' <summary>A history entry (tblRireki*, lID) of order lMoskmID, front (and back) side.</summary>
    Private Shared Sub AddHistory(lID As Integer, lMoskmID As Integer, lNum As Integer, iSide As Integer)
        ' Each entry gets its own employee number, "S" followed by lID, and a fixed print date.
        ' The CSV tests below expect these values.
        TestEnv.Sql("insert into tblRirekiMoskm (lID, lMoskmID, lGenkoID, sMoskmKaisyaNm, lMoskmNum, lPrintSide, sSyainNo, dLastPrintDate) values (" & lID & "," & lMoskmID & "," & lMoskmID & ",'J12履歴社'," & lNum & "," & iSide & ",'S" & lID & "','2024-05-01 10:00:00')")
        ' Writes detail rows for sides 0 through iSide. So iSide 0 gives one row per detail table,
        ' and iSide 1 gives two, front and back.
        For iPS As Integer = 0 To iSide
            TestEnv.Sql("insert into tblRirekiGenko (lID, lGenkoID, lPrintSide, lPatternID, sPatternName, sKaisyaNm, sNameSei) values (" & lID & "," & lMoskmID & "," & iPS & ",1,'サンプル（横）','J12履歴社','田中')")
            TestEnv.Sql("insert into tblRirekiAddress (lID, lGenkoID, lPrintSide) values (" & lID & "," & lMoskmID & "," & iPS & ")")
            TestEnv.Sql("insert into tblRirekiPartsFile (lID, lGenkoID, lPrintSide) values (" & lID & "," & lMoskmID & "," & iPS & ")")
        Next
    End Sub

    Private Shared Sub TwoEntries()
        TestEnv.Init()
        For Each sTable As String In {"tblRirekiGenko", "tblRirekiAddress", "tblRirekiPartsFile", "tblRirekiMoskm"}
            TestEnv.Sql("delete from " & sTable & " where lID between 120000 and 129999")
        Next
        ' Entry 120101 is order 120001, quantity 120100, one-sided. Entry 120102 is order 120002,
        ' quantity 120200, two-sided. The cost test uses these quantities as price-table keys.
        AddHistory(120101, 120001, 120100, 0)
        AddHistory(120102, 120002, 120200, 1)
    End Sub

    ''' <summary>The history window, searched down to this test's entries by company.</summary>
    Private Shared Function OpenHistory() As frmPrintHistory
        Dim p As New frmPrintHistory
        p.Show()
        ' The history window opens a search dialog. NormalSearch answers it with a company-name
        ' condition, so only these two entries are listed.
        Using w As New DialogWatcher(Function(d) OrderListTests.NormalSearch(d, "sMoskmKaisyaNm", "J12履歴社"))
            p.btnSearch.PerformClick()
        End Using
        Return p
    End Function

    ''' <summary>
    ''' The GUID in the file name gives each save its own file. The assertion fails the caller
    ''' unless the export reported success.
    ''' </summary>
    Private Shared Function SaveCsv(btn As Button) As String
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "j12_" & Guid.NewGuid().ToString("N") & ".csv")
        Using w As New DialogWatcher(Function(d) OrderListTests.SaveAs(d, sFile))
            btn.PerformClick()
            Assert.Contains("MessageBoxForm:" & R.Msg_I_Export_Success, w.Seen)
        End Using
        Return sFile
    End Function

    ' J16
    <Fact>
    Public Sub History_FromTheMainMenu_SearchesAndDeletesTheCheckedEntry()
        TwoEntries()
        Dim sRows As String = ""
        Dim f As New frmGenkoList
        f.Show()
        ' When the history window appears, its steps are posted with BeginInvoke, so they run once
        ' that window is processing messages and not inside this callback. Any other dialog is
        ' treated as the search condition.
        Using w As New DialogWatcher(Function(d)
                                         If TypeOf d Is frmPrintHistory Then
                                             Dim p = CType(d, frmPrintHistory)
                                             p.BeginInvoke(Sub()
                                                               p.btnSearch.PerformClick()
                                                               ' Column 1 holds the history IDs. The expected
                                                               ' "120102,120101" shows the newer entry listed
                                                               ' first, so row 0 is the one checked and deleted.
                                                               sRows = String.Join(",", p.dgvList.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value))
                                                               p.dgvList(0, 0).Value = True
                                                               p.btnDelete.PerformClick()
                                                               p.btnClose.PerformClick()
                                                           End Sub)
                                             Return True
                                         End If
                                         Return OrderListTests.NormalSearch(d, "sMoskmKaisyaNm", "J12履歴社")
                                     End Function)
            f.tsmiPrintHistory.PerformClick()
            Assert.Contains("MessageBoxForm:" & R.Msg_I_Delete_Success, w.Seen)
        End Using
        ' Deleting 120102 must remove it from all four tables and leave 120101 whole, with one row
        ' each, because it is one-sided.
        Assert.Equal("120102,120101", sRows)
        For Each sTable As String In {"tblRirekiGenko", "tblRirekiAddress", "tblRirekiPartsFile", "tblRirekiMoskm"}
            Assert.Equal(0, OrderListTests.Count(sTable, "lID=120102"))
            Assert.Equal(1, OrderListTests.Count(sTable, "lID=120101"))
        Next
        ' Closing the main window may raise a message, so the close is done under a watcher.
        Using w As New DialogWatcher()
            f.Close()
        End Using
    End Sub

    ' J17: the columns come from tblCSVExportDef type 1 in lSort order, only the checked entries
    <Fact>
    Public Sub HistoryCsv_WritesTheDefinedColumnsOfTheCheckedEntries()
        TwoEntries()
        Dim p As frmPrintHistory = OpenHistory()
        ' Row 1 is entry 120101, because the list puts 120102 first. The CSV must hold only this
        ' checked entry.
        p.dgvList(0, 1).Value = True
        Dim sLines As String() = File.ReadAllLines(SaveCsv(p.btnOutputCSV))
        p.Close()
        ' The file starts with a byte-order mark, which is trimmed before comparing the header.
        Assert.Equal("履歴ID,ID,出力日,出力面,申込会社,パターン,会社名,姓,名,枚数,制作担当", sLines(0).TrimStart(ChrW(&HFEFF)))
        Assert.Equal(2, sLines.Length)
        Assert.StartsWith("120101,120001,", sLines(1))
        ' Strings are quoted, the empty first name comes out as "", and the quantity 120100 is
        ' written bare.
        Assert.Contains(",""J12履歴社"",""サンプル（横）"",""J12履歴社"",""田中"","""",120100,", sLines(1))
    End Sub

    ' J18: the summary file and its _cost file; the cost is the price of the same quantity, single or double sided
    <Fact>
    Public Sub CostCsv_WritesSummaryAndCostFilesWithThePriceTablePrice()
        TwoEntries()
        TestEnv.Sql("delete from tblPriceTable where lMoskmNum between 120000 and 129999")
        ' Prices are keyed by quantity: 120100 costs 1500 one-sided or 2500 two-sided, and 120200
        ' costs 3000 or 4000.
        TestEnv.Sql("insert into tblPriceTable (lMoskmNum, lPriceKatamen, lPriceRyomen) values (120100, 1500, 2500), (120200, 3000, 4000)")
        ' This setting makes the summary button visible. It is cleared in Finally so later runs do
        ' not see it.
        TestEnv.SetConfig(ConfigKeys.Selralin_RirekiShukei, "1")
        Try
            Dim p As frmPrintHistory = OpenHistory()
            Assert.True(p.btnShukeiCSV.Visible)
            p.btnAllSelect.PerformClick()
            Dim sFile As String = SaveCsv(p.btnShukeiCSV)
            p.Close()
            Dim sMain As String() = File.ReadAllLines(sFile)
            ' Rows are numbered from 1, newest first. The date is written as yyyy.MM.dd, the side
            ' count is 2 or 1, and the quantity follows.
            Assert.Equal({"No,出力日,社員番号,姓,名,面数,枚数", "1,2024.05.01,S120102,田中,,2,120200", "2,2024.05.01,S120101,田中,,1,120100"}, sMain.Select(Function(s) s.TrimStart(ChrW(&HFEFF))))
            ' The cost file sits beside the summary file, named with the "_cost" suffix added by
            ' gf_File_Rename.
            Dim sCost As String() = File.ReadAllLines(gf_File_Rename(sFile, "_cost", True))
            ' 120102 is two-sided, so it takes the two-sided price 4000. 120101 is one-sided, so
            ' it takes 1500. No joins a four-digit sequence number to the employee number.
            Assert.Equal({"No,枚数,原価", "0001-S120102,120200,4000", "0002-S120101,120100,1500"}, sCost.Select(Function(s) s.TrimStart(ChrW(&HFEFF))))
        Finally
            TestEnv.SetConfig(ConfigKeys.Selralin_RirekiShukei, "")
        End Try
    End Sub

End Class
