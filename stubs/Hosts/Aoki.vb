' Stand-in for the imposition engine aoki_u.dll (Unicode) and aoki.dll (Shift-JIS, the *_SJIS
' names that src/mdPrint.vb declares with Alias). Same names and parameters as those Declares;
' AokiAuto2 writes <Utf folder>pageup.utf through EngineStandIn, the other calls only keep or
' accept their settings.
Public Module Aoki

    Public Sub SetPaperStretch_SJIS(ByVal ox As Double, ByVal oy As Double, ByVal ux As Double, ByVal uy As Double)
    End Sub

    Public Sub SetPaperStretch(ByVal ox As Double, ByVal oy As Double, ByVal ux As Double, ByVal uy As Double)
    End Sub

    Public Sub SetTableVersionAoki_SJIS(ByVal version As Long)
    End Sub

    Public Sub SetTableVersionAoki(ByVal version As Integer)
    End Sub

    Public Function AokiAuto2_SJIS(ByRef txtfile As String, ByVal iType As Integer, ByVal pHDC As Integer, ByRef pHomePath As String, ByRef pFtbl As String, ByRef epsname As String, ByRef UserSetTitle As String, ByVal iPrinter As Integer) As Integer
        Return gf_EpsTextToUtf("", txtfile, "pageup.utf", True)
    End Function

    ''' <summary>面付け実行：0 で成功（-3、-6 も呼び出し側は成功扱い）</summary>
    Public Function AokiAuto2(ByRef txtfile As String, ByVal iType As Short, ByVal pHDC As Short, ByRef pHomePath As String, ByRef pFtbl As String, ByRef epsname As String, ByRef UserSetTitle As String, ByVal iPrinter As Short) As Short
        Return gf_EpsTextToUtf("", txtfile, "pageup.utf", False)
    End Function

    Public Function SetRyomenOffset_SJIS(ByVal ox As Double, ByVal oy As Double, ByVal ux As Double, ByVal uy As Double) As Integer
        Return 0
    End Function

    Public Function SetRyomenOffset(ByVal ox As Double, ByVal oy As Double, ByVal ux As Double, ByVal uy As Double) As Short
        Return 0
    End Function

    Public Function AokiSetFilePath_SJIS(ByRef pszMenPath As String, ByRef pszTmbPath As String, ByRef pszWorkPath As String, ByRef pszDefHeader As String, ByRef pszUtf As String, ByRef pszPitch As String, ByRef pszLog As String, ByRef pszJidori As String) As Integer
        sUtfPath = pszUtf
        Return 0
    End Function

    Public Function AokiSetFilePath(ByRef pszMenPath As String, ByRef pszTmbPath As String, ByRef pszWorkPath As String, ByRef pszDefHeader As String, ByRef pszUtf As String, ByRef pszPitch As String, ByRef pszLog As String, ByRef pszJidori As String) As Short
        sUtfPath = pszUtf
        Return 0
    End Function

End Module
