Imports R = BizCardPro.My.Resources.Resources
Imports System.Reflection

''' <summary>The order list (frmGenkoList) and what it reaches: searches, sorts, delete, replace, settings, exit, the Easy and Associa lists.</summary>
Public Class OrderListTests

    ''' <summary>An order (tblMoskm) with its front (and back) rows; lMoskmID = lGenkoID = lID.</summary>
    Friend Shared Sub AddOrder(lID As Integer, sCompany As String, sSei As String, lNum As Integer, Optional iSide As Integer = 0)
        ' Each order gets a tblMoskm row whose sOrderNo is "J12-" plus the ID, so the "J12" preset
        ' written by OpenList (sOrderNo like 'J12-%') finds exactly these orders. lPrintSide on
        ' the order is iSide itself.
        TestEnv.Sql("insert into tblMoskm (lMoskmID, lGenkoID, sMoskmKaisyaNm, sMoskmNameSei, lMoskmNum, lPrintSide, sOrderNo) values (" & lID & "," & lID & ",'" & sCompany & "','" & sSei & "'," & lNum & "," & iSide & ",'J12-" & lID & "')")
        ' The loop runs from 0 to iSide, so iSide = 0 adds only front rows. For example,
        ' AddOrder(120002, ..., 1) adds a front row and a back row (lPrintSide 0 and 1) to each of
        ' the four tables.
        For iPS As Integer = 0 To iSide
            TestEnv.Sql("insert into tblGenko (lGenkoID, lPrintSide, lPatternID, sKaisyaNm, sNameSei) values (" & lID & "," & iPS & ",1,'" & sCompany & "','" & sSei & "')")
            TestEnv.Sql("insert into tblAddress (lGenkoID, lPrintSide) values (" & lID & "," & iPS & ")")
            TestEnv.Sql("insert into tblPartsFile (lGenkoID, lPrintSide) values (" & lID & "," & iPS & ")")
            ' Each side also gets one tblGenkoGaiji row, which gives the delete tests a row in
            ' that table to count before and after.
            TestEnv.Sql("insert into tblGenkoGaiji (lGenkoID, lPrintSide, lNo, sCol, lCharIndex) values (" & lID & "," & iPS & ",1,'sNameSei',9)")
        Next
    End Sub

    Friend Shared Sub ClearOrders()
        ' Rows are removed only in the 120000–129999 ID range these tests use, so other data in
        ' the test database stays. tblDaicho is included because several tests insert into it.
        For Each sTable As String In {"tblGenko", "tblAddress", "tblPartsFile", "tblGenkoGaiji", "tblDaicho"}
            TestEnv.Sql("delete from " & sTable & " where lGenkoID between 120000 and 129999")
        Next
        ' tblMoskm and tblLock are keyed by lMoskmID rather than lGenkoID, so they are cleared by
        ' separate statements over the same range.
        TestEnv.Sql("delete from tblMoskm where lMoskmID between 120000 and 129999")
        TestEnv.Sql("delete from tblLock where lMoskmID between 120000 and 129999")
    End Sub

    Friend Shared Function Count(sTable As String, sWhere As String) As Integer
        Dim cTable As New clsDataTable(sTable, Nothing)
        ' DBSelectCount takes the where clause as written, without a leading "where", and its
        ' result is narrowed to Integer for the Assert.Equal calls.
        Return CInt(cTable.DBSelectCount(sWhere))
    End Function

    Friend Shared Function Ctl(Of T As Control)(f As Control, sName As String) As T
        ' The search covers every nested control that GetAllControls returns, not only the form's
        ' direct children. First throws if no control of type T has that Name, so a renamed
        ' control fails the test right here.
        Return GetAllControls(f).OfType(Of T)().First(Function(c) c.Name = sName)
    End Function

    Friend Shared Sub SelectItem(cb As ComboBox, sDBName As String)
        ' Every item in the combo must be a T_SEARCH, or the CType cast throws. The index chosen
        ' is that of the first item whose sDBName matches, and First throws if there is none.
        cb.SelectedIndex = Enumerable.Range(0, cb.Items.Count).First(Function(k) CType(cb.Items(k), T_SEARCH).sDBName = sDBName)
    End Sub

    ''' <summary>Answers a save-file dialog with sFile (Mono's FileDialog form).</summary>
    Friend Shared Function SaveAs(d As Form, sFile As String) As Boolean
        ' The dialog form's private "owner" field is read by reflection. If the field is missing,
        ' ?. yields Nothing, the TypeOf test is False, and AndAlso skips AnswerFileDialog, so an
        ' open-file dialog or any other form is left to the next handler.
        Return TypeOf d.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(d) Is SaveFileDialog AndAlso TestEnv.AnswerFileDialog(d, sFile)
    End Function

    ''' <summary>Detail search through frmSearch_Normal: one text column.</summary>
    Friend Shared Function NormalSearch(d As Form, sDBName As String, sValue As String) As Boolean
        ' Returning False for any other form lets callers chain this with other handlers through
        ' OrElse, as the Easy list billing test does.
        If Not TypeOf d Is frmSearch_Normal Then Return False
        Dim n = CType(d, frmSearch_Normal)
        SelectItem(n.cbColumn1, sDBName)
        n.txtColumn1.Text = sValue
        n.btnSearch.PerformClick()
        Return True
    End Function

    ''' <summary>The main window with the list searched down to this test's orders (quick search preset "J12").</summary>
    Private Shared Function OpenList() As frmGenkoList
        ' The preset is written before the window is created, so it is among the presets the
        ' window loads into cbSearchPreset. Its sort of lMoskmID ascending is what puts 120001
        ' before 120002 in the assertions.
        clsXML.WriteXML("Search.xml", "Search", "GenkoSearchPreset", New Dictionary(Of String, String) From {
            {"PresetName0", "J12"}, {"PresetWhere0", "sOrderNo like 'J12-%'"}, {"PresetSort0", "lMoskmID"}})
        Dim f As New frmGenkoList
        f.Show()
        ' Pending window messages, such as the form's load work, are processed before its controls
        ' are looked up and used.
        Application.DoEvents()
        ' Choosing the preset by its text and then pressing search applies its where clause and
        ' sort to the list.
        Ctl(Of ComboBox)(f, "cbSearchPreset").Text = "J12"
        Ctl(Of Button)(f, "btnSearch").PerformClick()
        Return f
    End Function

    Private Shared Function Ids(dgv As DataGridView) As String
        ' Cell 1 of each row is joined with commas; this is the cell the tests compare with order
        ' IDs, e.g. "120001,120002".
        Return String.Join(",", dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value))
    End Function

    Private Shared Sub CloseList(f As Form)
        ' Close raises the exit confirmation, as the exit test shows. A watcher without a handler
        ' answers it with its default, which lets the window close.
        Using w As New DialogWatcher()
            f.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The database is reset, then two orders are added: 120001 is front only with 100 cards, and
    ''' 120002 has front and back with 200 cards. The totals of 2 rows and 300 cards follow from
    ''' these two orders.
    ''' </summary>
    Private Shared Sub TwoOrders()
        TestEnv.Init()
        ClearOrders()
        AddOrder(120001, "J12商事", "佐藤", 100)
        AddOrder(120002, "J12商事", "鈴木", 200, 1)
    End Sub

    ' J07
    <Fact>
    Public Sub QuickSearch_PresetFromSearchXml_ShowsItsOrdersInItsSort()
        TwoOrders()
        Dim f As frmGenkoList = OpenList()
        ' Only the preset's where and sort apply here, so the two orders come in ascending ID
        ' order.
        Assert.Equal("120001,120002", Ids(Ctl(Of DataGridView)(f, "dgvList")))
        Assert.Contains("J12", Ctl(Of ComboBox)(f, "cbSearchPreset").Items.Cast(Of String))
        CloseList(f)
    End Sub

    ' J06
    <Fact>
    Public Sub OrderList_SelectAllAndNone_CountRowsAndCards_CopyGoesToClipboard()
        TwoOrders()
        Dim f As frmGenkoList = OpenList()
        ' Checking both rows gives 2 selected rows and 100 + 200 = 300 cards, and it enables
        ' delete.
        Ctl(Of Button)(f, "btnAllSelect").PerformClick()
        Assert.Equal("選択行数：2", Ctl(Of Label)(f, "lblSelectRowSum").Text)
        Assert.Equal("注文数：300", Ctl(Of Label)(f, "lblOrderSum").Text)
        Assert.True(f.tsmiDelete.Enabled)
        Ctl(Of Button)(f, "btnAllUnSelect").PerformClick()
        ' Unchecking everything brings the card total back to 0.
        Assert.Equal("注文数：0", Ctl(Of Label)(f, "lblOrderSum").Text)
        f.一覧をクリップボードにコピーToolStripMenuItem.PerformClick()
        Dim sClip As String = Clipboard.GetText()
        Assert.Contains("120001", sClip)
        Assert.Contains("J12商事", sClip.Split({vbLf}, StringSplitOptions.None)(1))
        CloseList(f)
    End Sub

    ' J08
    <Fact>
    Public Sub DetailSearch_NormalFormListFormAndVerificationForm_EachFilterTheList()
        TwoOrders()
        ' 二件とも「J12」で始まる名前のパターン（一覧の既定の並びは lMoskmID desc）
        TestEnv.Sql("delete from tblPattern where lID in (120001, 120002)")
        TestEnv.Sql("insert into tblPattern (lID, lPrintSide, sData, sFileName, lBunrui1ID, lBunrui2ID, lDaishiID) values (120001, 0, 'J12縦', 'sample.lof', 1, 0, 1), (120002, 0, 'J12横', 'sample.lof', 1, 0, 1)")
        ' Each order's front row is pointed at the pattern with its own ID, so a search on the
        ' pattern name can reach both orders.
        TestEnv.Sql("update tblGenko set lPatternID = lGenkoID where lGenkoID in (120001, 120002) and lPrintSide = 0")
        Dim f As frmGenkoList = OpenList()
        Dim dgv As DataGridView = Ctl(Of DataGridView)(f, "dgvList")
        Dim sShown As String = ""
        ' One handler answers whichever dialog the current search mode opens. Each branch fills in
        ' its form, starts the search and returns True.
        Dim h As Func(Of Form, Boolean) =
            Function(d)
                ' In the plain mode, the exact order number narrows the list to 120001 alone.
                If NormalSearch(d, "sOrderNo", "J12-120001") Then Return True
                If TypeOf d Is frmSearch Then
                    Dim n = CType(d, frmSearch)
                    ' 利用者と同じく、項目はセルのプルダウンで選ぶ（条件は開く入力画面で）
                    n.BeginInvoke(Sub()
                                      ' Picking "パターン" opens the text input screen, which the
                                      ' frmSearchText branch answers with "J12". That matches both
                                      ' pattern names (J12縦 and J12横), so both orders stay in the
                                      ' list.
                                      PickInCell(n.dgvSearch, 1, "パターン")
                                      ' The sort is set to order number ascending, which gives the
                                      ' "120001,120002" order asserted in mode "2".
                                      PickInCell(n.dgvSort, 2, "注文No")
                                      PickInCell(n.dgvSort, 3, R.Column_Sort_Ascending)
                                      ' The text the cell shows is recorded, so the test can check
                                      ' that the picked item, not just its index, is displayed.
                                      sShown = CStr(n.dgvSearch(1, 0).FormattedValue)
                                      ' The condition is saved as preset "J12詳細" before the search
                                      ' runs. The main window is then expected to list it among
                                      ' its quick-search presets.
                                      n.cbSearchPreset.Text = "J12詳細"
                                      n.btnSave.PerformClick()
                                      n.btnSearch.PerformClick()
                                  End Sub)
                    Return True
                ElseIf TypeOf d Is frmSearchText Then
                    CType(d, frmSearchText).txtString.Text = "J12"
                    CType(d, frmSearchText).btnOK.PerformClick()
                    Return True
                ElseIf TypeOf d Is frmSearch_AutoVerification Then
                    Dim n = CType(d, frmSearch_AutoVerification)
                    n.rbWayOfWriteYoko.Checked = True
                    n.txtNameSei.Text = "佐藤"
                    n.btnSearch.PerformClick()
                    Return True
                End If
                Return False
            End Function
        ' The configured search mode is kept, so the Finally block can put it back after the three
        ' passes.
        Dim sShipped As String = gf_Config_Get(ConfigKeys.GenkoSearchMode)
        Try
            ' There are three passes: "" and "2" set GenkoSearchMode directly. "AV" leaves the
            ' mode empty and turns on AutoVerificationMode instead, so the same button opens the
            ' verification dialog.
            For Each sMode As String In {"", "2", "AV"}
                TestEnv.SetConfig(ConfigKeys.GenkoSearchMode, If(sMode = "AV", "", sMode))
                TestEnv.SetConfig(ConfigKeys.AutoVerificationMode, If(sMode = "AV", "1", ""))
                ' The watcher hands each dialog that the detail button opens to h and closes out
                ' once the click returns.
                Using w As New DialogWatcher(h)
                    Ctl(Of Button)(f, "btnSearchDetail").PerformClick()
                End Using
                Select Case sMode
                    ' The plain search replaces the preset's result, leaving only 120001. The next
                    ' pass searches again from scratch.
                    Case "" : Assert.Equal("120001", Ids(dgv))
                    Case "2"
                        Assert.Equal("パターン", sShown)
                        Assert.Equal("120001,120002", Ids(dgv))
                        ' the preset saved in frmSearch is read back into the quick-search list
                        Assert.Contains("J12詳細", Ctl(Of ComboBox)(f, "cbSearchPreset").Items.Cast(Of String))
                    ' The verification search is checked through the window's private where field
                    ' rather than through the grid.
                    Case "AV" : Assert.Contains("sNameSei = '佐藤'", CStr(TestEnv.GetField(f, "_sWhereAutoVerification")))
                End Select
            Next
        Finally
            ' The search mode is restored, the verification flag is cleared and the test patterns
            ' are removed even when an assertion fails.
            TestEnv.SetConfig(ConfigKeys.GenkoSearchMode, sShipped)
            TestEnv.SetConfig(ConfigKeys.AutoVerificationMode, "")
            TestEnv.Sql("delete from tblPattern where lID in (120001, 120002)")
        End Try
        CloseList(f)
    End Sub

    ''' <summary>Picks sText in the first row's combo cell of column iCol through its drop-down (the cell's editing control).</summary>
    Private Shared Sub PickInCell(g As DataGridView, iCol As Integer, sText As String)
        ' Making the cell current is needed before BeginEdit. BeginEdit(True) creates the cell's
        ' editing control, which for a combo cell is a ComboBox.
        g.CurrentCell = g(iCol, 0)
        g.BeginEdit(True)
        Dim cb As ComboBox = CType(g.EditingControl, ComboBox)
        ' FindStringExact returns -1 when sText is not in the list, which would leave nothing
        ' selected.
        cb.SelectedIndex = cb.FindStringExact(sText)
        ' EndEdit commits the choice to the cell, as a user's pick would.
        g.EndEdit()
    End Sub

    ' J09
    <Fact>
    Public Sub ShippingAndSideSorts_StartFromTheInitialConditionAndUseTheirOrder()
        TwoOrders()
        ' The initial condition limits the sort buttons to this test's orders; each button has its
        ' own sort clause.
        TestEnv.SetConfig(ConfigKeys.Paspo_SortInitWhere, "sOrderNo like 'J12-%'")
        TestEnv.SetConfig(ConfigKeys.Paspo_SortHaiso, "lMoskmID desc")
        TestEnv.SetConfig(ConfigKeys.Paspo_SortSide, "lPrintSide, lMoskmID")
        Dim f As New frmGenkoList
        Try
            f.Show()
            Application.DoEvents()
            Dim dgv As DataGridView = Ctl(Of DataGridView)(f, "dgvList")
            ' Opened without the quick-search preset, the list is empty until a sort button is
            ' pressed.
            Assert.Equal(0, dgv.RowCount)
            Ctl(Of Button)(f, "btnHaisoSort").PerformClick()
            ' The shipping sort is lMoskmID desc, so 120002 comes first.
            Assert.Equal("120002,120001", Ids(dgv))
            Ctl(Of Button)(f, "btnSideSort").PerformClick()
            ' The side sort orders by the order's lPrintSide first: 120001 has 0 and 120002 has 1,
            ' so 120001 now comes first.
            Assert.Equal("120001,120002", Ids(dgv))
        Finally
            ' The three sort settings are set back to empty whatever they held before.
            For Each sKey In {ConfigKeys.Paspo_SortInitWhere, ConfigKeys.Paspo_SortHaiso, ConfigKeys.Paspo_SortSide}
                TestEnv.SetConfig(sKey, "")
            Next
        End Try
        CloseList(f)
    End Sub

    ' J12
    <Fact>
    Public Sub Delete_CheckedOrder_RemovesItAndAllItsRows_LeavesTheOther()
        TwoOrders()
        Dim f As frmGenkoList = OpenList()
        Dim dgv As DataGridView = Ctl(Of DataGridView)(f, "dgvList")
        ' Column 0 is the check box and row 1 is 120002 under the preset's ascending sort, so only
        ' the two-sided order is checked.
        dgv(0, 1).Value = True
        Using w As New DialogWatcher()
            f.tsmiDelete.PerformClick()
            ' The watcher records dialogs in the order they appear: the delete confirmation, then
            ' the success message.
            Assert.Equal({"MessageBoxForm:" & R.Msg_C_Delete, "MessageBoxForm:" & R.Msg_I_Delete_Success}, w.Seen)
        End Using
        Assert.Equal("120001", Ids(dgv))
        ' Both sides of 120002 are gone from every table, while 120001's single front row is
        ' untouched in each.
        For Each sTable As String In {"tblGenko", "tblAddress", "tblPartsFile", "tblGenkoGaiji"}
            Assert.Equal(0, Count(sTable, "lGenkoID=120002"))
            Assert.Equal(1, Count(sTable, "lGenkoID=120001"))
        Next
        Assert.Equal(0, Count("tblMoskm", "lMoskmID=120002"))
        CloseList(f)
    End Sub

    ' J12: an order locked by an open editor is not deleted, and nothing else is either
    <Fact>
    Public Sub Delete_WhileOneCheckedOrderIsLocked_IsRefusedBeforeAsking()
        TwoOrders()
        Dim f As frmGenkoList = OpenList()
        ' 120002 is locked before all rows are checked, so one of the checked orders is held by a
        ' lock.
        gf_Lock_Insert(120002, 0)
        Ctl(Of Button)(f, "btnAllSelect").PerformClick()
        Using w As New DialogWatcher()
            f.tsmiDelete.PerformClick()
            ' The only dialog is the lock error. The confirmation never appears, so the refusal
            ' comes before the question.
            Assert.Equal({"MessageBoxForm:" & R.Msg_E_Lock_DeleteFail}, w.Seen)
        End Using
        ' Neither order was deleted, not even the unlocked 120001.
        Assert.Equal(2, Count("tblMoskm", "lMoskmID between 120001 and 120002"))
        gf_Lock_Release(120002)
        ' After the release, gf_Lock_Check returns -1 for the order; while a lock is held it gave
        ' 0 in the exit test.
        Assert.Equal(-1, gf_Lock_Check(120002))
        CloseList(f)
    End Sub

    ' J12: the delete is one transaction: a failing step rolls back the earlier ones
    <Fact>
    Public Sub MsdDelete_WhenAStepFails_RollsBackTheWholeDelete()
        TwoOrders()
        ' no tblEPOCH row to delete is no failure, but a missing table is
        TestEnv.Sql("alter table tblGenkoGaiji rename to tblGenkoGaiji_j12")
        Try
            ' gf_MSD_DELETE reports the failure by returning False.
            Assert.False(gf_MSD_DELETE(New List(Of String) From {"lMoskmID=120001"}, False, False, False))
        Finally
            ' The table name is restored in Finally, so a failed assertion does not leave the
            ' database broken for later tests.
            TestEnv.Sql("alter table tblGenkoGaiji_j12 rename to tblGenkoGaiji")
        End Try
        ' Both the order row and its front row are still present, so none of the delete took
        ' effect.
        Assert.Equal(1, Count("tblMoskm", "lMoskmID=120001"))
        Assert.Equal(1, Count("tblGenko", "lGenkoID=120001"))
    End Sub

    ' J13
    <Fact>
    Public Sub Replace_FrontAndBackCompanyName_InCheckedOrders()
        TwoOrders()
        Dim f As frmGenkoList = OpenList()
        For Each sCol As String In {"sKaisyaNm", "ura_sKaisyaNm"}
            ' Both orders are checked again at the start of each pass, before the replace dialog
            ' opens.
            Ctl(Of Button)(f, "btnAllSelect").PerformClick()
            Using w As New DialogWatcher(Function(d)
                                             If Not TypeOf d Is frmGenkoReplace Then Return False
                                             Dim r = CType(d, frmGenkoReplace)
                                             SelectItem(r.cbGenko, sCol)
                                             ' The replacement text ends in the column name's
                                             ' length, so each pass leaves its own mark:
                                             ' "sKaisyaNm" gives "J12新社9" and "ura_sKaisyaNm"
                                             ' gives "J12新社13".
                                             r.txtReplaceStr.Text = "J12新社" & sCol.Length
                                             r.btnReplace.PerformClick()
                                             Return True
                                         End Function)
                f.tsmiReplace.PerformClick()
                Assert.Contains("MessageBoxForm:" & R.Msg_I_Replace_Success, w.Seen)
            End Using
        Next
        ' The front pass wrote "J12新社9" into the lPrintSide 0 row of both orders.
        Assert.Equal(2, Count("tblGenko", "lPrintSide=0 and sKaisyaNm='J12新社9' and lGenkoID between 120001 and 120002"))
        ' The back pass wrote into the lPrintSide 1 row, which only 120002 has.
        Assert.Equal(1, Count("tblGenko", "lPrintSide=1 and sKaisyaNm='J12新社13' and lGenkoID=120002"))
        CloseList(f)
    End Sub

    ' J25
    <Fact>
    Public Sub Setting_OrderListColumns_SaveShownFlagAndOrder()
        TestEnv.Init()
        Dim f As frmGenkoList = OpenList()
        Dim dtBefore As New clsDataTable("tblViewList", Nothing)
        ' The order-list column settings (lType 1) are captured before the dialog changes them, so
        ' Finally can write their shown flag and position back.
        dtBefore.DBSelect("lType=1", "lID", Nothing, 0, False)
        Try
            Using w As New DialogWatcher(Function(d)
                                             If Not TypeOf d Is frmSetting Then Return False
                                             Dim s = CType(d, frmSetting)
                                             s.lstSetting.SelectedItem = R.Column_Setting_GenkoList
                                             ' The row whose column 1 reads 備考 is found and its
                                             ' column 0 check is cleared, which hides that column
                                             ' from the list.
                                             Dim iRow As Integer = Enumerable.Range(0, s.dgvViewList.RowCount).First(Function(i) CStr(s.dgvViewList(1, i).Value) = "備考")
                                             s.dgvViewList(0, iRow).Value = False
                                             ' Only the first row is selected before moving it
                                             ' down one place. This swaps the first two columns,
                                             ' which is why ID now follows 申込日 in the header
                                             ' check.
                                             s.dgvViewList.ClearSelection()
                                             s.dgvViewList.Rows(0).Selected = True
                                             s.btnDownGenko.PerformClick()
                                             ' Save and close are queued to run once the handler
                                             ' has returned and the dialog is running.
                                             s.BeginInvoke(Sub()
                                                               s.btnSave.PerformClick()
                                                               s.btnClose.PerformClick()
                                                           End Sub)
                                             Return True
                                         End Function)
                f.tsmiSetting.PerformClick()
                Assert.Contains("MessageBoxForm:" & R.Msg_I_Save_Success, w.Seen)
            End Using
            Dim dgv As DataGridView = Ctl(Of DataGridView)(f, "dgvList")
            Dim lstHeader = dgv.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText).ToList()
            ' The check-box column 選択 comes first, followed by the two columns in their new order.
            Assert.Equal({"選択", "申込日", "ID"}, lstHeader.Take(3))
            Assert.DoesNotContain("備考", lstHeader)
            ' The hidden 備考 column is stored with lOutput other than 1.
            Assert.Equal(0, Count("tblViewList", "lType=1 and lOutput=1 and sDBColName='sBiko'"))
        Finally
            For Each r As DataRow In dtBefore.TableValue.Rows
                ' Each saved row is written back by lID with its old lOutput and lListNumber.
                TestEnv.Sql("update tblViewList set lOutput=" & r("lOutput") & ", lListNumber=" & r("lListNumber") & " where lID=" & r("lID"))
            Next
        End Try
        CloseList(f)
    End Sub

    ' J27
    <Fact>
    Public Sub Setting_Display_SavesToTheConfigAndTheMainWindowFollows()
        TestEnv.Init()
        Dim sConfig As String = Path.Combine(TestEnv.BinDir, "config", "BCPConfig.xml")
        ' The whole config file is kept as text, so Finally can write it back unchanged.
        Dim sSaved As String = File.ReadAllText(sConfig)
        Dim f As frmGenkoList = OpenList()
        Try
            ' Both pages are opened in turn. Each pass sets the same controls, so the values hold
            ' whichever page saves last.
            For Each sPage As String In {R.Column_Setting_Display, R.Column_Setting_PDFOutput}
                Using w As New DialogWatcher(Function(d)
                                                 If Not TypeOf d Is frmSetting Then Return False
                                                 Dim s = CType(d, frmSetting)
                                                 s.lstSetting.SelectedItem = sPage
                                                 s.rbMailImport.Checked = True
                                                 s.rbSearchAdvance.Checked = True
                                                 ' The folder box is found by name through Ctl.
                                                 Ctl(Of TextBox)(s, "txtFolder").Text = "/tmp/j12pdf"
                                                 s.BeginInvoke(Sub()
                                                                   s.btnSave.PerformClick()
                                                                   s.btnClose.PerformClick()
                                                               End Sub)
                                                 Return True
                                             End Function)
                    f.tsmiSetting.PerformClick()
                End Using
            Next
            ' The mail import choice is stored as ImportButton "2", and the folder is both held in
            ' memory and written to BCPConfig.xml.
            Assert.Equal("2", gf_Config_Get(ConfigKeys.ImportButton))
            Assert.Equal("/tmp/j12pdf", gf_Config_Get(ConfigKeys.PDFOutputFolder))
            Assert.Contains("<PDFOutputFolder>/tmp/j12pdf</PDFOutputFolder>", File.ReadAllText(sConfig))
            ' Without reopening, the main window's import button now shows the mail caption and
            ' the preset combo is visible.
            Assert.Equal(R.Column_Button_MailRecieve, Ctl(Of Button)(f, "btnWEBImport").Text)
            Assert.True(Ctl(Of ComboBox)(f, "cbSearchPreset").Visible)
        Finally
            File.WriteAllText(sConfig, sSaved)
            ' After the file is restored, LoadConfig reads it back, so the in-memory settings
            ' match the restored file.
            clsXML.LoadConfig()
        End Try
        CloseList(f)
    End Sub

    ' J30
    <Fact>
    Public Sub Exit_AsksFirst_CancelKeepsWindowAndLocks_OkReleasesThisComputersLocks()
        TwoOrders()
        Dim f As frmGenkoList = OpenList()
        gf_Lock_Insert(120001, 0)
        ' Cancelling the exit question must leave the window open and keep the lock.
        Using w As New DialogWatcher(answer:=DialogResult.Cancel)
            f.Close()
            Assert.Equal({"MessageBoxForm:" & R.Msg_C_ProgramEnd}, w.Seen)
        End Using
        Assert.True(f.Visible)
        ' The lock taken above is still in place: gf_Lock_Check gives 0, not the -1 seen after a
        ' release.
        Assert.Equal(0, gf_Lock_Check(120001))
        Using w As New DialogWatcher()
            f.Close()
        End Using
        Assert.False(f.Visible)
        ' Once the exit is confirmed, the window is hidden and the order's lock is gone.
        Assert.Equal(-1, gf_Lock_Check(120001))
    End Sub

    ''' <summary>
    ''' The main window with EasyMode on: the Easy list opens at start, is searched, runs the steps and goes back to
    ''' the normal list. The other dialogs go to the handler.
    ''' </summary>
    Private Shared Function EasyList(steps As Action(Of frmGenkoList_Easy), handler As Func(Of Form, Boolean)) As frmGenkoList
        ' EasyMode is set before the window is created, because the Easy list opens while the main
        ' window is being shown.
        TestEnv.SetConfig(ConfigKeys.EasyMode, "1")
        Dim f As New frmGenkoList
        Try
            Using w As New DialogWatcher(Function(d)
                                             If Not TypeOf d Is frmGenkoList_Easy Then Return handler(d)
                                             Dim n = CType(d, frmGenkoList_Easy)
                                             ' The search, the caller's steps and the switch back
                                             ' to the normal list are queued to run after the
                                             ' handler returns, once the Easy list is up.
                                             n.BeginInvoke(Sub()
                                                               Ctl(Of Button)(n, "btnSearch").PerformClick()
                                                               steps(n)
                                                               n.btnGenkoListNormal.PerformClick()
                                                           End Sub)
                                             Return True
                                         End Function)
                f.Show()
                Application.DoEvents()
            End Using
        Finally
            ' EasyMode is cleared even if showing the window throws, so later tests open the
            ' normal list.
            TestEnv.SetConfig(ConfigKeys.EasyMode, "")
        End Try
        Return f
    End Function

    ' J31, J32
    <Fact>
    Public Sub EasyList_OpensAtStart_SearchesCountsAndWritesTheBillingCsv()
        TwoOrders()
        ' Both orders get tblDaicho rows with the codes "HM" and "GK" that appear in the billing
        ' CSV line checked below.
        TestEnv.Sql("insert into tblDaicho (lGenkoID, sHinmeiCode, sGenkaCode) values (120001,'HM','GK'),(120002,'HM','GK')")
        ' A unique temp file name keeps runs from reading each other's CSV.
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "j12_" & Guid.NewGuid().ToString("N") & ".csv")
        Dim sCounts As String = ""
        TestEnv.SetConfig(ConfigKeys.Lorsara_SeikyuCSV, "1")
        TestEnv.SetConfig(ConfigKeys.Lorsara_SeikyuCSV_TransactionCode, "T1")
        Dim f As frmGenkoList
        Try
            f = EasyList(Sub(n)
                             n.btnAllSelect.PerformClick()
                             sCounts = n.lblSelectRowSum.Text & n.lblOrderSum.Text
                             n.btnSeikyuCSV.PerformClick()
                         End Sub, Function(d) NormalSearch(d, "sOrderNo", "J12-") OrElse SaveAs(d, sFile))
        Finally
            For Each sKey In {ConfigKeys.Lorsara_SeikyuCSV, ConfigKeys.Lorsara_SeikyuCSV_TransactionCode}
                TestEnv.SetConfig(sKey, "")
            Next
        End Try
        ' The counts read inside the Easy list match the normal list's: 2 rows and 300 cards.
        Assert.Equal("選択行数：2注文数：300", sCounts)
        Dim sLines As String() = File.ReadAllLines(sFile)
        ' The file may begin with a byte order mark, which is stripped before the header is
        ' compared.
        Assert.Equal("得意先コード,取引区分,倉庫コード,原価コード,商品コード,商品明細,数量,枚数,出荷日,締日", sLines(0).TrimStart(ChrW(&HFEFF)))
        ' The expected line is order 120001's: its tblDaicho codes GK and HM, the transaction code
        ' T1, the name 佐藤 and its card count 100.
        Assert.Contains("""GK"",""T1"","""","""",""HM100"",""佐藤 ----- 発送"","""",100,"""",""""", sLines)
        ' Back in the normal list, the main window is still shown.
        Assert.True(f.Visible)
        CloseList(f)
    End Sub

    ' J31: the simple search negates only its printed condition
    <Fact>
    Public Sub EasyList_SimpleSearch_DateRangeAndPrinted_ListsOnlyThePrintedOrdersInTheRange()
        TestEnv.Init()
        ClearOrders()
        ' Each entry holds an order ID, an order date and a last print date. 120001 falls in the
        ' range and was printed. 120002 falls in the range but keeps 1980-01-01 as its print date.
        ' 120003 was ordered after the range ends.
        For Each v In {({120001, "2001-02-03", "2001-02-04"}), ({120002, "2001-02-03", "1980-01-01"}), ({120003, "2001-02-10", "2001-02-11"})}
            AddOrder(v(0), "J12商事", "佐藤", 100)
            TestEnv.Sql("update tblMoskm set dMoskmDate = '" & v(1) & "', dLastPrintDate = '" & v(2) & "' where lMoskmID = " & v(0))
        Next
        Dim sIds As String = ""
        ' The value SetConfig returns is kept, so Finally can put it back.
        Dim sShipped As String = TestEnv.SetConfig(ConfigKeys.GenkoSearchMode_Easy, "2")
        Dim f As frmGenkoList
        Try
            ' The steps only read the IDs in the Easy list's grid after its search has run.
            f = EasyList(Sub(n) sIds = Ids(Ctl(Of DataGridView)(n, "dgvList")),
                         Function(d)
                             If Not TypeOf d Is frmSearch_Easy Then Return False
                             Dim n = CType(d, frmSearch_Easy)
                             n.rbOrderDateBetween.Checked = True
                             n.txtDateS.Text = "2001/02/01"
                             n.txtDateE.Text = "2001/02/05"
                             n.rbPrintDone.Checked = True
                             ' Ordered between 2001/02/01 and 2001/02/05 and printed, only 120001
                             ' qualifies.
                             n.btnSearch.PerformClick()
                             Return True
                         End Function)
        Finally
            TestEnv.SetConfig(ConfigKeys.GenkoSearchMode_Easy, sShipped)
        End Try
        Assert.Equal("120001", sIds)
        CloseList(f)
    End Sub

    ' J33
    <Fact>
    Public Sub AssociaList_OpensAtStart_SearchesUnprintedAndWritesTheHeaderCsv()
        TwoOrders()
        ' D1 is checked (検品日 set); D2 keeps the "not done" date 1980-01-01.
        TestEnv.Sql("insert into tblDaicho (lGenkoID, sDenpyoNo, sNonyu, sSeikyu, dImportDate, dKenpin) values (120001,'D1','J12納入','J12請求','2024-05-01','2024-05-02'),(120002,'D2','J12納入','J12納入','2024-05-01','1980-01-01')")
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "j12_" & Guid.NewGuid().ToString("N") & ".csv")
        Dim lstRows As New List(Of String)
        ' Lordara_Mode "1" makes the main window open the Associa list when it is shown.
        TestEnv.SetConfig(ConfigKeys.Lordara_Mode, "1")
        Dim f As New frmGenkoList
        Try
            Using w As New DialogWatcher(Function(d)
                                             If TypeOf d Is frmGenkoList_Associa Then
                                                 Dim n = CType(d, frmGenkoList_Associa)
                                                 n.BeginInvoke(Sub()
                                                                   n.btnSearch.PerformClick()
                                                                   n.btnAllSelect.PerformClick()
                                                                   ' The card total is added before the watcher's
                                                                   ' dialog list, so it ends up at index 0 of lstRows.
                                                                   lstRows.Add(n.lblOrderSum.Text)
                                                                   n.btnCSVHeader.PerformClick()
                                                                   n.btnGenkoListNormal.PerformClick()
                                                               End Sub)
                                                 Return True
                                             ElseIf TypeOf d Is frmSearch_Lordara Then
                                                 Dim n = CType(d, frmSearch_Lordara)
                                                 ' Both orders have 納入 company "J12納入" and import
                                                 ' date 2024-05-01, so the search finds both; the
                                                 ' total is 100 + 200.
                                                 n.txtComName.Text = "J12納入"
                                                 n.txtDateFrom1.Text = "2024/05/01"
                                                 n.btnSearch.PerformClick()
                                                 Return True
                                             End If
                                             ' Any other dialog, here the CSV save dialog, is
                                             ' answered with sFile.
                                             Return SaveAs(d, sFile)
                                         End Function)
                f.Show()
                Application.DoEvents()
                lstRows.AddRange(w.Seen)
            End Using
        Finally
            TestEnv.SetConfig(ConfigKeys.Lordara_Mode, "")
        End Try
        Assert.Equal("注文数：300", lstRows(0))
        Assert.Contains("MessageBoxForm:" & R.Msg_I_Export_Success, lstRows)
        Dim sLines As String() = File.ReadAllLines(sFile)
        Assert.StartsWith("伝票No,行No,注文No", sLines(0).TrimStart(ChrW(&HFEFF)))
        ' The file holds one header line plus one line per order.
        Assert.Equal(3, sLines.Length)
        ' Both orders share the list's sort keys, so their order is not fixed.
        Assert.Contains(sLines, Function(l) l.StartsWith("""D1"",0,""J12-120001"",""○"","""","))
        Assert.Contains(sLines, Function(l) l.StartsWith("""D2"",0,""J12-120002"","""","""","))
        CloseList(f)
    End Sub

    ' J33: 納品一覧 (type 3, by delivery date), 宛名印刷 (4) and 納品明細 (5, with the processing dates), each from its button
    <Fact>
    Public Sub AssociaList_DeliveryListAddressAndDeliveryDetails_WriteTheirWorkbooks_NoDataIsSaid()
        TwoOrders()
        ' Both orders share the 納入 company, import date 2012-12-01, 納期 2012-12-12 and 名刺印刷 date
        ' 2012-12-02.
        TestEnv.Sql("insert into tblDaicho (lGenkoID, sDenpyoNo, sNonyu, dImportDate, dNoki, dMeishiPrint) values (120001,'D1','J12納入','2012-12-01','2012-12-12','2012-12-02'),(120002,'D2','J12納入','2012-12-01','2012-12-12','2012-12-02')")
        Dim sDate As String = ""
        Dim h As Func(Of Form, Boolean) = Function(d)
                                              If Not TypeOf d Is frmSearch_Lordara Then Return False
                                              Dim n = CType(d, frmSearch_Lordara)
                                              n.txtComName.Text = "J12納入"
                                              n.rbPrinted.Checked = True
                                              ' sDate, once set, replaces the start date.
                                              ' Otherwise type 3 searches from the 納期 2012/12/12
                                              ' with no end date, and the other types search
                                              ' 2012/12/01 to 2012/12/02.
                                              n.txtDateFrom1.Text = If(sDate <> "", sDate, If(n._iType = 3, "2012/12/12", "2012/12/01"))
                                              n.txtDateTo1.Text = If(n._iType = 3, "", "2012/12/02")
                                              n.btnSearch.PerformClick()
                                              Return True
                                          End Function
        Dim f As New frmGenkoList_Associa
        f.Show()
        ' The time before any report is written is passed to each Book call below.
        Dim dtFrom As DateTime = Now
        ' Each button opens the Lordara search, which h answers, and must end with the report
        ' success message.
        For Each btn As Button In {f.btnNohinList, f.btnAtena, f.btnOutputNohin}
            Using w As New DialogWatcher(h)
                btn.PerformClick()
                Assert.Contains("MessageBoxForm:" & R.Msg_I_Report_Success, w.Seen)
            End Using
        Next
        ' ClosedXML reads the date texts in as dates
        Dim sToday As String = Now.Date.ToString()
        ' Rows 8 and 9 hold the two orders: ID, company, name and card count.
        Dim sCells As String() = {"B8", "C8", "D8", "G8", "B9", "C9", "D9", "G9"}
        Dim sValues As String() = {"120001", "J12商事", "佐藤", "100", "120002", "J12商事", "鈴木", "200"}
        Using wb = ReportCsvTests.Book("納品一覧表.xlsx", dtFrom)
            Assert.Equal({"Sheet1"}, wb.Worksheets.Select(Function(ws) ws.Name))
            ' G2 holds today's date, followed by the two order rows.
            Assert.Equal({sToday}.Concat(sValues), {"G2"}.Concat(sCells).Select(Function(a) wb.Worksheet(1).Cell(a).GetString()))
        End Using
        Using wb = ReportCsvTests.Book("出力納品リスト.xlsx", dtFrom)
            ' The 納品明細 workbook also shows the searched range in B3 and D3, 2012/12/01 and
            ' 2012/12/02.
            Assert.Equal({sToday, #12/1/2012#.ToString(), #12/2/2012#.ToString()}.Concat(sValues), {"G2", "B3", "D3"}.Concat(sCells).Select(Function(a) wb.Worksheet(1).Cell(a).GetString()))
        End Using
        Using wb = ReportCsvTests.Book("宛名印刷.xlsx", dtFrom)
            ' The address sheet holds one row per order, 納入 company and name. B3 is empty, so
            ' there is no third row.
            Assert.Equal({"J12納入", "佐藤", "J12納入", "鈴木", ""}, {"B1", "C1", "B2", "C2", "B3"}.Select(Function(a) wb.Worksheet(1).Cell(a).GetString()))
        End Using
        ' a search that finds nothing says so and writes nothing
        sDate = "2011/01/01"
        Using w As New DialogWatcher(h)
            f.btnNohinList.PerformClick()
            Assert.Equal("MessageBoxForm:" & R.Msg_I_Search_NonExist, w.Seen.Last())
        End Using
        f.btnGenkoListNormal.PerformClick()
    End Sub

    ' rules the searches rest on (mdSearchString, SearchData_SetWhere)
    <Fact>
    Public Sub SearchConditions_AreBuiltQuotedAndKeepThePreviewRecordOut()
        Dim s As String = ""
        ' With like and the first flag set, the value is wrapped in % signs and its quote is
        ' doubled: O'Hara becomes '%O''Hara%'.
        SearchString_Txt(s, "sNameSei", "like", "O'Hara", True, False)
        Assert.Equal("sNameSei like '%O''Hara%'", s)
        ' The combine step adds " and " before the next condition.
        SearchString_CombineAnd(s)
        ' With the second flag set, the condition is wrapped in Not(...).
        SearchString_Txt(s, "lPrintSide", "=", "1", False, True)
        Assert.Equal("sNameSei like '%O''Hara%' and Not(lPrintSide = 1)", s)
        ' The where clause is put in parentheses, so its "or" cannot take in the appended lMoskmID
        ' <> 0. An empty clause leaves only that test, with its leading space.
        Assert.Equal("(a=1 or b=2) and  lMoskmID <> 0", SearchData_SetWhere("a=1 or b=2", True))
        Assert.Equal(" lMoskmID <> 0", SearchData_SetWhere("", True))
        ' An empty sort falls back to the given default.
        Assert.Equal("lMoskmID desc", SearchData_SetSort("", "lMoskmID desc"))
        ' The value between the quotes is returned: lMoskmID='12' gives "12".
        Assert.Equal("12", GetIDValue("lMoskmID='12'"))
    End Sub

    ' A value written under one name is read back under the same name
    <Fact>
    Public Sub SearchDialogs_WhatTheyWriteToSearchXml_TheyReadBackNextTime()
        TestEnv.Init()
        ' Searching in the verification dialog stores its inputs in Search.xml. A new instance of
        ' the dialog opened afterwards must show them again.
        Dim v As New frmSearch_AutoVerification
        v.Show()
        v.txtNameSei.Text = "J12姓"
        v.rbWayOfWriteTate.Checked = True
        v.btnSearch.PerformClick()
        Dim v2 As New frmSearch_AutoVerification
        v2.Show()
        Assert.Equal("J12姓", v2.txtNameSei.Text)
        Assert.True(v2.rbWayOfWriteTate.Checked)
        v2.Close()
        ' The pattern dialog is created under the name "J12Pattern". A second dialog with the same
        ' name reads back the pattern name, and the first one's built condition is a like on
        ' sData.
        Dim p As New frmSearch_Pattern("J12Pattern")
        p.Show()
        p.txtPatternName.Text = "J12パターン"
        p.btnSearch.PerformClick()
        Assert.Equal("sData like '%J12パターン%'", p._sMakeSearchStr)
        Dim p2 As New frmSearch_Pattern("J12Pattern")
        p2.Show()
        Assert.Equal("J12パターン", p2.txtPatternName.Text)
        p2.Close()
    End Sub

End Class
