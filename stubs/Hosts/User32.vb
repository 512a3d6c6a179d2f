' Stand-in for user32.dll SetForegroundWindow (declared in src/mdPrint.vb). There are no
' Windows windows to bring forward here; it answers success.
Public Module User32

    Public Function SetForegroundWindow(ByVal hWnd As IntPtr) As Boolean
        Return True
    End Function

End Module
