''' <summary>
''' 自動パターン選択定義（.jtf）
''' ファイル形式は frmAutoPatternSelect.btnSave_Click が書く形式（タブ区切り）：
''' ヘッダー行（FDF…）、条件1の行、"Side_B"、条件2の行、"PatternDef"、空行、パターン表（条件1の数+1行 × 条件2の数+1列）。
''' 条件行：No, 列No, DB列名, 0, 0, , 項目名, 0, 0, 0, 0, , 親列No, グループNo（列が見つからない場合は列No, DB列名なし）
''' パターン表の行 = 入力のある条件1の数、列 = 入力のある条件2の数（グループは親の条件と合わせて1件と数える）。
''' </summary>
Public Class clsAutoPS

    ''' <summary>
    ''' Condition names from the lines before "Side_B"; their number of inputs selects the row of
    ''' the pattern table.
    ''' </summary>
    Public Property Condition1 As New List(Of String)
    ''' <summary>
    ''' Condition names from the lines after "Side_B"; their number of inputs selects the column of
    ''' the pattern table.
    ''' </summary>
    Public Property Condition2 As New List(Of String)
    ''' <summary>
    ''' Keyed by the parent condition name; each list holds the group items that count together with
    ''' that condition.
    ''' </summary>
    Public Property Group1 As New Dictionary(Of String, List(Of String))
    Public Property Group2 As New Dictionary(Of String, List(Of String))
    ''' <summary>
    ''' Raw tab-separated lines of the pattern table; index 0 is the row used when no side-1
    ''' condition has input.
    ''' </summary>
    Public Property PatternDef As New List(Of String)

    '項目名 → DB列名
    Private _dicDBColumn As New Dictionary(Of String, String)

    Public Sub New(ByVal sFileName As String)
        Dim lstRead As New List(Of String)
        Dim iSide As Integer = 1
        Dim sParent As String = ""
        Dim sItem() As String
        Dim sName As String

        ' A missing or unreadable file leaves every list empty, and GetPatternFromJTF then returns
        ' "".
        If sFileName = "" OrElse Not IO.File.Exists(sFileName) Then Exit Sub
        If Not gf_TextFile_Open(sFileName, lstRead, gf_Config_Get(ConfigKeys.CharCode)) Then Exit Sub

        ' Starts at 1 so the header line is skipped.
        For i As Integer = 1 To lstRead.Count - 1
            Select Case lstRead(i)
                Case ""
                Case "Side_B"
                    iSide = 2
                Case "PatternDef"
                    'パターン表（直後の空行の次から最後まで）
                    For j As Integer = i + 2 To lstRead.Count - 1
                        PatternDef.Add(lstRead(j))
                    Next
                    Exit For
                Case Else
                    sItem = lstRead(i).Split(CChar(vbTab))
                    If sItem.Length < 13 Then Continue For
                    ' The item name is counted from the end of the line, so it is found whether or
                    ' not the leading fields are present; with 15 fields it is index 6, and with
                    ' 13 fields it is index 4.
                    sName = sItem(sItem.Length - 9)
                    ' Only lines with at least 15 fields supply a DB column; if a name appears
                    ' more than once, the first line wins.
                    If sItem.Length >= 15 AndAlso Not _dicDBColumn.ContainsKey(sName) Then
                        _dicDBColumn.Add(sName, sItem(2))
                    End If
                    ' A group field of 0 or non-numeric text marks a condition; any other value
                    ' adds a group member under the most recent condition, and sParent is not
                    ' reset at "Side_B".
                    If Val(sItem(sItem.Length - 2)) = 0 Then
                        '条件
                        sParent = sName
                        If iSide = 1 Then Condition1.Add(sName) Else Condition2.Add(sName)
                    Else
                        'グループ（直前の条件に属する）
                        Dim dicGroup As Dictionary(Of String, List(Of String)) = IIf(iSide = 1, Group1, Group2)
                        If Not dicGroup.ContainsKey(sParent) Then dicGroup.Add(sParent, New List(Of String))
                        dicGroup(sParent).Add(sName)
                    End If
            End Select
        Next
    End Sub

    ''' <summary>
    ''' データの入力内容からパターン（拡張子なしのLOFファイル名）を取得する
    ''' </summary>
    ''' <param name="dOutputRow">対象データ（Nothingの場合は条件なしのパターン）</param>
    ''' <param name="iPrintSide">0:表 1:裏</param>
    Public Function GetPatternFromJTF(ByVal dOutputRow As DataRow, ByVal iPrintSide As Integer) As String
        ' iRow counts side-1 conditions with input and iCol counts side-2 conditions; both are 0
        ' when dOutputRow is Nothing.
        Dim iRow As Integer = lf_CountInput(dOutputRow, iPrintSide, Condition1, Group1)
        Dim iCol As Integer = lf_CountInput(dOutputRow, iPrintSide, Condition2, Group2)
        Dim sPattern() As String

        If PatternDef.Count = 0 Then Return ""
        ' Counts beyond the table are clamped to its last row or column; for example 5 filled
        ' conditions with 3 table lines give iRow 2.
        If iRow > PatternDef.Count - 1 Then iRow = PatternDef.Count - 1
        sPattern = PatternDef(iRow).Split(CChar(vbTab))
        If iCol > sPattern.Length - 1 Then iCol = sPattern.Length - 1

        clsLog.info("自動パターン選択　条件1：" & iRow & "　条件2：" & iCol & "　パターン：" & sPattern(iCol))
        Return sPattern(iCol)
    End Function

    ''' <summary>
    ''' 入力のある条件の数（条件の項目かグループの項目のどれかに入力があれば1件）
    ''' </summary>
    Private Function lf_CountInput(ByVal dOutputRow As DataRow, ByVal iPrintSide As Integer, lstCondition As List(Of String), dicGroup As Dictionary(Of String, List(Of String))) As Integer
        Dim iCount As Integer = 0
        Dim lstName As List(Of String)

        If dOutputRow Is Nothing Then Return 0

        ' A condition counts at most once, even when it and several of its group items all have
        ' values.
        For Each sCondition As String In lstCondition
            lstName = New List(Of String) From {sCondition}
            If dicGroup.ContainsKey(sCondition) Then lstName.AddRange(dicGroup(sCondition))
            For Each sName As String In lstName
                If lf_GetValue(dOutputRow, iPrintSide, sName) <> "" Then
                    iCount += 1
                    Exit For
                End If
            Next
        Next
        Return iCount
    End Function

    Private Function lf_GetValue(ByVal dOutputRow As DataRow, ByVal iPrintSide As Integer, ByVal sName As String) As String
        Dim sCol As String

        If Not _dicDBColumn.ContainsKey(sName) Then Return ""
        ' The side-specific column from gf_Get_DBCol is tried first; if the row's table lacks it,
        ' the plain column name is used, and a name with no mapped column yields "".
        sCol = gf_Get_DBCol(_dicDBColumn(sName), iPrintSide)
        If Not dOutputRow.Table.Columns.Contains(sCol) Then sCol = _dicDBColumn(sName)
        If Not dOutputRow.Table.Columns.Contains(sCol) Then Return ""
        Return gf_DataRow_GetData(dOutputRow, sCol).Trim()
    End Function

End Class
