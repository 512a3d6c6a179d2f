''' <summary>
''' Previews a record in a base form whose drawing is left to the overridable Preview_Proc, which
''' Load calls after it sets up the buttons. The owner form is identified by its Name and decides
''' most of the behaviour. List owners get previous and next navigation over _lstID at position
''' _iIndex. Each navigation or refresh asks the owner's PreviewProc2 to redraw this same form. A
''' print reported by frmOutput appends the data number to the list owner's lstPrvPrint, and on
''' closing a non-empty lstPrvPrint makes the owner refresh its list. The pattern buttons take LOF
''' file paths from the front and back pattern labels and either open the file or summarise the
''' fonts and fixed images it references.
''' </summary>
Public Class frmPreviewBase
    Inherits AsysExtendControl.AefBase

    ''' <summary>
    ''' When True, Load shows the navigation buttons and reads _lstID.Count, so _lstID must already
    ''' hold the list before the form loads.
    ''' </summary>
    Protected _bCallerList As Boolean
    Protected _bGenkoInput As Boolean
    ''' <summary>
    ''' IDs the owner's list steps through; the navigation handler keeps _iIndex between 0 and Count
    ''' - 1.
    ''' </summary>
    Public _lstID As List(Of String)
    Public _iIndex As Integer
    Protected _cPatternData As clsDataTable
    Protected _bPrint As Boolean  'プリントした場合はTrue
    ''' <summary>
    ''' Passed as the first argument to every frmOutput this form opens.
    ''' </summary>
    Protected fDummy As frmDummy
    ''' <summary>
    ''' プリントした場合にTrueになる
    ''' </summary>
    Public ReadOnly Property Print As Boolean
        Get
            Return _bPrint
        End Get
    End Property

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Private Sub frmPreviewBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Skips the rest at design time, where the configuration and the owner needed below are
        ' not available.
        If Me.DesignMode Then
            Exit Sub
        End If
        clsLog.info("プレビュー画面　Load")
        ' Either setting hides both pattern edit buttons; the two checks are independent.
        If gf_Config_Get(ConfigKeys.NonDTF) = "1" Then
            btnPatternEditOmote.Visible = False
            btnPatternEditUra.Visible = False
        End If
        If gf_Config_Get(ConfigKeys.PrintLocalCopy) = "1" Then
            btnPatternEditOmote.Visible = False
            btnPatternEditUra.Visible = False
        End If

        If _bCallerList Then
            btnNext.Visible = True
            btnPrev.Visible = True
            btnPrev.Enabled = True
            btnNext.Enabled = True
            ' With a single-item list (Count 1, index 0), both of these checks fire and both
            ' buttons end up disabled.
            If _iIndex = 0 Then
                btnPrev.Enabled = False
            End If
            If _iIndex = _lstID.Count - 1 Then
                btnNext.Enabled = False
            End If

        Else
            btnNext.Visible = False
            btnPrev.Visible = False
        End If
        ' Me.Owner is read here and in the other handlers, so the form is expected to be shown
        ' with an owner.
        If Me.Owner.Name = "frmGenkoInput" Then
            btnOutput.Visible = False
        End If
        Set_NameCardTT_Output()

        ' Empty in this class; a subclass override fills the preview.
        Preview_Proc()

        Call Form_HeightSizeChange(Me)
    End Sub

    Private Sub btnOutput_Click(sender As Object, e As EventArgs) Handles btnOutput.Click
        Dim lstDataNo As New List(Of String)
        Dim sWhere As String
        Dim clsMsd As New clsDataTable("MSD", Nothing)
        Dim lMoskmID As Long
        clsLog.info("出力ボタンが押された")
        ' In original-input mode the MSD query is fixed to lMoskmID=0; otherwise the data number
        ' must parse as a Long, and text such as "A12" ends the handler without opening any
        ' dialog.
        If _bGenkoInput Then
            sWhere = "lMoskmID=0" '元稿入力なら0固定
        Else
            If Long.TryParse(txtDataNo.Text, lMoskmID) Then
                sWhere = "lMoskmID=" & lMoskmID.ToString()
            Else
                Exit Sub
            End If
        End If
        clsMsd.DBSelect(sWhere, "", Nothing, 0, False)
        Dim frmOut As New frmOutput(fDummy, clsMsd, "", False, txtDataNo.Text)
        frmOut.ShowDialog()
        ' Overwritten on every output dialog, so the Print property reflects only the most recent
        ' one.
        _bPrint = frmOut.Print
        If _bPrint Then
            AddPrintData(txtDataNo.Text)
        End If
        frmOut.Dispose()
    End Sub

    Private Sub AddPrintData(sDataNo As String)
        ' Owners other than the two list forms record nothing.
        If Me.Owner.Name = "frmGenkoList" Then
            DirectCast(MyBase.Owner, frmGenkoList).lstPrvPrint.Add(sDataNo)
        ElseIf Me.Owner.Name = "frmGenkoList_Easy" Then
            DirectCast(MyBase.Owner, frmGenkoList_Easy).lstPrvPrint.Add(sDataNo)
        End If
    End Sub

    ''' <summary>
    ''' Shared by three buttons and told apart by Name. Refresh keeps the index and only asks the
    ''' owner to redraw. At either end of the list the handler exits without calling the owner: with
    ''' Count 3 and index 2, Next returns at once.
    ''' </summary>
    Protected Overridable Sub btnPrevNext_Click(sender As Object, e As EventArgs) Handles btnPrev.Click, btnNext.Click, btnRefresh.Click
        If CType(sender, AsysExtendControl.AecButton).Name = "btnNext" Then
            If _iIndex < _lstID.Count - 1 Then
                _iIndex += 1
            Else
                Exit Sub
            End If
        ElseIf CType(sender, AsysExtendControl.AecButton).Name = "btnRefresh" Then
            'Do nothing.
        Else
            If _iIndex > 0 Then
                _iIndex -= 1
            Else
                Exit Sub
            End If
        End If

        If Me.Owner.Name = "frmGenkoList" Then
            DirectCast(MyBase.Owner, frmGenkoList).PreviewProc2(Me, _iIndex)
        ElseIf Me.Owner.Name = "frmGenkoList_Easy" Then
            DirectCast(MyBase.Owner, frmGenkoList_Easy).PreviewProc2(Me, _iIndex)
        ElseIf Me.Owner.Name = "frmGenkoInput" Then
            ' The input owner redraws without an index, because it has no list to step through.
            DirectCast(MyBase.Owner, frmGenkoInput).PreviewProc2(Me)
        End If
    End Sub

    Protected Overridable Sub Preview_Proc()

    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPatternEditOmote_Click(sender As Object, e As EventArgs) Handles btnPatternEditOmote.Click, btnPatternEditUra.Click
        Dim sPath As String = ""
        If CType(sender, AsysExtendControl.AecButton).Name = "btnPatternEditOmote" Then
            sPath = lblOmotePattern.Text
        Else
            sPath = lblUraPattern.Text
        End If
        ' Label text keeps a literal ampersand doubled so it is not taken as a mnemonic; undoing
        ' that gives the real file path.
        sPath = sPath.Replace("&&", "&")
        Dim sFileExtension As String = System.IO.Path.GetExtension(sPath)
        ' The comparison ignores case, so both "a.lof" and "a.LOF" open; other extensions do
        ' nothing.
        If sFileExtension.ToUpper = ".LOF".ToUpper Then
            DTFRun(sPath)
        End If
    End Sub

    Private Sub frmPreview_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' A refresh happens whenever the owner's lstPrvPrint is non-empty, which includes entries
        ' added during earlier previews.
        If Me.Owner.Name = "frmGenkoList" Then
            If DirectCast(MyBase.Owner, frmGenkoList).lstPrvPrint.Count > 0 Then
                DirectCast(MyBase.Owner, frmGenkoList).ListRefreshProc()
            End If
        ElseIf Me.Owner.Name = "frmGenkoList_Easy" Then
            If DirectCast(MyBase.Owner, frmGenkoList_Easy).lstPrvPrint.Count > 0 Then
                DirectCast(MyBase.Owner, frmGenkoList_Easy).ListRefreshProc()
            End If
        End If
    End Sub

    Private Sub btnCheckOmote_Click(sender As Object, e As EventArgs) Handles btnCheckOmote.Click, btnCheckUra.Click
        Dim sLOFFile As String = lblOmotePattern.Text
        ' 0 selects the front and 1 the back; the value only chooses the report heading.
        Dim iPrintSide As Integer = 0
        If CType(sender, AsysExtendControl.AecButton).Name = "btnCheckUra" Then
            'うら面チェック
            sLOFFile = lblUraPattern.Text
            iPrintSide = 1
        End If

        sLOFFile = sLOFFile.Replace("&&", "&")
        ' A missing file produces no message at all.
        If System.IO.File.Exists(sLOFFile) Then
            Dim sError As String = GetPatternErrorResult(sLOFFile, iPrintSide)
            If sError <> "" Then
                ShowMessage("I", sError, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a report rather than a list of errors. It always returns at least the side heading
    ''' and the section headings, so callers never see an empty string.
    ''' </summary>
    Function GetPatternErrorResult(sLOFFile As String, iPrintSide As Integer) As String
        GetPatternErrorResult = ""
        Dim lstData As New List(Of String)
        Call gf_TextFile_Open(sLOFFile, lstData, "UTF8")
        Dim lstFonts, lstFontsE, lstFontsN As New List(Of Integer)
        Dim lstFixed As New List(Of String)
        For i As Integer = 0 To lstData.Count - 1
            If lstData(i).Contains("FONT  =") Then
                ' The tag is stripped, the quotes removed and the rest read with Val. For example,
                ' FONT  = "12" becomes 12, and non-numeric text becomes 0.
                lstFonts.Add(CInt(Val(RemoveTagSpace(lstData(i), "FONT  ="))))
            End If
            If lstData(i).Contains("FONTE =") Then
                lstFontsE.Add(CInt(Val(RemoveTagSpace(lstData(i), "FONTE ="))))
            End If
            If lstData(i).Contains("FONTN =") Then
                lstFontsN.Add(CInt(Val(RemoveTagSpace(lstData(i), "FONTN ="))))
            End If
            'INCLUDE使ってるケースは起こりえるが、
            'パーツをNC_Toolsで開くことは無いので
            'INCLUDEは除外する
            If lstData(i).Contains("FNAME=") And Not lstData(i).Contains("INCLUDE") Then
                ' Keeps the image name with its tag and quotes removed.
                lstFixed.Add(RemoveTagSpace(lstData(i), "FNAME="))
            End If

        Next


        ' Each list is de-duplicated and then sorted ascending, so 5, 3, 5 is reported as 3, 5.
        lstFonts = lstFonts.Distinct().ToList()
        lstFonts.Sort()
        lstFontsE = lstFontsE.Distinct().ToList()
        lstFontsE.Sort()
        lstFontsN = lstFontsN.Distinct().ToList()
        lstFontsN.Sort()

        lstFixed = lstFixed.Distinct().ToList()
        lstFixed.Sort()

        Dim res As String = IIf(iPrintSide = 0, "おもて面", "うら面") & vbCrLf & vbCrLf

        Dim sFTFPath As String = gf_FileFolder_Get("NameCard_TT.ftf", False)
        ' The font table must be open before the lookups in the loop below.
        FontTableOpen(sFTFPath)
        Dim tFT As DTCTBL2.FontTbl.tFontTbl
        ' The loop index picks the font list and its heading, and it is also passed as the first
        ' argument of each lookup.
        For tab As Integer = 0 To 2
            Dim lstFonttemp As List(Of Integer)
            If tab = 0 Then
                lstFonttemp = lstFonts
                res += "【和文】" & vbCrLf
            ElseIf tab = 1 Then
                lstFonttemp = lstFontsE
                res += vbCrLf & "【欧文】" & vbCrLf
            ElseIf tab = 2 Then
                lstFonttemp = lstFontsN
                res += vbCrLf & "【数字】" & vbCrLf
            End If

            For Each iFontNo As Integer In lstFonttemp
                Dim iFontID As Integer = ft2.GetFontItem(tab, iFontNo, tFT)
                ' tFT is reused across iterations and carries the fields filled by the latest
                ' GetFontItem call.
                res += tFT.lID & " " & tFT.sWinFont & " " & tFT.sRsv & vbCrLf
            Next
        Next


        res += vbCrLf & "【固定画像】" & vbCrLf
        For Each fi In lstFixed
            res += fi & vbCrLf
        Next

        GetPatternErrorResult = res
    End Function

    ''' <summary>
    ''' Adds the title and one line per entry, but only when the list has entries.
    ''' </summary>
    Private Sub ListErrorMsg(ByRef lstList As List(Of String), sTitle As String, ByRef sErrorMsg As String)
        If lstList.Count > 0 Then
            sErrorMsg &= sTitle & vbCrLf
            For Each file In lstList
                sErrorMsg &= file & vbCrLf
            Next
        End If
    End Sub

    ''' <summary>
    ''' Removes every occurrence of the tag and every double quote, then trims, so FNAME="logo.bmp"
    ''' yields logo.bmp.
    ''' </summary>
    Private Function RemoveTagSpace(sStr As String, sTag As String) As String
        sStr = sStr.Replace(sTag, "")
        sStr = sStr.Replace(Chr(&H22), "")
        sStr = sStr.Trim
        RemoveTagSpace = sStr
    End Function


End Class
