' Stand-in for the AsysExtendControl control library: AecDataGridView, the list grid.
' The list forms build column 0 as the check column and the last column as the hidden key
' ("lMoskmID=123"); a column index of -1 means that last (key) column.
Namespace AsysExtendControl

    Public Class AecDataGridView
        Inherits DataGridView

        Private Const C_CHECK_COLUMN As Integer = 0

        Private _sToolTipText As String

        Public Property ToolTipText As String
            Get
                Return _sToolTipText
            End Get
            Set(value As String)
                _sToolTipText = value
                mdAecToolTip.gs_SetToolTip(Me, value)
            End Set
        End Property

        ''' <summary>全行のチェック列を設定／解除する</summary>
        Public Sub AllSelect(bCheck As Boolean)
            Me.EndEdit()
            For Each row As DataGridViewRow In Me.Rows
                If Not row.IsNewRow Then row.Cells(C_CHECK_COLUMN).Value = bCheck
            Next
        End Sub

        ''' <summary>チェックされた行の指定列の値（-1 = キー列）</summary>
        Public Function CheckedRowsGetColumn(iCol As Integer) As List(Of String)
            Dim lstValue As New List(Of String)
            For Each row As DataGridViewRow In Me.Rows
                If lf_IsChecked(row, C_CHECK_COLUMN) Then lstValue.Add(lf_CellText(row, iCol))
            Next
            Return lstValue
        End Function

        ''' <summary>最初にチェックされた行の指定列の値（なければ空のリスト）</summary>
        Public Function CheckedFirstRowGetColumn(iCol As Integer) As List(Of String)
            Dim lstValue As New List(Of String)
            For Each row As DataGridViewRow In Me.Rows
                If lf_IsChecked(row, C_CHECK_COLUMN) Then
                    lstValue.Add(lf_CellText(row, iCol))
                    Exit For
                End If
            Next
            Return lstValue
        End Function

        ''' <summary>全行の指定列の値</summary>
        Public Function AllRowsGetColumn(iCol As Integer) As List(Of String)
            Dim lstValue As New List(Of String)
            For Each row As DataGridViewRow In Me.Rows
                If Not row.IsNewRow Then lstValue.Add(lf_CellText(row, iCol))
            Next
            Return lstValue
        End Function

        ''' <summary>指定列にチェックのある行数</summary>
        Public Function CheckRowCount(iCol As Integer) As Long
            Dim lCount As Long = 0
            For Each row As DataGridViewRow In Me.Rows
                If lf_IsChecked(row, iCol) Then lCount += 1
            Next
            Return lCount
        End Function

        ''' <summary>選択行（なければカレント行）の番号。なければ -1</summary>
        Public ReadOnly Property GetSelectRowIndex As Integer
            Get
                If Me.SelectedRows.Count > 0 Then
                    Dim iIndex As Integer = Integer.MaxValue
                    For Each row As DataGridViewRow In Me.SelectedRows
                        iIndex = Math.Min(iIndex, row.Index)
                    Next
                    Return iIndex
                End If
                If Me.CurrentCell IsNot Nothing Then Return Me.CurrentCell.RowIndex
                Return -1
            End Get
        End Property

        ''' <summary>iIndex の次の行を選択し、見えなければ iStep 行の範囲で見えるようスクロールする</summary>
        Public Sub NextRowSelect(iIndex As Integer, iStep As Integer)
            Dim iNext As Integer = iIndex + 1
            If iNext < 0 OrElse iNext >= Me.RowCount Then Return
            Me.ClearSelection()
            Me.Rows(iNext).Selected = True
            If Not Me.Rows(iNext).Displayed Then
                Dim iShow As Integer = Math.Max(1, Math.Min(iStep, Me.DisplayedRowCount(False)))
                Me.FirstDisplayedScrollingRowIndex = Math.Max(0, iNext - iShow + 1)
            End If
        End Sub

        ''' <summary>全列を並べ替え不可にする</summary>
        Public Sub NotSortable()
            For Each col As DataGridViewColumn In Me.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End Sub

        ''' <summary>選択行を一つ上へ移す</summary>
        Public Sub SelectedRowUp()
            ls_MoveSelectedRows(-1)
        End Sub

        ''' <summary>選択行を一つ下へ移す</summary>
        Public Sub SelectedRowDown()
            ls_MoveSelectedRows(1)
        End Sub

        ''' <summary>各列の幅（非表示列は 0）。0 番目はチェック列</summary>
        Public Function GetHeaderWidth() As List(Of String)
            Dim lstWidth As New List(Of String)
            For Each col As DataGridViewColumn In Me.Columns
                lstWidth.Add(If(col.Visible, col.Width, 0).ToString)
            Next
            Return lstWidth
        End Function

        'チェック列のクリックをすぐに値へ反映する（CellValueChanged を発生させる）
        Protected Overrides Sub OnCurrentCellDirtyStateChanged(e As EventArgs)
            MyBase.OnCurrentCellDirtyStateChanged(e)
            If Me.IsCurrentCellDirty AndAlso TypeOf Me.CurrentCell Is DataGridViewCheckBoxCell Then
                Me.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        End Sub

        'コンボセル（Items がオブジェクトで ValueMember・DisplayMember 指定）は .NET と同じく、
        '選んだ項目の ValueMember を値にし（編集の確定時）、値を項目の DisplayMember で表示し、編集はその項目から始める
        Protected Overrides Sub OnCellValueChanged(e As DataGridViewCellEventArgs)
            If Me.IsCurrentCellInEditMode AndAlso e.RowIndex >= 0 AndAlso Me.CurrentCell Is Me(e.ColumnIndex, e.RowIndex) Then
                Dim oItem As Object = lf_ComboItem(Me.CurrentCell, Me.CurrentCell.Value, True)
                If oItem IsNot Nothing Then
                    '値を入れ替えると、このイベントが改めて起きる
                    Me.CurrentCell.Value = lf_Member(oItem, CType(Me.CurrentCell, DataGridViewComboBoxCell).ValueMember)
                    Return
                End If
            End If
            MyBase.OnCellValueChanged(e)
        End Sub

        Protected Overrides Sub OnEditingControlShowing(e As DataGridViewEditingControlShowingEventArgs)
            Dim oItem As Object = lf_ComboItem(Me.CurrentCell, Me.CurrentCell.Value, False)
            If oItem IsNot Nothing Then CType(e.Control, ComboBox).SelectedItem = oItem
            MyBase.OnEditingControlShowing(e)
        End Sub

        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                Dim cell As DataGridViewCell = Me(e.ColumnIndex, e.RowIndex)
                Dim oItem As Object = lf_ComboItem(cell, e.Value, False)
                If oItem IsNot Nothing Then
                    e.Value = lf_Member(oItem, CType(cell, DataGridViewComboBoxCell).DisplayMember)
                    e.FormattingApplied = True
                End If
            End If
            MyBase.OnCellFormatting(e)
        End Sub

        '値（bByDisplay なら表示文字）が oValue の項目。対象外のセルや該当なしは Nothing
        Private Function lf_ComboItem(cell As DataGridViewCell, oValue As Object, bByDisplay As Boolean) As Object
            Dim cmb As DataGridViewComboBoxCell = TryCast(cell, DataGridViewComboBoxCell)
            If cmb Is Nothing OrElse oValue Is Nothing OrElse cmb.DataSource IsNot Nothing OrElse
                String.IsNullOrEmpty(cmb.ValueMember) OrElse String.IsNullOrEmpty(cmb.DisplayMember) Then Return Nothing
            For Each oItem As Object In cmb.Items
                If CStr(lf_Member(oItem, If(bByDisplay, cmb.DisplayMember, cmb.ValueMember))) = oValue.ToString Then Return oItem
            Next
            Return Nothing
        End Function

        Private Function lf_Member(oItem As Object, sMember As String) As Object
            Dim prop As System.ComponentModel.PropertyDescriptor = System.ComponentModel.TypeDescriptor.GetProperties(oItem)(sMember)
            Return If(prop Is Nothing, Nothing, prop.GetValue(oItem))
        End Function

        Private Sub ls_MoveSelectedRows(iStep As Integer)
            Dim lstRow As New List(Of DataGridViewRow)
            For Each row As DataGridViewRow In Me.SelectedRows
                lstRow.Add(row)
            Next
            '移動方向の端に近い行から動かす
            lstRow.Sort(Function(a, b) (a.Index - b.Index) * -iStep)
            Dim lstMoved As New List(Of DataGridViewRow)
            For Each row As DataGridViewRow In lstRow
                Dim iIndex As Integer = row.Index
                Dim iNext As Integer = iIndex + iStep
                If iNext < 0 OrElse iNext >= Me.Rows.Count Then Exit For
                If Me.Rows(iNext).IsNewRow Then Exit For
                Me.Rows.RemoveAt(iIndex)
                Me.Rows.Insert(iNext, row)
                lstMoved.Add(row)
            Next
            Me.ClearSelection()
            For Each row As DataGridViewRow In lstRow
                row.Selected = True
            Next
            If lstMoved.Count > 0 Then
                Me.CurrentCell = lf_FirstVisibleCell(lstMoved(0))
            End If
        End Sub

        Private Function lf_FirstVisibleCell(row As DataGridViewRow) As DataGridViewCell
            For Each cell As DataGridViewCell In row.Cells
                If cell.Visible Then Return cell
            Next
            Return Nothing
        End Function

        Private Function lf_IsChecked(row As DataGridViewRow, iCol As Integer) As Boolean
            If row.IsNewRow OrElse iCol < 0 OrElse iCol >= Me.ColumnCount Then Return False
            Dim oValue As Object = row.Cells(iCol).Value
            If oValue Is Nothing OrElse IsDBNull(oValue) Then Return False
            If TypeOf oValue Is Boolean Then Return CBool(oValue)
            Dim sValue As String = oValue.ToString
            Return sValue = "1" OrElse String.Equals(sValue, "True", StringComparison.OrdinalIgnoreCase)
        End Function

        Private Function lf_CellText(row As DataGridViewRow, iCol As Integer) As String
            If iCol = -1 Then iCol = Me.ColumnCount - 1
            Dim oValue As Object = row.Cells(iCol).Value
            If oValue Is Nothing OrElse IsDBNull(oValue) Then Return ""
            Return oValue.ToString
        End Function

    End Class

End Namespace
