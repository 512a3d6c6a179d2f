''' <summary>
''' Confirmation dialog that shows one print job from gtLEPrint and records the user's choice in
''' bCancel; the caller sets gtLEPrint before showing it and reads bCancel after it closes.
''' </summary>
Public Class frmPrintMsg
    ''' <summary>
    ''' Starts True, so closing the form by any route other than OK counts as a cancel.
    ''' </summary>
    Public bCancel As Boolean = True
    Public gtLEPrint As frmOutput.tLEPrint

    Private Sub frmPrintMsg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim cBlack As Color = Color.Black
        Dim cRed As Color = Color.Red

        lblSide.Text = "表面" : lblSide.ForeColor = cBlack
        ' Only side 1 gets the back-side label in red; any other value keeps the black front-side
        ' label.
        If gtLEPrint.iPrintSide = 1 Then
            lblSide.Text = "裏面" : lblSide.ForeColor = cRed
        End If
        lblID.Text = CStr(gtLEPrint.lGenkoID)
        lblName.Text = gtLEPrint.sNameSei & " " & gtLEPrint.sNameMei
        ' Total comes first, then this job's count, e.g. 10 and 3 give "10枚中3枚を出力".
        lblNum.Text = CStr(gtLEPrint.lTotalNum) & "枚中" & CStr(gtLEPrint.lNum) & "枚を出力"
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        bCancel = False
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        bCancel = True
        Me.Close()
    End Sub
End Class
