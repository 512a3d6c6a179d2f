''' <summary>
''' 自動取込パターンクラス
''' </summary>
''' <remarks></remarks>
Public Class clsJidoriPtn
    Public _iID As Integer                                  '自動取込パターンID(自動採番)
    Public _sName As String                                 '自動取込パターン名
    ''' <summary>
    ''' The three spacing defaults are kept as strings and start as "0".
    ''' </summary>
    Public _sDefMgnSei As String = "0"                      '初期値 文字間スペース 姓
    Public _sDefMgnSeiMei As String = "0"                   '初期値 文字間スペース 姓-名間
    Public _sDefMgnMei As String = "0"                      '初期値 文字間スペース 名
    Public _iJidoriType As Integer                          '自動取込種別(0:データ抽出 1:OCR連携)
    ''' <summary>
    ''' Holds the items; both the Item indexer and Count read from this list.
    ''' </summary>
    Private _lstItems As New List(Of clsJidoriPtnItem)     '自動取込パターン項目

    ''' <summary>
    ''' Replaces the new item's counts and values with the given ones and appends it. It returns
    ''' True on success; on an exception it logs, shows an error message and returns False.
    ''' </summary>
    Public Function AddNew(iID As Integer, iSei As Integer, iMei As Integer, sAgValArr As String()) As Boolean
        AddNew = False
        Dim cptni As New clsJidoriPtnItem

        Try
            Call cptni.SetValuesArr(iSei, iMei, sAgValArr)
            If Not _lstItems.Contains(cptni) Then
                _lstItems.Add(cptni)
            End If
            AddNew = True
        Catch ex As Exception
            clsLog.Err(ex.ToString)
            clsLog.Err("Err.Number：" & Err.Number)
            Call ShowMessage("E", My.Resources.Msg_E_Message, ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' 追加
    ''' </summary>
    ''' <param name="iID"></param>
    ''' <param name="sVal"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Add(iID As Integer, sVal As String) As Boolean
        Add = False
        Dim cptni As New clsJidoriPtnItem

        Try
            ' SetValues parses the definition string; when parsing fails the item is dropped and
            ' the function returns False without a message.
            If cptni.SetValues(sVal) Then
                _lstItems.Add(cptni)
            Else
                GoTo lbl_Exit
            End If
            Add = True
        Catch ex As Exception
            clsLog.Err(ex.ToString)
            clsLog.Err("Err.Number：" & Err.Number)
            Call ShowMessage("E", My.Resources.Msg_E_Message, ex.ToString)
        End Try
lbl_Exit:
    End Function

    ''' <summary>
    ''' indexer　項目
    ''' </summary>
    ''' <param name="iIdx"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Default ReadOnly Property Item(iIdx As Integer) As clsJidoriPtnItem
        Get
            ' An index outside 0 to Count - 1 makes the List throw.
            Item = _lstItems(iIdx)
        End Get
    End Property

    ReadOnly Property Count As Long
        Get
            Count = _lstItems.Count
        End Get
    End Property

    ''' <summary>
    ''' 項目の値を更新
    ''' </summary>
    ''' <param name="iSei"></param>
    ''' <param name="iMei"></param>
    ''' <param name="sValArr"></param>
    ''' <remarks></remarks>
    Public Sub UpdateItem(iSei As Integer, iMei As Integer, sValArr As String())
        ' Looks for the first item whose surname and given-name counts both match. If one is
        ' found, its values are replaced; if not, a new item is added through AddNew.
        Dim iUpdIdx As Integer = -1
        For iIdx As Integer = 0 To _lstItems.Count - 1
            If _lstItems(iIdx)._iSei = iSei And _lstItems(iIdx)._iMei = iMei Then
                iUpdIdx = iIdx
                Exit For
            End If
        Next
        If iUpdIdx >= 0 Then
            Me.Item(iUpdIdx).SetValuesArr(iSei, iMei, sValArr)
        Else
            AddNew(_iID, iSei, iMei, sValArr)
        End If
    End Sub
End Class

''' <summary>
''' 自動取込パターン項目クラス
''' </summary>
''' <remarks></remarks>
Public Class clsJidoriPtnItem
    Public _iSei As Integer                                         '定義文字列の姓の数(値抽出の定義を文字列の先頭から順に数えた数)
    Public _iMei As Integer                                         '定義文字列の名の数(値抽出の定義を文字列の先頭から順に数えた数)
    ''' <summary>
    ''' Holds the value tokens in the order they appear in the definition string; MakeDefString
    ''' interleaves them between the S and M markers.
    ''' </summary>
    Private _sValArr As String()                                    '項目値(値抽出時の定義で指定された数ずつ、文字列配列に持つ)
    ''' <summary>
    ''' Upper limits on the number of S and M markers that AnalyzeDefStr accepts.
    ''' </summary>
    Private Const C_SEI_MAX As Integer = 4
    Private Const C_MEI_MAX As Integer = 4

    ''' <summary>
    ''' Pタブ　初期化　用　定義文字列
    ''' </summary>
    Public ReadOnly Property sDefStr As String
        Get
            ' Rebuilds the definition string from the current counts and values on every read.
            Return MakeDefString(_iSei, _iMei, _sValArr)
        End Get
    End Property
    ''' <summary>
    ''' 項目値を格納する文字列を解析
    ''' </summary>
    ''' <param name="sVal">項目値を格納する文字列</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SetValues(sVal As String) As Boolean

        ' Keeps only the first element before parsing, so AnalyzeDefStr starts from a one-slot
        ' array.
        ReDim Preserve _sValArr(0)
        Return AnalyzeDefStr(sVal)

    End Function
    ''' <summary>
    ''' 配列から項目値を格納する
    ''' </summary>
    ''' <param name="iSei">値の定義の姓の数</param>
    ''' <param name="iMei">値の定義の名の数</param>
    ''' <param name="sAgValArr">項目値</param>
    ''' <remarks></remarks>
    Public Sub SetValuesArr(iSei As Integer, iMei As Integer, sAgValArr As String())
        _iSei = iSei
        _iMei = iMei
        ' The assignment that follows stores the caller's array itself, so later changes the
        ' caller makes to that array show up in this item.
        ReDim _sValArr(UBound(sAgValArr))
        _sValArr = sAgValArr

    End Sub
    ''' <summary>
    ''' 定義文字列を作る処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function MakeDefString(iAgSei As Integer, iAgMei As Integer, sAgValArr As String()) As String
        ' Writes "S[n],value," for each surname slot, then "M[n],value," for each given-name slot
        ' except the last, which gets just "M[n]". Example: counts 2 and 2 with values
        ' {"1","2","3"} give "S[1],1,S[2],2,M[1],3,M[2]". With no given-name slots the result ends
        ' in a comma.
        Dim iIdx As Integer = 0
        Dim iCnt As Integer
        Dim iAgCount As Integer
        Dim sOutStr As String = ""
        Dim sTmp As String = ""

        iAgCount = iAgSei
        For iCnt = 1 To iAgCount
            ' If the values run out before every slot is written, the jump skips the assignment to
            ' sTmp, so the function returns "".
            If iIdx > UBound(sAgValArr) Then GoTo lbl_Exit
            sOutStr = sOutStr & "S[" & Trim(iCnt) & "]," & sAgValArr(iIdx) & ","
            iIdx += 1
        Next iCnt

        iAgCount = iAgMei
        For iCnt = 1 To iAgCount
            ' The last given-name slot takes no value, so only iSei + iMei - 1 values are read.
            If Not iCnt >= iAgCount Then
                If iIdx > UBound(sAgValArr) Then GoTo lbl_Exit
                sOutStr = sOutStr & "M[" & Trim(iCnt) & "]," & sAgValArr(iIdx) & ","
                iIdx += 1
            Else  '最終項目の処理
                sOutStr = sOutStr & "M[" & Trim(iCnt) & "]"
            End If
        Next iCnt

        sTmp = sOutStr

lbl_Exit:
        Return sTmp
    End Function
    Default ReadOnly Property ValArr(iIdx As Integer) As String
        Get
            ValArr = _sValArr(iIdx)
        End Get
    End Property
    ''' <summary>
    ''' 項目値を格納する文字列を解析
    ''' </summary>
    ''' <param name="sVal">項目値を格納する文字列</param>
    ''' <remarks></remarks>
    Private Function AnalyzeDefStr(sVal As String) As Boolean
        ' Splits on commas and sorts the tokens by their first character: S adds to _iSei, M adds
        ' to _iMei, and anything else is checked as a spacing value and appended to _sValArr. For
        ' example, "S[1],1,S[2],2,M[1],3,M[2]" gives 2, 2 and {"1","2","3"}, the reverse of
        ' MakeDefString. A blank string returns False.
        Dim ret As Boolean = False
        Dim lstVals As String()
        Dim i As Integer
        Dim iSeiCnt As Integer = 0   '読込み時の姓の数（値の定義）
        Dim iMeiCnt As Integer = 0   '読込み時の名の数（値の定義）
        Dim iValCnt As Integer = 0
        Dim sVals As String
        Dim iReadLine As Integer     ''読込み行数
        '外部ファイルから読込対応の為追加 2023/12/19
        ''独自区切り文字ごとに配列に追加
        sVal = Trim(sVal)
        If sVal = "" Then Exit Function
        lstVals = Split(sVal, ",")
        ''読み込んだ行数
        iReadLine = UBound(lstVals)
        ''項目値定義を解析、解析結果をセット
        ''外部ファイルから読込対応の為追加 2023/12/19
        For i = 0 To iReadLine
            sVals = lstVals(i).Trim()
            ' The comparison ignores case, so "s[1]" counts as a surname marker.
            Select Case UCase(Left(sVals, 1))
                Case UCase("S")
                    ' Every S marker must come before the first M marker, and at least one S must
                    ' come before any M; if not, the error text is left in sErrorMsg.
                    If _iMei > 0 Then
                        sErrorMsg = "構文不正：[姓]の定義の前に[名]の定義があります"
                        GoTo lbl_Exit
                    End If
                    _iSei += 1
                Case UCase("M")
                    If _iSei = 0 Then
                        sErrorMsg = "構文不正：[名]の定義の前に[姓]の定義がありません"
                        GoTo lbl_Exit
                    End If
                    _iMei += 1
                Case Else
                    '値の定義が正しいかチェック
                    sErrorMsg = CheckSpcValueFmt(sVals)
                    If sErrorMsg <> "" Then GoTo lbl_Exit
                    ReDim Preserve _sValArr(iValCnt)
                    _sValArr(iValCnt) = Trim(lstVals(i))
                    iValCnt += 1
            End Select
        Next

        ' More than four markers of either kind returns False and clears sErrorMsg.
        If _iSei > C_SEI_MAX Or _iMei > C_MEI_MAX Then
            sErrorMsg = ""
            ret = False
        Else
            ret = True
        End If
lbl_Exit:
        Return ret
    End Function
    ''' <summary>
    ''' Returns "" when the value is acceptable, or else an error text. Inner characters must be
    ''' digits, "." or "/". The first and last characters may not be "." or "/". A one-character
    ''' value counts as both first and last.
    ''' </summary>
    Private Function CheckSpcValueFmt(sVal As String) As String
        Dim sMsg As String = ""
        Dim sTmp As String
        For iIdx As Integer = 1 To sVal.Length

            sTmp = sVal.Substring(iIdx - 1, 1)
            If Not (iIdx = 1 Or iIdx = sVal.Length) Then                       ''先頭文字又は最後の文字以外で数値以外の記号は誤り
                If Not IsNumeric(sTmp) Then
                    If sTmp = "." OrElse sTmp = "/" Then
                    Else
                        sMsg = "構文不正：不正な記号あり 値=[" & sTmp & "]"
                        GoTo lbl_Exit
                    End If
                End If

            Else
                If sTmp = "." OrElse sTmp = "/" Then
                    sMsg = "構文不正：最初または最後の文字に記号あり 値=[" & sTmp & "]"
                    GoTo lbl_Exit
                End If
            End If
        Next
        ''文字間の値を判定
        If IsNumeric(sVal) Then
            If Val(sVal) < 0 Then
                sMsg = "構文不正：文字間の値の不正(不正な値) 値=[" & sVal & "]"
            ElseIf Val(sVal) > 700 Then
                sMsg = "構文不正：文字間の値の不正(不正な値) 値=[" & sVal & "]"
            Else
            End If
        Else
        End If
lbl_Exit:
        Return sMsg
    End Function
End Class
