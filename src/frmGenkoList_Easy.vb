' Drives the simplified card-list window: it shows MSD records in dgvList filtered by _sWhere and
' sorted by _sSort. Each action that can change the data (import, search, edit, output, delete,
' new entry) ends by calling ListRefresh when it reports success. How import works is chosen at
' run time from configuration: mail receipt through the owning frmGenkoList, a one-click CSV
' import prepared in the constructor, or the CSV and WEB import dialogs. Column 0 of the grid is
' the check column, and its changes drive the selection totals and, through _cControlEnable, the
' enabled state of the buttons registered in the constructor. Closing asks to end the program
' unless the user is switching back to the normal list.
Imports System.Data.OleDb
Imports ClosedXML.Excel
Imports System.Runtime.InteropServices
Imports ZendaroExtendControl

Public Class frmGenkoList_Easy

#Region "定数"
    ''' <summary>
    ''' Values follow declaration order, so CSV is 0, WEB is 1 and MAIL is 2; the ImportButton
    ''' setting is read with Val and cast to this enum.
    ''' </summary>
    Enum emImportType
        CSV
        WEB
        MAIL
    End Enum
#End Region

#Region "メンバー定義"
    ''' <summary>
    ''' Passed to SearchData_SetSort as the fallback order after a search.
    ''' </summary>
    Private C_GENKOLIST_SORT_DEFAULT = "lMoskmID desc"  'デフォルトソート

    ''' <summary>
    ''' Starts as 0=1, a condition no row satisfies, and stays that way until a search replaces it.
    ''' </summary>
    Private _sWhere As String                           'Where
    Private _sSort As String
    ''' <summary>
    ''' False while AllSelect toggles every check box, so CellValueChanged skips the per-row total
    ''' recalculation; the handler recomputes the totals once afterwards.
    ''' </summary>
    Private _bAllSelect As Boolean
    ''' <summary>
    ''' Set once the user confirms exit, so the FormClosing raised again by Application.Exit is not
    ''' prompted twice; reset when exit is cancelled or refused.
    ''' </summary>
    Private _bProgramEnd As Boolean
    ''' <summary>
    ''' True when leaving for the normal list; FormClosing then skips the exit prompt and
    ''' Application.Exit.
    ''' </summary>
    Private _bMoveNormalList As Boolean

    'FORM Dummy
    Private _fOwner As frmGenkoList                'Frm_MENU
    ''' <summary>
    ''' Created only when one-click CSV import is enabled at construction; btnImport_Click uses it
    ''' under the same setting.
    ''' </summary>
    Private _cCSVImport As clsAutoCSVImport
    Private _cControlEnable As clsControlEnable

    ''' <summary>
    ''' Cleared before each preview; ListRefreshProc treats a non-empty list as the signal to reload
    ''' the grid.
    ''' </summary>
    Public lstPrvPrint As New List(Of String)

#End Region

#Region "コンストラクタ"
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _bAllSelect = True
        _bProgramEnd = False
        _sWhere = "0=1"
        ' Buttons registered here get their enabled state from the grid's check column through
        ' CheckControlEnableFromDataGridView; the billing CSV button joins only when that feature
        ' is on.
        _cControlEnable = New clsControlEnable
        Call _cControlEnable.Add(btnUpdate)
        Call _cControlEnable.Add(btnPreview)
        Call _cControlEnable.Add(btnOutput)
        Call _cControlEnable.Add(btnDelete)
        If gf_Config_Get(ConfigKeys.Lorsara_SeikyuCSV) = "1" Then
            Call _cControlEnable.Add(btnSeikyuCSV)
        End If

        '名刺一覧簡易版専用の処理
        'メール受信ボタン変更のためCSV一発取込処理を保持
        If gf_Config_Get(ConfigKeys.EasyMode_CSVOneClickImport) = "1" Then
            _cCSVImport = New clsAutoCSVImport
            ' Background import is turned off only when the settings load, but setting errors are
            ' reported either way.
            If _cCSVImport.AutoCSVSettingLoad() Then
                _cCSVImport.BackGroundEnable = False
            End If
            If _cCSVImport._lstSettingError.Count > 0 Then
                Call ShowMessage("E", _cCSVImport._lstSettingError)
            End If
        End If
        _bMoveNormalList = False
    End Sub
#End Region

#Region "フォームロード"
    Private Sub frmGenkoList_Easy_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        clsLog.info("原稿一覧画面（簡易版）　Load")
        ' The first refresh uses the initial 0=1 filter and an unset sort.
        Call ListRefresh()
        If Me.Owner IsNot Nothing Then
            If Me.Owner.Name = "frmGenkoList" Then
                _fOwner = CType(Me.Owner, frmGenkoList)
            End If
        End If

        Call Form_Init_ImportButton()
        btnSeikyuCSV.Visible = False
        If gf_Config_Get(ConfigKeys.Lorsara_SeikyuCSV) = "1" Then
            btnSeikyuCSV.Visible = True
        End If

        'タイトルバーにソフトバージョンを表示する
        Dim vInfo As FileVersionInfo
        ' The title shows the file version of the running assembly.
        vInfo = FileVersionInfo.GetVersionInfo(
            System.Reflection.Assembly.GetExecutingAssembly.Location)
        Me.Text = "BIZ CARD PRO " & vInfo.FileVersion & " - 名刺一覧"
    End Sub

    '取込ボタンの表示設定
    Private Sub Form_Init_ImportButton()
        ' Example: setting "2" gives MAIL, and "0" or an empty string (Val returns 0) gives CSV.
        ' "1" or any unmatched value such as "5" falls to Case Else and shows the WEB button.
        Select Case CType(Val(gf_Config_Get(ConfigKeys.ImportButton)), frmGenkoList_Easy.emImportType)
            Case emImportType.MAIL
                btnImport.Text = My.Resources.Column_Button_MailRecieve
                btnImport.Image = My.Resources.icon_mail
            Case emImportType.CSV
                btnImport.Text = My.Resources.Column_Button_CSVImport
                btnImport.Image = My.Resources.icon_csv
            Case Else
                btnImport.Text = My.Resources.Column_Button_WEBImport
                btnImport.Image = My.Resources.icon_web
        End Select
    End Sub
    Private Sub frmGenkoList_Easy_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim buf As DialogResult
        ' Switching to the normal list skips the prompt entirely; only the header widths are saved
        ' and the photo lock released.
        If _bMoveNormalList = False Then
            ' Application.Exit below raises FormClosing again with ApplicationExitCall, which
            ' lands here, so no second prompt appears.
            If e.CloseReason = CloseReason.ApplicationExitCall Then
                'アプリケーション終了時は確認しない
            ElseIf _bProgramEnd = False Then
                buf = ShowMessage("C", My.Resources.Msg_C_ProgramEnd)
                If buf = DialogResult.Cancel Then
                    _bProgramEnd = False
                    e.Cancel = True
                    Exit Sub
                Else
                    _bProgramEnd = True
                    If _fOwner IsNot Nothing Then
                        ' Exit is refused while the owner is receiving mail, and the confirmed
                        ' flag is undone so a later close asks again.
                        If _fOwner.NowMailRecieving = True Then 'メール処理中
                            ShowMessage("E", My.Resources.Msg_E_Program_EndFailMailRecieving)
                            _bProgramEnd = False
                            e.Cancel = True
                            Exit Sub
                        End If
                    End If
                    If _bMoveNormalList = False Then
                        Application.Exit()
                    End If
                End If
            End If
        End If
        ' Runs on every close that is not cancelled.
        Call DataGridView_SaveHeaderWidth(dgvList, 30)
        Call gf_Lock_Release(0) '写真ロック解除
    End Sub
#End Region

#Region "CSV取込"
    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        Select Case CType(Val(gf_Config_Get(ConfigKeys.ImportButton)), frmGenkoList_Easy.emImportType)
            Case emImportType.MAIL
                ' Mail import does nothing without an owning frmGenkoList; the list is reloaded
                ' only when receipt succeeds and new mail exists.
                If _fOwner IsNot Nothing Then
                    If _fOwner.MailRecieveCheck Then
                        If _fOwner.NowMailRecieving = False Then
                            If _fOwner.MailRecieve() Then
                                If (_fOwner.NewMailExist) Then
                                    Call ListRefresh()
                                End If
                            End If
                        Else
                            'メール受信中です。
                            ShowMessage("E", My.Resources.Msg_E_NowMailRecieving)
                        End If
                    End If
                End If
            Case emImportType.CSV
                ' One-click import returns a list of error messages; an empty list means success.
                If gf_Config_Get(ConfigKeys.EasyMode_CSVOneClickImport) = "1" Then
                    Dim lstRet As New List(Of String)
                    lstRet = _cCSVImport.AutoImport()
                    If lstRet.Count = 0 Then
                        Call ShowMessage("I", My.Resources.Msg_I_Import_Success)
                        Call ListRefresh()
                    Else
                        Call ShowMessage("E", lstRet)
                    End If
                Else
                    ' The dialog gets this form's owner rather than this form as its owner; the
                    ' grid reloads only when the dialog reports an import.
                    Dim frm As New frmCSVImport
                    clsLog.info("CSV取込画面表示　START")
                    frm.Owner = Me.Owner
                    Call frm.ShowDialog()
                    If frm.Import = True Then
                        Call ListRefresh()
                    End If
                    clsLog.info("CSV取込画面表示　E N D")
                    frm.Dispose()
                End If
            Case Else
                '取込画面表示
                Dim frm As New frmWEBImport
                clsLog.info("WEB取込画面表示　START")
                frm.Owner = Me.Owner
                Call frm.ShowDialog()
                If frm.Import = True Then
                    Call ListRefresh()
                End If
                clsLog.info("WEB取込画面表示　E N D")
                frm.Dispose()
        End Select
    End Sub
#End Region

#Region "リストを検索する"
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Dim bNormalFlg As Boolean = True
        ' Left untyped, so ShowDialog, _bok and the search strings are resolved by late binding on
        ' whichever form was created.
        Dim frmSearch
        ' Only "2" selects the easy search form; "1", empty or any other value keeps the normal
        ' search form.
        Select Case gf_Config_Get(ConfigKeys.GenkoSearchMode_Easy)
            Case "1"
                bNormalFlg = True
            Case "2"
                bNormalFlg = False
        End Select

        If bNormalFlg Then
            frmSearch = New frmSearch_Normal("GenkoSearch")
        Else
            frmSearch = New frmSearch_Easy
        End If

        frmSearch.showdialog()

        If frmSearch._bok Then
            '検索
            clsLog.info("検索 START")
            ' The search form supplies the raw condition and sort text; they are converted here
            ' and kept so later refreshes and output use the same filter and order.
            _sWhere = SearchData_SetWhere(frmSearch._sMakeSearchStr, True)
            _sSort = SearchData_SetSort(frmSearch._sMakeSortStr, C_GENKOLIST_SORT_DEFAULT)
            clsLog.info("検索条件：" & _sWhere)
            clsLog.info("ソート順：" & _sSort)
            Call ListRefresh()
        End If

        frmSearch.Dispose()
    End Sub
#End Region

#Region "編集"
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        ' Checks column 0 of only the first selected row (Exit For), so the highlighted row is
        ' checked before GenkoList_UpdateProc is called.
        For Each dgvRow As DataGridViewRow In dgvList.SelectedRows
            dgvList(0, dgvRow.Index).Value = True
            Exit For
        Next
        If GenkoList_UpdateProc(_fOwner.fDummy, dgvList) Then
            Call ListRefresh()
        End If
    End Sub
#End Region

#Region "プレビュー"
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        lstPrvPrint.Clear()
        ' -1 is passed as the start index; PreviewProc2 passes the index chosen in an open
        ' preview.
        Call GenkoList_PreviewProc(_fOwner.fDummy, dgvList, Me, -1)
    End Sub

    ''' <summary>
    ''' プレビュー画面から戻った時の処理
    ''' </summary>
    Public Sub ListRefreshProc()
        ' Reloads only if lstPrvPrint gained entries since the preview started, then empties it
        ' for the next preview.
        If lstPrvPrint.Count > 0 Then
            Call ListRefresh()
            lstPrvPrint.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Closes the current preview, toggles TopMost to bring this form to the front, then reopens
    ''' the preview at iIndex.
    ''' </summary>
    Public Sub PreviewProc2(ByRef fPreview As Form, iIndex As Integer)
        fPreview.Close()

        'メインフォームを呼び出す
        Me.TopMost = True
        Me.TopMost = False
        Call GenkoList_PreviewProc(_fOwner.fDummy, dgvList, Me, iIndex)
    End Sub
#End Region

#Region "出力"
    Private Sub btnOutput_Click(sender As Object, e As EventArgs) Handles btnOutput.Click
        If GenkoList_PrintProc(_fOwner.fDummy, dgvList, _sWhere, _sSort, True) Then
            Call ListRefresh()
        End If
    End Sub
#End Region

#Region "全選択"
    Private Sub btnAllSelectUnAllSelect_Click(sender As Object, e As EventArgs) Handles btnAllSelect.Click, btnAllUnSelect.Click
        Me.Cursor = Cursors.WaitCursor
        _bAllSelect = False
        ' Both buttons share this handler and are told apart by control name.
        Select Case (CType(sender, AecButton).Name)
            Case "btnAllSelect"
                dgvList.AllSelect(True)
            Case "btnAllUnSelect"
                dgvList.AllSelect(False)
        End Select
        ' Totals are recalculated once, after the bulk change.
        Call GenkoList_CalcCheckRowAndOrderNumSum(dgvList, lblSelectRowSum, lblOrderSum)
        _bAllSelect = True
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "一覧画面に戻る（仮）"
    Private Sub btnGenkoListNormal_Click(sender As Object, e As EventArgs) Handles btnGenkoListNormal.Click
        Me._bMoveNormalList = True
        MyBase.Close()
    End Sub
#End Region

#Region "DataGridView"

    Private Sub dgvList_Click(sender As Object, e As EventArgs) Handles dgvList.Click
        Call GenkoList_CalcCheckRowAndOrderNumSum(dgvList, lblSelectRowSum, lblOrderSum)
    End Sub
    Private Sub dgvList_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvList.CellValueChanged
        If e.ColumnIndex = 0 Then '列０はチェック
            If _bAllSelect Then
                Call GenkoList_CalcCheckRowAndOrderNumSum(dgvList, lblSelectRowSum, lblOrderSum)
            End If
            ' Button enabled state is refreshed on every check change, including during bulk
            ' selection.
            Call _cControlEnable.CheckControlEnableFromDataGridView(dgvList)
        End If
    End Sub
    ''' <summary>
    ''' Reloads the grid from the MSD table with the current filter and sort and updates lblCount;
    ''' each successful action calls this.
    ''' </summary>
    Private Sub ListRefresh()
        Me.Cursor = Cursors.WaitCursor
        Call gs_List_DisplayList(dgvList, "MSD", 30, _sWhere, _sSort, ConfigKeys.GenkoListEasyCharSize, ConfigKeys.ListMaxGenkoList, lblCount, Nothing, "", "", False)
        Me.Cursor = Cursors.Default
    End Sub
#End Region

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim lstRowIndex As New List(Of String)
        Dim iLockStatus As Integer
        Dim sID As String
        Dim bRet As Boolean
        ' With -1, a value is collected from each checked row, and GetIDValue turns each one into
        ' a record ID.
        lstRowIndex = dgvList.CheckedRowsGetColumn(-1)
        If lstRowIndex.Count > 0 Then
            For i As Integer = 0 To lstRowIndex.Count - 1 Step 1
                sID = GetIDValue(lstRowIndex.Item(i))
                iLockStatus = gf_Lock_Check(sID)
                ' A lock status other than -1 on any record aborts the whole delete before
                ' confirmation, so nothing is deleted.
                If iLockStatus <> -1 Then
                    ShowMessage("E", My.Resources.Msg_E_Lock_DeleteFail)
                    Exit Sub
                End If
            Next
            ' bRet stays False when the user cancels, so the grid is not reloaded.
            bRet = False
            If ShowMessage("C", My.Resources.Msg_C_Delete) = DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor
                bRet = gf_MSD_DELETE(lstRowIndex, False, False, False)
                Me.Cursor = Cursors.Default
                If bRet Then
                    clsLog.info("名刺データ削除　成功")
                    ShowMessage("I", My.Resources.Msg_I_Delete_Success)
                Else
                    clsLog.info("名刺データ削除　失敗")
                    ShowMessage("E", My.Resources.Msg_E_Delete_Fail)
                End If
            End If
            If bRet Then
                Call ListRefresh()
            End If
        End If
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        ' 0 is passed for a new record; the list reloads only when the input form reports Save.
        Dim frmGenko As New frmGenkoInput(_fOwner.fDummy, 0)
        clsLog.info("編集画面表示（新規） START")
        Call frmGenko.ShowDialog()
        If frmGenko.Save Then
            Call ListRefresh()
        End If
        clsLog.info("編集画面表示（新規） E N D")
        Call frmGenko.Dispose()
    End Sub

    Private Sub btnSeikyuCSV_Click(sender As Object, e As EventArgs) Handles btnSeikyuCSV.Click
        Dim bSelectCheckOnly As Boolean   'False:ソート時にチェックONの時、上部に移動する True:設定しない
        Dim bRet As Boolean
        Dim lstRowIndex As New List(Of String)
        Dim sDelimiter As String
        Dim bDoubleQuotation As Boolean = False
        Dim sCharCode As String = ""

        lstRowIndex = dgvList.CheckedRowsGetColumn(-1)

        ' Nothing happens when no row is checked.
        If lstRowIndex.Count > 0 Then
            Dim sWhere As String = ""
            Dim sOrder As String = ""
            Dim idt As New clsDataTable("MSD", Nothing)
            sDelimiter = ","

            bSelectCheckOnly = True
            Me.Cursor = Cursors.WaitCursor

            ' Checked rows are extracted into idt in the current list sort order.
            Call gs_Table_DataExtractCheckData(lstRowIndex, idt, _sSort)

            If gf_Config_Get(ConfigKeys.Lorsara_SeikyuCSV_HeaderDoubleQuotation) = "1" Then
                bDoubleQuotation = True
            End If
            ' An empty character code setting leaves sCharCode empty, and it is passed to
            ' CSVExport as is.
            If gf_Config_Get(ConfigKeys.Lorsara_SeikyuCSV_CharCode) <> "" Then
                sCharCode = gf_Config_Get(ConfigKeys.Lorsara_SeikyuCSV_CharCode)
            End If
            bRet = CSVExport(idt, 30, sDelimiter, True, bDoubleQuotation, sCharCode)

            Me.Cursor = Cursors.Default
            ' Only success produces a message; a False result shows nothing here.
            If bRet Then
                'エラーなしメッセージ出力
                ShowMessage("I", My.Resources.Msg_I_Export_Success)
            End If
        End If
    End Sub
End Class
