' Stand-in for NEpsdll_u.dll / NEpsdll.dll (baseline table and EPS offset settings), declared in
' src/frmOutput.vb. The plain engine stand-in places text without them, so both only accept the
' settings and answer 0 (success), as the callers test.
Public Module NEpsdll

    Public Function SetBaseLine_SJIS(ByVal AdjStr As String, ByVal pfname As String) As Integer
        Return 0
    End Function

    Public Function SetEpsOffset_SJIS(ByVal x As Double, ByVal Y As Double) As Integer
        Return 0
    End Function

    Public Function SetBaseLine(ByVal AdjStr As String, ByVal pfname As String) As Integer
        Return 0
    End Function

    Public Function SetEpsOffset(ByVal x As Double, ByVal Y As Double) As Integer
        Return 0
    End Function

End Module
