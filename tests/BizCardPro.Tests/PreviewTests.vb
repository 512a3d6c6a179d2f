''' <summary>
''' The card preview (frmPreviewJPG through the engine stand-in, UtfToPdf and PDFToJPG.exe)
''' opened from the main window, stepping through the listed orders, and its font/image check and
''' layout edit. Rows and layouts come from OrderEntryTests.Seed (IDs 130000–139999).
''' </summary>
Public Class PreviewTests

    ''' <summary>
    ''' Selects only the row of lID in the main list and clicks Preview. Single() throws when no
    ''' preview window is open or when more than one is, so every earlier preview must already be
    ''' closed.
    ''' </summary>
    Friend Shared Function OpenPreview(gl As frmGenkoList, lID As Long) As frmPreviewJPG
        Dim dgv As DataGridView = OrderEntryTests.Ctl(Of AecDataGridView)(gl, "dgvList")
        dgv.ClearSelection()
        OrderEntryTests.ListRow(gl, lID).Selected = True
        OrderEntryTests.Ctl(Of Button)(gl, "btnPreview").PerformClick()
        Return Application.OpenForms.OfType(Of frmPreviewJPG)().Single()
    End Function

    ''' <summary>
    ''' Opens the preview of a two-sided order, then steps with Next and checks that the new window
    ''' shows the list's next row. It also checks that Preview does nothing when no row is selected.
    ''' </summary>
    <Fact>
    Public Sub J39_Preview_ShowsFrontAndBack_AndStepsThroughTheListedOrders()
        OrderEntryTests.Seed()
        Dim gl As frmGenkoList = OrderEntryTests.OpenList()
        ' Everything shown while the watcher is active goes into w.Seen. The Assert.Empty further
        ' down proves that neither opening nor stepping raised a message.
        Using w As New DialogWatcher()
            Dim fp As frmPreviewJPG = OpenPreview(gl, OrderEntryTests.C_ID1)
            Assert.Equal(CStr(OrderEntryTests.C_ID1), fp.txtDataNo.Text)
            Assert.NotNull(fp.pic_omote.Image)
            Assert.NotNull(fp.pic_ura.Image)                       '両面：うらも表示
            Assert.EndsWith("j13.lof", fp.lblOmotePattern.Text)
            ' The back side is typeset into utf/PreviewUra.utf and rendered to work/PreviewUra.jpg
            ' under the bin folder, so both files are checked.
            Assert.True(IO.File.Exists(TestEnv.BinDir & "work/PreviewUra.jpg"))
            Dim sUtf As String = IO.File.ReadAllText(TestEnv.BinDir & "utf/PreviewUra.utf")
            Assert.Contains("Yamada", sUtf)                         'うら面のデータから組版
            ' _iIndex is the row position in the main list. Next is expected to open a new window,
            ' not reuse this one, whose index is one higher and whose data number sits at that
            ' list row.
            Dim iNext As Integer = fp._iIndex + 1
            fp.btnNext.PerformClick()
            Dim fNext As frmPreviewJPG = Application.OpenForms.OfType(Of frmPreviewJPG)().Single()
            Assert.NotSame(fp, fNext)
            Assert.Equal(iNext, fNext._iIndex)
            Assert.Equal(OrderEntryTests.ListRow(gl, CLng(fNext.txtDataNo.Text)).Index, iNext)
            Assert.NotNull(fNext.pic_omote.Image)
            fNext.Close()
            Assert.Empty(w.Seen)
            ' With no row selected the button opens nothing.
            OrderEntryTests.Ctl(Of AecDataGridView)(gl, "dgvList").ClearSelection()
            OrderEntryTests.Ctl(Of Button)(gl, "btnPreview").PerformClick()
            ' With the selection cleared beforehand, the click must leave no preview window open.
            Assert.Empty(Application.OpenForms.OfType(Of frmPreviewJPG)())
        End Using
        OrderEntryTests.CloseList(gl)
    End Sub

    ''' <summary>
    ''' Previews a one-sided order, runs its front-side check and its layout edit, and checks the
    ''' single message raised along with the designer launch line written to the log.
    ''' </summary>
    <Fact>
    Public Sub J40_PreviewCheckListsFontsAndImages_AndEditOpensTheDesigner()
        OrderEntryTests.Seed()
        Dim gl As frmGenkoList = OrderEntryTests.OpenList()
        ' Records the log length now, so that the regex below searches only the text appended
        ' during this run.
        Dim iLog As Integer = OrderEntryTests.LogText().Length
        Dim lstSeen As New List(Of String)
        OrderEntryTests.WithConfig(ConfigKeys.NonDTF, "",
            Sub()
                Using w As New DialogWatcher()
                    Dim fp As frmPreviewJPG = OpenPreview(gl, OrderEntryTests.C_ID2)
                    Assert.True(fp.btnPatternEditOmote.Visible)
                    ' The order is one-sided, so the back-side check button stays hidden while the
                    ' front edit button is shown.
                    Assert.False(fp.btnCheckUra.Visible)                '片面
                    fp.btnCheckOmote.PerformClick()
                    fp.btnPatternEditOmote.PerformClick()
                    fp.Close()
                    ' Copies the messages out before the watcher is disposed, so they can be
                    ' examined after the list is closed.
                    lstSeen.AddRange(w.Seen)
                End Using
            End Sub)
        OrderEntryTests.CloseList(gl)
        ' Single() requires exactly one message in all. The check shows it, so the edit button
        ' must open the designer without a message of its own.
        Dim sCheck As String = lstSeen.Single()
        Assert.Contains("おもて面", sCheck)
        Assert.Matches("【和文】\s+1 ", sCheck)
        Assert.Contains("【固定画像】" & vbCrLf & "logo_j13.png", sCheck)
        ' The launch line must quote a path ending in pattern/j13.dtf, and either slash is
        ' accepted.
        Assert.Matches("DTF.exe起動：""[^""]*pattern[\\/]j13\.dtf""", OrderEntryTests.LogText().Substring(iLog))
    End Sub

End Class
