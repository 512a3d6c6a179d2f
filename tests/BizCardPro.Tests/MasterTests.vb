''' <summary>Each master through frmMasterList as the main window opens it (J15, J56–J70).</summary>
Public Class MasterTests

    ''' <summary>
    ''' Looks a control up by its exact Name among all controls GetAllControls returns for f,
    ''' filtered to type T. First throws when nothing matches, so a renamed or retyped control fails
    ''' the test at this call instead of leaving a Nothing to fail later.
    ''' </summary>
    Private Shared Function C(Of T As Control)(f As Control, sName As String) As T
        Return GetAllControls(f).OfType(Of T)().First(Function(x) x.Name = sName)
    End Function

    ''' <summary>Opens frmMasterList on the given master (the order of its list).</summary>
    Private Shared Function OpenList(iMaster As Integer) As frmMasterList
        TestEnv.Init()
        Dim f As New frmMasterList
        f.Show()
        ' iMaster is a position in lstMaster, not a table ID. The tests here use 0 category 1, 1
        ' category 2, 2 Daishi, 3 Inyo, 4 SeisakuTanto, 5 SendPrice, 6 PriceTable, 7 Font, 10
        ' FontCombi, 11 FontRule, 12 Jidori, 13 Mentsuke, 14 Pattern and 15 Gaiji. Changing the
        ' selection is what makes the list load that master's rows.
        C(Of ListBox)(f, "lstMaster").SelectedIndex = iMaster
        ' Pumps the window messages queued by Show and the selection change, so the grid holds its
        ' rows before the caller reads them.
        Application.DoEvents()
        Return f
    End Function

    Private Shared Function Grid(f As Form) As DataGridView
        ' Takes the first grid the form holds. It serves both frmMasterList and the rule editor
        ' opened from it, so each of those forms is expected to hold one relevant grid first.
        Return GetAllControls(f).OfType(Of DataGridView)().First()
    End Function

    ''' <summary>The list's rows as "cell|cell|…" (the check and key columns left out).</summary>
    Private Shared Function Rows(f As Form) As List(Of String)
        Dim dgv As DataGridView = Grid(f)
        ' Range(1, ColumnCount - 2) skips cell 0 (the check box) and the last cell (the key). With
        ' 5 columns it yields cells 1, 2 and 3. Each cell is joined with "|", and a Nothing value
        ' becomes "", so an empty cell still keeps its place in the string. The list keeps grid
        ' order, so an index into it is also a grid row index.
        Return dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", Enumerable.Range(1, dgv.ColumnCount - 2).Select(Function(i) CStr(If(r.Cells(i).Value, ""))))).ToList()
    End Function

    ''' <summary>Ticks the list row whose cells contain sText.</summary>
    Private Shared Sub Check(f As Form, sText As String)
        ' This is a substring match, and the first match wins. "j17分類" also matches "j17分類改" and
        ' "j17分類2", so callers tick rows in an order where the wanted row is the first one that
        ' contains the text.
        Dim i As Integer = Rows(f).FindIndex(Function(s) s.Contains(sText))
        ' The assertion runs before the row is indexed, because an index of -1 would otherwise
        ' throw an ArgumentOutOfRangeException with no useful message.
        Assert.True(i >= 0, sText & " not listed")
        ' Only sets the tick. Rows ticked earlier stay ticked, which is why the rule test clears
        ' every tick before choosing a different pattern.
        Grid(f).Rows(i).Cells(0).Value = True
    End Sub

    ''' <summary>
    ''' Clicks a list button. The input form it opens gets fill(form), then its Save button; every message
    ''' box is answered with answer. Returns the windows seen ("Type:text").
    ''' </summary>
    Private Shared Function Click(f As Form, sButton As String, fill As Action(Of Form), Optional answer As DialogResult = DialogResult.OK) As List(Of String)
        ' Collects, as "Type:text", every window this click leads to. The outer watcher's entries
        ' go first and the entries from the save step follow, so the list is not strictly in time
        ' order.
        Dim lstSeen As New List(Of String)
        Using w As New DialogWatcher(Function(d)
                                         ' Mono's own dialogs (message box, file dialog) are not input forms
                                         If d.GetType().Namespace = "System.Windows.Forms" OrElse fill Is Nothing Then Return False
                                         fill(d)
                                         ' The inner watcher claims d itself, so d is not handled
                                         ' a second time. Message boxes raised by the Save click
                                         ' (saved, duplicate key, validation) are answered with
                                         ' answer and recorded in w2.Seen.
                                         Using w2 As New DialogWatcher(Function(x) x Is d, answer)
                                             C(Of Button)(d, "btnSave").PerformClick()
                                             ' Entries for the input form itself are dropped, so
                                             ' only the messages raised by the save are added.
                                             lstSeen.AddRange(w2.Seen.Where(Function(s) Not s.StartsWith(d.GetType().Name & ":")))
                                         End Using
                                         ' A refused save, such as a duplicate key, can leave the
                                         ' input form open. Closing it here lets the list's button
                                         ' handler return and the test go on.
                                         If d.Visible Then d.Close()
                                         Return True
                                     End Function, answer)
            C(Of Button)(f, sButton).PerformClick()
            ' The outer entries include the input form and any message boxes shown outside the
            ' save step, such as the delete confirmation.
            lstSeen.InsertRange(0, w.Seen)
        End Using
        Return lstSeen
    End Function

    ''' <summary>New, listed, edit, listed, delete through the list: returns the windows seen at each step.</summary>
    Private Shared Sub SaveEditDelete(iMaster As Integer, sName As String, fillNew As Action(Of Form), fillEdit As Action(Of Form), sEdited As String)
        ' Runs one full cycle on a single list window: new, then find it, tick it, edit it, find
        ' the edit, tick it, delete it. Each step depends on the row the previous step left
        ' behind.
        Dim f As frmMasterList = OpenList(iMaster)
        Try
            ' The new-entry save has to raise a window whose text contains 保存.
            Dim lst As List(Of String) = Click(f, "btnNew", fillNew)
            Assert.Contains(lst, Function(s) s.Contains("保存"))
            Assert.Contains(Rows(f), Function(s) s.Contains(sName))
            ' Ticks the new row so that btnUpdate opens it for editing. sName must also match the
            ' row before the edit, and sEdited the row after it.
            Check(f, sName)
            Click(f, "btnUpdate", fillEdit)
            Assert.Contains(Rows(f), Function(s) s.Contains(sEdited))
            Check(f, sEdited)
            ' fill is Nothing, so no input form is filled, and every message box of the delete,
            ' confirmation included, gets the default answer OK.
            lst = Click(f, "btnDelete", Nothing)
            Assert.Contains(lst, Function(s) s.Contains("削除しました"))
            Assert.DoesNotContain(Rows(f), Function(s) s.Contains(sEdited))
        Finally
            ' Closing in Finally means a failed assertion does not leave a list window open for
            ' the next test.
            f.Close()
        End Try
    End Sub

    ''' <summary>The list opens the category-1 master for a new row, and the saved row is listed.</summary>
    <Fact>
    Public Sub Bunrui1_SavedListedEditedDeleted()
        TestEnv.Init()
        ' Removes rows left by an earlier failed run, so the Contains and DoesNotContain checks
        ' only see this run's row.
        TestEnv.Sql("delete from tblBunrui1 where sData like 'j17%'")
        SaveEditDelete(0, "j17分類", Sub(d) C(Of TextBox)(d, "txtBunrui1Name").Text = "j17分類",
                       Sub(d) C(Of TextBox)(d, "txtBunrui1Name").Text = "j17分類改", "j17分類改")
    End Sub

    <Fact>
    Public Sub Daishi_SavedListedEditedDeleted()
        TestEnv.Init()
        TestEnv.Sql("delete from tblDaishi where sName like 'j17%'")
        SaveEditDelete(2, "j17台紙", Sub(d) C(Of TextBox)(d, "txtDaishiName").Text = "j17台紙",
                       Sub(d) C(Of TextBox)(d, "txtDaishiName").Text = "j17台紙改", "j17台紙改")
    End Sub

    <Fact>
    Public Sub SeisakuTanto_SavedListedEditedDeleted()
        TestEnv.Init()
        TestEnv.Sql("delete from tblSeisakuTanto where sData like 'j17%'")
        SaveEditDelete(4, "j17担当", Sub(d) C(Of TextBox)(d, "txtSeisakuTantoName").Text = "j17担当",
                       Sub(d) C(Of TextBox)(d, "txtSeisakuTantoName").Text = "j17担当改", "j17担当改")
    End Sub

    <Fact>
    Public Sub SendPrice_SavedListedEditedDeleted()
        TestEnv.Init()
        ' The keys are text here, so between compares them as strings. The fixed range covers the
        ' keys 170002 and 170003 that these tests use.
        TestEnv.Sql("delete from tblSendPrice where sOrgaID between '170000' and '179999'")
        ' The key 170002 is the text the row is found by. The edit changes the price from 1700 to
        ' 1717, and 1717 is then looked up as the edited row's text.
        SaveEditDelete(5, "170002", Sub(d)
                                        C(Of TextBox)(d, "txtOrgaID").Text = "170002"
                                        C(Of TextBox)(d, "txtPrice").Text = "1700"
                                    End Sub,
                       Sub(d) C(Of TextBox)(d, "txtPrice").Text = "1717", "1717")
    End Sub

    <Fact>
    Public Sub PriceTable_SavedListedEditedDeleted()
        TestEnv.Init()
        ' This table keys on a number, so the range is numeric. The edit changes the two-sided
        ' price from 200 to 271.
        TestEnv.Sql("delete from tblPriceTable where lMoskmNum between 170000 and 179999")
        SaveEditDelete(6, "170001", Sub(d)
                                        C(Of TextBox)(d, "txtMoskmNum").Text = "170001"
                                        C(Of TextBox)(d, "txtPriceKatamen").Text = "100"
                                        C(Of TextBox)(d, "txtPriceRyomen").Text = "200"
                                    End Sub,
                       Sub(d) C(Of TextBox)(d, "txtPriceRyomen").Text = "271", "271")
    End Sub

    <Fact>
    Public Sub Bunrui2_SavedListedEditedDeleted()
        TestEnv.Init()
        TestEnv.Sql("delete from tblBunrui2 where sData like 'j17%'")
        SaveEditDelete(1, "j17分類2", Sub(d)
                                        ' Picks the second category-1 entry. This needs at least
                                        ' two items in the combo, or setting the index throws an
                                        ' ArgumentOutOfRangeException.
                                        C(Of ComboBox)(d, "cbBun2Bunrui1").SelectedIndex = 1
                                        C(Of TextBox)(d, "txtBun2Name").Text = "j17分類2"
                                    End Sub,
                       Sub(d) C(Of TextBox)(d, "txtBun2Name").Text = "j17分類2改", "j17分類2改")
    End Sub

    <Fact>
    Public Sub Inyo_SavedListedEditedDeleted()
        TestEnv.Init()
        TestEnv.Sql("delete from tblInyo where sData like 'j17%'")
        SaveEditDelete(3, "j17inyo", Sub(d)
                                       ' Picks the first column entry for the phrase before the
                                       ' name is typed.
                                       C(Of ComboBox)(d, "cbColumn").SelectedIndex = 0
                                       C(Of TextBox)(d, "txtAddName").Text = "j17inyo"
                                   End Sub,
                       Sub(d) C(Of TextBox)(d, "txtAddName").Text = "j17inyo2", "j17inyo2")
    End Sub

    <Fact>
    Public Sub DuplicateKeys_AreRefused()
        TestEnv.Init()
        ' Clears the range first, so that the seeded 170003 rows are the only rows with that key.
        TestEnv.Sql("delete from tblSendPrice where sOrgaID between '170000' and '179999'")
        TestEnv.Sql("delete from tblPriceTable where lMoskmNum between 170000 and 179999")
        ' Seeds existing keys with known values: price 500 for SendPrice, and 1 and 2 for
        ' PriceTable. The new entries that follow reuse those keys with different values.
        TestEnv.Sql("insert into tblSendPrice (sOrgaID, lPrice) values ('170003', 500)")
        TestEnv.Sql("insert into tblPriceTable (lMoskmNum, lPriceKatamen, lPriceRyomen) values (170003, 1, 2)")
        Dim f As frmMasterList = OpenList(5)
        Try
            Dim lst As List(Of String) = Click(f, "btnNew", Sub(d)
                                                               C(Of TextBox)(d, "txtOrgaID").Text = "170003"
                                                               C(Of TextBox)(d, "txtPrice").Text = "900"
                                                           End Sub)
            ' The duplicate key has to raise a message containing 登録済.
            Assert.Contains(lst, Function(s) s.Contains("登録済"))
            ' Switches the same list window to PriceTable (position 6) instead of opening a new
            ' one.
            C(Of ListBox)(f, "lstMaster").SelectedIndex = 6
            lst = Click(f, "btnNew", Sub(d)
                                         C(Of TextBox)(d, "txtMoskmNum").Text = "170003"
                                         C(Of TextBox)(d, "txtPriceKatamen").Text = "9"
                                         C(Of TextBox)(d, "txtPriceRyomen").Text = "9"
                                     End Sub)
            Assert.Contains(lst, Function(s) s.Contains("登録済"))
            ' The listed row must still start with 170003|1|2, the seeded values, and not 9|9.
            ' This shows the refused save left the stored row unchanged.
            Assert.Contains(Rows(f), Function(s) s.StartsWith("170003|1|2"))
        Finally
            f.Close()
        End Try
    End Sub

    ''' <summary>Removes this test's entries (names starting "j17") from the font table file.</summary>
    Private Shared Sub FontCleanup()
        Dim sFile As String = gf_FileFolder_Get(C_FILE_FONT, True)
        ' Appending three tabs makes Split give at least three fields, so index 2 exists on any
        ' line. A line "A" becomes {"A", "", "", ""}, its field 2 is "", and the line is kept.
        ' Only lines whose third tab field starts with j17 are removed, and the file is rewritten.
        If File.Exists(sFile) Then File.WriteAllLines(sFile, File.ReadAllLines(sFile).Where(Function(s) Not (s & vbTab & vbTab & vbTab).Split(ControlChars.Tab)(2).StartsWith("j17")))
    End Sub

    <Fact>
    Public Sub Font_SavedListedEdited_DuplicateIDRefused()
        TestEnv.Init()
        ' Removes leftover j17 fonts first, because font ID 170 has to be free for the first save.
        FontCleanup()
        Dim f As frmMasterList = OpenList(7)
        Try
            ' Every fill uses font ID 170 and differs only in the name, so the second New is a
            ' duplicate-ID entry.
            Dim fill = Function(sName As String) New Action(Of Form)(Sub(d)
                                                                          C(Of TextBox)(d, "txtFontID").Text = "170"
                                                                          C(Of TextBox)(d, "txtFontName").Text = sName
                                                                          C(Of ComboBox)(d, "cbWindowsFont").Text = "IPAGothic"
                                                                      End Sub)
            Assert.Contains(Click(f, "btnNew", fill("j17和文")), Function(s) s.Contains("保存"))
            ' The displayed row starts with the ID, then the name, then the Windows font.
            Assert.Contains(Rows(f), Function(s) s.StartsWith("170|j17和文|IPAGothic"))
            ' The second entry reuses ID 170, and its refusal message has to contain "ID".
            Assert.Contains(Click(f, "btnNew", fill("j17和文2")), Function(s) s.Contains("ID"))
            Check(f, "j17和文")
            Click(f, "btnUpdate", Sub(d) C(Of TextBox)(d, "txtFontName").Text = "j17和文改")
            Assert.Contains(Rows(f), Function(s) s.StartsWith("170|j17和文改|IPAGothic"))
            ' The font master offers no delete, so the button is expected to be disabled while a
            ' row is ticked.
            Assert.False(C(Of Button)(f, "btnDelete").Enabled)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FontCombi_SavedListedEdited()
        TestEnv.Init()
        FontCleanup()
        Dim f As frmMasterList = OpenList(10)
        Try
            Click(f, "btnNew", Sub(d)
                                   C(Of TextBox)(d, "txtCombiName").Text = "j17組"
                                   C(Of ComboBox)(d, "cbFontWabun").SelectedIndex = 1
                                   C(Of ComboBox)(d, "cbFontObun").SelectedIndex = 1
                                   C(Of ComboBox)(d, "cbFontNum").SelectedIndex = 1
                               End Sub)
            ' The combi row shows the name followed by the three font cells. With index 1 chosen
            ' in each combo, each cell is expected to read 1.
            Assert.Contains(Rows(f), Function(s) s.Contains("|j17組|1|1|1"))
            Check(f, "j17組")
            Click(f, "btnUpdate", Sub(d) C(Of TextBox)(d, "txtCombiName").Text = "j17組改")
            Assert.Contains(Rows(f), Function(s) s.Contains("|j17組改|1|1|1"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FontRule_ListedAndDeletedWithItsRuleFile()
        TestEnv.Init()
        TestEnv.Sql("delete from tblFontRule where lRowNo between 170000 and 179999")
        TestEnv.Sql("delete from tblPattern where lID between 170000 and 179999")
        TestEnv.Sql("insert into tblPattern (lID, lPrintSide, sData, sFileName) values (170000, 0, 'j17pattern', 'j17.LOF')")
        ' Two rule rows for the same pattern and side, so the later count checks that the delete
        ' removed every row of the pattern and not just one.
        TestEnv.Sql("insert into tblFontRule (lRowNo, lPatternID, lPrintSide, sFileName, lRuleNo) values (170000, 170000, 0, 'j17.LOF', 0), (170001, 170000, 0, 'j17.LOF', 0)")
        ' ルールファイル名は rule\パターンID_面_パターンファイル名.rle
        Dim sRule As String = gf_FontRule_GetFileName(170000, 0, "j17.LOF")
        ' The extension of j17.LOF is dropped from the name. Pattern 170000, side 0 and j17.LOF
        ' give rule\170000_0_j17.rle.
        Assert.EndsWith("rule\170000_0_j17.rle", sRule)
        ' The rule folder may not exist yet, and WriteAllText does not create missing folders.
        gf_Folder_Create(gf_FileFolder_Get("rule\", False))
        File.WriteAllText(sRule, "1")
        ' The rule file of pattern 1170000, whose name ends the same way, is kept.
        Dim sOther As String = gf_FontRule_GetFileName(1170000, 0, "j17.LOF")
        File.WriteAllText(sOther, "1")
        Dim f As frmMasterList = OpenList(11)
        Try
            Assert.Contains(Rows(f), Function(s) s.Contains("j17pattern"))
            Check(f, "j17pattern")
            Assert.Contains(Click(f, "btnDelete", Nothing), Function(s) s.Contains("削除しました"))
            Assert.False(File.Exists(sRule))
            Assert.True(File.Exists(sOther))
            Dim cRule As New clsDataTable("tblFontRule", Nothing)
            ' Both seeded rule rows are gone after the one list delete.
            Assert.Equal(0, cRule.DBSelectCount("lPatternID=170000"))
        Finally
            f.Close()
            ' sOther is created outside the database, so it is removed even when an assertion
            ' fails.
            File.Delete(sOther)
        End Try
    End Sub

    ''' <summary>
    ''' Presses sButton on the master list and runs stepDo in the rule editor it opens, then closes it. Each row
    ''' dialog the step opens gets fillRow, then its Save button; message boxes are answered OK.
    ''' </summary>
    Private Shared Function RuleEditor(f As Form, sButton As String, stepDo As Action(Of Form), Optional fillRow As Action(Of Form) = Nothing) As List(Of String)
        Dim lstSeen As New List(Of String)
        Using w As New DialogWatcher(Function(d)
                                         ' A row dialog that turns up outside stepDo is claimed
                                         ' and left alone. Row dialogs are filled only inside the
                                         ' step below.
                                         If TypeOf d Is frmMasterInputFontRuleInput Then Return True
                                         ' Any other window, such as a refusal message box, goes
                                         ' back to the watcher. This is how the JTF refusal is
                                         ' recorded without the editor ever opening.
                                         If Not TypeOf d Is frmMasterInputFontRule Then Return False
                                         Using w2 As New DialogWatcher(Function(x)
                                                                           ' Inside the step, the editor itself is claimed.
                                                                           ' Message boxes return False and get the default OK.
                                                                           ' Each row dialog is filled with fillRow and saved.
                                                                           If Not TypeOf x Is frmMasterInputFontRuleInput Then Return x Is d
                                                                           ' fillRow is only called when a row dialog opens, so
                                                                           ' steps that only delete can leave it out.
                                                                           fillRow(x)
                                                                           C(Of Button)(x, "btnSave").PerformClick()
                                                                           Return True
                                                                       End Function)
                                             ' stepDo runs while the editor is open. Passing
                                             ' Nothing is only possible when the editor never
                                             ' opens, as in the JTF case, because otherwise this
                                             ' call throws.
                                             stepDo(d)
                                             lstSeen.AddRange(w2.Seen)
                                         End Using
                                         ' The editor is closed after the step, so the list's
                                         ' button handler returns and its list refreshes.
                                         d.Close()
                                         Return True
                                     End Function)
            C(Of Button)(f, sButton).PerformClick()
            lstSeen.InsertRange(0, w.Seen)
        End Using
        Return lstSeen
    End Function

    ''' <summary>
    ''' A rule made, edited and deleted through the list's rule editor; the list counts it, and a
    ''' previewed card whose company name reaches the rule's byte count gets the rule's size in its work LOF.
    ''' </summary>
    <Fact>
    Public Sub FontRule_MadeEditedDeletedThroughTheList_TheTypesetCardTakesIt()
        ' Seeds the order data that the preview below reads, including the j13 patterns and the
        ' order with ID C_ID2.
        OrderEntryTests.Seed()
        TestEnv.Sql("delete from tblFontRule where lPatternID = 130001")
        Dim sRule As String = gf_FontRule_GetFileName(130001, 0, "j13.lof")
        ' Starts with no rule file, so the file checks below only see what the editor writes.
        File.Delete(sRule)
        ' 会社名の項目（和文 9mm）を持つレイアウト（NAME の行は sample.lof と同じく 1 桁目から）。受注 130002 の会社名 j13商事 は 7 バイト
        File.AppendAllText(TestEnv.BinDir & "pattern/j13.lof", "<ITEMDEF" & vbCrLf & "NAME=d_kaisha" & vbCrLf & vbTab & "TYPE=TEXT" & vbCrLf & vbTab & vbTab & "CSIZE  = 9.00" & vbCrLf & vbTab & "MAXLNO=1" & vbCrLf & ">" & vbCrLf)
        ' This is the work LOF the preview writes for the order. The later checks expect it to
        ' exist only when a rule applies.
        Dim sWork As String = TestEnv.BinDir & "work/j13@FR" & OrderEntryTests.C_ID2 & "_0.LOF"
        Dim preview = Function() As String
                          ' Deleting first keeps a file from an earlier preview from satisfying
                          ' the next check.
                          File.Delete(sWork)
                          Dim gl As frmGenkoList = OrderEntryTests.OpenList()
                          Using w As New DialogWatcher()
                              PreviewTests.OpenPreview(gl, OrderEntryTests.C_ID2).Close()
                          End Using
                          OrderEntryTests.CloseList(gl)
                          ' An empty string stands for "no work file was written".
                          Return If(File.Exists(sWork), File.ReadAllText(sWork), "")
                      End Function
        Dim lstRule As New List(Of String)
        Dim f As frmMasterList = OpenList(11)
        Try
            ' JTF のパターンは断られる
            Check(f, "j13自動")
            ' Exactly one window is expected, the JTF refusal message. No editor may appear, which
            ' is why no step is passed.
            Assert.Equal({"MessageBoxForm:" & BizCardPro.My.Resources.Resources.Msg_E_FontRule_JTF}, RuleEditor(f, "btnUpdate", Nothing))
            ' Clears every tick, because Check only adds ticks and the JTF pattern would otherwise
            ' stay selected alongside j13おもて.
            Grid(f).Rows.Cast(Of DataGridViewRow).ToList().ForEach(Sub(r) r.Cells(0).Value = False)
            ' ルール１・会社名：6 バイト以上なら和文 7.5mm
            Check(f, "j13おもて")
            Dim lst As List(Of String) = RuleEditor(f, "btnNew", Sub(d)
                                                                    Dim cb As ComboBox = C(Of ComboBox)(d, "cbColumn")
                                                                    ' Finds the combo item whose Key is d_kaisha. If it
                                                                    ' were missing, FindIndex would return -1, and
                                                                    ' setting SelectedIndex to -1 leaves nothing
                                                                    ' selected.
                                                                    cb.SelectedIndex = cb.Items.Cast(Of KeyValuePair(Of String, String)).ToList().FindIndex(Function(k) k.Key = "d_kaisha")
                                                                    C(Of Button)(d, "btnNew").PerformClick()
                                                                    ' The editor's own grid is read right after the row
                                                                    ' is saved, while the editor is still open.
                                                                    lstRule.AddRange(Rows(d))
                                                                End Sub,
                                                    Sub(x)
                                                        C(Of TextBox)(x, "txtRuleByte").Text = "6"
                                                        For Each sName As String In {"txtWabunSize", "txtObunSize", "txtNumSize"}
                                                            C(Of TextBox)(x, sName).Text = "7.5"
                                                        Next
                                                        For Each sName As String In {"txtWabunBaseLine", "txtObunBaseLine", "txtNumBaseLine", "txtCharSpace"}
                                                            C(Of TextBox)(x, sName).Text = "0"
                                                        Next
                                                    End Sub)
            Assert.Contains(lst, Function(s) s.Contains("保存"))
            ' Exactly one rule row is expected: the rule name, the company-name column title, 6
            ' bytes, no deform, then the baselines and the 7.5 sizes.
            Assert.Equal({"ルール１|" & BizCardPro.My.Resources.Resources.Column_Name_KaisyaNm & "|6|変形なし|0|0|7.5|0|7.5|0|7.5|0"}, lstRule)
            ' The list marks a pattern that has rules with あり.
            Assert.Contains(Rows(f), Function(s) s.Contains("j13おもて") AndAlso s.Contains("|あり|"))
            ' The file holds the same twelve values as the grid row. Where the grid shows the rule
            ' name, the column title and 変形なし, the file holds 0, d_kaisha and 0.
            Assert.Equal({"0,d_kaisha,6,0,0,0,7.5,0,7.5,0,7.5,0"}, File.ReadAllLines(sRule))
            ' The 7-byte name reaches the 6-byte rule, so the work LOF carries the rule's 7.5 size
            ' in place of 9.00.
            Assert.Contains(vbTab & vbTab & "CSIZE  = 7.50", preview())
            ' 12 バイトに変えると 7 バイトの会社名は元のまま
            Check(f, "j13おもて")
            RuleEditor(f, "btnUpdate", Sub(d)
                                           ' Ticks the only rule row so that the editor's Update
                                           ' opens it.
                                           Grid(d).Rows(0).Cells(0).Value = True
                                           C(Of Button)(d, "btnUpdate").PerformClick()
                                       End Sub, Sub(x) C(Of TextBox)(x, "txtRuleByte").Text = "12")
            Assert.StartsWith("0,d_kaisha,12,", File.ReadAllText(sRule))
            ' With 12 bytes the rule no longer applies to the 7-byte name, and no work LOF is
            ' written.
            Assert.Equal("", preview())
            ' 行を削除するとルールファイルも無くなり、一覧の件数も消える
            Check(f, "j13おもて")
            lst = RuleEditor(f, "btnUpdate", Sub(d)
                                                 Grid(d).Rows(0).Cells(0).Value = True
                                                 C(Of Button)(d, "btnDelete").PerformClick()
                                                 ' Reads the editor grid after the delete, while the
                                                 ' editor is still open.
                                                 lstRule = Rows(d)
                                             End Sub)
            Assert.Contains(lst, Function(s) s.Contains("削除しました"))
            Assert.Empty(lstRule)
            Assert.False(File.Exists(sRule))
            ' With its only rule gone, the pattern's row no longer carries あり.
            Assert.DoesNotContain(Rows(f), Function(s) s.Contains("j13おもて") AndAlso s.Contains("あり"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FontRuleInput_ChecksTheRuleLengthAndTheDeformRate()
        TestEnv.Init()
        ' The dialog's values are set before Show. _iHenkei = 1 turns deform on, and the rule
        ' length starts at 0, so each of the saves below can fail on a different check.
        Dim d As New frmMasterInputFontRuleInput With {._sByte = "0", ._sWabunSize = "9", ._sWabunBaseLine = "0", ._sObunSize = "9", ._sObunBaseLine = "0", ._sNumSize = "9", ._sNumBaseLine = "0", ._iHenkei = 1, ._sCharSpace = "0"}
        d.Show()
        Dim lstSeen As New List(Of String)
        Using w As New DialogWatcher()
            C(Of TextBox)(d, "txtHenkei").Text = ""
            ' The first save fails on the empty deform rate.
            C(Of Button)(d, "btnSave").PerformClick()
            C(Of TextBox)(d, "txtHenkei").Text = "80"
            ' The second save has a rate of 80 but still fails on the 0-byte rule length.
            C(Of Button)(d, "btnSave").PerformClick()
            C(Of TextBox)(d, "txtRuleByte").Text = "12"
            ' The third save has 12 bytes and 80, and it is accepted.
            C(Of Button)(d, "btnSave").PerformClick()
            lstSeen.AddRange(w.Seen)
        End Using
        ' 変形ありで変形率が空、次にルール適用バイト数 0 が拒否される
        Assert.Equal(2, lstSeen.Count)
        Assert.Contains("sHenkei", lstSeen(0))
        Assert.Contains(BizCardPro.My.Resources.Resources.Msg_E_FontRule_RuleLengthFail, lstSeen(1))
        ' The accepted save sets _bOK and stores the typed values in the dialog's fields.
        Assert.True(d._bOK)
        Assert.Equal("12", d._sByte)
        Assert.Equal(80, d._sHenkeiRate)
    End Sub

    <Fact>
    Public Sub Jidori_SavedListedEditedDeleted()
        TestEnv.Init()
        Dim sFile As String = gf_FileFolder_Get("NamePtrn.dat", False)
        ' Loads the name-pattern file into the shared arJidoriPtnList, removes leftover j17
        ' patterns and writes the file back, so the new pattern is not a duplicate.
        gf_Jidori_Open(sFile, arJidoriPtnList)
        arJidoriPtnList.RemoveAll(Function(p) p._sName.StartsWith("j17"))
        gf_Jidori_Save(arJidoriPtnList, sFile)
        Dim sGap As String = ""
        SaveEditDelete(12, "j17字取", Sub(d)
                                        C(Of TextBox)(d, "txtJidoriName").Text = "j17字取"
                                        C(Of RadioButton)(d, "rbPercent").PerformClick()
                                        ' Sets the gap in column 2, row 1 of the pattern grid, in
                                        ' percent mode, to 150.
                                        C(Of DataGridView)(d, "dgvJidori").Item(2, 1).Value = "150"
                                    End Sub,
                       Sub(d)
                           ' Reads the gap as the edit form shows it. This value can only be 150
                           ' if the save wrote it and the edit form read it back.
                           sGap = C(Of DataGridView)(d, "dgvJidori").Item(2, 1).Value
                           C(Of TextBox)(d, "txtJidoriName").Text = "j17字取改"
                       End Sub, "j17字取改")
        ' 姓1名2 の間隔は保存したファイルから読み戻される
        Assert.Equal("150", sGap)
    End Sub

    <Fact>
    Public Sub Mentsuke_SavedListedEditedDeleted_WithPreview()
        TestEnv.Init()
        TestEnv.Sql("delete from tblMentsuke where sData like 'j17%'")
        Dim sImage As String = Nothing
        Dim lstPreview As New List(Of String)
        Dim f As frmMasterList = OpenList(13)
        Try
            ' 21面・横（面付ID 21Yoko01）を新規登録し、保存前にプレビューする
            Click(f, "btnNew", Sub(d)
                                   Dim cb As ComboBox = C(Of ComboBox)(d, "cbMentsuke")
                                   ' Chooses the first layout whose text contains 21面.
                                   cb.SelectedIndex = cb.Items.Cast(Of Object).ToList().FindIndex(Function(o) o.ToString().Contains("21面"))
                                   C(Of TextBox)(d, "txtMentsukeName").Text = "j17面付"
                                   ' Runs the preview inside the input form, before its Save. Its
                                   ' windows are kept apart from the Click list, so any message
                                   ' box from the preview can be checked on its own.
                                   Using w As New DialogWatcher()
                                       C(Of Button)(d, "btnPreviewMentsuke").PerformClick()
                                       Application.DoEvents()
                                       lstPreview.AddRange(w.Seen)
                                   End Using
                                   ' The path the preview loaded into the picture box. The check
                                   ' below requires that file to exist.
                                   sImage = C(Of PictureBox)(d, "picMentsuke").ImageLocation
                               End Sub)
            ' プレビューはエラーなく JPG（PDFToJPG）をピクチャボックスに読み込む
            Assert.DoesNotContain(lstPreview, Function(s) s.StartsWith("MessageBoxForm"))
            Assert.True(File.Exists(sImage), sImage)
            Assert.Contains(Rows(f), Function(s) s.StartsWith("21Yoko01|j17面付|"))
            ' 編集は出力面付と面付設定のみ（1/21 を出力しない、横のドブ 3mm）
            Check(f, "j17面付")
            Click(f, "btnUpdate", Sub(d)
                                      ' Unchecks the first output item, and the next line sets the
                                      ' horizontal gutter to 3 mm.
                                      C(Of CheckedListBox)(d, "clstBox").SetItemChecked(0, False)
                                      C(Of TextBox)(d, "txtDobuYoko1").Text = "3"
                                  End Sub)
            Dim cMen As New clsDataTable("tblMentsuke", Nothing)
            ' After the edit, one row of the layout has lMaxCnt 1 and is not output, and three
            ' rows have lOutput = 1.
            Assert.Equal(1, cMen.DBSelectCount("sMentsukeID='21Yoko01' and lMaxCnt=1 and lOutput=0"))
            Assert.Equal(3, cMen.DBSelectCount("sMentsukeID='21Yoko01' and lOutput=1"))
            ' clsMentsukeList が書いた MenPtrn.dat を読み戻す
            Dim cList As New clsMentsukeList
            ' Reads back the layout file written by the save, not the in-memory list.
            Assert.True(cList.FileLoad(gf_FileFolder_Get("MenPtrn.dat", False)))
            Dim cBlock As clsMentsukeBlock = cList.FindBlock("21Yoko01")
            ' The block for 21Yoko01 has the gutter 3,0, three sheets across, and a paper width of
            ' 297.
            Assert.Equal("3,0", cBlock._sDobuX)
            Assert.Equal(3, cBlock._iTanmen_XNum)
            Assert.Equal(297, cBlock._iPaperSize_X)
            Check(f, "j17面付")
            Assert.Contains(Click(f, "btnDelete", Nothing), Function(s) s.Contains("削除しました"))
            Assert.Equal(0, cMen.DBSelectCount("sMentsukeID='21Yoko01'"))
        Finally
            f.Close()
        End Try
        ' 閉じた面付画面の Graphics の破棄（Mono の GDI+）でプロセスが落ちないこと
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    <Fact>
    Public Sub Pattern_SavedListedEditedDeleted_DuplicateRefused()
        TestEnv.Init()
        TestEnv.Sql("delete from tblPattern where lID between 170000 and 179999")
        Dim sLof As String = Path.Combine(TestEnv.BinDir, "pattern", "j17.lof")
        ' Copies the sample layout as j17.lof (overwriting any earlier copy), so the file picker
        ' has a file to choose.
        File.Copy(Path.Combine(TestEnv.BinDir, "pattern", "sample.lof"), sLof, True)
        Dim fill = Function(sName As String) New Action(Of Form)(Sub(d)
                                                                      C(Of TextBox)(d, "txtPatternID").Text = "170001"
                                                                      C(Of ComboBox)(d, "cbPatternBunrui1").SelectedIndex = 1
                                                                      ' 参照: Mono's file dialog gives the path with "/"
                                                                      Using w As New DialogWatcher(Function(x) TestEnv.AnswerFileDialog(x, sLof))
                                                                          C(Of Button)(d, "btnRefPattern").PerformClick()
                                                                      End Using
                                                                      Assert.Equal("j17.lof", C(Of TextBox)(d, "txtPatternFileName").Text)
                                                                      C(Of TextBox)(d, "txtPatternName").Text = sName
                                                                  End Sub)
        Dim f As frmMasterList = OpenList(14)
        Try
            ' 新規DTF（デザイナ）はエラーなく起動する
            Dim lstDTF As New List(Of String)
            Assert.Contains(Click(f, "btnNew", Sub(d)
                                                   fill("j17パターン")(d)
                                                   ' Claims only the input form itself. The windows the
                                                   ' designer button opens are answered by the watcher,
                                                   ' and any message box among them is recorded as a
                                                   ' failure.
                                                   Using w As New DialogWatcher(Function(x) x Is d)
                                                       C(Of Button)(d, "btnNewDTF").PerformClick()
                                                       lstDTF.AddRange(w.Seen.Where(Function(s) s.StartsWith("MessageBoxForm")))
                                                   End Using
                                               End Sub), Function(s) s.Contains("保存"))
            Assert.Empty(lstDTF)
            Assert.Contains(Rows(f), Function(s) s.Contains("j17パターン"))
            ' パターン名で検索した一覧
            Using w As New DialogWatcher(Function(d)
                                             ' Clears the search form before typing, so conditions
                                             ' from an earlier search do not narrow the result.
                                             C(Of Button)(d, "btnAllClear").PerformClick()
                                             C(Of TextBox)(d, "txtPatternName").Text = "j17"
                                             C(Of Button)(d, "btnSearch").PerformClick()
                                             Return True
                                         End Function)
                C(Of Button)(f, "btnSearch").PerformClick()
            End Using
            ' Only one pattern name starts with j17 once the range is cleared, so the search
            ' leaves one row.
            Assert.Single(Rows(f))
            ' パターンIDの一部で検索した一覧（数値の列に like）
            Using w As New DialogWatcher(Function(d)
                                             C(Of Button)(d, "btnAllClear").PerformClick()
                                             ' 70001 is part of the ID 170001. Finding it shows
                                             ' the search matches on part of a numeric ID.
                                             C(Of TextBox)(d, "txtPatternID").Text = "70001"
                                             C(Of Button)(d, "btnSearch").PerformClick()
                                             Return True
                                         End Function)
                C(Of Button)(f, "btnSearch").PerformClick()
            End Using
            Assert.Contains("j17パターン", Assert.Single(Rows(f)))
            ' Reuses ID 170001 under another name. The refusal message may contain either 既に or
            ' 登録済.
            Dim lst As List(Of String) = Click(f, "btnNew", fill("j17重複"))
            Assert.Contains(lst, Function(s) s.Contains("既に") OrElse s.Contains("登録済"))
            Check(f, "j17パターン")
            Click(f, "btnUpdate", Sub(d) C(Of TextBox)(d, "txtPatternName").Text = "j17パターン改")
            Assert.Contains(Rows(f), Function(s) s.Contains("j17パターン改"))
            Check(f, "j17パターン改")
            Assert.Contains(Click(f, "btnDelete", Nothing), Function(s) s.Contains("削除しました"))
            ' This substring check also covers j17パターン改.
            Assert.DoesNotContain(Rows(f), Function(s) s.Contains("j17パターン"))
        Finally
            f.Close()
        End Try
    End Sub

    ''' <summary>Answers Mono's OpenFileDialog form: types the file name and clicks its open button.</summary>
    Private Shared Function PickFile(d As Form, sFile As String) As Boolean
        ' Returning False for forms without an AcceptButton, and for message boxes, leaves those
        ' to the watcher's default answer.
        If d.AcceptButton Is Nothing OrElse d.GetType().Name = "MessageBoxForm" Then Return False
        ' Types the path into every editable combo of the file dialog, because the file-name box
        ' is one of them.
        For Each cb As ComboBox In GetAllControls(d).OfType(Of ComboBox)().Where(Function(x) x.DropDownStyle = ComboBoxStyle.DropDown)
            cb.Text = sFile
        Next
        d.AcceptButton.PerformClick()
        Return True
    End Function

    <Fact>
    Public Sub Gaiji_RegisteredFromCSV_Replaced_Searched_Deleted()
        TestEnv.Init()
        TestEnv.Sql("delete from tblGaiji where sYomi like 'j17%'")
        Dim sCSV As String = Path.Combine(Path.GetTempPath(), "j17gaiji.csv")
        Dim f As frmMasterList = OpenList(15)
        Try
            For Each sYomi As String In {"j17たかし", "j17たかし2"}
                ' Both imports use type 1 and display ID j17G1 and differ only in the reading, so
                ' the second import replaces the first.
                File.WriteAllLines(sCSV, {"lGaijiType,sFontCode,sConvFontCode,sOyamoji,sYomi,lKakuNum", "1,F040,j17G1,高," & sYomi & ",10"}, Text.Encoding.UTF8)
                Dim lst As New List(Of String)
                ' The file dialog opened by New gets the CSV path. The import's message boxes
                ' return False, and the watcher answers them.
                Using w As New DialogWatcher(Function(d) PickFile(d, sCSV))
                    C(Of Button)(f, "btnNew").PerformClick()
                    lst.AddRange(w.Seen)
                End Using
                Assert.Contains(lst, Function(s) s.Contains("取込が完了"))
            Next
            ' 同じ表示ID・種別の外字は置き換えられる
            Assert.Single(Rows(f).Where(Function(s) s.Contains("j17G1")))
            ' 読みで検索した一覧
            Using w As New DialogWatcher(Function(d)
                                             C(Of Button)(d, "btnAllClear").PerformClick()
                                             C(Of TextBox)(d, "txtYomi").Text = "j17"
                                             C(Of Button)(d, "btnSearch").PerformClick()
                                             Return True
                                         End Function)
                C(Of Button)(f, "btnSearch").PerformClick()
            End Using
            ' The fourth displayed cell is the reading. Only the second import's reading j17たかし2
            ' remains.
            Assert.Equal({"j17たかし2"}, Rows(f).Select(Function(s) s.Split("|"c)(3)).ToArray())
            ' 編集は外字一覧（同じ種別・親字）を開く。表示IDが1文字の外字もそこに出る
            TestEnv.Sql("insert into tblGaiji (lID, lGaijiType, sFontCode, sConvFontCode, sOyamoji, sYomi) values (179999, 1, 'F041', 'G', '高', 'j17ぐ')")
            Dim lstGaiji As New List(Of String)
            Check(f, "j17G1")
            ' Returns False for every window and answers Cancel, so the glyph list is read and
            ' then dismissed without changes.
            Using w As New DialogWatcher(Function(d)
                                             lstGaiji.AddRange(Rows(d))
                                             Return False
                                         End Function, DialogResult.Cancel)
                C(Of Button)(f, "btnUpdate").PerformClick()
            End Using
            Assert.Contains(lstGaiji, Function(s) s.Contains("j17たかし2"))
            Assert.Contains(lstGaiji, Function(s) s.Contains("j17ぐ"))
            ' The extra row is removed before the delete, so the filtered list ends up empty.
            TestEnv.Sql("delete from tblGaiji where lID=179999")
            Check(f, "j17G1")
            Assert.Contains(Click(f, "btnDelete", Nothing), Function(s) s.Contains("削除しました"))
            ' The list is still filtered on the reading j17, and its only match has been deleted.
            Assert.Empty(Rows(f))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MainWindow_MasterButton_OpensTheMasterList()
        TestEnv.Init()
        Dim g As New frmGenkoList
        g.Show()
        Application.DoEvents()
        Dim lstMasters As New List(Of String)
        Using w As New DialogWatcher(Function(d)
                                         ' Records the master names from the opened list.
                                         ' Returning False leaves the window to the watcher.
                                         If TypeOf d Is frmMasterList Then lstMasters.AddRange(C(Of ListBox)(d, "lstMaster").Items.Cast(Of Object).Select(Function(o) o.ToString()))
                                         Return False
                                     End Function)
            C(Of Button)(g, "btnMaster").PerformClick()
            Assert.Contains(w.Seen, Function(s) s.StartsWith("frmMasterList:"))
        End Using
        ' Any dialog raised while the main window closes is handled by this watcher.
        Using w As New DialogWatcher()
            g.Close()
        End Using
        ' The main window's list offers 16 masters, and one of them contains 面付.
        Assert.Equal(16, lstMasters.Count)
        Assert.Contains(lstMasters, Function(s) s.Contains("面付"))
    End Sub

    ''' <summary>A master form fills its controls from a row and reports an empty required field.</summary>
    <Fact>
    Public Sub Bunrui1Input_FillsFromTheRow_ReportsAnEmptyRequiredField()
        TestEnv.Init()
        TestEnv.Sql("delete from tblBunrui1 where lID between 170 and 179 or sData like 'j17%'")
        TestEnv.Sql("insert into tblBunrui1 (lID, sData, lFontMode, lGaijiFontID, sGaijiCode) values (170, 'j17分類X', 1, 7, '0')")
        ' The form is opened on a where clause for the seeded row.
        Dim d As New frmMasterInputBunrui1("lID=170", True)
        Try
            d.Show()
            Assert.Equal("j17分類X", C(Of TextBox)(d, "txtBunrui1Name").Text)
            ' The gaiji type box shows the row's lGaijiFontID, which is 7.
            Assert.Equal("7", C(Of TextBox)(d, "txtGaijiType").Text)
            Dim sMsg As String = ""
            ' The filled form passes validation. Emptying the name must then fail it with a
            ' message that names the field.
            Assert.False(d.ExistInputErrorAllControl(sMsg))
            C(Of TextBox)(d, "txtBunrui1Name").Text = ""
            Assert.True(d.ExistInputErrorAllControl(sMsg))
            Assert.Contains("分類１名", sMsg)
        Finally
            d.Close()
            ' The seeded row is removed even when an assertion fails.
            TestEnv.Sql("delete from tblBunrui1 where lID = 170")
        End Try
    End Sub

    ''' <summary>A font saved through SaveFontItem reads back through FontTableOpen; a name used by another ID is refused.</summary>
    <Fact>
    Public Sub SaveFontItem_ReadsBackThroughFontTableOpen()
        TestEnv.Init()
        FontCleanup()
        Dim sFile As String = gf_FileFolder_Get(C_FILE_FONT, False)
        FontTableOpen(sFile)
        ' Font 171 with a Windows font and lRsv 2, saved under kind 1 (the first argument of
        ' SaveFontItem and GetFontItem). A return of 1 means saved.
        Dim t As New DTCTBL2.FontTbl.tFontTbl With {.lID = 171, .sName = "j17欧文", .sWinFont = "IPAGothic", .lRsv = 2}
        Assert.Equal(1, SaveFontItem(t, 1, False))
        Dim tSame As New DTCTBL2.FontTbl.tFontTbl With {.lID = 172, .sName = "j17欧文"}
        ' A second ID with the same name returns 0, and no font is written.
        Assert.Equal(0, SaveFontItem(tSame, 1, False))
        ' Swaps in an empty table before reopening, so the reads below come from the file and not
        ' from the table filled by the save.
        ft2 = New DTCTBL2.FontTbl
        Assert.True(FontTableOpen(sFile))
        Dim tRead As New DTCTBL2.FontTbl.tFontTbl
        Assert.Equal(1, ft2.GetFontItem(1, 171, tRead))
        Assert.Equal("j17欧文", tRead.sName)
        Assert.Equal("IPAGothic", tRead.sWinFont)
        Assert.Equal(2L, tRead.lRsv)
        ' 172 was refused, so it is not found after the reload.
        Assert.Equal(0, ft2.GetFontItem(1, 172, tRead))
        FontCleanup()
    End Sub

    ''' <summary>The Associa list shows an order found through its search.</summary>
    <Fact>
    Public Sub GenkoListAssocia_ListsAnOrderFoundBySearch()
        TestEnv.Init()
        ' Clears the range in both tables, so the seeded order is the only one the search can
        ' find.
        TestEnv.Sql("delete from tblDaicho where lGenkoID between 170000 and 179999")
        TestEnv.Sql("delete from tblMoskm where lMoskmID between 170000 and 179999")
        TestEnv.Sql("insert into tblMoskm (lMoskmID, lGenkoID, lPrintSide, lMoskmNum, sMoskmKaisyaNm, sOrderNo) values (170001, 170001, 0, 100, 'j17社', 'J17-0001')")
        ' Seeds the matching ledger row with the import date and order number that the search
        ' below uses.
        TestEnv.Sql("insert into tblDaicho (lGenkoID, lPrintSide, sOrderNo, dImportDate) values (170001, 0, 'J17-0001', '2017-01-17 10:00')")
        Dim f As New frmGenkoList_Associa
        Try
            f.Show()
            ' The list starts with no rows, so the single row later can only come from the search.
            Assert.Empty(Rows(f))
            Using w As New DialogWatcher(Function(d)
                                             If Not TypeOf d Is frmSearch_Lordara Then Return False
                                             ' From and To are the same day as the seeded import
                                             ' date, and the order number narrows the result to
                                             ' one order.
                                             C(Of TextBox)(d, "txtDateFrom1").Text = "2017/01/17"
                                             C(Of TextBox)(d, "txtDateTo1").Text = "2017/01/17"
                                             C(Of TextBox)(d, "txtOrderNo").Text = "J17-0001"
                                             C(Of Button)(d, "btnSearch").PerformClick()
                                             Return True
                                         End Function)
                C(Of Button)(f, "btnSearch").PerformClick()
            End Using
            Assert.Single(Rows(f))
            Assert.Contains("j17社", Rows(f)(0))
        Finally
            ' 通常一覧へ戻る（閉じるとアプリケーション終了の確認になる）
            C(Of Button)(f, "btnGenkoListNormal").PerformClick()
            ' The seeded rows are removed even when an assertion fails.
            TestEnv.Sql("delete from tblDaicho where lGenkoID between 170000 and 179999")
            TestEnv.Sql("delete from tblMoskm where lMoskmID between 170000 and 179999")
        End Try
    End Sub

End Class
