''' <summary>
''' Collects search conditions on a modal dialog, validates them and hands a filter string, a sort
''' string and the raw dates back to the caller through public fields. The constructor's iType
''' chooses the layout in Form_Init, MakeSearchStr's filters and the sort order, using the same
''' integers as emButtonType. btnSearch_Click validates the input and then calls MakeSearchStr,
''' which builds the filter by calling mdSearchString.SearchString_CombineAnd before each condition
''' it adds. _bOK stays False unless validation passes, so the caller reads the other public fields
''' only when _bOK is True after the form closes.
''' </summary>
Public Class frmSearch_Lordara
    ''' <summary>
    ''' Each value is the iType a caller passes to New, and every Select Case in this class branches
    ''' on these integers.
    ''' </summary>
    Public Enum emButtonType
        eCSVOutput = 0          '51 : ヘッダ情報出力
        eSearch = 1             '61 : 明細情報出力
        eNohinSeikyu = 2        '62 : 納品書請求書作成
        eNohinList = 3          '63 : 納品書一覧リスト
        eAtena = 4              '70 : 宛名印刷
        eOutputNohinList = 5    '71 : 納品明細出力
    End Enum
    ''' <summary>
    ''' These fields are written by btnSearch_Click just before the form closes, and stay unset if
    ''' the user closes or validation fails.
    ''' </summary>
    Public _sMakeSearchStr As String
    Public _sMakeSortStr As String
    Public _sDateFrom As String
    Public _sDateTo As String
    ''' <summary>
    ''' Reset to False on every Load and set True only at the end of a fully validated search, so it
    ''' marks a confirmed result.
    ''' </summary>
    Public _bOK As Boolean
    Public _iType As Integer
    ''' <summary>
    ''' Both flags start False and are overwritten only for type 2, from chkNohin and chkSeikyu when
    ''' the search button is pressed.
    ''' </summary>
    Public _bNohin As Boolean
    Public _bSeikyu As Boolean

    ''' <summary>
    ''' Rows below the hidden report-type row move up by this many pixels, and the form shrinks by
    ''' the same amount, in types 0, 1 and 5.
    ''' </summary>
    Dim C_Move_Top = 30

    ''' <summary>
    ''' iType must be set before Load, because Form_Init reads _iType to pick the layout.
    ''' </summary>
    Public Sub New(ByVal iType As Integer)
        InitializeComponent()
        _iType = iType
        _bNohin = False
        _bSeikyu = False
    End Sub
    Private Sub frmSearch_Lordara_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        clsLog.info("検索画面 Load")
        ' Clearing here means a reopened instance cannot report a stale success.
        _bOK = False

        mdControlCommon.Form_HeightSizeChange(Me)
        Form_Init()
    End Sub

    ''' <summary>
    ''' フォーム初期化処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Form_Init()
        ' Types outside 0 to 5 match no case and keep the designer layout, but still get today's
        ' date below.
        Select Case _iType
            Case 4 'アテナ宛名
                lblReportType.Visible = False
                lblColorOmote.Visible = False
                lblColorUra.Visible = False
                lblDirection.Visible = False
                lblOrderNo.Visible = False
                chkNohin.Visible = False
                chkSeikyu.Visible = False
                gbColorOmote.Visible = False
                gbColorUra.Visible = False
                gbDirection.Visible = False
                txtOrderNo.Visible = False
                lblNohinDate.Visible = False
                lblNohinDateBetween.Visible = False
                txtNohinDateFrom.Visible = False
                txtNohinDateTo.Visible = False
                ' The status row takes the place of the hidden delivery-date row, so the form can
                ' be cut to 320 pixels high.
                lblStatus.Top = lblNohinDate.Top + 10
                gbStatus.Top = txtNohinDateFrom.Top
                rbPrinted.Checked = True
                btnSearch.Image = My.Resources.icon_print
                btnSearch.Text = "印刷"
                Me.Height = 320

            Case 3 '納品一覧
                lblComName.Visible = False
                lblStatus.Visible = False
                lblReportType.Visible = False
                lblColorOmote.Visible = False
                lblColorUra.Visible = False
                lblDirection.Visible = False
                lblOrderNo.Visible = False
                txtComName.Visible = False
                gbStatus.Visible = False
                chkNohin.Visible = False
                chkSeikyu.Visible = False
                gbColorOmote.Visible = False
                gbColorUra.Visible = False
                gbDirection.Visible = False
                txtOrderNo.Visible = False

                lblNohinDate.Visible = False
                lblNohinDateBetween.Visible = False
                txtNohinDateFrom.Visible = False
                txtNohinDateTo.Visible = False

                ' Type 3 reuses the date row as the delivery-date filter: MakeSearchStr applies it
                ' to dNoki, and the validation message reads this label text.
                lblShoriDate.Text = "対象納品日"
                lblShoriDate.Top = lblComName.Top
                txtDateFrom1.Top = txtComName.Top
                txtDateTo1.Top = txtComName.Top
                lblDateBetween.Top = txtDateFrom1.Top + 2

                btnSearch.Image = My.Resources.icon_print
                btnSearch.Text = "印刷"

                Me.Height = 240

            Case 2 '納品書請求書印刷
                lblColorOmote.Visible = False
                lblColorUra.Visible = False
                lblDirection.Visible = False
                lblOrderNo.Visible = False
                gbColorOmote.Visible = False
                gbColorUra.Visible = False
                gbDirection.Visible = False
                txtOrderNo.Visible = False

                lblNohinDate.Visible = False
                lblNohinDateBetween.Visible = False
                txtNohinDateFrom.Visible = False
                txtNohinDateTo.Visible = False

                rbPrinted.Checked = True
                ' This must run before lblStatus is moved below, because it uses lblStatus's
                ' original designer position.
                lblReportType.Top = lblStatus.Top + 20
                chkNohin.Top = lblReportType.Top
                chkSeikyu.Top = lblReportType.Top

                lblStatus.Top = lblNohinDate.Top + 10
                gbStatus.Top = txtNohinDateFrom.Top

                btnSearch.Image = My.Resources.icon_print
                btnSearch.Text = "印刷"

                Me.Height = 340

            Case 0 'CSVヘッダー出力
                lblReportType.Visible = False
                chkNohin.Visible = False
                chkSeikyu.Visible = False

                ' Only the report-type row is hidden here, so the colour, direction and
                ' order-number rows each move up by 30.
                lblColorOmote.Top = (lblColorOmote.Top - C_Move_Top)
                lblColorUra.Top = (lblColorUra.Top - C_Move_Top)
                lblDirection.Top = (lblDirection.Top - C_Move_Top)
                lblOrderNo.Top = (lblOrderNo.Top - C_Move_Top)
                gbColorOmote.Top = (gbColorOmote.Top - C_Move_Top)
                gbColorUra.Top = (gbColorUra.Top - C_Move_Top)
                gbDirection.Top = (gbDirection.Top - C_Move_Top)
                txtOrderNo.Top = (txtOrderNo.Top - C_Move_Top)
                Me.Height = (Me.Height - C_Move_Top)

                btnSearch.Image = My.Resources.icon_csv_export
                btnSearch.Text = "出力"

            Case 1, 5 'CSV明細出力
                lblReportType.Visible = False
                chkNohin.Visible = False
                chkSeikyu.Visible = False
                lblNohinDate.Visible = False
                lblNohinDateBetween.Visible = False
                txtNohinDateFrom.Visible = False
                txtNohinDateTo.Visible = False

                lblColorOmote.Top = (lblColorOmote.Top - C_Move_Top)
                lblColorUra.Top = (lblColorUra.Top - C_Move_Top)
                lblDirection.Top = (lblDirection.Top - C_Move_Top)
                lblOrderNo.Top = (lblOrderNo.Top - C_Move_Top)
                gbColorOmote.Top = (gbColorOmote.Top - C_Move_Top)
                gbColorUra.Top = (gbColorUra.Top - C_Move_Top)
                gbDirection.Top = (gbDirection.Top - C_Move_Top)
                txtOrderNo.Top = (txtOrderNo.Top - C_Move_Top)
                Me.Height = (Me.Height - C_Move_Top)

                ' Types 1 and 5 share the layout and filters, and type 5 differs here only in the
                ' button's image and text.
                If _iType = 5 Then
                    btnSearch.Image = My.Resources.icon_print
                    btnSearch.Text = "印刷"
                End If

        End Select

        ' Prefilling From with today means the required-date check passes by default, and the
        ' search covers from today on.
        txtDateFrom1.Text = Format(Now, "yyyy/MM/dd")

    End Sub

    ''' <summary>
    ''' One handler serves all four date boxes and dispatches on the control name to open the
    ''' calendar for the box that was clicked.
    ''' </summary>
    Private Sub txtDate_Click(sender As Object, e As EventArgs) Handles txtDateFrom1.Click, txtDateTo1.Click, txtNohinDateFrom.Click, txtNohinDateTo.Click
        Dim Sender_Name As String

        Sender_Name = CType(sender, AsysExtendControl.AecTextBox).Name

        Select Case Sender_Name
            Case "txtDateFrom1"
                mdCommon.gs_Calender_DateSet(txtDateFrom1)
            Case "txtDateTo1"
                mdCommon.gs_Calender_DateSet(txtDateTo1)
            Case "txtNohinDateFrom"
                mdCommon.gs_Calender_DateSet(txtNohinDateFrom)
            Case "txtNohinDateTo"
                mdCommon.gs_Calender_DateSet(txtNohinDateTo)
        End Select
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Dim sSearchString As String = ""
        Dim sSortString As String = ""

        ' For type 2 at least one document type must be chosen, and the flags are stored even when
        ' the search later fails validation.
        If _iType = 2 Then
            _bNohin = chkNohin.Checked
            _bSeikyu = chkSeikyu.Checked
            If _bNohin = False And _bSeikyu = False Then
                mdMessage.ShowMessage("E", "納品書または請求書いずれかのチェックを入れて下さい。", "")
                Exit Sub
            End If
        End If


        ' Each date box may be empty, but any text it holds must be a parseable date before CDate
        ' below can be used on it.
        If txtDateFrom1.Text <> "" Then
            If Not IsDate(txtDateFrom1.Text) Then
                mdMessage.ShowMessage("E", "日付欄に正しくない形式の日付が指定されています。", "")
                Exit Sub
            End If
        End If
        If txtDateTo1.Text <> "" Then
            If Not IsDate(txtDateTo1.Text) Then
                mdMessage.ShowMessage("E", "日付欄に正しくない形式の日付が指定されています。", "")
                Exit Sub
            End If
        End If
        ' Only a From later than To is rejected, so equal dates give a valid one-day range.
        If txtDateFrom1.Text <> "" And txtDateTo1.Text <> "" Then
            If CDate(txtDateFrom1.Text) > CDate(txtDateTo1.Text) Then
                mdMessage.ShowMessage("E", "日付欄にはFromよりToの方に新しい日付を指定して下さい。", "")
                Exit Sub
            End If
        End If

        ' At least one of the two dates is required, and the message uses the label text, so type
        ' 3 names its delivery-date label.
        If txtDateFrom1.Text = "" And txtDateTo1.Text = "" Then
            mdMessage.ShowMessage("E", lblShoriDate.Text & "は必ず指定して下さい。", "")
            Exit Sub
        End If

        ' The outputs are published only after every check has passed, and _bOK is set last.
        MakeSearchStr(sSearchString, sSortString)
        _sMakeSearchStr = sSearchString
        _sMakeSortStr = sSortString
        _sDateFrom = txtDateFrom1.Text
        _sDateTo = txtDateTo1.Text
        _bOK = True

        ' Closing returns control to the caller, which decides what to do from _bOK.
        Me.Close()

    End Sub

    ''' <summary>
    ''' 検索文字列作成
    ''' </summary>
    ''' <param name="sSearchStr">O 検索文字列</param>
    ''' <param name="sSortStr">O 並び順文字列</param>
    ''' <remarks>検索文字列作成を行う</remarks>
    Private Sub MakeSearchStr(ByRef sSearchStr As String, ByRef sSortStr As String)
        ' Builds the filter condition by condition, calling SearchString_CombineAnd before each
        ' one, and sets the sort string from _iType.
        Dim sDB_Column As String
        Dim sCompany As String
        Dim sTxtDateFrom As String
        Dim sTxtDateTo As String
        Dim sDateFrom As String = ""
        Dim sDateTo As String = ""
        sSearchStr = ""

        sCompany = ""
        ' Type 3 hides the company box, so its text is ignored and no company filter is added.
        If _iType <> 3 Then
            sCompany = txtComName.Text
            If sCompany <> "" Then
                mdSearchString.SearchString_CombineAnd(sSearchStr)
                mdSearchString.SearchString_Txt(sSearchStr, "sNonyu", "like", sCompany, True, False)
            End If
        End If

        sTxtDateFrom = txtDateFrom1.Text
        sTxtDateTo = txtDateTo1.Text

        ' The main date range applies to dNoki for type 3 and to dImportDate for every other type.
        If _iType = 3 Then
            sDB_Column = "dNoki"
        Else
            sDB_Column = "dImportDate"
        End If

        ' With both dates set, the range runs from From 00:00:00 to To 23:59:59, for example
        ' 2024/05/01 00:00:00 to 2024/05/10 23:59:59.
        If sTxtDateFrom <> "" And sTxtDateTo <> "" Then
            mdSearchString.SearchString_CombineAnd(sSearchStr)
            mdSearchString.SearchString_DateTime(sSearchStr, sTxtDateFrom, "00:00:00", sTxtDateTo, "23:59:59", sDB_Column, False, False)
        Else
            If sTxtDateFrom <> "" Or sTxtDateTo <> "" Then
                ' With one date only, type 3 searches that single day: From 2024/05/01 alone gives
                ' 2024/05/01 00:00:00 to 2024/05/01 23:59:59.
                If _iType = 3 Then
                    If sTxtDateFrom <> "" Then
                        sDateFrom = sTxtDateFrom
                        sDateTo = sTxtDateFrom
                    End If
                    If sTxtDateTo <> "" Then
                        sDateFrom = sTxtDateTo
                        sDateTo = sTxtDateTo
                    End If
                Else
                    ' Other types pass an empty start and end at the one given date: To 2024/05/10
                    ' alone gives an empty start and 2024/05/10 23:59:59 as the end.
                    sDateFrom = ""
                    If sTxtDateFrom <> "" Then
                        sDateTo = sTxtDateFrom
                    End If
                    If sTxtDateTo <> "" Then
                        sDateTo = sTxtDateTo
                    End If
                End If

                mdSearchString.SearchString_CombineAnd(sSearchStr)
                mdSearchString.SearchString_DateTime(sSearchStr, sDateFrom, "00:00:00", sDateTo, "23:59:59", sDB_Column, False, False)
            End If
        End If


        '納品日指定
        sTxtDateFrom = txtNohinDateFrom.Text
        ' The delivery-date boxes are visible only in type 0's layout, and an entry here adds a
        ' dNoki condition with the same one-date rule as non-type-3 searches.
        sTxtDateTo = txtNohinDateTo.Text
        sDB_Column = "dNoki"

        If sTxtDateFrom <> "" And sTxtDateTo <> "" Then
            mdSearchString.SearchString_CombineAnd(sSearchStr)
            mdSearchString.SearchString_DateTime(sSearchStr, sTxtDateFrom, "00:00:00", sTxtDateTo, "23:59:59", sDB_Column, False, False)
        Else
            If sTxtDateFrom <> "" Or sTxtDateTo <> "" Then
                sDateFrom = ""
                If sTxtDateFrom <> "" Then
                    sDateTo = sTxtDateFrom
                End If
                If sTxtDateTo <> "" Then
                    sDateTo = sTxtDateTo
                End If

                mdSearchString.SearchString_CombineAnd(sSearchStr)
                mdSearchString.SearchString_DateTime(sSearchStr, sDateFrom, "00:00:00", sDateTo, "23:59:59", sDB_Column, False, False)
            End If
        End If


        ' The print-status radio buttons compare dMeishiPrint with the fixed date "1980-01-01",
        ' using = or <>, and if neither button is checked no status filter is added.
        If _iType <> 3 Then
            If rbNotPrint.Checked = True Then
                mdSearchString.SearchString_CombineAnd(sSearchStr)
                mdSearchString.SearchString_Txt(sSearchStr, "dMeishiPrint", "=", "1980-01-01", True, False)
            End If

            If rbPrinted.Checked = True Then
                mdSearchString.SearchString_CombineAnd(sSearchStr)
                mdSearchString.SearchString_Txt(sSearchStr, "dMeishiPrint", "<>", "1980-01-01", True, False)
            End If
        End If

        ' The colour, direction and order-number filters apply only to the CSV and delivery-detail
        ' types, whose layouts keep those controls visible.
        If _iType = 1 Or _iType = 0 Or _iType = 5 Then
            If rbColorOmoteColor.Checked = True Then
                mdSearchString.SearchString_CombineAnd(sSearchStr)
                mdSearchString.SearchString_Txt(sSearchStr, "sOmoteColorCode", "likeNotPercent", "%C", True, False)
            End If
            If rbColorOmoteMono.Checked = True Then
                mdSearchString.SearchString_CombineAnd(sSearchStr)
                mdSearchString.SearchString_Txt(sSearchStr, "sOmoteColorCode", "likeNotPercent", "%M", True, False)
            End If

            If rbColorUraColor.Checked = True Then
                mdSearchString.SearchString_CombineAnd(sSearchStr)
                mdSearchString.SearchString_Txt(sSearchStr, "sUraColorCode", "likeNotPercent", "%C", True, False)
            End If
            If rbColorUraMono.Checked = True Then
                mdSearchString.SearchString_CombineAnd(sSearchStr)
                mdSearchString.SearchString_Txt(sSearchStr, "sUraColorCode", "likeNotPercent", "%M", True, False)
            End If

            If rbYoko.Checked = True Then
                mdSearchString.SearchString_CombineAnd(sSearchStr)
                mdSearchString.SearchString_Txt(sSearchStr, "sOrder", "like", "_Y", True, False)
            End If
            If rbTate.Checked = True Then
                mdSearchString.SearchString_CombineAnd(sSearchStr)
                mdSearchString.SearchString_Txt(sSearchStr, "sOrder", "like", "_T", True, False)
            End If

            ' sCompany is reused here to hold the order number, which is matched on sOrderNo.
            sCompany = txtOrderNo.Text
            If sCompany <> "" Then
                mdSearchString.SearchString_CombineAnd(sSearchStr)
                mdSearchString.SearchString_Txt(sSearchStr, "sOrderNo", "like", sCompany, True, False)
            End If
        End If

        'ソート順
        sSortStr = ""
        ' Every type from 0 to 5 gets its own ORDER BY list, and any other value leaves the sort
        ' string empty.
        Select Case _iType
            Case 1, 5 '明細CSV、納品明細出力
                sSortStr = "dNoki,sOrderNo,lPrintSide desc,lOmoteColor desc,lUraColor desc,sOmoteCode,sUraCode"
            Case 0 'ヘッダーCSV
                sSortStr = "sCompany,sNonyu"
            Case 2 '納品書請求書
                sSortStr = "dNoki,sDenpyoNo,sHinmeiCode,sNameSei"
            Case 4 'アテナ宛名
                sSortStr = "dNoki,sOrderNo"
            Case 3 '納品一覧
                sSortStr = "sCompany,dNoki,sDenpyoNo"
        End Select

    End Sub

    ''' <summary>
    ''' Closing without a search leaves _bOK False, so the caller sees a cancel.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' After the generic reset, types 4 and 2 check rbPrinted again to match the default Form_Init
    ''' gives them.
    ''' </summary>
    Private Sub btnAllClear_Click(sender As Object, e As EventArgs) Handles btnAllClear.Click
        SetFormControlInitValue()

        Select Case _iType
            Case 4
                rbPrinted.Checked = True
            Case 2
                rbPrinted.Checked = True
        End Select
    End Sub

End Class
