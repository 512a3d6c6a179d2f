' Provides a dialog for building a search condition and a sort order, in two grids, for the screen
' identified by the display ID. On Load, rows filtered by the passed where-text are read into
' cSearch. These rows supply the column combo items and the type of each column, and that type
' decides which sub-dialog fills a condition cell. The Search button validates the grouping, turns
' the grid rows into a WHERE fragment and a comma-separated sort list, publishes them in the
' public fields, saves the grid state to Search.xml, sets _bOK and closes. Named presets live in
' four dictionaries keyed by preset name; they are written to the same file and restored through
' the preset combo.
Imports BizCardPro.mdCommon
Imports System.IO

Public Class frmSearch

    ''' <summary>
    ''' Keys for Search.xml entries. Per-row keys get the row index appended, e.g. "DgvDBName0" and
    ''' "DgvAndOr2". By the code, "DgvDBName" stores the column-combo value and "DgvColName" stores
    ''' the condition text.
    ''' </summary>
    Private Const C_SEARCH_SEARCHSTR As String = "SearchStr"
    Private Const C_SEARCH_SORTSTR As String = "SortStr"
    Private Const C_SEARCH_DGV_COLNAME As String = "DgvColName"
    Private Const C_SEARCH_DGV_DBNAME As String = "DgvDBName"
    Private Const C_SEARCH_DGV_NOT As String = "DgvNot"
    Private Const C_SEARCH_DGV_GROUP As String = "DgvGroup"
    Private Const C_SEARCH_DGV_ANDOR As String = "DgvAndOr"
    Private Const C_SEARCH_DGV_SEARCHSTR As String = "DgvSearch"
    Private Const C_SORT_DGV_COLUMN As String = "DgvSortColumn"
    Private Const C_SORT_DGV_ORDER As String = "DgvSortOrder"
    Private Const C_SEARCH_GROUPINDEX As String = "GroupIndex"
    ''' <summary>
    ''' The Add button refuses a new row once RowCount has reached this value, so the grid holds at
    ''' most 9 condition rows.
    ''' </summary>
    Private Const C_SEARCH_ROW_MAX As Integer = 9                    ' 検索項目最大行数

    ''' <summary>
    ''' Name given to the column-name combo column. The editing-control handler checks it so that
    ''' only that combo opens the condition sub-dialogs.
    ''' </summary>
    Private Const C_DataGridViewColumName_Select As String = "Sel"
    ''' <summary>
    ''' Name of the button column. The cell-click handler compares against it to detect the "＋"
    ''' add-row button.
    ''' </summary>
    Private Const C_DataGridViewColumName_Add As String = "Add"

    ''' <summary>
    ''' Holds the tblSearch rows loaded on Load. MakeSearchStr reads the sDBName, sColumn, lType and
    ''' sComboList fields of these rows, and the column combo cells are built from this table.
    ''' </summary>
    Private cSearch As clsDataTable

    ''' <summary>
    ''' Selects the XML section that the last search is saved under; the same ID with "Preset"
    ''' appended is the preset section.
    ''' </summary>
    Private _sDisplayID As String
    Private _sWhere As String

    ''' <summary>
    ''' The caller reads this and _sMakeSortStr after the dialog closes. They are also loaded from
    ''' XML on Load, so before a new search they hold the last saved strings.
    ''' </summary>
    Public _sMakeSearchStr As String
    Public _sMakeSortStr As String

    ''' <summary>
    ''' Keyed by preset name: the generated WHERE text here, the generated sort text in _dicSort,
    ''' the serialized search rows in _dicPresetWhere, and the serialized sort rows in
    ''' _dicPresetSort. SaveSearchPresetToXML indexes all four by each key of _dicPreset, so they
    ''' must hold the same names.
    ''' </summary>
    Private _dicPreset As Dictionary(Of String, String)
    Private _dicSort As Dictionary(Of String, String)
    Private _dicPresetWhere As Dictionary(Of String, String)
    Private _dicPresetSort As Dictionary(Of String, String)

    ''' <summary>
    ''' Set True only after validation passes and the strings are built and saved; closing by any
    ''' other path leaves it False.
    ''' </summary>
    Public _bOK As Boolean

    Public _fSearchNormal As frmSearch_Normal

    ''' <summary>
    ''' Only stores the arguments and creates empty containers. The database read and the grid setup
    ''' wait until Load.
    ''' </summary>
    Public Sub New(ByVal sDisplayID As String, ByVal sWhere As String)
        ' この呼び出しはデザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        cSearch = New clsDataTable("tblSearch", Nothing)

        _sDisplayID = sDisplayID
        _sWhere = sWhere

        _dicPreset = New Dictionary(Of String, String)
        _dicSort = New Dictionary(Of String, String)
        _dicPresetWhere = New Dictionary(Of String, String)
        _dicPresetSort = New Dictionary(Of String, String)

    End Sub

    ''' <summary>
    ''' The order matters. cSearch must be filled before Form_Init, because the combo cells take
    ''' their items from it. The grids must exist before the XML restore writes into their rows.
    ''' </summary>
    Private Sub frmSearch_Load(sender As Object, e As EventArgs) Handles Me.Load

        clsLog.info("検索画面 Load　DisplayID：" & _sDisplayID & " Where：" & _sWhere)

        ' Loads the search-definition rows matching _sWhere, with "lSort" passed as the second
        ' argument.
        cSearch.DBSelect(_sWhere, "lSort", Nothing, 0, False)

        Form_Init()

        GetSearchStringFromXML()

    End Sub

#Region "検索タブ"
    Private Sub Form_Init()

        Search_Init()
        Sort_Init()

    End Sub

    ''' <summary>
    ''' Builds the condition grid. The columns must end up in the order given by emListCol, because
    ''' every later access uses those indexes.
    ''' </summary>
    Private Sub Search_Init()
        With dgvSearch
            .RowHeadersVisible = False
            ' Index 0 is the select checkbox and index 1 the column combo. Setting ColumnCount to
            ' 3 adds plain column 2 for the condition text. The two checkboxes become 3 (NOT) and
            ' 4 (Group). ColumnCount 6 adds plain column 5 for AND/OR, and the button column lands
            ' at 6.
            .Columns.Add(New DataGridViewCheckBoxColumn)

            Dim DgvCmb As New DataGridViewComboBoxColumn
            DgvCmb.Name = C_DataGridViewColumName_Select
            DgvCmb.Width = 170
            .Columns.Add(DgvCmb)

            ' Starts with one empty condition row.
            .RowCount = 1
            .ColumnCount = 3
            .Columns(emListCol.eSel).HeaderText = My.Resources.Column_DGVHeader_Select
            .Columns(emListCol.eColName).HeaderText = My.Resources.Column_DGVHeader_Column
            .Columns(emListCol.eSearchStr).HeaderText = My.Resources.Column_DGVHeader_Condition

            .Columns.Add(New DataGridViewCheckBoxColumn)
            .Columns.Add(New DataGridViewCheckBoxColumn)
            .ColumnCount = 6
            .Columns(emListCol.eNot).HeaderText = My.Resources.Column_DGVHeader_Not
            .Columns(emListCol.eGroup).HeaderText = My.Resources.Column_DGVHeader_Group
            .Columns(emListCol.eAndOr).HeaderText = ""

            .Columns(emListCol.eSel).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(emListCol.eColName).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(emListCol.eSearchStr).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(emListCol.eNot).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(emListCol.eGroup).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(emListCol.eAndOr).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(emListCol.eSel).Width = 40
            .Columns(emListCol.eColName).Width = 170
            .Columns(emListCol.eSearchStr).Width = 420
            .Columns(emListCol.eNot).Width = 40
            .Columns(emListCol.eGroup).Width = 45
            .Columns(emListCol.eAndOr).Width = 60

            Dim DgvBtn As New DataGridViewButtonColumn
            DgvBtn.Name = C_DataGridViewColumName_Add
            DgvBtn.Width = 40
            DgvBtn.UseColumnTextForButtonValue = True
            DgvBtn.Text = "＋"
            .Columns.Add(DgvBtn)

        End With

        ' Each row's column-name and AND/OR cells are replaced with combo cells from the shared
        ' helper. Column 5 is a plain text column, so its cells become combo cells only this way.
        For rowIndex As Integer = 0 To dgvSearch.RowCount - 1
            dgvSearch.Item(emListCol.eColName, rowIndex) = DataGridView_SetComboBoxCell(DataGridViewComboBoxType.SearchCol, Nothing, cSearch)
            dgvSearch.Item(emListCol.eSearchStr, rowIndex).Value = ""
            dgvSearch.Item(emListCol.eAndOr, rowIndex) = DataGridView_SetComboBoxCell(DataGridViewComboBoxType.AndOr, Nothing, Nothing)
        Next

        dgvSearch.NotSortable()

        ' The condition text is never typed in directly. It is only written by the sub-dialogs and
        ' by the restore code.
        dgvSearch.Columns(emListCol.eSearchStr).ReadOnly = True

    End Sub

    ''' <summary>
    ''' Builds the sort grid with exactly 3 rows. Index 0 is the select checkbox, and ColumnCount 4
    ''' adds columns for the number, the column name and the order.
    ''' </summary>
    Private Sub Sort_Init()
        With dgvSort
            .RowHeadersVisible = False

            .Columns.Add(New DataGridViewCheckBoxColumn)
            .RowCount = 3
            .ColumnCount = 4

            .Columns(emSortCol.eSel).HeaderText = My.Resources.Column_DGVHeader_Select
            .Columns(emSortCol.eNumber).HeaderText = My.Resources.Column_DGVHeader_No
            .Columns(emSortCol.eColName).HeaderText = My.Resources.Column_DGVHeader_Column
            .Columns(emSortCol.eOrder).HeaderText = My.Resources.Column_DGVHeader_Order


            .Columns(emSortCol.eSel).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(emSortCol.eNumber).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(emSortCol.eColName).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(emSortCol.eOrder).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(emSortCol.eSel).Width = 40
            .Columns(emSortCol.eNumber).Width = 80
            .Columns(emSortCol.eColName).Width = 200
            .Columns(emSortCol.eOrder).Width = 100
        End With

        For rowIndex As Integer = 0 To dgvSort.RowCount - 1
            ' Shows 1-based priority numbers, 1 to 3. They are rewritten after every move because
            ' they don't travel with the rows.
            dgvSort.Item(emSortCol.eNumber, rowIndex).Value = rowIndex + 1
            dgvSort.Item(emSortCol.eColName, rowIndex) = DataGridView_SetComboBoxCell(DataGridViewComboBoxType.SearchCol, Nothing, cSearch)
            dgvSort.Item(emSortCol.eOrder, rowIndex) = DataGridView_SetComboBoxCell(DataGridViewComboBoxType.Sort, Nothing, Nothing)
        Next

        dgvSort.NotSortable()

        dgvSort.Columns(emSortCol.eNumber).ReadOnly = True

    End Sub

    ''' <summary>
    ''' Writes one saved string back into one condition cell and normalises it. Boolean columns
    ''' become True only for the exact text "True", so "" or "False" give False. AND/OR accepts only
    ''' "AND" or "OR", and anything else leaves the cell blank.
    ''' </summary>
    Private Sub Search_LineSet(iCol As Integer, iRow As Integer, sValue As String)

        Select Case iCol
            Case emListCol.eColName
                dgvSearch.Item(iCol, iRow).Value = ""
                ' A saved column name is kept only if cSearch.GetValue returns a non-empty lID for
                ' it; otherwise the cell stays blank.
                If cSearch.GetValue("sDBName", sValue, "lID") <> "" Then
                    dgvSearch.Item(iCol, iRow).Value = sValue
                End If

            Case emListCol.eSearchStr
                dgvSearch.Item(iCol, iRow).Value = sValue

            Case emListCol.eNot
                dgvSearch.Item(iCol, iRow).Value = IIf(sValue = "True", True, False)

            Case emListCol.eGroup
                dgvSearch.Item(iCol, iRow).Value = IIf(sValue = "True", True, False)

            Case emListCol.eAndOr
                dgvSearch.Item(iCol, iRow).Value = ""
                If sValue = "AND" Or sValue = "OR" Then
                    dgvSearch.Item(iCol, iRow).Value = sValue
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Same restore rule for sort cells: the order must equal one of the two sort resource strings,
    ''' or the cell is left blank.
    ''' </summary>
    Private Sub Sort_LineSet(iCol As Integer, iRow As Integer, sValue As String)

        Select Case iCol
            Case emSortCol.eColName
                dgvSort.Item(iCol, iRow).Value = ""
                If cSearch.GetValue("sDBName", sValue, "lID") <> "" Then
                    dgvSort.Item(iCol, iRow).Value = sValue
                End If

            Case emSortCol.eOrder
                dgvSort.Item(iCol, iRow).Value = ""
                If sValue = My.Resources.Column_Sort_Ascending Or sValue = My.Resources.Column_Sort_Descending Then
                    dgvSort.Item(iCol, iRow).Value = sValue
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Only the "＋" button column reacts. The new row's index equals the current RowCount, e.g.
    ''' with 3 rows the new row becomes index 3.
    ''' </summary>
    Private Sub dgvSearch_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSearch.CellContentClick
        Dim dgv As DataGridView = CType(sender, DataGridView)

        ' ヘッダーをクリックしたときは何もしない
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Return
        End If

        If dgv.Columns(e.ColumnIndex).Name = C_DataGridViewColumName_Add Then
            Dim rowIndex As Integer = dgvSearch.RowCount

            If rowIndex < C_SEARCH_ROW_MAX Then
                ' ※行の追加前にしないとセットする内容がなくフィールド名が空白である
                If dgvSearch.Item(emListCol.eAndOr, e.RowIndex).Value = "" Then    ' AND・OR値が未設定の時
                    dgvSearch.Item(emListCol.eAndOr, e.RowIndex).Value = "AND"
                End If

                ' Adds the row first and then gives it combo cells; rowIndex still holds the index
                ' of the added row.
                dgvSearch.RowCount += 1

                dgvSearch.Item(emListCol.eColName, rowIndex) = DataGridView_SetComboBoxCell(DataGridViewComboBoxType.SearchCol, Nothing, cSearch)
                dgvSearch.Item(emListCol.eAndOr, rowIndex) = DataGridView_SetComboBoxCell(DataGridViewComboBoxType.AndOr, Nothing, Nothing)
            Else
                Call ShowMessage("E", My.Resources.Msg_E_Search_NotAdd, "")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Remembers the editing control whose SelectedIndexChanged handler is attached, so CellEndEdit
    ''' can detach it. The grid reuses its editing control, so without removal each edit would add
    ''' another subscription and open the dialog repeatedly.
    ''' </summary>
    Private dataGridViewComboBox As DataGridViewComboBoxEditingControl = Nothing

    Private Sub DataGridView1_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgvSearch.EditingControlShowing
        If TypeOf e.Control Is DataGridViewComboBoxEditingControl Then
            Dim dgv As DataGridView = CType(sender, DataGridView)
            ' Only the column-name combo is hooked. The AND/OR combo also produces a combo editing
            ' control but must not open a sub-dialog.
            If dgv.CurrentCell.OwningColumn.Name = C_DataGridViewColumName_Select Then
                dataGridViewComboBox = DirectCast(e.Control, DataGridViewComboBoxEditingControl)
                AddHandler dataGridViewComboBox.SelectedIndexChanged, AddressOf dataGridViewComboBox_SelectedIndexChanged
            End If
        End If
    End Sub

    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSearch.CellEndEdit
        If Not dataGridViewComboBox Is Nothing Then
            RemoveHandler dataGridViewComboBox.SelectedIndexChanged, AddressOf dataGridViewComboBox_SelectedIndexChanged
            dataGridViewComboBox = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Runs when a column is picked in a condition row. The picked item is read as a T_SEARCH, and
    ''' its iType chooses the sub-dialog that fills the condition cell. The dialog sits 220 px right
    ''' of the grid's left edge and 78 px plus 21 px per row below its top, e.g. row 2 gives 78 + 42
    ''' = 120.
    ''' </summary>
    Private Sub dataGridViewComboBox_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim cmb As DataGridViewComboBoxEditingControl = CType(sender, DataGridViewComboBoxEditingControl)

        Dim tSelect As T_SEARCH = New T_SEARCH
        tSelect = cmb.SelectedItem

        Dim iDate As Integer
        Dim iPattern As Integer

        Dim iRowIndex As Integer
        ' The target row is the last entry of SelectedRows.
        For Each r As DataGridViewRow In dgvSearch.SelectedRows
            iRowIndex = r.Index
        Next

        iDate = 0
        iPattern = 0

        Dim x As Integer = Me.Location.X + dgvSearch.Location.X + 220
        Dim y As Integer = Me.Location.Y + dgvSearch.Location.Y + 78 + (iRowIndex * 21)

        Select Case tSelect.iType

            Case T_SEARCH.C_SEARCH_TYPE_DATE,
                T_SEARCH.C_SEARCH_TYPE_DATE_BLANK

                ' The date dialog gets iDate 1 for the plain date type and 0 for the date-or-blank
                ' type. It also receives the current condition text.
                If tSelect.iType = T_SEARCH.C_SEARCH_TYPE_DATE Then
                    iDate = 1
                End If

                Dim f As New frmSearchDate(dgvSearch.Item(emListCol.eSearchStr, iRowIndex).Value, iDate)
                f.Left = x
                f.Top = y
                f.ShowDialog()
                ' The date dialog's _sWhere is written back whatever the dialog result is. The
                ' other dialogs write only on OK.
                dgvSearch.Item(emListCol.eSearchStr, iRowIndex).Value = f._sWhere
                f.Dispose()

            ' The combo-type dialog receives the column's sComboList so it can offer those
            ' choices.
            Case T_SEARCH.C_SEARCH_TYPE_COMBO
                Dim f As New frmSearchPattern(tSelect.sList)
                f.Left = x
                f.Top = y
                If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    dgvSearch.Item(emListCol.eSearchStr, iRowIndex).Value = f._sSearchStr
                End If
                f.Dispose()

            ' A type of 0 opens nothing and leaves the condition unchanged.
            Case 0

            Case T_SEARCH.C_SEARCH_TYPE_START,
                T_SEARCH.C_SEARCH_TYPE_EXIST,
                T_SEARCH.C_SEARCH_TYPE_NOTEXIST
                Dim f As New frmSearchText(tSelect.iType)
                f.Left = x
                f.Top = y
                If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    dgvSearch.Item(emListCol.eSearchStr, iRowIndex).Value = f._sSearchStr
                End If
                f.Dispose()

            Case T_SEARCH.C_SEARCH_TYPE_SEARCH_MULTI,
            T_SEARCH.C_SEARCH_TYPE_SEARCH_MULTI_BLANK,
            T_SEARCH.C_SEARCH_TYPE_EDIT_MULTI,
            T_SEARCH.C_SEARCH_TYPE_EDIT_MULTI_BLANK,
            T_SEARCH.C_SEARCH_TYPE_SEND,
            T_SEARCH.C_SEARCH_TYPE_BLANK

                ' Chooses the flags passed to the pattern dialog: pattern 1 for the two multi
                ' types, pattern 2 for their blank variants, iDate 1 with pattern 0 for the blank
                ' type, and both 0 for the send type.
                If tSelect.iType = T_SEARCH.C_SEARCH_TYPE_SEARCH_MULTI Or
                    tSelect.iType = T_SEARCH.C_SEARCH_TYPE_EDIT_MULTI Then
                    iPattern = 1

                ElseIf tSelect.iType = T_SEARCH.C_SEARCH_TYPE_SEARCH_MULTI_BLANK Or
                    tSelect.iType = T_SEARCH.C_SEARCH_TYPE_EDIT_MULTI_BLANK Then
                    iPattern = 2

                ElseIf tSelect.iType = T_SEARCH.C_SEARCH_TYPE_BLANK Then
                    iDate = 1

                End If

                Dim f As New frmSearchPattern(iDate, iPattern)
                f.Left = x
                f.Top = y
                If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    dgvSearch.Item(emListCol.eSearchStr, iRowIndex).Value = f._sSearchStr
                End If
                f.Dispose()

        End Select

    End Sub
    ''' <summary>
    ''' Closes without touching the public result fields, so _bOK keeps its current value.
    ''' </summary>
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Re-runs the grid setup to return the condition grid to a single empty row.
    ''' </summary>
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClearSearch.Click
        Search_Init()
    End Sub

    ''' <summary>
    ''' One handler serves both buttons; the sender's Name decides the direction.
    ''' </summary>
    Private Sub btnUpDown_Click(sender As Object, e As EventArgs) Handles btnUpSearch.Click, btnDownSearch.Click
        If CType(sender, AsysExtendControl.AecButton).Name = "btnDownSearch" Then
            dgvSearch.SelectedRowDown()
        Else
            dgvSearch.SelectedRowUp()
        End If

    End Sub

    ''' <summary>
    ''' Collects the ticked rows, then removes them from the highest index down. This keeps the
    ''' lower indexes valid, e.g. rows 1 and 3 ticked remove 3 and then 1.
    ''' </summary>
    Private Sub btnDeleteSearch_Click(sender As Object, e As EventArgs) Handles btnDeleteSearch.Click
        Dim del As List(Of Integer) = New List(Of Integer)

        For Each r As DataGridViewRow In dgvSearch.Rows
            If dgvSearch.Item(emListCol.eSel, r.Index).Value Then
                del.Add(r.Index)
            End If
        Next

        del.Reverse()

        For Each x As Integer In del
            dgvSearch.Rows.RemoveAt(x)
        Next

        ' If every row was deleted, the grid is rebuilt so one editable row remains.
        If dgvSearch.RowCount = 0 Then
            Search_Init()
        End If

    End Sub


#End Region

#Region "ソートタブ"

    ''' <summary>
    ''' Rebuilds the sort grid with its 3 fixed rows.
    ''' </summary>
    Private Sub btnClearSort_Click(sender As Object, e As EventArgs) Handles btnClearSort.Click
        Sort_Init()
    End Sub

    Private Sub btnUpSort_Click(sender As Object, e As EventArgs) Handles btnUpSort.Click, btnDownSort.Click
        If CType(sender, AsysExtendControl.AecButton).Name = "btnDownSort" Then
            dgvSort.SelectedRowDown()
        Else
            dgvSort.SelectedRowUp()
        End If

        ' Renumbers after a move so the No column always reads 1, 2, 3 from the top.
        For rowIndex As Integer = 0 To dgvSort.RowCount - 1
            dgvSort.Item(emSortCol.eNumber, rowIndex).Value = rowIndex + 1
        Next
    End Sub

    ''' <summary>
    ''' Sort rows are never removed; the ticked rows only lose their column and order, so the grid
    ''' keeps its 3 rows.
    ''' </summary>
    Private Sub btnDeleteSort_Click(sender As Object, e As EventArgs) Handles btnDeleteSort.Click

        Dim del As List(Of Integer) = New List(Of Integer)

        For Each r As DataGridViewRow In dgvSort.Rows
            If dgvSort.Item(emSortCol.eSel, r.Index).Value Then
                del.Add(r.Index)
            End If
        Next

        del.Reverse()

        For Each x As Integer In del
            dgvSort.Item(emSortCol.eColName, x).Value = ""
            dgvSort.Item(emSortCol.eOrder, x).Value = ""
        Next

    End Sub

#End Region

#Region "検索実行"
    ''' <summary>
    ''' Column indexes of the condition grid. They must match the add order in Search_Init. eAdd is
    ''' the "＋" button column.
    ''' </summary>
    Public Enum emListCol
        eSel = 0
        eColName = 1
        eSearchStr = 2
        eNot = 3
        eGroup = 4
        eAndOr = 5
        eAdd = 6
    End Enum

    ''' <summary>
    ''' Column indexes of the sort grid, matching the add order in Sort_Init.
    ''' </summary>
    Public Enum emSortCol
        eSel = 0
        eNumber = 1
        eColName = 2
        eOrder = 3
    End Enum

    ''' <summary>
    ''' グループ指定チェック
    ''' </summary>
    ''' <returns></returns>
    Private Function Search_ConditionCheck()
        ' Gathers the rows whose Group cell compares equal to "1". A group needs at least two
        ' rows, and its rows must be consecutive: 1, 2, 3 passes, a lone row fails, and 1, 3 fails
        ' because 1 + 1 ≠ 3. No grouped rows passes.
        Dim GroupIndex As List(Of Integer) = New List(Of Integer)

        Search_ConditionCheck = False

        For rowIndex As Integer = 0 To dgvSearch.RowCount - 1
            If dgvSearch.Item(emListCol.eGroup, rowIndex).Value = "1" Then
                GroupIndex.Add(rowIndex)
            End If
        Next

        If GroupIndex.Count = 1 Then
            Call ShowMessage("E", My.Resources.Msg_E_SearchGroup_Fail, "")
            Return False
        Else
            For i As Integer = 0 To GroupIndex.Count - 2
                If GroupIndex(i) + 1 <> GroupIndex(i + 1) Then
                    Call ShowMessage("E", My.Resources.Msg_E_SearchGroup_Fail, "")
                    Return False
                End If
            Next
        End If
        ' The same list is reused for the second check: at most one row may hold the
        ' date-set-search text.
        GroupIndex.Clear()

        'チェック正しOK
        For rowIndex As Integer = 0 To dgvSearch.RowCount - 1
            If dgvSearch.Item(emListCol.eSearchStr, rowIndex).Value = My.Resources.Column_Search_Date_DateSetSearch Then
                GroupIndex.Add(rowIndex)
            End If
        Next

        If GroupIndex.Count > 1 Then
            Call ShowMessage("E", My.Resources.Msg_E_SearchDate_Fail, "")
            Return False
        Else
            Return True
        End If

    End Function

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Dim sSearchStr As String = ""
        Dim sSortStr As String = ""

        ' Reset first, so a failed validation leaves the caller seeing no result.
        _bOK = False

        If Search_ConditionCheck() Then

            MakeSearchStr(sSearchStr, sSortStr)

            ' 共用変数にセット
            _sMakeSearchStr = sSearchStr
            _sMakeSortStr = sSortStr

            ' 検査の設定値を保存する
            SaveSearchStringToXML()

            _bOK = True

            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns the WHERE text in sSearchStr and the sort list in sSortStr through ByRef parameters.
    ''' It also blanks _sMakeSearchStr, so callers that need that field set it afterwards.
    ''' </summary>
    Private Sub MakeSearchStr(ByRef sSearchStr As String, ByRef sSortStr As String)

        Dim sColName As String
        Dim sSearch As String
        Dim sAndOr As String
        Dim tSearch As T_SEARCH
        Dim dup As List(Of String) = New List(Of String)
        Dim bGroup As Boolean = False

        _sMakeSearchStr = ""

        'And,Or付け加え
        For rowIndex As Integer = 0 To dgvSearch.RowCount - 1
            Dim stmp As String = ""

            sColName = dgvSearch.Item(emListCol.eColName, rowIndex).Value
            sSearch = dgvSearch.Item(emListCol.eSearchStr, rowIndex).Value
            sAndOr = ""

            ' The connector for a row comes from the previous row's AND/OR cell, because the
            ' connector stored on a row joins it to the row after it.
            If rowIndex > 0 Then
                sAndOr = dgvSearch.Item(emListCol.eAndOr, rowIndex - 1).Value
            End If

            ' A row with empty condition text is skipped entirely: it adds no clause, no connector
            ' and no bracket.
            If sSearch <> "" Then
                'Search構造体に値を取得する
                tSearch = New T_SEARCH
                ' Looks up the row's column in cSearch by sDBName to get its display column, type
                ' and combo list. The first match wins.
                For Each datarow As DataRow In cSearch.GetAllRows
                    If dgvSearch.Item(emListCol.eColName, rowIndex).Value = datarow.Item("sDBName") Then
                        tSearch.sColName = datarow.Item("sColumn")
                        tSearch.sDBName = datarow.Item("sDBName")
                        tSearch.iType = CInt(datarow.Item("lType"))
                        tSearch.sList = datarow.Item("sComboList")
                        Exit For
                    End If
                Next

                Dim bNot As Boolean = False
                If dgvSearch.Item(emListCol.eNot, rowIndex).Value = "1" Then
                    bNot = True
                End If

                Select Case tSearch.iType

                    Case T_SEARCH.C_SEARCH_TYPE_DATE,
                        T_SEARCH.C_SEARCH_TYPE_DATE_BLANK

                        ' The date helper takes, in order, the output text, from-date, from-time,
                        ' to-date, to-time, column and NOT flag, plus a final flag that is True
                        ' only for the today case.
                        If sSearch = My.Resources.Column_Search_Date_Today Then                ' 今日
                            SearchString_DateTime(stmp, "", "", "", "", sColName, bNot, True)

                        ElseIf sSearch = My.Resources.Column_Search_Date_NotPrint Then         ' 未印刷
                            ' The not-printed choice passes this fixed date and time as the upper
                            ' bound and no lower bound.
                            SearchString_DateTime(stmp, "", "", "1980-01-01", "00:00:00.000", sColName, bNot, False)

                        ElseIf sSearch = My.Resources.Column_Search_Date_DateSetSearch Then    ' 日付セット検索
                            ' The date-set search writes a literal "%DATE%" placeholder after the
                            ' column instead of a condition.
                            stmp &= sColName & " %DATE% "

                        ElseIf InStr(sSearch, My.Resources.Column_Search_Date_Later) > 0 Then   ' 以降
                            ' Removes the "later" label and splits the rest on a space into a date
                            ' and a time, used as the lower bound. Text "A B" plus the label gives
                            ' date A and time B.
                            Dim strParam As String = sSearch.Replace(My.Resources.Column_Search_Date_Later, "").Trim
                            Dim dateTimeParams As String() = strParam.Split(CChar(" "))
                            SearchString_DateTime(stmp, dateTimeParams(0), dateTimeParams(1), "", "", sColName, bNot, False)

                        ElseIf InStr(sSearch, My.Resources.Column_Search_Date_Before) > 0 Then  ' 以前
                            Dim strParam As String = sSearch.Replace(My.Resources.Column_Search_Date_Before, "").Trim
                            Dim dateTimeParams As String() = strParam.Split(CChar(" "))
                            SearchString_DateTime(stmp, "", "", dateTimeParams(0), dateTimeParams(1), sColName, bNot, False)

                        ElseIf InStr(sSearch, My.Resources.Column_Search_Date_Between) > 0 Then    ' の間
                            ' Splits on the first character of the "between" resource. The left
                            ' part gives the from date and time, the right part gives the to date
                            ' and time, each split on a space.
                            Dim dateTimes As String() = sSearch.Split(CChar(My.Resources.Column_Search_Date_Between))
                            Dim dateTimeFrom As String() = dateTimes(0).Trim.Split(CChar(" "))
                            Dim dateTimeTo As String() = dateTimes(1).Trim.Split(CChar(" "))
                            SearchString_DateTime(stmp, dateTimeFrom(0), dateTimeFrom(1), dateTimeTo(0), dateTimeTo(1), sColName, bNot, False)

                        Else
                            ' ここには来ない

                        End If

                    Case T_SEARCH.C_SEARCH_TYPE_COMBO                            ' コンボボックス
                        ' sComboList holds entries "value:label" joined by "|". The entry whose
                        ' label equals the condition text is emitted as column = value, e.g.
                        ' "1:Yes|2:No" with condition "No" gives column = 2. If no label matches,
                        ' nothing is emitted.
                        Dim listItems As String() = tSearch.sList.Split("|")
                        For iCnt As Integer = 0 To listItems.Count - 1
                            Dim listItem As String() = listItems(iCnt).Split(":")
                            If listItem(1) = sSearch Then
                                SearchString_Txt(stmp, sColName, "=", listItem(0), False, bNot)
                                Exit For
                            End If
                        Next


                    ' Type value 5 builds no clause text.
                    Case 5

                    ' The exist type uses "="; every other type not listed above uses "like".
                    Case T_SEARCH.C_SEARCH_TYPE_EXIST
                        SearchString_Txt(stmp, sColName, "=", sSearch, True, bNot)

                    Case Else
                        SearchString_Txt(stmp, sColName, "like", sSearch, True, bNot)

                End Select

                'And,Or文字列を設定
                If dgvSearch.Item(emListCol.eGroup, rowIndex).Value = "1" Then
                    If Not bGroup Then
                        stmp = "(" & stmp
                    End If
                    bGroup = True
                End If
                If rowIndex + 1 <= dgvSearch.RowCount - 1 Then
                    If dgvSearch.Item(emListCol.eGroup, rowIndex + 1).Value <> "1" Then
                        If bGroup Then
                            stmp &= ")"
                            bGroup = False
                        End If
                    End If
                Else
                    If dgvSearch.Item(emListCol.eGroup, rowIndex).Value = "1" Then
                        If bGroup Then
                            stmp &= ")"
                            bGroup = False
                        End If

                    End If
                End If

                ' Missing connectors default to "AND". No connector is added while sSearchStr is
                ' still empty, so skipped leading rows never leave a dangling AND/OR.
                If rowIndex > 0 Then
                    If sAndOr = "" Then sAndOr = "AND"
                    If sSearchStr <> "" Then
                        stmp = " " & sAndOr & " " & stmp
                    End If
                End If
                sSearchStr &= stmp

            End If

        Next

        sSortStr = ""
        ' Each sort row with a column adds that column's sDBName, comma-separated, with " desc"
        ' for descending and nothing for ascending. The dup list keeps only a column's first use:
        ' Name asc, Date desc, Name desc gives "Name,Date desc".
        For rowIndex As Integer = 0 To dgvSort.RowCount - 1
            If dgvSort.Item(emSortCol.eColName, rowIndex).Value <> "" Then
                For Each datarow As DataRow In cSearch.GetAllRows
                    If datarow.Item("sDBName") = dgvSort.Item(emSortCol.eColName, rowIndex).Value Then
                        If Not (dup.Contains(datarow.Item("sDBName"))) Then
                            dup.Add(datarow.Item("sDBName"))
                            If sSortStr <> "" Then
                                sSortStr &= ","
                            End If
                            sSortStr &= datarow.Item("sDBName")
                            If dgvSort.Item(emSortCol.eOrder, rowIndex).Value = My.Resources.Column_Sort_Ascending Then
                            ElseIf dgvSort.Item(emSortCol.eOrder, rowIndex).Value = My.Resources.Column_Sort_Descending Then
                                sSortStr &= " desc"
                            End If

                        End If
                        Exit For
                    End If
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Xmlデータ保存
    ''' </summary>
    Private Sub SaveSearchStringToXML()

        ' Saves the built strings and every grid cell under keys with the row index appended. Rows
        ' are numbered 0 to n-1 without gaps, which the loader's scan relies on.
        Dim dic As New Dictionary(Of String, String)
        dic.Add(C_SEARCH_SEARCHSTR, _sMakeSearchStr)
        dic.Add(C_SEARCH_SORTSTR, _sMakeSortStr)

        For rowIndex As Integer = 0 To dgvSearch.RowCount - 1
            dic.Add(C_SEARCH_DGV_DBNAME & rowIndex, dgvSearch.Item(emListCol.eColName, rowIndex).Value)
            dic.Add(C_SEARCH_DGV_COLNAME & rowIndex, dgvSearch.Item(emListCol.eSearchStr, rowIndex).Value)
            dic.Add(C_SEARCH_DGV_NOT & rowIndex, dgvSearch.Item(emListCol.eNot, rowIndex).Value)
            dic.Add(C_SEARCH_DGV_GROUP & rowIndex, dgvSearch.Item(emListCol.eGroup, rowIndex).Value)
            dic.Add(C_SEARCH_DGV_ANDOR & rowIndex, dgvSearch.Item(emListCol.eAndOr, rowIndex).Value)
        Next

        For rowIndex As Integer = 0 To dgvSort.RowCount - 1
            dic.Add(C_SORT_DGV_COLUMN & rowIndex, dgvSort.Item(emSortCol.eColName, rowIndex).Value)
            dic.Add(C_SORT_DGV_ORDER & rowIndex, dgvSort.Item(emSortCol.eOrder, rowIndex).Value)
        Next

        ' Written to Search.xml in the "Search" section under the display ID, replacing that
        ' screen's last-search entry.
        clsXML.WriteXML("Search.xml", "Search", _sDisplayID, dic)

    End Sub

    ''' <summary>
    ''' Xmlデータ保存
    ''' </summary>
    Private Sub SaveSearchPresetToXML()

        Dim dic As New Dictionary(Of String, String)

        ' The preset counter starts at 0, and entries are numbered in the order the _dicPreset
        ' keys enumerate.
        Dim i As Integer
        For Each sPresetName As String In _dicPreset.Keys
            dic.Add("PresetName" & i, sPresetName)
            dic.Add("PresetWhere" & i, _dicPreset(sPresetName))
            dic.Add("PresetSort" & i, _dicSort(sPresetName))
            dic.Add("PresetDgvWhere" & i, _dicPresetWhere(sPresetName))
            dic.Add("PresetDgvSort" & i, _dicPresetSort(sPresetName))
            i += 1
        Next

        ' Presets go under the display ID plus "Preset", so they don't mix with the last-search
        ' keys.
        clsXML.WriteXML("Search.xml", "Search", _sDisplayID & "Preset", dic)

    End Sub

    ''' <summary>
    ''' xmlファイルから値を取得
    ''' </summary>
    Private Sub GetSearchStringFromXML()
        ' Restores only when Search.xml exists at that relative path. Otherwise the grids stay
        ' empty and the preset dictionaries stay empty.
        If File.Exists("Search.xml") Then
            Dim sPrintName As String = ""
            Dim dic As Dictionary(Of String, String)
            dic = clsXML.ReadXML("Search.xml", _sDisplayID, "", sPrintName)

            _sMakeSearchStr = gf_Dictionary_GetValue(dic, C_SEARCH_SEARCHSTR)
            _sMakeSortStr = gf_Dictionary_GetValue(dic, C_SEARCH_SORTSTR)

            Dim i As Integer
            i = 0
            ' Reads condition rows while the key "DgvColName" plus i exists, stopping at the first
            ' gap. Row 0 already exists from Search_Init, so rows are added only for i > 0. The
            ' combo cells are created before Search_LineSet writes values into them.
            Do While True
                If dic.ContainsKey(C_SEARCH_DGV_COLNAME & i) Then
                    If i <> 0 Then
                        dgvSearch.RowCount += 1
                    End If
                    dgvSearch.Item(emListCol.eColName, i) = DataGridView_SetComboBoxCell(DataGridViewComboBoxType.SearchCol, Nothing, cSearch)
                    dgvSearch.Item(emListCol.eAndOr, i) = DataGridView_SetComboBoxCell(DataGridViewComboBoxType.AndOr, Nothing, Nothing)
                    Search_LineSet(emListCol.eColName, i, gf_Dictionary_GetValue(dic, C_SEARCH_DGV_DBNAME & i))
                    Search_LineSet(emListCol.eSearchStr, i, gf_Dictionary_GetValue(dic, C_SEARCH_DGV_COLNAME & i))
                    Search_LineSet(emListCol.eNot, i, gf_Dictionary_GetValue(dic, C_SEARCH_DGV_NOT & i))
                    Search_LineSet(emListCol.eGroup, i, gf_Dictionary_GetValue(dic, C_SEARCH_DGV_GROUP & i))
                    Search_LineSet(emListCol.eAndOr, i, gf_Dictionary_GetValue(dic, C_SEARCH_DGV_ANDOR & i))
                Else
                    Exit Do
                End If
                i += 1
            Loop
            i = 0
            ' Sort keys fill the existing 3 sort rows in place; this loop never adds rows.
            Do While True
                If dic.ContainsKey(C_SORT_DGV_COLUMN & i) Then
                    Sort_LineSet(emSortCol.eColName, i, gf_Dictionary_GetValue(dic, C_SORT_DGV_COLUMN & i))
                    Sort_LineSet(emSortCol.eOrder, i, gf_Dictionary_GetValue(dic, C_SORT_DGV_ORDER & i))
                Else
                    Exit Do
                End If
                i += 1
            Loop

            ' Fills the preset combo and the four preset dictionaries from the preset section.
            PresetLoadAndSetComboBox(cbSearchPreset, "Search.xml", _sDisplayID, _dicPreset, _dicSort,
                                     _dicPresetWhere, _dicPresetSort)
        End If

    End Sub

    ''' <summary>
    ''' One handler for Save and Delete; the sender's Name picks the mode. An empty preset name does
    ''' nothing.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click, btnDelete.Click
        Dim bDelete As Boolean = False
        Dim sWhere As String
        Dim sSort As String
        Dim sPreset As String
        If CType(sender, AsysExtendControl.AecButton).Name = "btnDelete" Then
            bDelete = True
        End If

        sWhere = ""
        sSort = ""

        sPreset = cbSearchPreset.Text
        If sPreset <> "" Then
            clsLog.info("プリセット保存処理 START プリセット名：" & sPreset & " モード：" & IIf(bDelete, "削除", "保存"))
            If bDelete Then
                If _dicPreset.ContainsKey(sPreset) Then
                    ' The delete message appears only when the name was removed from _dicPreset.
                    ' The other three dictionaries are cleared of it anyway.
                    If _dicPreset.Remove(sPreset) Then
                        ShowMessage("I", My.Resources.Msg_I_Preset_Delete, sPreset)
                    End If
                End If
                If _dicSort.ContainsKey(sPreset) Then
                    _dicSort.Remove(sPreset)
                End If
                If _dicPresetWhere.ContainsKey(sPreset) Then
                    _dicPresetWhere.Remove(sPreset)
                End If
                If _dicPresetSort.ContainsKey(sPreset) Then
                    _dicPresetSort.Remove(sPreset)
                End If

                cbSearchPreset.Text = ""

            Else
                ' Builds the current strings without validation and without closing the form.
                MakeSearchStr(sWhere, sSort)

                If _dicPreset.ContainsKey(sPreset) Then
                    _dicPreset(sPreset) = sWhere
                    ShowMessage("I", My.Resources.Msg_I_Preset_Update, sPreset)
                Else
                    _dicPreset.Add(sPreset, sWhere)
                    ShowMessage("I", My.Resources.Msg_I_Preset_Insert, sPreset)
                End If

                If _dicSort.ContainsKey(sPreset) Then
                    _dicSort(sPreset) = sSort
                Else
                    _dicSort.Add(sPreset, sSort)
                End If

                'XMLに保存する画面表示該当用文字列を作成
                Dim stmp As String = ""
                For rowIndex As Integer = 0 To dgvSearch.RowCount - 1
                    If stmp <> "" Then
                        stmp &= "|"
                    End If

                    stmp &= dgvSearch.Item(emListCol.eColName, rowIndex).Value & ","
                    stmp &= dgvSearch.Item(emListCol.eSearchStr, rowIndex).Value & ","
                    stmp &= dgvSearch.Item(emListCol.eNot, rowIndex).Value & ","
                    stmp &= dgvSearch.Item(emListCol.eGroup, rowIndex).Value & ","
                    stmp &= dgvSearch.Item(emListCol.eAndOr, rowIndex).Value
                Next
                If _dicPresetWhere.ContainsKey(sPreset) Then
                    _dicPresetWhere(sPreset) = stmp
                Else
                    _dicPresetWhere.Add(sPreset, stmp)
                End If

                stmp = ""
                ' Serializes the sort rows as "column,order" joined by "|"; all 3 rows are
                ' written, including blank ones.
                For rowIndex As Integer = 0 To dgvSort.RowCount - 1
                    If stmp <> "" Then
                        stmp &= "|"
                    End If

                    stmp &= dgvSort.Item(emSortCol.eColName, rowIndex).Value & ","
                    stmp &= dgvSort.Item(emSortCol.eOrder, rowIndex).Value
                Next
                If _dicPresetSort.ContainsKey(sPreset) Then
                    _dicPresetSort(sPreset) = stmp
                Else
                    _dicPresetSort.Add(sPreset, stmp)
                End If

            End If

            ' Persists every preset and reloads the combo, so an added or removed name shows at
            ' once.
            SaveSearchPresetToXML()

            PresetLoadAndSetComboBox(cbSearchPreset, "Search.xml", _sDisplayID, _dicPreset, _dicSort,
                                     _dicPresetWhere, _dicPresetSort)

            clsLog.info("プリセット保存処理 E N D")

        End If

    End Sub

    ''' <summary>
    ''' Restores a preset's grids. The condition grid is resized to the number of "|" entries, e.g.
    ''' two entries give RowCount 2. Fields 0 to 4 of each entry map to column, condition, NOT,
    ''' group and AND/OR.
    ''' </summary>
    Private Sub cbSearchPreset_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSearchPreset.SelectedIndexChanged
        Dim cou As Integer
        Dim sPreset As String = cbSearchPreset.Text
        Dim sStr As String
        If sPreset <> "" Then
            If _dicPresetWhere.ContainsKey(sPreset) Then
                sStr = _dicPresetWhere(sPreset)
                If sStr <> "" Then
                    cou = 0
                    Dim sData() As String = Split(sStr, "|")
                    Dim sItem() As String
                    dgvSearch.RowCount = UBound(sData, 1) + 1
                    For cou = 0 To UBound(sData, 1)
                        sItem = Split(sData(cou), ",")
                        dgvSearch.Item(emListCol.eColName, cou) = DataGridView_SetComboBoxCell(DataGridViewComboBoxType.SearchCol, Nothing, cSearch)
                        dgvSearch.Item(emListCol.eAndOr, cou) = DataGridView_SetComboBoxCell(DataGridViewComboBoxType.AndOr, Nothing, Nothing)
                        Search_LineSet(emListCol.eColName, cou, sItem(0))
                        Search_LineSet(emListCol.eSearchStr, cou, sItem(1))
                        Search_LineSet(emListCol.eNot, cou, sItem(2))
                        Search_LineSet(emListCol.eGroup, cou, sItem(3))
                        Search_LineSet(emListCol.eAndOr, cou, sItem(4))
                    Next
                End If
            End If
            If _dicPresetSort.ContainsKey(sPreset) Then
                sStr = _dicPresetSort(sPreset)
                If sStr <> "" Then
                    ' Blanks every sort row first, so rows the preset doesn't mention are cleared.
                    ' The entries are then written from row 0 down.
                    For iRow As Integer = 0 To dgvSort.RowCount - 1
                        Sort_LineSet(emSortCol.eColName, iRow, "")
                        Sort_LineSet(emSortCol.eOrder, iRow, "")
                    Next

                    cou = 0
                    Dim sData() As String = Split(sStr, "|")
                    Dim sItem() As String
                    For cou = 0 To UBound(sData, 1)
                        sItem = Split(sData(cou), ",")
                        Sort_LineSet(emSortCol.eColName, cou, sItem(0))
                        Sort_LineSet(emSortCol.eOrder, cou, sItem(1))
                    Next
                End If
            End If
        End If
    End Sub

#End Region

End Class
