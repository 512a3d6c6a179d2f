''' <summary>
''' Form that fills the text box with a path picked through a file dialog, checks every input
''' control for errors, then runs the restore with that path and closes; Cancel closes without
''' restoring.
''' </summary>
Public Class frmRestore

    Private Sub btnRefRestore_Click(sender As Object, e As EventArgs) Handles btnRefRestore.Click

        gf_Dialog_FileSelect(txtRestore, 7, "")

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim sResult As String = ""
        ' On a validation error, the collected message is shown and the form stays open.
        If Me.ExistInputErrorAllControl(sResult) Then
            ShowMessage("E", My.Resources.Msg_E_Message, sResult)
            Exit Sub
        End If
        ' An empty path skips the restore, but the form still closes.
        If Me.txtRestore.Text <> "" Then

            Cursor = Cursors.WaitCursor
            BackUpRestore(False, Me.txtRestore.Text, Me.Cursor, False, False)
            Cursor = Cursors.Default
        End If

        Me.Close()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
