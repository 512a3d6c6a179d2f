''' <summary>
''' Lets the user pick and order rows read from tblViewList, passing the choice in and out through
''' the public _lstSelData of ID strings. On load, each row's ID and title go into _dicData; IDs
''' already in _lstSelData come first, checked, in stored order, followed by the other rows
''' unchecked. Save turns checked titles back into IDs by matching title text.
''' </summary>
Public Class frmJobSetting
    Public _lstSelData As New List(Of String)
    Public _dicData As New Dictionary(Of Integer, String) '初期データ
    Private Sub frmJobSetting_Load(sender As Object, e As EventArgs) Handles Me.Load

        Form_Init()
    End Sub

    Private Sub Form_Init()

        Dim dicTmp As New Dictionary(Of Integer, String) '初期データ
        Dim dt As New clsDataTable("tblViewList", Nothing)
        dt.DBSelect("lType=1 and lHiddenCol=0", "lListNumber", Nothing, 0, False)

        For Each r As DataRow In dt.GetAllRows
            _dicData.Add(r("lID"), r("sListTitle"))
            dicTmp.Add(r("lID"), r("sListTitle"))
        Next

        ' j is the index of the next added item, so the item just added is checked; IDs not found
        ' among the loaded rows don't advance it.
        Dim j As Integer = 0

        For i As Integer = 0 To _lstSelData.Count - 1
            If _lstSelData(i) <> "" Then
                If dicTmp.ContainsKey(_lstSelData(i)) Then
                    clstBox.Items.Add(dicTmp(_lstSelData(i)))
                    clstBox.SetItemChecked(j, True)
                    ' Removing the ID leaves only unselected rows for the loop that appends them
                    ' unchecked.
                    dicTmp.Remove(_lstSelData(i))
                    j += 1
                End If
            End If
        Next

        For Each key As Integer In dicTmp.Keys
            clstBox.Items.Add(dicTmp(key))
        Next

    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnUp_Click(sender As Object, e As EventArgs) Handles btnUp.Click
        Me.clstBox.SelectedRowUp()
    End Sub

    Private Sub btnDown_Click(sender As Object, e As EventArgs) Handles btnDown.Click
        clstBox.SelectedRowDown()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        _lstSelData.Clear()
        ' Matched keys are removed from this copy, so two rows with the same title yield two
        ' different IDs.
        Dim dicWork As New Dictionary(Of Integer, String)(_dicData)
        ' CheckedItems follow display order, so the saved order reflects Up/Down moves.
        For i As Integer = 0 To clstBox.CheckedItems.Count - 1
            Dim strID As String = ""
            For Each key As Integer In dicWork.Keys
                If clstBox.CheckedItems(i).ToString = dicWork(key) Then
                    dicWork.Remove(key)
                    strID = key
                    Exit For
                End If
            Next

            If strID <> "" Then _lstSelData.Add(strID)
        Next

        Call mdMessage.ShowMessage("I", My.Resources.Msg_I_Save_Success, "")

    End Sub
End Class
