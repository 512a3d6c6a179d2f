' Stand-in for the preview engine dllauto_u.dll (Unicode) and dllauto.dll (Shift-JIS, the *_SJIS
' names that src/mdPrint.vb declares with Alias). Same names and parameters as those Declares;
' DllAutoMain4 writes <Utf folder>preview.utf through EngineStandIn.
Public Module DllAuto

    Public Sub SetTableVersion_SJIS(ByVal version As Integer)
    End Sub

    Public Sub SetTableVersion(ByVal version As Short)
    End Sub

    Public Sub SetPrinterPreviewMode_SJIS(ByVal MODE As Integer)
    End Sub

    Public Sub SetPrinterPreviewMode(ByVal MODE As Short)
    End Sub

    ''' <summary>プレビュー作成：0 で成功、-1110 は LOF が開けない</summary>
    Public Function DllAutoMain4(ByRef deffile As String, ByRef txtfile As String, ByRef pstr As String, ByVal iType As Short, ByVal pHDC As Short, ByRef pHomePath As String, ByRef pFtbl As String) As Short
        Return gf_EpsTextToUtf(deffile, txtfile, "preview.utf", False)
    End Function

    Public Function DllAutoMain4_SJIS(ByRef deffile As String, ByRef txtfile As String, ByRef pstr As String, ByVal iType As Integer, ByVal pHDC As Integer, ByRef pHomePath As String, ByRef pFtbl As String) As Integer
        Return gf_EpsTextToUtf(deffile, txtfile, "preview.utf", True)
    End Function

    Public Function AutoSetFilePath(ByRef pszDefHeader As String, ByRef pszTmbPath As String, ByRef pszUtf As String, ByRef pszPitch As String, ByRef pszLog As String, ByRef pszJidori As String) As Short
        sUtfPath = pszUtf
        Return 0
    End Function

End Module
