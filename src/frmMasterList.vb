''' <summary>
''' マスタ設定画面。左のリストで選んだマスタの一覧を表示し、新規・編集は各 frmMasterInput* を
''' そのコンストラクタのモードで開く。一覧の最終列は非表示のキー列（例 "lID=3,lPrintSide=0"）で、
''' 入力画面はこの文字列を GetIDToWhere / GetIDValue で読む。
''' </summary>
Public Class frmMasterList

#Region "定数"
    ''' <summary>
    ''' マスタ種別。lstMaster の並び順と一致させること。
    ''' </summary>
    Private Enum emMaster
        ''' <summary>
        ''' Members are ordinal positions that must match the Items.Add order in frmMasterList_Load,
        ''' because SelectedIndex is converted straight to this enum. The delete-button range test
        ''' also relies on FontWabun through FontCombi staying contiguous (values 7 to 10).
        ''' </summary>
        Bunrui1
        Bunrui2
        Daishi
        Inyo
        SeisakuTanto
        SendPrice
        PriceTable
        FontWabun
        FontObun
        FontNumber
        FontCombi
        FontRule
        Jidori
        Mentsuke
        Pattern
        Gaiji
    End Enum
#End Region

#Region "メンバー"
    ''' <summary>
    ''' Row filter passed to gs_List_DisplayList. It is reset on every master change and replaced by
    ''' the search dialog's condition after a confirmed search.
    ''' </summary>
    Private _sWhere As String
    ''' <summary>
    ''' Sort order for the database list, reset on every master change. It is the table's key column
    ''' names from GetTableKey joined with commas, and btnSearch_Click may replace it.
    ''' </summary>
    Private _sSort As String
    'フォント入力画面に渡す登録済みID（新規時の重複チェック用）
    Private _lstFontID As New List(Of String)
#End Region

    ''' <summary>
    ''' Items are added in the same order as emMaster, so each list index equals the matching enum
    ''' value.
    ''' </summary>
    Private Sub frmMasterList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        clsLog.info("マスタ設定画面　Load")

        lstMaster.Items.Clear()
        lstMaster.Items.Add(My.Resources.Column_Master_Bunrui1)
        lstMaster.Items.Add(My.Resources.Column_Master_Bunrui2)
        lstMaster.Items.Add(My.Resources.Column_Master_Daishi)
        lstMaster.Items.Add(My.Resources.Column_Master_Inyo)
        lstMaster.Items.Add(My.Resources.Column_Master_SeisakuTanto)
        lstMaster.Items.Add(My.Resources.Column_Master_SendPrice)
        lstMaster.Items.Add(My.Resources.Column_Master_PriceTable)
        lstMaster.Items.Add(My.Resources.Column_Master_Font & "（" & My.Resources.Column_Font_Wabun & "）")
        lstMaster.Items.Add(My.Resources.Column_Master_Font & "（" & My.Resources.Column_Font_Obun & "）")
        lstMaster.Items.Add(My.Resources.Column_Master_Font & "（" & My.Resources.Column_Font_Number & "）")
        lstMaster.Items.Add(My.Resources.Column_Master_FontCombi)
        lstMaster.Items.Add(My.Resources.Column_Master_FontRule)
        lstMaster.Items.Add(My.Resources.Column_Master_Jidori)
        lstMaster.Items.Add(My.Resources.Column_Master_Mentsuke)
        lstMaster.Items.Add(My.Resources.Column_Master_Pattern)
        lstMaster.Items.Add(My.Resources.Column_Master_Gaiji)

        ' SelectedIndexChanged shows the first master's list.
        lstMaster.SelectedIndex = emMaster.Bunrui1
    End Sub

    Private Sub lstMaster_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstMaster.SelectedIndexChanged
        Dim iViewType As Integer
        ' The Integer index is converted implicitly to emMaster; an index of -1 matches no named
        ' member and falls to the default branches.
        Dim iMaster As emMaster = lstMaster.SelectedIndex

        ' 分類２の lID=0 は分類１登録時に作られる既定行なので表示しない
        _sWhere = IIf(iMaster = emMaster.Bunrui2, "lID <> 0", "")
        ' iViewType is filled by lf_GetListTable but not used here. Only the returned table or
        ' view name feeds the sort keys.
        _sSort = String.Join(",", GetTableKey(lf_GetListTable(iMaster, iViewType)))

        ' フォントには削除処理が無い。
        btnDelete.Enabled = (iMaster < emMaster.FontWabun Or iMaster > emMaster.FontCombi)
        ' Delete is disabled for exactly the four font masters, and Jidori keeps it. Search is
        ' shown only for Pattern and Gaiji, the two cases btnSearch_Click can open a dialog for.
        btnSearch.Visible = (iMaster = emMaster.Pattern Or iMaster = emMaster.Gaiji)

        Call ListRefresh()
    End Sub

    ''' <summary>
    ''' 一覧の表示元（テーブル・ビュー）と tblViewList の種別。ファイル管理のマスタは "" を返す。
    ''' </summary>
    Private Function lf_GetListTable(ByVal iMaster As emMaster, ByRef iViewType As Integer) As String
        ' Each database-backed master sets both the source name and its view type. The four font
        ' masters and Jidori fall through to the empty result.
        Select Case iMaster
            Case emMaster.Bunrui1
                iViewType = ViewListType.Bunrui1
                Return C_TABLE_BUNRUI1
            Case emMaster.Bunrui2
                iViewType = ViewListType.Bunrui2
                Return C_VIEW_BUNRUI2
            Case emMaster.Daishi
                iViewType = ViewListType.Daishi
                Return C_TABLE_DAISHI
            Case emMaster.Inyo
                iViewType = ViewListType.Inyo
                Return C_TABLE_INYO
            Case emMaster.SeisakuTanto
                iViewType = ViewListType.SeisakuTanto
                Return C_TABLE_SEISAKUTANTO
            Case emMaster.SendPrice
                iViewType = ViewListType.SendPrice
                Return C_TABLE_SendPrice
            Case emMaster.PriceTable
                iViewType = ViewListType.PriceTable
                Return C_TABLE_PriceTable
            Case emMaster.FontRule
                iViewType = ViewListType.FontRuleView
                Return C_VIEW_FONTRULE
            Case emMaster.Mentsuke
                iViewType = ViewListType.Mentsuke
                Return C_VIEW_MENTSUKE
            Case emMaster.Pattern
                iViewType = ViewListType.Pattern
                Return C_VIEW_PTM
            Case emMaster.Gaiji
                iViewType = ViewListType.Gaiji
                Return C_TABLE_GAIJI
        End Select
        ' An empty name with view type 0 marks a master listed from files rather than the
        ' database; ListRefresh handles those cases in their own branches.
        iViewType = 0
        Return ""
    End Function

    ''' <summary>
    ''' 削除対象のテーブル（一覧がビューのときはその元テーブル）
    ''' </summary>
    Private Function lf_GetMasterTable(ByVal iMaster As emMaster) As String
        ' Masters whose list comes from a view are deleted from their base table instead. FontRule
        ' rows are matched by pattern in btnDelete_Click.
        Select Case iMaster
            Case emMaster.Bunrui2
                Return C_TABLE_BUNRUI2
            Case emMaster.Mentsuke
                Return C_TABLE_MENTSUKE
            Case emMaster.Pattern
                Return C_TABLE_PATTERN
            Case emMaster.FontRule
                Return C_TABLE_FONTRULE
        End Select
        ' The literal 0 goes to a ByRef parameter, so VB passes a temporary and the view type is
        ' discarded. Font and Jidori would yield "", but those masters never reach this path.
        Return lf_GetListTable(iMaster, 0)
    End Function

#Region "一覧"
    Private Sub ListRefresh()
        Dim iViewType As Integer
        Dim iMaster As emMaster = lstMaster.SelectedIndex

        ' The cursor is switched back after whichever branch fills the grid.
        Me.Cursor = Cursors.WaitCursor
        Select Case iMaster
            ' The four font masters read the font table file into ft2 before listing.
            Case emMaster.FontWabun, emMaster.FontObun, emMaster.FontNumber, emMaster.FontCombi
                FontTableOpen(gf_FileFolder_Get("NameCard_TT.ftf", False))
                Call ls_List_SetFont(iMaster)
            ' The loaded pattern list is kept in arJidoriPtnList for the input form. Each row
            ' follows the ls_List_SetRows layout: unchecked box, ID, name, then a key such as
            ' "lID=4".
            Case emMaster.Jidori
                ' 字取り入力画面は arJidoriPtnList と間隔テーブルを読むため、ここで読み込む
                gf_Jidori_Open(gf_FileFolder_Get("NamePtrn.dat", False), arJidoriPtnList)
                Dim lstRows As New List(Of Object())
                For Each cPtn As clsJidoriPtn In arJidoriPtnList
                    lstRows.Add(New Object() {False, cPtn._iID, cPtn._sName, "lID=" & cPtn._iID})
                Next
                Call ls_List_SetRows(New String() {"ID", "名称"}, lstRows)
            Case Else
                ' Every remaining master is a database table or view, shown with the current
                ' filter and sort.
                Call gs_List_DisplayList(dgvList, lf_GetListTable(iMaster, iViewType), iViewType, _sWhere, _sSort, ConfigKeys.MasterListCharSize, ConfigKeys.ListMaxMasterList, lblCount, Nothing, "", "", True)
        End Select
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' フォントテーブル（ft2）の内容を一覧にセットする
    ''' </summary>
    Private Sub ls_List_SetFont(ByVal iMaster As emMaster)
        Dim lstRows As New List(Of Object())
        Dim arFont() As DTCTBL2.FontTbl.tFontTbl = Nothing

        ' Cleared on every refresh, so the input form receives only the IDs of the font type just
        ' listed. After a FontCombi refresh the list stays empty.
        _lstFontID.Clear()
        Select Case iMaster
            Case emMaster.FontWabun
                arFont = ft2.gtFontTblJ
            Case emMaster.FontObun
                arFont = ft2.gtFontTblE
            Case emMaster.FontNumber
                arFont = ft2.gtFontTblN
            ' Slots are read by number from 1 up to the table's maximum.
            Case emMaster.FontCombi
                ' 組み合わせテーブル（-1）は番号順に取得する
                For lNo As Long = 1 To ft2.GetFontMaxNo(-1)
                    Dim tCombi As New DTCTBL2.FontTbl.tFontTbl
                    Call ft2.GetFontItem(-1, lNo, tCombi)
                    ' Only slots whose stored ID equals their number are listed. With a maximum of
                    ' 5 and slot 3 holding ID 0, rows 1, 2, 4 and 5 appear.
                    If tCombi.lID = lNo Then
                        lstRows.Add(New Object() {False, tCombi.lID, tCombi.sName, tCombi.lJFontNo, tCombi.lEFontNo, tCombi.lNFontNo, "lID=" & tCombi.lID})
                    End If
                Next
                Call ls_List_SetRows(New String() {"ID", "名称", My.Resources.Column_Font_Wabun, My.Resources.Column_Font_Obun, My.Resources.Column_Font_Number}, lstRows)
                ' Leaving here keeps the generic loop below from running with arFont still
                ' Nothing.
                Exit Sub
        End Select

        For Each tFont As DTCTBL2.FontTbl.tFontTbl In arFont
            ' Entries with ID 0 are skipped, both in the grid and in the ID list passed for
            ' duplicate checks.
            If tFont.lID <> 0 Then
                _lstFontID.Add(CStr(tFont.lID))
                lstRows.Add(New Object() {False, tFont.lID, tFont.sName, tFont.sWinFont, tFont.sOutFont, tFont.sRsv, "lID=" & tFont.lID})
            End If
        Next
        Call ls_List_SetRows(New String() {"ID", "名称", "Windowsフォント", "PDFフォント", "フォントパス"}, lstRows)
    End Sub

    ''' <summary>
    ''' ファイル管理のマスタを一覧にセットする。各行は 列0=チェック、データ列、最終列=キー の順。
    ''' </summary>
    Private Sub ls_List_SetRows(ByVal arTitle() As String, ByRef lstRows As List(Of Object()))
        ' Rows and columns are rebuilt each time, because each master has a different column
        ' count.
        dgvList.Rows.Clear()
        dgvList.Columns.Clear()
        dgvList.RowHeadersVisible = False
        ' Column 0 is the only editable column, the selection checkbox.
        dgvList.Columns.Add(New DataGridViewCheckBoxColumn())
        dgvList.Columns(0).HeaderText = My.Resources.Column_DGVHeader_Select
        dgvList.Columns(0).Width = 60
        For Each sTitle As String In arTitle
            ' Columns.Add returns the new index, which is used at once to make that data column
            ' read-only.
            dgvList.Columns(dgvList.Columns.Add(sTitle, sTitle)).ReadOnly = True
        Next
        ' The hidden key column is always last, which lets lf_GetSelectID read it at ColumnCount -
        ' 1.
        dgvList.Columns(dgvList.Columns.Add("Key", "Key")).Visible = False
        For Each arRow As Object() In lstRows
            ' Each row array must hold exactly one checkbox value, one value per title and the
            ' key, in that order.
            dgvList.Rows.Add(arRow)
        Next
        lblCount.Text = dgvList.RowCount & " 件"
    End Sub

    ''' <summary>
    ''' 編集対象のキー。チェックされた最初の行、無ければ選択行。
    ''' </summary>
    Private Function lf_GetSelectID() As String
        ' A checked row takes precedence over the row holding the cursor.
        Dim lst As List(Of String) = dgvList.CheckedFirstRowGetColumn(-1)
        If lst.Count > 0 Then Return lst(0)
        ' An empty result makes btnUpdate_Click show the no-selection error.
        If dgvList.CurrentRow Is Nothing Then Return ""
        Return CStr(dgvList.Item(dgvList.ColumnCount - 1, dgvList.CurrentRow.Index).Value)
    End Function
#End Region

#Region "新規・編集"
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Select Case CType(lstMaster.SelectedIndex, emMaster)
            ' Combination IDs cannot be typed in, so the next free number is passed: with a
            ' maximum of 12 the new form gets "13".
            Case emMaster.FontCombi
                ' 組み合わせIDは入力不可のため次の番号を渡す
                Call ls_MasterInput(CStr(ft2.GetFontMaxNo(-1) + 1), False)
            ' New glyphs come only from a CSV bulk import, with no input form.
            Case emMaster.Gaiji
                Call ls_Gaiji_Regist()
            ' FontRule reuses the edit path, so a pattern row must be selected to add rules.
            Case emMaster.FontRule
                ' フォントルールは選択したパターンのルール設定画面で追加する
                Call btnUpdate_Click(sender, e)
            Case Else
                Call ls_MasterInput("", False)
        End Select
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        Dim sID As String = lf_GetSelectID()
        If sID = "" Then
            ShowMessage("E", My.Resources.Msg_E_List_DataSelectFail, "")
            Exit Sub
        End If
        Call ls_MasterInput(sID, True)
    End Sub

    ''' <summary>
    ''' 選択中マスタの入力画面を開き、閉じたら一覧を更新する
    ''' </summary>
    Private Sub ls_MasterInput(ByVal sID As String, ByVal bUpdate As Boolean)
        ' Every emMaster member has a case below; the JTF check is the only exit before the
        ' dialog.
        Dim frm As Form = Nothing

        clsLog.info("マスタ入力画面表示　START　" & lstMaster.Text & "　ID:" & sID)
        Select Case CType(lstMaster.SelectedIndex, emMaster)
            Case emMaster.Bunrui1
                frm = New frmMasterInputBunrui1(sID, bUpdate)
            Case emMaster.Bunrui2
                frm = New frmMasterInputBunrui2(sID, bUpdate)
            Case emMaster.Daishi
                frm = New frmMasterInputDaishi(sID, bUpdate)
            Case emMaster.Inyo
                frm = New frmMasterInputInyo(sID, bUpdate)
            Case emMaster.SeisakuTanto
                frm = New frmMasterInputSeisakuTanto(sID, bUpdate)
            Case emMaster.SendPrice
                frm = New frmMasterInputSendPrice(sID, bUpdate)
            Case emMaster.PriceTable
                frm = New frmMasterInputPriceTable(sID, bUpdate)
            Case emMaster.FontWabun
                frm = New frmMasterInputFont(sID, My.Resources.Column_Font_Wabun, bUpdate, _lstFontID)
            Case emMaster.FontObun
                frm = New frmMasterInputFont(sID, My.Resources.Column_Font_Obun, bUpdate, _lstFontID)
            Case emMaster.FontNumber
                frm = New frmMasterInputFont(sID, My.Resources.Column_Font_Number, bUpdate, _lstFontID)
            Case emMaster.FontCombi
                frm = New frmMasterInputFontCombi(sID, bUpdate)
            Case emMaster.FontRule
                Dim cPattern As New clsDataTable(C_TABLE_PATTERN, Nothing)
                cPattern.DBSelect(GetIDToWhere(sID), "", Nothing, 0, False)
                ' The extension is lowercased, so ".JTF" is refused as well as ".jtf".
                If IO.Path.GetExtension(cPattern.GetValue("sFileName", 0)).ToLower = ".jtf" Then
                    ShowMessage("E", My.Resources.Msg_E_FontRule_JTF, "")
                    Exit Sub
                End If
                ' The rule form receives the whole pattern row rather than the key string.
                frm = New frmMasterInputFontRule(cPattern.GetRow(0))
            Case emMaster.Jidori
                frm = New frmMasterInputJidori_New(sID, bUpdate)
            Case emMaster.Mentsuke
                frm = New frmMasterInputMentsuke(sID, bUpdate)
            Case emMaster.Pattern
                frm = New frmMasterInputPattern(sID, bUpdate)
            ' For glyphs, editing opens the list for the stored glyph type and parent character.
            Case emMaster.Gaiji
                ' 外字は登録済みの字形を外字一覧で表示する
                Dim cGaiji As New clsDataTable(C_TABLE_GAIJI, Nothing)
                cGaiji.DBSelect(GetIDToWhere(sID), "", Nothing, 0, False)
                ' A missing or non-numeric type becomes 0 through Val before the integer
                ' conversion.
                frm = New frmGaijiList(CInt(Val(cGaiji.GetValue("lGaijiType", 0))), cGaiji.GetValue("sOyamoji", 0))
        End Select

        ' The list is refreshed after the dialog closes whatever the user did in it.
        frm.ShowDialog()
        frm.Dispose()
        clsLog.info("マスタ入力画面表示　E N D")

        Call ListRefresh()
    End Sub

    ''' <summary>
    ''' 外字の一括登録。1行目がtblGaijiの列名のCSVを選択して登録する。
    ''' </summary>
    Private Sub ls_Gaiji_Regist()
        Dim txtFile As New AecTextBox
        Dim cCSV As New clsCSV
        Dim sFolder As String = ""
        Dim bRet As Boolean

        ' The starting folder comes from configuration. An empty path afterwards means the dialog
        ' was cancelled.
        GetInitFolderFromConfig(sFolder, "CSV")
        Call gf_Dialog_FileSelect(txtFile, 2, sFolder)
        If txtFile.Text = "" Then Exit Sub

        If Not cCSV.CSVFileOpen(txtFile.Text, True, False) Then
            ShowMessage("E", My.Resources.Msg_E_File_Read, txtFile.Text)
            Exit Sub
        End If
        ' At least two lines are needed, the column-name header plus one data row, so a
        ' header-only file (count 1) is refused.
        If cCSV.csv.Count < 2 Then
            ShowMessage("E", My.Resources.Msg_E_Regist_ZeroData, "")
            Exit Sub
        End If

        clsLog.info("外字一括登録　START　" & txtFile.Text)
        Me.Cursor = Cursors.WaitCursor
        bRet = gf_Gaiji_REGIST(cCSV.csv)
        Me.Cursor = Cursors.Default
        clsLog.info("外字一括登録　E N D　結果：" & bRet)

        If bRet Then
            ShowMessage("I", My.Resources.Msg_I_Import_Success, "")
            ' The list is refreshed only when the import succeeded.
            Call ListRefresh()
        Else
            ShowMessage("E", My.Resources.Msg_E_Import_Fail, "")
        End If
    End Sub
#End Region

#Region "削除"
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim iMaster As emMaster = lstMaster.SelectedIndex
        ' Only checked rows are deleted; unlike editing, the current row is not used as a
        ' fallback.
        Dim lstID As List(Of String) = dgvList.CheckedRowsGetColumn(-1)
        Dim bRet As Boolean = True

        If lstID.Count = 0 Then
            ShowMessage("E", My.Resources.Msg_E_List_DataSelectFail, "")
            Exit Sub
        End If
        ' Nothing is deleted unless the user confirms with OK.
        If ShowMessage("C", My.Resources.Msg_C_Delete, "") <> DialogResult.OK Then Exit Sub

        clsLog.info("マスタ削除　START　" & lstMaster.Text)
        Me.Cursor = Cursors.WaitCursor
        Select Case iMaster
            Case emMaster.Jidori
                bRet = gf_Jidori_Delete(lstID)
            Case Else
                Dim cTable As New clsDataTable(lf_GetMasterTable(iMaster), Nothing)
                ' Each delete runs only while bRet is still True, so after the first failure the
                ' remaining IDs are skipped. For FontRule a key "lID=5" becomes "lPatternID=5".
                ' For Bunrui1, the Bunrui2 rows with lBunrui1ID equal to the key value go too.
                ' Rule files are removed after all rows.
                For Each sID As String In lstID
                    ' フォントルールの一覧はパターン単位（lID=パターンID）なので、そのパターンのルール行を削除する
                    If bRet Then bRet = cTable.DBDelete(IIf(iMaster = emMaster.FontRule, Replace(GetIDToWhere(sID), "lID=", "lPatternID="), GetIDToWhere(sID)), True)
                    ' 分類１の登録で作られた分類２の行も削除する
                    If bRet And iMaster = emMaster.Bunrui1 Then bRet = New clsDataTable(C_TABLE_BUNRUI2, Nothing).DBDelete("lBunrui1ID=" & GetIDValue(sID), True)
                Next
                ' ルールファイル（rule\パターンID_印字面_*.rle）を削除する
                If bRet And iMaster = emMaster.FontRule Then bRet = gf_FontRule_Delete(lstID)
        End Select
        ' The result message and the refresh follow for success and failure alike.
        Me.Cursor = Cursors.Default

        If bRet Then
            clsLog.info("マスタ削除　成功")
            ShowMessage("I", My.Resources.Msg_I_Delete_Success, "")
        Else
            clsLog.info("マスタ削除　失敗")
            ShowMessage("E", My.Resources.Msg_E_Delete_Fail, "")
        End If
        Call ListRefresh()
    End Sub
#End Region

#Region "検索"
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' Declared without a type, so it is Object and its members are bound late. Both dialog
        ' classes must expose the same three member names.
        Dim frmSearch

        ' 検索画面はパターン・外字のみ（どちらも _bOK, _sMakeSearchStr, _sMakeSortStr を持つ）
        If lstMaster.SelectedIndex = emMaster.Pattern Then
            ' Only Pattern reaches this branch; any other master opens the Gaiji search, as the
            ' button is visible only for these two.
            frmSearch = New frmSearch_Pattern("Pattern")
        Else
            frmSearch = New frmSearch_Gaiji
        End If
        frmSearch.ShowDialog()

        If frmSearch._bOK Then
            ' A confirmed search replaces the filter outright. The new sort is built with the
            ' current sort passed in as its base.
            _sWhere = SearchData_SetWhere(frmSearch._sMakeSearchStr, False)
            _sSort = SearchData_SetSort(frmSearch._sMakeSortStr, _sSort)
            clsLog.info("検索条件：" & _sWhere)
            clsLog.info("ソート順：" & _sSort)
            Call ListRefresh()
        End If
        frmSearch.Dispose()
    End Sub
#End Region

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnAllSelect.Click, btnAllUnSelect.Click
        ' The same handler serves both buttons; the sender decides whether every row is checked or
        ' unchecked.
        Call dgvList.AllSelect(sender Is btnAllSelect)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
