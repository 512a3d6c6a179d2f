''' <summary>
''' CSVファイルの読込（1行 = 列番号 → 値 のDictionary、ヘッダー行も0行目として格納する）
''' </summary>
Public Class clsCSV

    'CSV内容（0行目はファイルの1行目）
    Private _lstCSV As New List(Of Dictionary(Of Integer, String))

    ''' <summary>
    ''' The live list is returned, not a copy, so callers such as clsAutoCSVImport edit the stored
    ''' rows directly.
    ''' </summary>
    Public ReadOnly Property csv As List(Of Dictionary(Of Integer, String))
        Get
            Return _lstCSV
        End Get
    End Property

    ''' <summary>
    ''' CSVファイルを開き、csvに格納する
    ''' </summary>
    ''' <param name="sFileName">入力：CSVファイル名（文字コードは自動判定）</param>
    ''' <param name="bHeader">入力：True=1行目は列名のヘッダー行。データ行をヘッダーの列数に揃える（不足列は空文字）</param>
    ''' <param name="bBlankLine">入力：True=空行も空の行として格納する　False=空行は読み飛ばす</param>
    ''' <returns>True:成功 False:失敗</returns>
    Public Function CSVFileOpen(ByVal sFileName As String, Optional ByVal bHeader As Boolean = False, Optional ByVal bBlankLine As Boolean = False) As Boolean
        Dim lstLine As New List(Of String)
        Dim sEncode As String
        Dim sLine As String
        Dim sArr() As String = New String() {}
        Dim dic As Dictionary(Of Integer, String)
        Dim iLine As Integer

        CSVFileOpen = False
        ' The list is replaced before any check, so a failed open leaves csv empty instead of
        ' holding the previous file.
        _lstCSV = New List(Of Dictionary(Of Integer, String))

        If Not IO.File.Exists(sFileName) Then
            clsLog.Err("CSVファイルなし：" & sFileName)
            Exit Function
        End If

        '文字コード判定（UTF8/Shift-JIS以外は既定）
        sEncode = gf_File_CharCodeJudge(sFileName)
        ' Any other detected code is read as "Default".
        If sEncode <> "UTF8" And sEncode <> "Shift-JIS" Then sEncode = "Default"
        If Not gf_TextFile_Open(sFileName, lstLine, sEncode) Then Exit Function

        iLine = 0
        Do While iLine < lstLine.Count
            sLine = lstLine(iLine)
            iLine += 1
            'ダブルクォーテーション内の改行は次の行と連結する
            Do While (sLine.Length - sLine.Replace("""", "").Length) Mod 2 <> 0 And iLine < lstLine.Count
                sLine &= vbCrLf & lstLine(iLine)
                iLine += 1
            Loop

            ' A line that is blank after joining is skipped unless bBlankLine is set; in that case
            ' it is stored as a dictionary with no columns.
            If sLine = "" And Not bBlankLine Then Continue Do

            dic = New Dictionary(Of Integer, String)
            If sLine <> "" Then
                Lib_csv_SepToArr(sLine, sArr)
                For i As Integer = 0 To sArr.Length - 1
                    ' Nothing from the splitter is stored as "".
                    dic.Add(i, If(sArr(i), ""))
                Next
            End If
            _lstCSV.Add(dic)
        Loop

        'ヘッダーありの場合、データ行をヘッダーの列数に揃える
        If bHeader And _lstCSV.Count > 0 Then
            For iRow As Integer = 1 To _lstCSV.Count - 1
                ' Padding starts at the row's current count, which assumes keys run 0 to n-1; a
                ' header of 5 and a row of 3 add keys 3 and 4, and rows longer than the header are
                ' left alone.
                For iCol As Integer = _lstCSV(iRow).Count To _lstCSV(0).Count - 1
                    _lstCSV(iRow).Add(iCol, "")
                Next
            Next
        End If

        CSVFileOpen = True
    End Function

    ''' <summary>
    ''' ヘッダー行（0行目）の列名sColumnの列に、全データ行で同じ値を設定する（列がなければ末尾に追加）
    ''' </summary>
    Public Sub SetValue(ByVal sColumn As String, ByVal sValue As String)
        Dim iCol As Integer = -1

        ' With no rows there is no header to search, so nothing happens.
        If _lstCSV.Count = 0 Then Exit Sub

        For Each kv As KeyValuePair(Of Integer, String) In _lstCSV(0)
            If kv.Value = sColumn Then iCol = kv.Key : Exit For
        Next
        ' A new column goes after the last header key; with 4 header columns it becomes key 4.
        If iCol < 0 Then
            iCol = _lstCSV(0).Count
            _lstCSV(0).Add(iCol, sColumn)
        End If

        For iRow As Integer = 1 To _lstCSV.Count - 1
            '途中の列が不足している場合は空文字で埋める
            For i As Integer = _lstCSV(iRow).Count To iCol - 1
                _lstCSV(iRow).Add(i, "")
            Next
            _lstCSV(iRow)(iCol) = sValue
        Next
    End Sub

End Class
