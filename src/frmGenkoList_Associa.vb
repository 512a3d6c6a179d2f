''' <summary>
''' 案件集計一覧（Lordara）。台帳付きの名刺一覧（DAICHO_MSD、ViewListType.GenkoMain_Associa）を表示し、
''' frmSearch_Lordara の種別ごとに検索・ヘッダCSV出力・納品書請求書作成・納品書一覧リスト・宛名印刷・納品明細出力を行う。
''' 編集と出力は _fOwner.fDummy を使うので、frmGenkoList を Owner にして表示すること。
''' </summary>
Public Class frmGenkoList_Associa

#Region "メンバー定義"
    ''' <summary>
    ''' Holds the filter used by ListRefresh and by the output button. It starts as "0=1", so the
    ''' grid stays empty until the first confirmed search replaces it.
    ''' </summary>
    Private _sWhere As String
    ''' <summary>
    ''' Sort order from the last confirmed search. It is empty until then, and a cancelled search
    ''' dialog leaves both it and _sWhere unchanged.
    ''' </summary>
    Private _sSort As String
    ''' <summary>
    ''' Set to False while select-all or unselect-all runs. Each check-cell change then skips the
    ''' totals recalculation, and the totals are worked out once after the whole grid has changed.
    ''' </summary>
    Private _bAllSelect As Boolean
    ''' <summary>
    ''' Becomes True once the user confirms exit. It is put back to False when mail receiving blocks
    ''' the exit, so the next close attempt asks again.
    ''' </summary>
    Private _bProgramEnd As Boolean
    ''' <summary>
    ''' Set by the back-to-list button so that closing skips both the exit prompt and
    ''' Application.Exit.
    ''' </summary>
    Private _bMoveNormalList As Boolean

    ''' <summary>
    ''' Assigned in Load only when the owner form's Name is "frmGenkoList"; any other owner leaves
    ''' it Nothing. The edit and output buttons read its fDummy, and closing reads its
    ''' NowMailRecieving.
    ''' </summary>
    Private _fOwner As frmGenkoList
    ''' <summary>
    ''' Enables and disables the buttons registered in the constructor according to the checked rows
    ''' of the grid.
    ''' </summary>
    Private _cControlEnable As clsControlEnable
#End Region

#Region "コンストラクタ"
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _bAllSelect = True
        _bProgramEnd = False
        _bMoveNormalList = False
        ' 検索するまで一覧は空
        _sWhere = "0=1"
        _sSort = ""
        _cControlEnable = New clsControlEnable
        Call _cControlEnable.Add(btnUpdate)
        Call _cControlEnable.Add(btnOutput)
        Call _cControlEnable.Add(btnDelete)
    End Sub
#End Region

#Region "フォームロード"
    Private Sub frmGenkoList_Associa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        clsLog.info("原稿一覧画面（案件集計）　Load")
        ' Runs before _fOwner is assigned. With the initial "0=1" filter it only lays out an empty
        ' list.
        Call ListRefresh()
        If Me.Owner IsNot Nothing Then
            If Me.Owner.Name = "frmGenkoList" Then
                _fOwner = CType(Me.Owner, frmGenkoList)
            End If
        End If

        'タイトルバーにソフトバージョンを表示する
        Dim vInfo As FileVersionInfo
        vInfo = FileVersionInfo.GetVersionInfo(
            System.Reflection.Assembly.GetExecutingAssembly.Location)
        Me.Text = "BIZ CARD PRO " & vInfo.FileVersion & " - 名刺一覧（案件集計）"
    End Sub

    Private Sub frmGenkoList_Associa_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' 通常画面に戻る時は確認せず、アプリケーションも終了しない（frmGenkoList_Easy と同じ）
        If _bMoveNormalList = False Then
            ' Application.Exit closes open forms with this reason, so the exit started below does
            ' not raise a second prompt here.
            If e.CloseReason = CloseReason.ApplicationExitCall Then
                'アプリケーション終了時は確認しない
            ElseIf _bProgramEnd = False Then
                ' Cancel keeps the form open, leaves _bProgramEnd False and skips the header-width
                ' save.
                If ShowMessage("C", My.Resources.Msg_C_ProgramEnd) = DialogResult.Cancel Then
                    e.Cancel = True
                    Exit Sub
                End If
                _bProgramEnd = True
                If _fOwner IsNot Nothing Then
                    ' An exit during mail receiving is refused after the user has confirmed. The
                    ' flag is reset and the close is cancelled.
                    If _fOwner.NowMailRecieving = True Then 'メール処理中
                        ShowMessage("E", My.Resources.Msg_E_Program_EndFailMailRecieving)
                        _bProgramEnd = False
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                Application.Exit()
            End If
        End If
        ' Runs on every close that is not cancelled, including the return to the normal list.
        Call DataGridView_SaveHeaderWidth(dgvList, ViewListType.GenkoMain_Associa)
        Call gf_Lock_Release(0) '写真ロック解除
    End Sub
#End Region

#Region "検索（明細情報）"
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' Using disposes the search dialog after its results have been read.
        Using frmSearch As New frmSearch_Lordara(frmSearch_Lordara.emButtonType.eSearch)
            frmSearch.ShowDialog()
            If frmSearch._bOK Then
                clsLog.info("検索 START")
                ' The dialog's search string goes through SearchData_SetWhere and becomes the new
                ' list filter. The next output uses the same filter.
                _sWhere = SearchData_SetWhere(frmSearch._sMakeSearchStr, True)
                _sSort = frmSearch._sMakeSortStr
                clsLog.info("検索条件：" & _sWhere)
                clsLog.info("ソート順：" & _sSort)
                Call ListRefresh()
            End If
        End Using
    End Sub
#End Region

#Region "編集・出力・削除"
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        ' The grid is reloaded only when the update procedure returns True.
        If GenkoList_UpdateProc(_fOwner.fDummy, dgvList) Then
            Call ListRefresh()
        End If
    End Sub

    Private Sub btnOutput_Click(sender As Object, e As EventArgs) Handles btnOutput.Click
        ' Output works on the same filter and sort that the grid currently shows.
        If GenkoList_PrintProc(_fOwner.fDummy, dgvList, _sWhere, _sSort, True) Then
            Call ListRefresh()
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' Gives one ID string per checked row. An empty list means nothing is checked, and the
        ' method returns without a message.
        Dim lstRowIndex As List(Of String) = dgvList.CheckedRowsGetColumn(-1)
        Dim bRet As Boolean = False

        If lstRowIndex.Count = 0 Then Exit Sub
        For Each sID As String In lstRowIndex
            ' Any checked row that gf_Lock_Check does not report as -1 stops the whole delete
            ' before the confirmation, so no row is deleted.
            If gf_Lock_Check(GetIDValue(sID)) <> -1 Then
                ShowMessage("E", My.Resources.Msg_E_Lock_DeleteFail)
                Exit Sub
            End If
        Next
        If ShowMessage("C", My.Resources.Msg_C_Delete) = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            ' 台帳（tblDaicho）も削除する
            bRet = gf_MSD_DELETE(lstRowIndex, False, False, True)
            Me.Cursor = Cursors.Default
            If bRet Then
                clsLog.info("名刺データ削除　成功")
                ShowMessage("I", My.Resources.Msg_I_Delete_Success)
                ' The list is reloaded only after a successful delete. On failure the grid still
                ' shows the old rows.
                Call ListRefresh()
            Else
                clsLog.info("名刺データ削除　失敗")
                ShowMessage("E", My.Resources.Msg_E_Delete_Fail)
            End If
        End If
    End Sub
#End Region

#Region "Lordara出力"
    ''' <summary>
    ''' frmSearch_Lordara で条件を指定し、対象データを取得する。キャンセル・該当なしは Nothing。
    ''' bNohin / bSeikyu には画面で指定した納品書・請求書の作成有無、sDateFrom / sDateTo には処理日を返す。
    ''' </summary>
    Private Function lf_Lordara_GetData(ByVal iType As frmSearch_Lordara.emButtonType, ByVal sTable As String, Optional ByRef bNohin As Boolean = False, Optional ByRef bSeikyu As Boolean = False, Optional ByRef sDateFrom As String = "", Optional ByRef sDateTo As String = "") As clsDataTable
        ' Stays Nothing when the dialog is cancelled. Callers therefore test one value for both
        ' cancel and no data.
        Dim cData As clsDataTable = Nothing

        Using frmSearch As New frmSearch_Lordara(iType)
            frmSearch.ShowDialog()
            If frmSearch._bOK Then
                ' The ByRef outputs are written only on OK. On cancel the caller keeps its own
                ' values.
                bNohin = frmSearch._bNohin
                bSeikyu = frmSearch._bSeikyu
                sDateFrom = frmSearch._sDateFrom
                sDateTo = frmSearch._sDateTo
                cData = New clsDataTable(sTable, Nothing)
                ' This query uses the dialog's own conditions and sort, not _sWhere, so the output
                ' does not depend on what the grid shows.
                cData.DBSelect(SearchData_SetWhere(frmSearch._sMakeSearchStr, True), frmSearch._sMakeSortStr, Nothing, 0, True)
                ' Zero matching rows shows an information message and returns Nothing, the same as
                ' a cancel.
                If cData.TableValue.Rows.Count = 0 Then
                    ShowMessage("I", My.Resources.Msg_I_Search_NonExist, "")
                    cData = Nothing
                End If
            End If
        End Using

        Return cData
    End Function

    'ヘッダ情報出力（CSV出力種別 20 = pf_CSVMakeLine_Lordara）
    Private Sub btnCSVHeader_Click(sender As Object, e As EventArgs) Handles btnCSVHeader.Click
        ' The CSV reads C_VIEW_DAICHO_CSV, while the other outputs read C_VIEW_DAICHO_MSD.
        Dim cData As clsDataTable = lf_Lordara_GetData(frmSearch_Lordara.emButtonType.eCSVOutput, C_VIEW_DAICHO_CSV)
        If cData Is Nothing Then Exit Sub

        clsLog.info("ヘッダ情報CSV出力　START")
        Me.Cursor = Cursors.WaitCursor
        ' Only success is reported. A False result shows no message and is only logged.
        Dim bRet As Boolean = CSVExport(cData, 20, ",", True, False, "")
        Me.Cursor = Cursors.Default
        clsLog.info("ヘッダ情報CSV出力　E N D　結果：" & bRet)
        If bRet Then
            ShowMessage("I", My.Resources.Msg_I_Export_Success, "")
        End If
    End Sub

    '納品書請求書作成
    Private Sub btnNohinSeikyu_Click(sender As Object, e As EventArgs) Handles btnNohinSeikyu.Click
        Dim bNohin As Boolean
        Dim bSeikyu As Boolean
        Dim bRet As Boolean = True
        ' The date is taken once at click time, before the dialog opens, so the delivery note and
        ' the invoice carry the same date string.
        Dim sDate As String = Now.ToLongDateString()
        Dim cData As clsDataTable = lf_Lordara_GetData(frmSearch_Lordara.emButtonType.eNohinSeikyu, C_VIEW_DAICHO_MSD, bNohin, bSeikyu)

        If cData Is Nothing Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        ' bRet starts True. Choosing only the invoice still runs it, and a failed delivery note
        ' skips the invoice. If neither is chosen, no report is built and the success message
        ' still appears.
        If bNohin Then
            Dim dicHead As New Dictionary(Of String, String)
            ' The key is the header cell name read from configuration, and the value is the date
            ' written into that cell.
            dicHead.Add(gf_Config_Get(ConfigKeys.Report_Date), sDate)
            clsLog.info("納品書出力　START")
            bRet = gf_Report_NohinJuryoMake(gf_FileFolder_Get("納品書.xlsx", False), cData, dicHead, gf_Report_NohinJuryoCountPage(cData))
            clsLog.info("納品書出力　E N D 　結果：" & bRet)
        End If
        If bRet And bSeikyu Then
            Dim dicHead As New Dictionary(Of String, String)
            dicHead.Add(gf_Config_Get(ConfigKeys.ReportSeikyu_Date), sDate)
            clsLog.info("請求書出力　START")
            bRet = gf_Report_SeikyuMake(gf_FileFolder_Get("請求書.xlsx", False), cData, dicHead, gf_Report_SeikyuCountPageAndSum(cData))
            clsLog.info("請求書出力　E N D 　結果：" & bRet)
        End If
        Me.Cursor = Cursors.Default

        If bRet Then
            ShowMessage("I", My.Resources.Msg_I_Report_Success, "")
        Else
            ShowMessage("E", My.Resources.Msg_E_Report_Fail, "")
        End If
    End Sub

    '納品書一覧リスト・宛名印刷・納品明細出力（種別ごとのテンプレートと ReportLordara_* セクションで作成）
    Private Sub btnLordaraReport_Click(sender As Object, e As EventArgs) Handles btnNohinList.Click, btnAtena.Click, btnOutputNohin.Click
        ' The delivery-note list is the default. The atena and output-delivery buttons overwrite
        ' the type, template and section, and the trailing dot forms keys such as
        ' "ReportLordara_Atena.Date".
        Dim iType As frmSearch_Lordara.emButtonType = frmSearch_Lordara.emButtonType.eNohinList
        Dim sFileName As String = C_FILE_Lordara_NohinList
        Dim sSection As String = "ReportLordara_NohinList."
        Dim sDateFrom As String = ""
        Dim sDateTo As String = ""
        If sender Is btnAtena Then
            iType = frmSearch_Lordara.emButtonType.eAtena
            sFileName = C_FILE_Lordara_Atena
            sSection = "ReportLordara_Atena."
        ElseIf sender Is btnOutputNohin Then
            iType = frmSearch_Lordara.emButtonType.eOutputNohinList
            sFileName = C_FILE_Lordara_OutputNohin
            sSection = "ReportLordara_OutputNohin."
        End If
        ' sDateFrom and sDateTo come back from the dialog and fill the processing-date cells.
        Dim cData As clsDataTable = lf_Lordara_GetData(iType, C_VIEW_DAICHO_MSD, , , sDateFrom, sDateTo)
        If cData Is Nothing Then Exit Sub

        ' ヘッダのセル。処理日は OutputNohin だけにあり、セルの無いキー（""）は SetHeaderRow が書かない
        Dim dicHead As New Dictionary(Of String, String)
        ' Indexer assignment is used instead of Add because the three keys can resolve to the same
        ' string. For example, if both processing-date keys resolve to "", the later one
        ' overwrites the earlier one instead of Add throwing on a duplicate key.
        dicHead(gf_Config_Get(sSection & "Date")) = Now.ToLongDateString()
        dicHead(gf_Config_Get(sSection & "ShoriDateFrom")) = sDateFrom
        dicHead(gf_Config_Get(sSection & "ShoriDateTo")) = sDateTo

        clsLog.info(sFileName & "　START")
        Me.Cursor = Cursors.WaitCursor
        Dim bRet As Boolean = gf_Report_LordaraMake(gf_FileFolder_Get(sFileName, False), sSection, cData, dicHead)
        Me.Cursor = Cursors.Default
        clsLog.info(sFileName & "　E N D 　結果：" & bRet)
        If bRet Then
            ShowMessage("I", My.Resources.Msg_I_Report_Success, "")
        Else
            ShowMessage("E", My.Resources.Msg_E_Report_Fail, "")
        End If
    End Sub
#End Region

#Region "全選択"
    Private Sub btnAllSelectUnAllSelect_Click(sender As Object, e As EventArgs) Handles btnAllSelect.Click, btnAllUnSelect.Click
        Me.Cursor = Cursors.WaitCursor
        _bAllSelect = False
        ' True checks every row, and the unselect button passes False.
        dgvList.AllSelect(sender Is btnAllSelect)
        ' Totals are computed once here, while _bAllSelect is still False.
        Call GenkoList_CalcCheckRowAndOrderNumSum(dgvList, lblSelectRowSum, lblOrderSum)
        _bAllSelect = True
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "一覧画面に戻る"
    Private Sub btnGenkoListNormal_Click(sender As Object, e As EventArgs) Handles btnGenkoListNormal.Click
        ' The flag must be set before Close, because FormClosing reads it to skip the prompt and
        ' the exit.
        Me._bMoveNormalList = True
        MyBase.Close()
    End Sub
#End Region

#Region "DataGridView"
    Private Sub dgvList_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvList.CellValueChanged
        If e.ColumnIndex = 0 Then '列０はチェック
            If _bAllSelect Then
                Call GenkoList_CalcCheckRowAndOrderNumSum(dgvList, lblSelectRowSum, lblOrderSum)
            End If
            ' Button enablement is refreshed on every check change, even during select-all. Only
            ' the totals wait for _bAllSelect.
            Call _cControlEnable.CheckControlEnableFromDataGridView(dgvList)
        End If
    End Sub

    Private Sub ListRefresh()
        Me.Cursor = Cursors.WaitCursor
        ' Reloads the grid from C_VIEW_DAICHO_MSD using the current filter and sort. Row count is
        ' capped by ListMaxGenkoList and shown in lblCount.
        Call gs_List_DisplayList(dgvList, C_VIEW_DAICHO_MSD, ViewListType.GenkoMain_Associa, _sWhere, _sSort, ConfigKeys.GenkoListCharSize, ConfigKeys.ListMaxGenkoList, lblCount, Nothing, "", "", False)
        Me.Cursor = Cursors.Default
    End Sub
#End Region

End Class
