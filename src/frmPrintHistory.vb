''' <summary>
''' Shows print-history records (table "RRK") in a checkable grid and lets the user search, delete
''' checked rows, export them to CSV and, when enabled in config, export a pair of aggregate CSV
''' files. The search button stores a WHERE and sort string in _sWhere and _sSort. ListRefresh, the
''' delete refresh and both exports all read that pair, so the exports use the same filter and order
''' as the grid on screen. The Delete, CSV and aggregate buttons are registered with
''' clsControlEnable. Their enabled state is rechecked whenever the first grid column changes.
''' </summary>
Public Class frmPrintHistory
    ''' <summary>
    ''' Fallback order passed to SearchData_SetSort after a search. It is declared without a type,
    ''' so it is held as Object.
    ''' </summary>
    Private C_PRINTHISTORYLIST_SORT_DEFAULT = "lID desc"

    Private _sWhere As String
    Private _sSort As String

    '/*-------------------------------------------------------------------------------*/
    Private _cControlEnable As clsControlEnable

    '/*-------------------------------------------------------------------------------*/
    Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        '/*-------------------------------------------------------------------------------*/
        _sWhere = "0=1"

        '/*-------------------------------------------------------------------------------*/
        _cControlEnable = New clsControlEnable
        ' Each registered button is enabled or disabled by CheckControlEnableFromDataGridView
        ' according to the grid's checked rows.
        _cControlEnable.Add(btnDelete)
        _cControlEnable.Add(btnOutputCSV)

        ' This config test must match the one in frmPrintHistory_Load, so that the aggregate
        ' button is tracked only when it is visible.
        If gf_Config_Get(ConfigKeys.Selralin_RirekiShukei) = "1" Then
            _cControlEnable.Add(btnShukeiCSV)
        End If
    End Sub

    '/*-------------------------------------------------------------------------------*/
    Private Sub frmPrintHistory_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Call clsLog.info("印刷履歴画面 Load")

        ' When the aggregate button is shown, the buttons shift one slot: CSV moves to Delete's
        ' position, Delete moves to Search's, and Search moves 66 pixels further left.
        btnShukeiCSV.Visible = False
        If gf_Config_Get(ConfigKeys.Selralin_RirekiShukei) = "1" Then
            btnShukeiCSV.Visible = True

            btnOutputCSV.Left = btnDelete.Left
            btnDelete.Left = btnSearch.Left
            btnSearch.Left -= 66
        End If

        Call ListRefresh()
    End Sub

    '/*-------------------------------------------------------------------------------*/
    Private Sub dgvMaster_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvList.CellValueChanged
        ' Only changes in the first column re-evaluate button enabling; edits to other cells are
        ' ignored.
        If e.ColumnIndex <> 0 Then Exit Sub

        _cControlEnable.CheckControlEnableFromDataGridView(dgvList)
    End Sub

    '/*-------------------------------------------------------------------------------*/
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click
        Dim bConditionWindow As Boolean
        Dim sMakeSearchStr As String = ""
        Dim sMakeSortStr As String = ""
        Dim bSearchOK As String

        ' Mode "2" opens frmSearch with search type 1. Mode "1", an empty value or any other value
        ' opens frmSearch_Normal.
        Select Case gf_Config_Get(ConfigKeys.PrintHistorySearchMode)
            Case "1"
                bConditionWindow = True
            Case "2"
                bConditionWindow = False
            Case Else
                bConditionWindow = True
        End Select

        bSearchOK = False
        If bConditionWindow = True Then
            Using w As New frmSearch_Normal("PrintHistory")
                w.ShowDialog()

                If w._bOK = True Then
                    sMakeSearchStr = w._sMakeSearchStr
                    sMakeSortStr = w._sMakeSortStr
                    bSearchOK = True
                End If
            End Using
        Else
            Using w As New frmSearch("PrintHistory", "lSearchType=" & CStr(1))
                w.ShowDialog()

                If w._bOK = True Then
                    sMakeSearchStr = w._sMakeSearchStr
                    sMakeSortStr = w._sMakeSortStr
                    bSearchOK = True
                End If
            End Using
        End If

        ' If either dialog is cancelled, the previous _sWhere and _sSort stay in place and the
        ' grid is not refreshed.
        If bSearchOK Then
            _sWhere = SearchData_SetWhere(sMakeSearchStr, False)
            _sSort = SearchData_SetSort(sMakeSortStr, C_PRINTHISTORYLIST_SORT_DEFAULT)

            Call clsLog.info("検索条件：" & _sWhere)
            Call clsLog.info("ソート順：" & _sSort)

            Me.Cursor = Windows.Forms.Cursors.WaitCursor
            Call ListRefresh()
            Me.Cursor = Windows.Forms.Cursors.Default
        End If
    End Sub

    '/*-------------------------------------------------------------------------------*/
    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAllSelect.Click, btnAllUnSelect.Click
        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        ' Both buttons share this handler, which picks the action by the sender's Name, so
        ' renaming either button breaks the dispatch.
        Select Case CType(sender, AsysExtendControl.AecButton).Name

            Case "btnAllSelect"
                Call dgvList.AllSelect(True)

            Case "btnAllUnSelect"
                Call dgvList.AllSelect(False)

        End Select

        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub

    '/*-------------------------------------------------------------------------------*/
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        Dim lstDeleteID As New List(Of String)

        Call clsLog.info("印刷履歴削除 START")

        ' Collects a value for each checked row. With nothing checked, only the START and END log
        ' lines are written.
        lstDeleteID = dgvList.CheckedRowsGetColumn(-1)

        If lstDeleteID.Count > 0 Then
            Dim blnResult As Boolean = False

            If ShowMessage("C", My.Resources.Msg_C_Delete, "") = DialogResult.OK Then
                Me.Cursor = Windows.Forms.Cursors.WaitCursor
                blnResult = gf_MSD_DELETE(lstDeleteID, True, False, False)
                Me.Cursor = Windows.Forms.Cursors.Default

                If blnResult Then
                    Call clsLog.info("印刷履歴データ削除　成功")
                    Call ShowMessage("I", My.Resources.Msg_I_Delete_Success, "")
                Else
                    Call clsLog.info("印刷履歴データ削除　失敗")
                    Call ShowMessage("E", My.Resources.Msg_E_Delete_Fail, "")
                End If
            End If

            ' The list is refreshed only after a successful delete. A declined confirmation or a
            ' failed delete leaves the grid unchanged.
            If blnResult Then
                Me.Cursor = Windows.Forms.Cursors.WaitCursor
                Call ListRefresh()
                Me.Cursor = Windows.Forms.Cursors.Default
            End If
        End If

        Call clsLog.info("印刷履歴削除 E N D")
    End Sub

    '/*-------------------------------------------------------------------------------*/
    Private Sub btnOutputCSV_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOutputCSV.Click
        Dim lstCheckID As List(Of String)
        Dim bResult As Boolean
        Dim lData As Long

        Call clsLog.info("印刷履歴 CSV出力 START")

        lstCheckID = dgvList.CheckedRowsGetColumn(-1)

        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        Dim tblList As New clsDataTable("RRK", Nothing)

        ' The row cap defaults to GenkoListMax and is replaced by ListMaxPrintRirekiList when that
        ' setting is non-empty, which is the same key ListRefresh uses. CLng throws if the chosen
        ' setting is not numeric.
        lData = CLng(gf_Config_Get(ConfigKeys.GenkoListMax))
        If gf_Config_Get(ConfigKeys.ListMaxPrintRirekiList) <> "" Then
            lData = CLng(gf_Config_Get(ConfigKeys.ListMaxPrintRirekiList))
        End If

        ' Extraction uses the current _sWhere and _sSort, so the exported rows follow the active
        ' search and order. A failure resets the cursor and leaves without exporting.
        If Not gf_Table_DataExtractCheckData_Improved(lstCheckID, tblList, lData, _sWhere, _sSort) Then
            ShowMessage("E", My.Resources.Msg_E_GetCheckedDataFail, "")
            Me.Cursor = Windows.Forms.Cursors.Default

            Call clsLog.info("印刷履歴 CSV出力 Fail")
            Exit Sub
        End If

        bResult = CSVExport(tblList, 1, ",", True, False, "")
        Me.Cursor = Windows.Forms.Cursors.Default

        ' Only success is reported here; a false result from CSVExport shows no message.
        If bResult Then
            ShowMessage("I", My.Resources.Msg_I_Export_Success, "")
        End If

        Call clsLog.info("印刷履歴 CSV出力 E N D")
    End Sub

    '/*-------------------------------------------------------------------------------*/
    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Call Close()
    End Sub

    '/*-------------------------------------------------------------------------------*/
    Private Sub ListRefresh()
        ' Every grid reload goes through here, using the stored filter and sort with the
        ' print-history character-size and row-limit settings. It is called on load, after a
        ' search and after a delete.
        Call gs_List_DisplayList(dgvList, "RRK", 2, _sWhere, _sSort, ConfigKeys.PrintHistoryListCharSize, ConfigKeys.ListMaxPrintRirekiList, lblCount, Nothing, "", "", False)
    End Sub
    Private Sub btnShukeiCSV_Click(sender As Object, e As EventArgs) Handles btnShukeiCSV.Click
        Dim lstCheckID As List(Of String)
        Dim bResult As Boolean
        Dim lData As Long

        Call clsLog.info("集計 CSV出力 START")

        ' From here to the extraction check, the steps repeat btnOutputCSV_Click, so both exports
        ' honour the same row cap, filter and sort.
        lstCheckID = dgvList.CheckedRowsGetColumn(-1)

        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        Dim tblList As New clsDataTable("RRK", Nothing)

        lData = CLng(gf_Config_Get(ConfigKeys.GenkoListMax))
        If gf_Config_Get(ConfigKeys.ListMaxPrintRirekiList) <> "" Then
            lData = CLng(gf_Config_Get(ConfigKeys.ListMaxPrintRirekiList))
        End If

        If Not gf_Table_DataExtractCheckData_Improved(lstCheckID, tblList, lData, _sWhere, _sSort) Then
            ShowMessage("E", My.Resources.Msg_E_GetCheckedDataFail, "")
            Me.Cursor = Windows.Forms.Cursors.Default

            Call clsLog.info("集計 CSV出力 Fail")
            Exit Sub
        End If

        ' An empty name, as when the save dialog is cancelled, skips both exports. bResult then
        ' stays False and no message appears.
        Dim sFileName As String = gf_Dialog_FileSave(".csv", "")
        If sFileName <> "" Then
            Dim sChar_Code = ""
            ' The character code is passed on only when configured; otherwise an empty string goes
            ' to CSVExportToFile.
            If Not gf_Config_Get(ConfigKeys.Selralin_RirekiShukei_CharCode) = "" Then
                sChar_Code = gf_Config_Get(ConfigKeys.Selralin_RirekiShukei_CharCode)
            End If

            Dim b_Double_Quotation As Boolean = True
            ' Quoting stays on only when the setting is exactly "1"; an empty or any other value
            ' turns it off.
            If Not gf_Config_Get(ConfigKeys.Selralin_RirekiShukei_DoubleQuotation) = "1" Then
                b_Double_Quotation = False
            End If

            clsLog.info("集計 CSV出力 出力ファイル名：" & sFileName)

            ' Writes the first aggregate file to the chosen path.
            Dim bResult_Export As Boolean = CSVExportToFile(40, sFileName, tblList, ",", True, b_Double_Quotation, sChar_Code)


            ' The second file's name is derived from the first by gf_File_Rename with "_cost", and
            ' the new name is logged.
            sFileName = gf_File_Rename(sFileName, "_cost", True)
            clsLog.info("集計Cost CSV出力 出力ファイル名：" & sFileName)

            ' The second export is the left operand of a non-short-circuit And, so it runs even if
            ' the first export failed.
            bResult_Export = CSVExportToFile(41, sFileName, tblList, ",", True, b_Double_Quotation, sChar_Code) And bResult_Export


            Dim bResult_Shukei As Boolean = bResult_Export

            ' Success here requires both files to be written.
            bResult = bResult_Shukei
        End If
        Me.Cursor = Windows.Forms.Cursors.Default

        If bResult Then
            ShowMessage("I", My.Resources.Msg_I_Export_Success, "")
        End If

        Call clsLog.info("集計 CSV出力 E N D")
    End Sub
End Class
