Imports System.Reflection

''' <summary>
''' Orders entered and edited in frmGenkoInput from the main window, and the helpers the
''' editor opens (layout designer, automatic pattern selection, gaiji, postcodes, images, PBS data).
''' Own rows: IDs 130000–139999, new orders marked by an order company name starting "j13".
''' </summary>
Public Class OrderEntryTests

    ''' <summary>
    ''' SQL condition on lMoskmID that marks this area's rows. It is joined into the deletes for
    ''' tblMoskm, tblLock and tblEPOCH and into the list filter. It covers only the fixed range, so
    ''' orders saved under newly assigned numbers are caught by the "sMoskmKaisyaNm like 'j13%'"
    ''' test placed beside it.
    ''' </summary>
    Friend Const C_MINE As String = "lMoskmID between 130000 and 139999"
    ''' <summary>
    ''' Seed gives this order tblGenko rows for side 0 and side 1, with Japanese names on the front
    ''' and romanised names on the back. Its tblMoskm row has lPrintSide 1.
    ''' </summary>
    Friend Const C_ID1 As Long = 130001      '両面の受注
    ''' <summary>
    ''' Seed gives this order only a side-0 tblGenko row, and its tblMoskm row has lPrintSide 0. J14
    ''' relies on this when it asks for a back-face edit.
    ''' </summary>
    Friend Const C_ID2 As Long = 130002      '片面の受注

    ''' <summary>Removes this area's rows and files, then adds its classification, patterns and layouts.</summary>
    Friend Shared Sub Seed(Optional bOrders As Boolean = True)
        TestEnv.Init()
        ' Where clause for the child tables keyed by lGenkoID. It matches the fixed range plus
        ' every genko linked from an order row of this area. The subquery reads tblMoskm, so these
        ' deletes must run before tblMoskm is cleared below. Otherwise genko rows of orders
        ' numbered outside the range would be left behind.
        Dim sGenko As String = " where lGenkoID between 130000 and 139999 or lGenkoID in (select lGenkoID from tblMoskm where " & C_MINE & " or sMoskmKaisyaNm like 'j13%')"
        For Each sTable As String In {"tblGenko", "tblAddress", "tblPartsFile", "tblGenkoGaiji"}
            TestEnv.Sql("delete from " & sTable & sGenko)
        Next
        TestEnv.Sql("delete from tblMoskm where " & C_MINE & " or sMoskmKaisyaNm like 'j13%'")
        TestEnv.Sql("delete from tblLock where " & C_MINE)
        TestEnv.Sql("delete from tblEPOCH where " & C_MINE)
        ' Patterns, classifications and gaiji are cleared by their own lID range. tblBunrui2 goes
        ' before tblBunrui1 because it refers to the classification through lBunrui1ID.
        TestEnv.Sql("delete from tblPattern where lID between 130000 and 139999")
        TestEnv.Sql("delete from tblBunrui2 where lBunrui1ID between 130000 and 139999")
        TestEnv.Sql("delete from tblBunrui1 where lID between 130000 and 139999")
        TestEnv.Sql("delete from tblGaiji where lID between 130000 and 139999")
        ' Only postcodes starting 13000 are removed, which covers the 1300001 and 1300002 that J35
        ' inserts.
        TestEnv.Sql("delete from tblZipCode where sZip7 like '13000%'")
        ' Classification 130001 is the key PickPattern selects. Its name 'j13分類' is what the MSD
        ' view test expects in sBunrui1Name.
        TestEnv.Sql("insert into tblBunrui1 (lID, sData, lFontMode, lGaijiFontID) values (130001, 'j13分類', 0, 13)")
        ' Pattern 130001 has a row for side 0 and for side 1, so it can serve both faces of a
        ' double-sided order. 130002 uses j13b.lof. 130003 points at the automatic-selection file
        ' j13.jtf.
        TestEnv.Sql("insert into tblPattern (lID, lPrintSide, sData, sFileName, lBunrui1ID, lBunrui2ID) values " &
                    "(130001, 0, 'j13おもて', 'j13.lof', 130001, 0), (130001, 1, 'j13うら', 'j13.lof', 130001, 0), " &
                    "(130002, 0, 'j13名前あり', 'j13b.lof', 130001, 0), (130003, 0, 'j13自動', 'j13.jtf', 130001, 0)")
        ' Layout files live in a pattern folder under the program's directory. The designer tests
        ' expect the .dtf beside each .lof, e.g. j13.lof → j13.dtf.
        Dim sDir As String = TestEnv.BinDir & "pattern/"
        IO.Directory.CreateDirectory(sDir)
        For Each sName As String In {"j13", "j13b"}
            ' Writes a minimal layout for each name: a PAGEDEF with a size, and one ITEMDEF with
            ' two font values and an image name built from the layout name. The .dtf gets
            ' placeholder text, because the tests only check the log line naming its path.
            IO.File.WriteAllText(sDir & sName & ".lof", "<PAGEDEF" & vbCrLf & "SIZE=91.00,55.00" & vbCrLf & ">" & vbCrLf &
                                 "<ITEMDEF" & vbCrLf & "FONT  = 1" & vbCrLf & "FONTE = 2" & vbCrLf & "FNAME=""logo_" & sName & ".png""" & vbCrLf & ">" & vbCrLf)
            IO.File.WriteAllText(sDir & sName & ".dtf", "DTF")
        Next
        ' j13.jtf is deleted so that J69 starts with no automatic-selection rules and creates the
        ' file through the editor.
        IO.File.Delete(sDir & "j13.jtf")
        ' With bOrders False the tests start with classification, patterns and files but no
        ' orders, and create their own through btnNew.
        If Not bOrders Then Return
        ' Each order uses its own ID as lGenkoID, which is how the genko, address and parts rows
        ' below are tied to it.
        TestEnv.Sql("insert into tblMoskm (lMoskmID, lGenkoID, lPrintSide, sMoskmKaisyaNm, lMoskmNum) values (130001, 130001, 1, 'j13受注1', 1), (130002, 130002, 0, 'j13受注2', 1)")
        ' All three genko rows use pattern 130001. J11 reads back 鈴木 and 花子 from order 130002's
        ' front.
        TestEnv.Sql("insert into tblGenko (lGenkoID, lPrintSide, lPatternID, sPatternName, sKaisyaNm, sNameSei, sNameMei, lNameOut) values " &
                    "(130001, 0, 130001, 'j13おもて', 'j13商事', '山田', '太郎', 1), (130001, 1, 130001, 'j13うら', 'J13 Corp', 'Yamada', 'Taro', 1), " &
                    "(130002, 0, 130001, 'j13おもて', 'j13商事', '鈴木', '花子', 1)")
        ' One empty address row and one empty parts row per genko side: two for 130001, one for
        ' 130002.
        For Each sTable As String In {"tblAddress", "tblPartsFile"}
            TestEnv.Sql("insert into " & sTable & " (lGenkoID, lPrintSide) values (130001, 0), (130001, 1), (130002, 0)")
        Next
    End Sub

    ''' <summary>
    ''' Searches every nested control, not just direct children, for the first of type T with
    ''' exactly this name. First throws when none matches, which fails the test at that point.
    ''' </summary>
    Friend Shared Function Ctl(Of T As Control)(f As Control, sName As String) As T
        Return GetAllControls(f).OfType(Of T)().First(Function(c) c.Name = sName)
    End Function

    ''' <summary>The main window listing this area's orders (the search a user would make).</summary>
    Friend Shared Function OpenList() As frmGenkoList
        ' The form is shown and messages pumped so its loading has run before the filter is
        ' replaced.
        Dim gl As New frmGenkoList
        gl.Show()
        Application.DoEvents()
        ' The private _sWhere field is set by reflection to this area's condition, then the list
        ' is refreshed. The grid then holds only the seeded and test-created orders. The
        ' parentheses keep the OR together as one condition.
        GetType(frmGenkoList).GetField("_sWhere", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(gl, "(" & C_MINE & " or sMoskmKaisyaNm like 'j13%')")
        ' The refresh runs inside a DialogWatcher, as every window action here does, so a dialog
        ' raised by it cannot block the test.
        Using w As New DialogWatcher()
            gl.ListRefreshProc()
        End Using
        Return gl
    End Function

    Friend Shared Sub CloseList(gl As frmGenkoList)
        ' Closing can raise a dialog too, so it is also wrapped in a watcher.
        Using w As New DialogWatcher()
            gl.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Returns Nothing when the ID is not listed, so CheckRow on a missing order throws.
    ''' </summary>
    Friend Shared Function ListRow(gl As frmGenkoList, lID As Long) As DataGridViewRow
        Dim dgv As DataGridView = Ctl(Of AecDataGridView)(gl, "dgvList")
        ' Column 1 holds the order number and is compared as text; column 0 is the check box that
        ' CheckRow sets.
        Return dgv.Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(r) CStr(r.Cells(1).Value) = CStr(lID))
    End Function

    Friend Shared Sub CheckRow(gl As frmGenkoList, lID As Long)
        ' The checked row is the order that the list's btnUpdate and face-edit menu items act on
        ' in the tests that follow CheckRow.
        ListRow(gl, lID).Cells(0).Value = True
    End Sub

    ''' <summary>
    ''' A watcher handler that runs the step on the first dialog of type T after it has opened, so the
    ''' step's own message boxes are answered too. Errors in the step close the dialog and are kept.
    ''' </summary>
    Friend Shared Function OnDialog(Of T As Form)(lstErr As List(Of String), stepT As Action(Of T), Optional other As Func(Of Form, Boolean) = Nothing) As Func(Of Form, Boolean)
        ' The watcher passes each form it sees to this function. Returning True claims the form;
        ' False leaves it unhandled.
        Return Function(f)
                   If TypeOf f Is T Then
                       ' BeginInvoke queues the step on the form's message loop, so it runs once
                       ' the dialog is up and its modal loop is running. The claim returns at
                       ' once. An exception in the step never reaches the watcher, so it is caught
                       ' inside the queued call.
                       f.BeginInvoke(New Action(Sub()
                                                    Try
                                                        stepT(DirectCast(f, T))
                                                    Catch ex As Exception
                                                        ' The full trace is kept so the test's assertion
                                                        ' that lstErr is empty reports it.
                                                        lstErr.Add(ex.ToString())
                                                        ' Closing the dialog ends its modal loop, so the
                                                        ' click that opened it returns and the test can go
                                                        ' on to its assertions.
                                                        f.Close()
                                                    End Try
                                                End Sub))
                       Return True
                   End If
                   ' Other forms go to the chained handler. This lets one watcher serve the editor
                   ' and the dialogs it opens; J69 chains editor → rule dialog → column-setting
                   ' dialog.
                   Return other IsNot Nothing AndAlso other(f)
               End Function
    End Function

    Friend Shared Sub SelectKey(cb As ComboBox, sKey As String)
        ' Items are key/value pairs; only the keys are compared, and the same list gives the
        ' index.
        Dim lstKey As List(Of String) = cb.Items.Cast(Of KeyValuePair(Of String, String))().Select(Function(kvp) kvp.Key).ToList()
        ' On failure, the message names the combo and lists the keys it offered.
        Assert.True(lstKey.Contains(sKey), cb.Name & ": " & String.Join(",", lstKey))
        ' Selecting by index changes the selection as a user's pick would, so the form's selection
        ' handlers run.
        cb.SelectedIndex = lstKey.IndexOf(sKey)
    End Sub

    Friend Shared Sub PickPattern(gi As frmGenkoInput, Optional sPattern As String = "130001")
        ' The classification is set before the pattern. The default key 130001 is the pattern that
        ' has both a front and a back row.
        SelectKey(gi.cbBunrui1, "130001")
        SelectKey(gi.cbPattern, sPattern)
    End Sub

    Friend Shared Function MsdRow(sWhere As String) As DataRow
        ' Reads through clsDataTable "MSD" with the given where clause. It returns the first row,
        ' or Nothing when no order matches, so callers indexing the result fail there.
        Dim dt As New clsDataTable("MSD", Nothing)
        dt.DBSelect(sWhere, "", Nothing, 0, False)
        Return If(dt.TableValue.Rows.Count = 0, Nothing, dt.TableValue.Rows(0))
    End Function

    ''' <summary>The program's log of today, read while it is being written.</summary>
    Friend Shared Function LogText() As String
        ' The file name is built from today's date as yyyyMMdd under BinDir's log folder.
        Dim sFile As String = IO.Path.Combine(TestEnv.BinDir, "log", "BizCardPro_" & Format(Now, "yyyyMMdd") & ".log")
        ' FileShare.ReadWrite lets the file be opened while the program still holds it open for
        ' writing.
        Using fs As New IO.FileStream(sFile, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite), sr As New IO.StreamReader(fs)
            Return sr.ReadToEnd()
        End Using
    End Function

    ''' <summary>Raises a control's DoubleClick as the mouse would.</summary>
    Friend Shared Sub DoubleClick(c As Control)
        ' OnDoubleClick is protected on Control, so it is invoked by reflection. It raises
        ' DoubleClick to the form's own handlers without any mouse input.
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Runs the step with a setting changed as an install would have it, then restores it.</summary>
    Friend Shared Sub WithConfig(sKey As String, sValue As String, stepDo As Action)
        ' The dictionary returned by TestEnv.Config is changed in place. The key must already
        ' exist, as reading sOld throws otherwise.
        Dim dic As Dictionary(Of String, String) = TestEnv.Config()
        Dim sOld As String = dic(sKey)
        dic(sKey) = sValue
        Try
            stepDo()
        Finally
            ' The value is restored in Finally, so a failing step does not leave the setting
            ' changed for later tests.
            dic(sKey) = sOld
        End Try
    End Sub

    Private Shared Function Msg(sText As String) As String
        ' The watcher records message boxes as "MessageBoxForm:" plus their text, so this builds
        ' the exact entry expected in w.Seen.
        Return "MessageBoxForm:" & sText
    End Function

    <Fact>
    Public Sub J10_NewOrder_FrontAndBackWithRubyAndFreeFields_IsSavedAndListed()
        Seed(False)
        Dim gl As frmGenkoList = OpenList()
        Dim lstErr As New List(Of String)
        Dim sNo As String = ""
        Dim row As DataRow = Nothing
        Using w As New DialogWatcher(OnDialog(Of frmGenkoInput)(lstErr,
                Sub(gi)
                    ' The front pattern is picked before switching to double-sided. rbUra then
                    ' moves the editor to the back face, where the pattern is picked again.
                    PickPattern(gi)
                    gi.rbRyomen.Checked = True
                    gi.txtOrderKaisyaNm.Text = "j13新規"
                    gi.txtNameSei.Text = "山田"
                    gi.txtNameMei.Text = "太郎"
                    gi.txtRubiSei.Text = "やまだ"
                    gi.cbFree1.Text = "自由欄１"
                    gi.txtOrderDate.Text = "2026/12/01"
                    gi.txtOrderTime.Text = "10:30"
                    gi.rbUra.Checked = True
                    PickPattern(gi)
                    ' Typed while the back face is shown, this name is saved as ura_sNameSei. The
                    ' front's 山田 set earlier is kept (asserted below).
                    gi.txtNameSei.Text = "Yamada"
                    gi.btnSave.PerformClick()
                    ' The number assigned by the save is read inside the step, before Close. Val
                    ' turns it into a number for the where clause and the list lookup.
                    sNo = gi.txtDataNo.Text
                    row = MsdRow("lMoskmID=" & Val(sNo))
                    gi.Close()
                End Sub))
            ' The click returns only after the editor has closed, so lstErr and w.Seen are
            ' complete when the assertions follow.
            Ctl(Of Button)(gl, "btnNew").PerformClick()
            Assert.True(lstErr.Count = 0, String.Join(vbLf, lstErr))
            Assert.Contains(Msg(Global.BizCardPro.My.Resources.Resources.Msg_I_Save_Success), w.Seen)
        End Using
        Assert.Equal("j13新規", row("sMoskmKaisyaNm"))
        ' A double-sided order is stored with lPrintSide 1, as seeded order 130001 is.
        Assert.Equal(1, CInt(row("lPrintSide")))
        Assert.Equal({"山田", "太郎", "やまだ", "自由欄１"}, {row("sNameSei"), row("sNameMei"), row("sRubiSei"), row("sFree1")})
        ' Back-face values appear in the MSD view under names prefixed ura_.
        Assert.Equal({"Yamada", "130001"}, {CStr(row("ura_sNameSei")), CStr(row("ura_lPatternID"))})
        ' 注文日 and its time box make one value
        Assert.Equal(#12/1/2026 10:30:00 AM#, CDate(row("dMoskmDate")))
        ' The date and time typed in two boxes appear together in one list cell. Which column that
        ' is doesn't matter, so every cell's formatted value is tried.
        Assert.Contains(ListRow(gl, Val(sNo)).Cells.Cast(Of DataGridViewCell), Function(c) CStr(If(c.FormattedValue, "")).StartsWith("2026/12/01 10:30"))
        CloseList(gl)
    End Sub

    <Fact>
    Public Sub SaveChecks_RefuseMissingBackPatternAndImageType_AndEscapeQuotes()
        Seed(False)
        Dim gl As frmGenkoList = OpenList()
        Dim lstErr As New List(Of String)
        Dim sNo As String = ""
        Using w As New DialogWatcher(OnDialog(Of frmGenkoInput)(lstErr,
                Sub(gi)
                    PickPattern(gi)
                    gi.txtOrderKaisyaNm.Text = "j13チェック"
                    ' The apostrophe is expected to be stored as ^, giving "O^Neil" (asserted
                    ' below).
                    gi.txtNameSei.Text = "O'Neil"
                    gi.rbRyomen.Checked = True
                    ' The expected refusal names the missing ura_lPatternID column, because no
                    ' back pattern was picked for the double-sided order.
                    gi.btnSave.PerformClick()         'うらのパターンなし
                    gi.rbKatamen.Checked = True
                    ' A name without an image extension is refused with a message naming the file.
                    gi.txtImage1.Text = "logo.txt"
                    gi.btnSave.PerformClick()         '画像でない拡張子
                    gi.txtImage1.Text = "logo.png"
                    ' This third save, single-sided with a .png, is the one that succeeds.
                    gi.btnSave.PerformClick()
                    sNo = gi.txtDataNo.Text
                    gi.Close()
                End Sub))
            Ctl(Of Button)(gl, "btnNew").PerformClick()
            Assert.True(lstErr.Count = 0, String.Join(vbLf, lstErr))
            Assert.Contains(w.Seen, Function(s) s.Contains("「ura_lPatternID」列が存在しません"))
            Assert.Contains(w.Seen, Function(s) s.Contains("logo.txt") AndAlso s.Contains("指定できない拡張子"))
        End Using
        CloseList(gl)
        Dim row As DataRow = MsdRow("sMoskmKaisyaNm='j13チェック'")
        ' The stored row must carry the number shown in the editor after the last save.
        Assert.Equal(CStr(Val(sNo)), CStr(row("lMoskmID")))
        Assert.Equal({"O^Neil", "logo.png"}, {row("sNameSei"), row("sParts1")})
    End Sub

    <Fact>
    Public Sub J11_EditUnderLock_SaveAsNewData()
        Seed()
        Dim gl As frmGenkoList = OpenList()
        ' Checking the row makes btnUpdate open the editor on order 130002.
        CheckRow(gl, C_ID2)
        Dim lstErr As New List(Of String)
        Dim iLock As Integer = -9
        Dim sNewNo As String = ""
        Dim sLoaded As String = ""
        Using w As New DialogWatcher(OnDialog(Of frmGenkoInput)(lstErr,
                Sub(gi)
                    ' Going by this test's asserts, gf_Lock_Check returns the lock mode held on
                    ' the order, or -1 when none is held. It is read while the editor is open.
                    iLock = gf_Lock_Check(C_ID2)
                    sLoaded = gi.txtNameSei.Text & gi.txtNameMei.Text
                    gi.txtOrderKaisyaNm.Text = "j13別データ"
                    gi.txtNameMei.Text = "花代"
                    ' Saving as other data gives the edits a new order number and leaves order
                    ' 130002 unchanged.
                    gi.tsmiSaveOtherData.PerformClick()
                    sNewNo = gi.txtDataNo.Text
                    ' btnClose, unlike Close, asks the close confirmation asserted below. The
                    ' watcher answers it.
                    gi.btnClose.PerformClick()
                End Sub))
            Ctl(Of Button)(gl, "btnUpdate").PerformClick()
            Assert.True(lstErr.Count = 0, String.Join(vbLf, lstErr))
            Assert.Contains(Msg(Global.BizCardPro.My.Resources.Resources.Msg_C_GenkoInput_Close), w.Seen)
        End Using
        CloseList(gl)
        Assert.Equal("鈴木花子", sLoaded)
        Assert.Equal(0, iLock)                       '編集中はロック
        Assert.Equal(-1, gf_Lock_Check(C_ID2))      '閉じると解除
        Assert.NotEqual(CStr(C_ID2), sNewNo)
        Assert.Equal("花代", MsdRow("lMoskmID=" & Val(sNewNo))("sNameMei"))
        Assert.Equal("花子", MsdRow("lMoskmID=" & C_ID2)("sNameMei"))
    End Sub

    <Fact>
    Public Sub Lock_HeldElsewhere_AsksBeforeTakingOver_PrintLockRefuses()
        Seed()
        ' A mode-0 lock on 130002, held under another computer's name.
        TestEnv.Sql("insert into tblLock (lID, lMoskmID, lLockMode, sComputer) values (130001, 130002, 0, 'j13-other')")
        Dim gl As frmGenkoList = OpenList()
        CheckRow(gl, C_ID2)
        ' The takeover question is refused, so the editor never opens. The foreign mode-0 lock
        ' stays, and this question is the only dialog seen.
        Using w As New DialogWatcher(answer:=DialogResult.Cancel)
            Ctl(Of Button)(gl, "btnUpdate").PerformClick()
            Assert.Equal({Msg(Global.BizCardPro.My.Resources.Resources.Msg_C_Lock_Release)}, w.Seen)
        End Using
        Assert.Equal(0, gf_Lock_Check(C_ID2))
        ' With mode 1 the list refuses outright with an error and asks no question. The lock is
        ' still mode 1 after the list closes.
        TestEnv.Sql("update tblLock set lLockMode = 1 where lID = 130001")
        Using w As New DialogWatcher(answer:=DialogResult.OK)
            Ctl(Of Button)(gl, "btnUpdate").PerformClick()
            Assert.Equal({Msg(Global.BizCardPro.My.Resources.Resources.Msg_E_Lock_EditFail)}, w.Seen)
        End Using
        CloseList(gl)
        Assert.Equal(1, gf_Lock_Check(C_ID2))
    End Sub

    <Fact>
    Public Sub J14_ListMenuEditFront_OpensTheLayoutInTheDesigner()
        Seed()
        Dim gl As frmGenkoList = OpenList()
        CheckRow(gl, C_ID2)
        ' The log's length is taken first, so only lines written during this test are matched.
        Dim iLog As Integer = LogText().Length
        Using w As New DialogWatcher()
            ' Front edit of 130002 opens pattern 130001's layout with no message box.
            gl.表面編集ToolStripMenuItem.PerformClick()
            Assert.Empty(w.Seen)
            ' Only the open-failure error is expected from the back-face edit.
            gl.裏面編集ToolStripMenuItem.PerformClick()      '片面の受注にうらのパターンはない
            Assert.Equal({Msg(Global.BizCardPro.My.Resources.Resources.Msg_E_Pattern_OpenFail)}, w.Seen)
        End Using
        CloseList(gl)
        ' The launch line must name j13.dtf inside a pattern folder, with either slash as the
        ' separator.
        Assert.Matches("DTF.exe起動：""[^""]*pattern[\\/]j13\.dtf""", LogText().Substring(iLog))
    End Sub

    <Fact>
    Public Sub J37_EditorDesignButton_OpensTheChosenLayout_HiddenWhenNonDTF()
        Seed(False)
        Dim gl As frmGenkoList = OpenList()
        Dim lstErr As New List(Of String)
        Dim bVisible As Boolean = True
        Dim iLog As Integer = LogText().Length
        ' The first editor runs with the configuration as installed, only to record whether
        ' btnEdit is shown.
        Using w As New DialogWatcher(OnDialog(Of frmGenkoInput)(lstErr, Sub(gi)
                                                                           bVisible = gi.btnEdit.Visible
                                                                           gi.Close()
                                                                       End Sub))
            Ctl(Of Button)(gl, "btnNew").PerformClick()
        End Using
        ' With NonDTF emptied, btnEdit opens pattern 130002's layout, so j13b.lof leads to
        ' j13b.dtf in the log.
        WithConfig(ConfigKeys.NonDTF, "",
            Sub()
                Using w As New DialogWatcher(OnDialog(Of frmGenkoInput)(lstErr, Sub(gi)
                                                                                   PickPattern(gi, "130002")
                                                                                   gi.btnEdit.PerformClick()
                                                                                   gi.Close()
                                                                               End Sub))
                    Ctl(Of Button)(gl, "btnNew").PerformClick()
                End Using
            End Sub)
        CloseList(gl)
        Assert.True(lstErr.Count = 0, String.Join(vbLf, lstErr))
        Assert.False(bVisible)
        Assert.Matches("DTF.exe起動：""[^""]*pattern[\\/]j13b\.dtf""", LogText().Substring(iLog))
    End Sub

    <Fact>
    Public Sub J69_AutoPatternRules_EditedAndSaved_PickThePatternWhoseConditionMatches()
        Seed()
        ' The company-name column as the program labels it. It is checked in the column settings
        ' and must appear in the saved rule file.
        Dim sCompany As String = Global.BizCardPro.My.Resources.Resources.Column_Name_KaisyaNm
        Dim lstErr As New List(Of String)
        Dim hColumns = OnDialog(Of frmAutoPatternSelectColumnSetting)(lstErr,
                Sub(cs)
                    cs.clstBox.SetItemChecked(cs.clstBox.Items.IndexOf(sCompany), True)
                    cs.btnSave.PerformClick()
                End Sub)
        ' The column-setting dialog is chained behind this handler because btnColumnAdd opens it
        ' while the rule dialog is still open.
        Dim hRules = OnDialog(Of frmAutoPatternSelect)(lstErr,
                Sub(ap)
                    ap.btnColumnAdd.PerformClick()                   '条件1：会社名
                    ' The base pattern, used when no condition matches, is found by its display
                    ' value "j13".
                    ap.cbBasePattern.SelectedIndex = ap.cbBasePattern.Items.Cast(Of KeyValuePair(Of String, String)).ToList().FindIndex(Function(kvp) kvp.Value = "j13")
                    ap.btnColumnSave.PerformClick()
                    ' The DataGridView indexer takes the column first, then the row.
                    ap.dgvAutoPS(0, 1).Value = "j13b"                '会社名の入力あり → j13b
                    ap.btnSave.PerformClick()
                End Sub, hColumns)
        Dim gl As frmGenkoList = OpenList()
        WithConfig(ConfigKeys.NonDTF, "",
            Sub()
                Using w As New DialogWatcher(OnDialog(Of frmGenkoInput)(lstErr,
                        Sub(gi)
                            ' Pattern 130003 points at j13.jtf, so btnEdit opens the rule dialog
                            ' rather than the layout designer. That is why hRules is chained here.
                            PickPattern(gi, "130003")
                            gi.btnEdit.PerformClick()
                            gi.Close()
                        End Sub, hRules))
                    Ctl(Of Button)(gl, "btnNew").PerformClick()
                    Assert.Contains(Msg(Global.BizCardPro.My.Resources.Resources.Msg_I_Save_Success), w.Seen)
                End Using
            End Sub)
        CloseList(gl)
        Assert.True(lstErr.Count = 0, String.Join(vbLf, lstErr))
        Assert.Contains(sCompany, IO.File.ReadAllText(TestEnv.BinDir & "pattern/j13.jtf"))
        ' clsAutoPS（mdPattern 経由）：会社名のある受注は j13b、ない受注は j13
        Dim row As DataRow = MsdRow("lMoskmID=" & C_ID2)
        ' Order 130002 has sKaisyaNm 'j13商事', so the company condition holds and j13b is chosen.
        ' Once the company is blanked, the base j13 is returned.
        Assert.EndsWith("j13b.LOF", gf_Pattern_CheckJTF(".\pattern\j13.jtf", 0, row))
        row("sKaisyaNm") = ""
        Assert.EndsWith("j13.LOF", gf_Pattern_CheckJTF(".\pattern\j13.jtf", 0, row))
    End Sub

    <Fact>
    Public Sub J34_GaijiPickedForACharacter_IsSavedWithTheOrder()
        Seed(False)
        ' The gaiji row has lGaijiType 13, the same number Seed gives the classification's
        ' lGaijiFontID. It is the only row the gaiji list needs to show.
        TestEnv.Sql("insert into tblGaiji (lID, lGaijiType, sFontCode, sConvFontCode, sOyamoji, sYomi, lKakuNum) values (130001, 13, 'F13A', 'J13A', '山', 'やま', 3)")
        Dim gl As frmGenkoList = OpenList()
        Dim lstErr As New List(Of String)
        Dim sTip As String = ""
        Dim hList = OnDialog(Of frmGaijiList)(lstErr,
                Sub(gf)
                    ' Ticks the first cell of the first row, then confirms.
                    gf.dgvGaiji(0, 0).Value = True
                    gf.btnConfig.PerformClick()
                End Sub)
        Dim sNo As String = ""
        Using w As New DialogWatcher(OnDialog(Of frmGenkoInput)(lstErr,
                Sub(gi)
                    PickPattern(gi)
                    gi.txtOrderKaisyaNm.Text = "j13外字"
                    gi.txtNameSei.Text = "山田"
                    ' Targets the 1st character of sNameSei, i.e. 山. The double-click then opens
                    ' frmGaijiList, handled by hList.
                    SelectKey(gi.cbGaiji1, "sNameSei")
                    gi.udGaijiCharNum1.Value = 1
                    DoubleClick(gi.pcGaiji1)
                    ' After the pick, the tooltip shows the gaiji's sConvFontCode J13A.
                    sTip = gi.pcGaiji1.ToolTipText
                    gi.btnSave.PerformClick()
                    sNo = gi.txtDataNo.Text
                    gi.Close()
                End Sub, hList))
            Ctl(Of Button)(gl, "btnNew").PerformClick()
        End Using
        CloseList(gl)
        Assert.True(lstErr.Count = 0, String.Join(vbLf, lstErr))
        Assert.Equal("J13A", sTip)
        Dim dt As New clsDataTable("tblGenkoGaiji", Nothing)
        dt.DBSelect("lGenkoID=" & MsdRow("lMoskmID=" & Val(sNo))("lGenkoID"), "", Nothing, 0, False)
        ' The saved tblGenkoGaiji row keeps the column name, the character index 1 and the
        ' converted code.
        Assert.Equal({"sNameSei", "1", "J13A"}, {dt.GetValue("sCol", 0), dt.GetValue("lCharIndex", 0), dt.GetValue("sGaiji", 0)})
    End Sub

    <Fact>
    Public Sub J35_Postcode_ListsAddresses_DoubleClickFillsTheAddress()
        Seed(False)
        TestEnv.Sql("insert into tblZipCode (sZip7, sAdd1, sAdd2, sAdd3) values ('1300001', '東京都', '墨田区', '吾妻橋'), ('1300002', '東京都', '墨田区', '業平')")
        Dim gl As frmGenkoList = OpenList()
        Dim lstErr As New List(Of String)
        Dim lstItems As New List(Of String)
        Dim sAddress As String = ""
        Using w As New DialogWatcher(OnDialog(Of frmGenkoInput)(lstErr,
                Sub(gi)
                    ' The address tab is brought forward, as a user would, before its postcode
                    ' controls are used.
                    gi.tcGenkoInput.SelectedTab = CType(gi.btnZipCode1.Parent, TabPage)    '住所タブ
                    ' "130-000" is a partial code that both 1300001 and 1300002 match. Each is
                    ' listed as sAdd1, sAdd2 and sAdd3 joined, in insertion order.
                    gi.cbYubin1.Text = "130-000"
                    gi.btnZipCode1.PerformClick()
                    lstItems.AddRange(gi.lstZipCode1.Items.Cast(Of String))
                    ' The last entry is selected and double-clicked, which copies its joined
                    ' address into cbAddressA1.
                    gi.lstZipCode1.SelectedIndex = gi.lstZipCode1.Items.Count - 1
                    DoubleClick(gi.lstZipCode1)
                    sAddress = gi.cbAddressA1.Text
                    gi.Close()
                End Sub))
            Ctl(Of Button)(gl, "btnNew").PerformClick()
        End Using
        CloseList(gl)
        Assert.True(lstErr.Count = 0, String.Join(vbLf, lstErr))
        Assert.Equal({"東京都墨田区吾妻橋", "東京都墨田区業平"}, lstItems)
        Assert.Equal("東京都墨田区業平", sAddress)
    End Sub

    <Fact>
    Public Sub J38_PBSButton_ShowsTheWebOrderData()
        Seed()
        ' Web-order data for 130002, shown by the PBS window.
        TestEnv.Sql("insert into tblEPOCH (lMoskmID, lOrderNo, sShohinName) values (130002, 'PO-13', 'j13名刺')")
        Dim gl As frmGenkoList = OpenList()
        CheckRow(gl, C_ID2)
        Dim lstErr As New List(Of String)
        Dim dicShown As New Dictionary(Of String, String)
        Dim hPBS = OnDialog(Of frmGenkoInput_Unicorn)(lstErr,
                Sub(fu)
                    ' Column 0 is the label and column 1 the value, so the asserts can look values
                    ' up by label.
                    For Each r As DataGridViewRow In fu.dgvWEB.Rows
                        dicShown(CStr(r.Cells(0).Value)) = CStr(r.Cells(1).Value)
                    Next
                    fu.btnClose.PerformClick()
                End Sub)
        ' With the PBS setting "1", btnPBS opens the window handled by hPBS.
        WithConfig(ConfigKeys.PBS, "1",
            Sub()
                Using w As New DialogWatcher(OnDialog(Of frmGenkoInput)(lstErr,
                        Sub(gi)
                            gi.btnPBS.PerformClick()
                            gi.Close()
                        End Sub, hPBS))
                    Ctl(Of Button)(gl, "btnUpdate").PerformClick()
                End Using
            End Sub)
        CloseList(gl)
        Assert.True(lstErr.Count = 0, String.Join(vbLf, lstErr))
        Assert.Equal("PO-13", dicShown("注文No"))
        Assert.Equal("j13名刺", dicShown("商品名"))
    End Sub

    ''' <summary>The MSD view returns an order entered through gf_MSD_REGIST.</summary>
    <Fact>
    Public Sub MSDView_ReturnsAnOrderEnteredThroughMSDRegist()
        Seed(False)
        ' The first dictionary maps column positions to column names; the second gives the values
        ' at the same positions. It includes both the front fields and the ura_ back fields.
        Dim lstData As New List(Of Dictionary(Of Integer, String)) From {
            New Dictionary(Of Integer, String) From {{0, "lMoskmID"}, {1, "lPrintSide"}, {2, "lPatternID"}, {3, "sNameSei"}, {4, "ura_lPatternID"}, {5, "ura_sNameSei"}},
            New Dictionary(Of Integer, String) From {{0, "130005"}, {1, "1"}, {2, "130001"}, {3, "登録"}, {4, "130001"}, {5, "Touroku"}}}
        Dim lID As Long
        ' lID comes back with the order number stored, here the 130005 supplied in the data.
        Assert.True(gf_MSD_REGIST(lstData, lID, False))
        Assert.Equal(130005L, lID)
        Dim row As DataRow = MsdRow("lMoskmID=130005")
        ' sBunrui1Name comes from the classification of pattern 130001.
        Assert.Equal({"登録", "Touroku", "j13分類"}, {row("sNameSei"), row("ura_sNameSei"), row("sBunrui1Name")})
    End Sub

    <Fact>
    Public Sub J36_ImageFileAttached_AndOrganisationSelectionImagesOffered()
        Seed(False)
        ' Folder named after organisation ID 13013. Its sentaku images are what the editor offers
        ' once that ID is entered.
        Dim sImage As String = TestEnv.BinDir & "image/13013/sentaku/"
        IO.Directory.CreateDirectory(sImage)
        ' The same bytes serve both as the offered selection image and, copied, as the file chosen
        ' through the file dialog.
        IO.File.WriteAllBytes(sImage & "j13sel.png", Convert.FromBase64String("iVBORw0KGgoAAAANSUhEUgAAAAEAAAABCAYAAAAfFcSJAAAADUlEQVR42mP8/5+hHgAHggJ/PchI7wAAAABJRU5ErkJggg=="))
        IO.File.Copy(sImage & "j13sel.png", TestEnv.BinDir & "image/j13photo.png", True)
        Dim gl As frmGenkoList = OpenList()
        Dim lstErr As New List(Of String)
        Dim hFile As Func(Of Form, Boolean) =
            Function(f)
                ' The file dialog is recognised by its title; any other form is left for the
                ' watcher.
                If f.Text <> "イメージファイル選択" Then Return False
                ' ファイル名を入れて［Open］。縮小画像を作り終えるまで待つ（作成中に押すと Mono のダイアログが止まる）
                f.BeginInvoke(New Action(Sub()
                                             ' Messages are pumped for 1.5 s instead of sleeping,
                                             ' so the dialog keeps working while it waits.
                                             Dim sw As Stopwatch = Stopwatch.StartNew()
                                             Do While sw.ElapsedMilliseconds < 1500
                                                 Application.DoEvents()
                                             Loop
                                             ' The editable combo is the file-name box; the full
                                             ' path is typed there before Open is pressed.
                                             Dim cbName As ComboBox = GetAllControls(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                             cbName.Text = TestEnv.BinDir & "image/j13photo.png"
                                             GetAllControls(f).OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                                         End Sub))
                Return True
            End Function
        Dim sNo As String = ""
        Dim lstSel As New List(Of String)
        Using w As New DialogWatcher(OnDialog(Of frmGenkoInput)(lstErr,
                Sub(gi)
                    PickPattern(gi)
                    gi.txtOrderKaisyaNm.Text = "j13画像"
                    Dim c As Control = gi.btnReference1
                    ' Walks up from btnReference1 to its tab page, so the button is on the
                    ' selected tab when clicked.
                    Do Until TypeOf c Is TabPage
                        c = c.Parent
                    Loop
                    gi.tcGenkoInput.SelectedTab = CType(c, TabPage)
                    gi.btnReference1.PerformClick()
                    gi.tcGenkoInput.SelectedTab = CType(gi.txtOrgaID.Parent, TabPage)
                    ' The organisation ID is typed while the box has focus, and focus is then
                    ' moved away. Any handler that runs when the box is left therefore sees the
                    ' new ID.
                    gi.txtOrgaID.Focus()
                    gi.txtOrgaID.Text = "13013"
                    gi.txtOrderNo.Focus()
                    gi.tcGenkoInput.SelectedTab = CType(c, TabPage)
                    ' Expected to hold an empty choice followed by the folder's single image.
                    lstSel.AddRange(gi.cbSelectImage1.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                    ' Choosing the last entry saves j13sel.png as sPartsSentaku1.
                    gi.cbSelectImage1.SelectedIndex = gi.cbSelectImage1.Items.Count - 1
                    gi.btnSave.PerformClick()
                    sNo = gi.txtDataNo.Text
                    gi.Close()
                End Sub, hFile))
            Ctl(Of Button)(gl, "btnNew").PerformClick()
        End Using
        CloseList(gl)
        Assert.True(lstErr.Count = 0, String.Join(vbLf, lstErr))
        Assert.Equal({"", "j13sel.png"}, lstSel)
        Dim row As DataRow = MsdRow("lMoskmID=" & Val(sNo))
        ' The attached file is stored with its path, which must end image/j13photo.png.
        Assert.EndsWith("image/j13photo.png", CStr(row("sParts1")))
        Assert.Equal("j13sel.png", row("sPartsSentaku1"))
    End Sub

End Class
