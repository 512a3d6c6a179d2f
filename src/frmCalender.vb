Public Class frmCalender

    Private _sDate As String

    Private Sub mcCalender_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles mcCalender.DateSelected
        ' Picking a date confirms at once, like OK.
        _sDate = mcCalender.SelectionStart.ToString
        Me.Close()
    End Sub

    Public Property CalenderDate As String
        Get
            If _sDate = "" Then
                Return ""
            Else
                If IsDate(_sDate) Then
                    ' ToString gives date and time in the current culture. With two
                    ' space-separated parts the first is the date. With more parts, such as
                    ' when an AM/PM marker adds a part, the short date form is returned.
                    ' Otherwise at most 10 characters are kept.
                    Dim varD As String() = _sDate.Split(CChar(" "))
                    If varD.Count = 2 Then
                        Return varD(0)
                    ElseIf varD.Count > 2 Then
                        Return CDate(_sDate).ToShortDateString()
                    Else
                        Return _sDate.Substring(0, Math.Min(10, _sDate.Length))
                    End If
                Else
                    Return _sDate
                End If
            End If
        End Get
        Set(value As String)
            _sDate = value
            If _sDate <> "" And IsDate(_sDate) Then
                mcCalender.SelectionStart = CDate(_sDate)
                mcCalender.SelectionEnd = CDate(_sDate)
            End If
        End Set
    End Property

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        _sDate = mcCalender.SelectionStart.ToString
        Me.Close()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Empty tells the caller the dialog was cancelled.
        _sDate = ""
        Me.Close()
    End Sub
End Class
