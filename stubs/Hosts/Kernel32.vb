' Stand-in for kernel32.dll GetPrivateProfileStringA / WritePrivateProfileStringA (declared in
' src/mdDataConvert.vb): real ini-file reading and writing. Sections and keys match without case,
' values are trimmed and lose one pair of surrounding quotes. Files are read and written in the
' system encoding, as the "A" functions do.
Imports System.IO
Imports System.Text

Public Module Kernel32

    ''' <summary>
    ''' Writes the value (or lpDefault) into lpReturnedString followed by a null character, at most
    ''' nSize - 1 characters, keeping the rest of the buffer; returns the characters copied.
    ''' </summary>
    Public Function GetPrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String _
        , ByRef lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim sValue As String = If(lpDefault, "").TrimEnd()
        Dim lstLine As List(Of String) = lf_ReadIni(lpFileName)
        Dim iKey As Integer = lf_FindKey(lstLine, lpApplicationName, lpKeyName, -1)
        If iKey >= 0 Then
            Dim sLine As String = lstLine(iKey)
            sValue = sLine.Substring(sLine.IndexOf("="c) + 1).Trim()
            If sValue.Length >= 2 AndAlso ((sValue.StartsWith("""") AndAlso sValue.EndsWith("""")) OrElse (sValue.StartsWith("'") AndAlso sValue.EndsWith("'"))) Then
                sValue = sValue.Substring(1, sValue.Length - 2)
            End If
        End If
        If sValue.Length > nSize - 1 Then sValue = sValue.Substring(0, Math.Max(nSize - 1, 0))
        Dim sRest As String = ""
        If lpReturnedString IsNot Nothing AndAlso lpReturnedString.Length > sValue.Length + 1 Then
            sRest = lpReturnedString.Substring(sValue.Length + 1)
        End If
        lpReturnedString = sValue & vbNullChar & sRest
        Return sValue.Length
    End Function

    ''' <summary>Sets key=value in the section, adding the key or the section when missing. Returns 1.</summary>
    Public Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String _
        , ByVal lpFileName As String) As Integer
        Dim lstLine As List(Of String) = lf_ReadIni(lpFileName)
        Dim iSectionEnd As Integer = -1
        Dim iKey As Integer = lf_FindKey(lstLine, lpApplicationName, lpKeyName, iSectionEnd)
        Dim sNew As String = lpKeyName & "=" & lpString
        If iKey >= 0 Then
            lstLine(iKey) = lstLine(iKey).Substring(0, lstLine(iKey).IndexOf("="c)).TrimEnd() & "=" & lpString
        ElseIf iSectionEnd >= 0 Then
            lstLine.Insert(iSectionEnd, sNew)
        Else
            lstLine.Add("[" & lpApplicationName & "]")
            lstLine.Add(sNew)
        End If
        File.WriteAllLines(gf_HostPath(lpFileName), lstLine.ToArray, Encoding.Default)
        Return 1
    End Function

    Private Function lf_ReadIni(ByVal sFile As String) As List(Of String)
        If File.Exists(gf_HostPath(sFile)) = False Then Return New List(Of String)
        Return New List(Of String)(File.ReadAllLines(gf_HostPath(sFile), Encoding.Default))
    End Function

    ''' <summary>
    ''' Index of the key's line in the section, or -1. iSectionEnd gets the index after the
    ''' section's last non-blank line (-1 when the section is missing).
    ''' </summary>
    Private Function lf_FindKey(ByVal lstLine As List(Of String), ByVal sSection As String, ByVal sKey As String, ByRef iSectionEnd As Integer) As Integer
        Dim bIn As Boolean = False
        iSectionEnd = -1
        For i As Integer = 0 To lstLine.Count - 1
            Dim s As String = lstLine(i).Trim()
            If s.StartsWith("[") AndAlso s.Contains("]") Then
                bIn = String.Equals(s.Substring(1, s.IndexOf("]"c) - 1).Trim(), sSection, StringComparison.OrdinalIgnoreCase)
                If bIn Then iSectionEnd = i + 1
            ElseIf bIn Then
                If s <> "" Then iSectionEnd = i + 1
                If s.Contains("=") AndAlso String.Equals(s.Substring(0, s.IndexOf("="c)).Trim(), sKey, StringComparison.OrdinalIgnoreCase) Then
                    Return i
                End If
            End If
        Next
        Return -1
    End Function

End Module
