' Stand-in for foropentype.dll (doChange, declared in src/mdPrint.vb), which rewrites OpenType
' font references in pageup.utf. The plain UtfFileToPdf stand-in draws every text with one
' TrueType font, so there is nothing to rewrite; the return value is not used by the caller.
Public Module ForOpenType

    Public Function doChange(ByRef utf_filename As String) As Integer
        Return 0
    End Function

End Module
