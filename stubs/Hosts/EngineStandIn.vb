' Stand-in for the shared part of the typesetting engine DLLs (aoki.dll/aoki_u.dll and
' dllauto.dll/dllauto_u.dll): the folders set by AokiSetFilePath/AutoSetFilePath, and a plain
' typesetting of the EPS text file into the engine's UTF page description (utf\pageup.utf for
' printing, utf\preview.utf for previews), one card per page, the card's text as "T x,y text"
' lines. It does no imposition and places no layout items; UtfFileToPdf (UtfToPdf.vb) draws it.
Imports System.Globalization
Imports System.IO
Imports System.Text

Friend Module EngineStandIn

    ''' <summary>Utf folder last given to AokiSetFilePath or AutoSetFilePath.</summary>
    Friend sUtfPath As String = "utf\"

    ''' <summary>カードサイズ既定値（mm）：LOF に PAGEDEF/SIZE が無い場合</summary>
    Private Const C_DEF_WIDTH As Double = 91
    Private Const C_DEF_HEIGHT As Double = 55

    ''' <summary>Windows-style path (backslashes) as a path of this machine.</summary>
    Friend Function gf_HostPath(ByVal sPath As String) As String
        Return sPath.Replace("\"c, "/"c)
    End Function

    ''' <summary>Shift-JIS for the _SJIS entry points, UTF-8 without BOM for the Unicode ones.</summary>
    Friend Function gf_HostEncoding(ByVal bSJIS As Boolean) As Encoding
        If bSJIS Then
            Return Encoding.GetEncoding(932)
        End If
        Return New UTF8Encoding(False)
    End Function

    Friend Function gf_Num(ByVal d As Double) As String
        Return d.ToString("0.##", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Page size from the LOF: the SIZE line right after the PAGEDEF line, e.g. "SIZE=91.00,55.00".
    ''' Returns False when the LOF can't be read.
    ''' </summary>
    Private Function lf_LofPageSize(ByVal sLOFFile As String, ByVal enc As Encoding, ByRef dWidth As Double, ByRef dHeight As Double) As Boolean
        Dim lstLof As String()
        dWidth = C_DEF_WIDTH
        dHeight = C_DEF_HEIGHT
        Try
            lstLof = File.ReadAllLines(gf_HostPath(sLOFFile), enc)
        Catch ex As Exception
            Return False
        End Try
        For i As Integer = 0 To lstLof.Length - 2
            If lstLof(i).Contains("PAGEDEF") AndAlso lstLof(i + 1).Contains("SIZE") Then
                Dim sSize() As String = lstLof(i + 1).Replace("SIZE", "").Replace("=", "").Replace(vbTab, "").Split(","c)
                If sSize.Length = 2 Then
                    Double.TryParse(sSize(0).Trim, NumberStyles.Float, CultureInfo.InvariantCulture, dWidth)
                    Double.TryParse(sSize(1).Trim, NumberStyles.Float, CultureInfo.InvariantCulture, dHeight)
                End If
                Exit For
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Typesets the EPS text file into sUtfPath &amp; sUtfName: per record line one page
    ''' "&lt;HD PSIZE=w,h&gt;" with the record's non-empty text fields from the top left, pages
    ''' separated by "&lt;HD PGCHG&gt;". With sLOFFile "" (printing) each record starts with its
    ''' LOF path and the file starts with a header line. Returns 0, or -1110 when a LOF or the text
    ''' file can't be read (the engine's code for an unreadable LOF).
    ''' </summary>
    Friend Function gf_EpsTextToUtf(ByVal sLOFFile As String, ByVal sTextFile As String, ByVal sUtfName As String, ByVal bSJIS As Boolean) As Short
        Dim enc As Encoding = gf_HostEncoding(bSJIS)
        Dim lstText As String()
        Dim lstOut As New List(Of String)
        Dim bPrint As Boolean = (sLOFFile = "")

        Try
            lstText = File.ReadAllLines(gf_HostPath(sTextFile), enc)
        Catch ex As Exception
            Return -1110
        End Try

        For iLine As Integer = If(bPrint, 1, 0) To lstText.Length - 1
            If lstText(iLine).Trim = "" Then Continue For
            Dim sField() As String = lstText(iLine).Split("|"c)
            ' 表裏同時出力（RYOMEN、表ヘッダと表の行、PAGEGAE、裏ヘッダと裏の行）：区切りとヘッダの行（項目 4 未満）は頁にしない
            If bPrint AndAlso sField.Length < 4 Then Continue For
            ' 印刷時：LOF|キー|面|パターンID|…　プレビュー時：キー|面|パターンID|…
            Dim iStart As Integer = 3
            Dim sLOF As String = sLOFFile
            If bPrint Then
                sLOF = sField(0)
                iStart = 4
            End If
            Dim dWidth As Double
            Dim dHeight As Double
            If lf_LofPageSize(sLOF, enc, dWidth, dHeight) = False Then
                Return -1110
            End If

            If lstOut.Count > 0 Then lstOut.Add("<HD PGCHG>")
            lstOut.Add("<HD PSIZE=" & gf_Num(dWidth) & "," & gf_Num(dHeight) & ">")
            Dim dY As Double = dHeight - 6
            For i As Integer = iStart To sField.Length - 1
                ' 画像パス（\ を含む項目）は文字として出さない
                If sField(i).Trim = "" OrElse sField(i).Contains("\") Then Continue For
                If dY < 3 Then Exit For
                lstOut.Add("T 5," & gf_Num(dY) & " " & sField(i).Trim)
                dY -= 4
            Next
        Next

        Dim sUtfDir As String = gf_HostPath(sUtfPath)
        If sUtfDir <> "" Then Directory.CreateDirectory(sUtfDir)
        File.WriteAllLines(sUtfDir & sUtfName, lstOut.ToArray, enc)
        Return 0
    End Function

End Module
