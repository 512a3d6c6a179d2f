' Reads and writes a text file of numbered patterns, and holds the shared list `arJidoriPtnList`
' built from it. `gf_Jidori_Open` parses the file into `clsJidoriPtn` objects, one per pattern
' number. `gf_Jidori_Save` sorts a list by ID and writes it back in the layout Open reads.
' `gf_Jidori_Delete` removes IDs from `arJidoriPtnList` and then saves it. `gf_Jidori_GetMaxNewID`
' finds the lowest free ID. `lstCharSpaceTable` is filled only by Open, so
' `gf_Jidori_GetSpaceValueTable` returns an empty list until Open has run at least once.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic


Module mdJidori

    ''' <summary>
    ''' IDs accepted on pattern header lines by Open; any header ID outside this range aborts the
    ''' read.
    ''' </summary>
    Public Const C_JIDORI_ID_MIN As Integer = 50
    Public Const C_JIDORI_ID_MAX As Integer = 1000
    ''' <summary>
    ''' Line prefixes that set the pattern type: "@:" gives type 2, "#:" gives type 1, and no prefix
    ''' gives 0.
    ''' </summary>
    Private Const C_JIDORITYPE_SIZE As String = "@:"
    Private Const C_JIDORITYPE_PERCENT As String = "#:"
    ''' <summary>	
    ''' ID属性によるSort用の比較クラス	
    ''' </summary>	
    ''' <remarks></remarks>	
    Public Class JidoriComparer
        Implements System.Collections.Generic.IComparer(Of clsJidoriPtn)

        'Comparable オブジェクトの最初と 2番目の値を比較します。	
        Public Function Compare(ByVal x As clsJidoriPtn, ByVal y As clsJidoriPtn) _
                            As Integer Implements System.Collections.Generic.IComparer(Of clsJidoriPtn).Compare

            ' Sorts ascending by ID; for IDs 120 and 50 it returns 70, so 50 sorts first.
            Return CType(x, clsJidoriPtn)._iID - CType(y, clsJidoriPtn)._iID

        End Function
    End Class

    '微調整ファイル登録データリスト
    Public arJidoriPtnList As New List(Of clsJidoriPtn)
    Public sErrorMsg As String
    ''' <summary>
    ''' Shared list returned by reference from `gf_Jidori_GetSpaceValueTable`, so callers see it
    ''' cleared and refilled in place on each Open.
    ''' </summary>
    Private lstCharSpaceTable As New List(Of String)
    '
    ' 機能      : 微調整ファイルを読み取る（ファイル中は＜タグ＞を設定できる。同じ<NO>を跨る時、重視するのは最後のデータ）
    '
    ' 返り値       : True = 正常終了、False = 異常終了
    '
    '
    ' 機能説明　  :
    '   1.ファイル検索
    '   2. ファイルオープン
    '   3. データ取り込み
    '
    ' 備考        :
    '
    Public Function gf_Jidori_Open(ByVal sFileName As String, ByRef arJidoriItem As List(Of clsJidoriPtn)) As Boolean

        ' Stays False on every early exit, so only a fully parsed file returns True.
        gf_Jidori_Open = False

        Dim sBuff As String
        Dim lCntLine As Long
        Dim arFileIn As New List(Of String)
        Dim i As Integer
        Dim sPrevLine As String
        Dim sPrevName As String
        Dim iJidoriID As Integer ' 微調整ID=No:JidoriID
        Dim arTmp() As String
        ' Keyed by ID so data lines under a repeated pattern number are added to the same object
        ' instead of creating a second one.
        Dim dictJidoriPtn As New Dictionary(Of Integer, clsJidoriPtn)
        Dim objJidoriPtn As clsJidoriPtn
        Dim bTmpKey As Integer

        ls_Jidori_InitSpaceValueTable()

        ' A read failure returns before `arJidoriItem` is cleared, so the caller's list is left as
        ' it was.
        If Not gf_TextFile_Open(sFileName, arFileIn, gf_Config_Get(ConfigKeys.CharCode)) Then
            Exit Function
        End If

        ' 同じ<NO>があったら追加モード、重視するのは最後の

        arJidoriItem.Clear()

        lCntLine = 0
        iJidoriID = 0
        sPrevLine = ""
        sPrevName = ""

        ' Each line is a pattern header, a blank or comment line, a default line, or a data line
        ' belonging to the most recent header's ID.
        For i = 0 To arFileIn.Count - 1
            lCntLine = lCntLine + 1

            sBuff = arFileIn(i)

            'pattern行チェック
            If InStr(1, sBuff, "pattern", VB.CompareMethod.Text) > 0 Then
                ' "pattern:120" splits into "pattern" and "120", and `Val` gives 120; a header
                ' with no colon is skipped and the previous ID stays current.
                arTmp = Split(sBuff, ":")
                If UBound(arTmp) > 0 Then
                    iJidoriID = Val(arTmp(1))
                Else
                    GoTo NextLine
                End If

                'パターン名称
                If iJidoriID >= C_JIDORI_ID_MIN AndAlso iJidoriID <= C_JIDORI_ID_MAX Then
                    ' The name comes from the line just before the header when it starts with
                    ' "//@", so "//@ Wide" gives "Wide"; a blank line between them loses the name.
                    If Microsoft.VisualBasic.Left(Trim(sPrevLine), 3) = "//@" Then
                        sPrevName = Trim(Microsoft.VisualBasic.Right(sPrevLine, sPrevLine.Length - 3))
                    Else
                        sPrevName = ""
                    End If
                Else
                    ' An out-of-range ID ends the read with False, leaving `arJidoriItem` empty
                    ' because it is only filled after the loop.
                    Exit Function
                End If
            Else
                'コメント行チェック
                If sBuff.Trim = "" Then
                    '空白行は飛ばし
                    GoTo NextLine
                Else
                    ' Comment lines are skipped but still become `sPrevLine`, which is how a "//@"
                    ' name line reaches the next header.
                    If Microsoft.VisualBasic.Left(sBuff.Trim, 2) = "//" Then
                        GoTo NextLine
                    End If
                End If


                ' A default line must split into exactly four comma fields, for example
                ' "default,1,2,3". Its values apply only if the pattern already has a data line,
                ' because the object is created by the first data line.
                If InStr(1, sBuff, "default", VB.CompareMethod.Text) > 0 Then
                    arTmp = Split(sBuff, ",")
                    If UBound(arTmp) <> 3 Then
                    Else
                        If dictJidoriPtn.ContainsKey(iJidoriID) Then
                            objJidoriPtn = dictJidoriPtn(iJidoriID)
                        Else
                            objJidoriPtn = Nothing
                        End If
                        If objJidoriPtn IsNot Nothing Then
                            objJidoriPtn._sDefMgnSei = arTmp(1)
                            objJidoriPtn._sDefMgnSeiMei = arTmp(2)
                            objJidoriPtn._sDefMgnMei = arTmp(3)
                        End If
                    End If
                    GoTo NextLine
                End If


                ' A data line before any pattern header ends the read with False.
                If iJidoriID = 0 Then
                    Exit Function
                Else
                    If dictJidoriPtn.ContainsKey(iJidoriID) Then
                        objJidoriPtn = dictJidoriPtn(iJidoriID)
                    Else
                        objJidoriPtn = Nothing
                    End If

                    If objJidoriPtn Is Nothing Then

                        ' The first data line creates the pattern, and its prefix alone fixes the
                        ' type; later lines only have their prefix stripped.
                        objJidoriPtn = New clsJidoriPtn

                        objJidoriPtn._iID = iJidoriID
                        objJidoriPtn._sName = sPrevName
                        'デフォルト設定確認
                        Select Case Microsoft.VisualBasic.Left(sBuff.Trim, 2)
                            Case C_JIDORITYPE_SIZE
                                objJidoriPtn._iJidoriType = 2
                                ' `Replace` removes every occurrence of the prefix in the line,
                                ' not just the leading one.
                                sBuff = sBuff.Replace(C_JIDORITYPE_SIZE, "")
                            Case C_JIDORITYPE_PERCENT
                                objJidoriPtn._iJidoriType = 1
                                sBuff = sBuff.Replace(C_JIDORITYPE_PERCENT, "")
                            Case Else
                                objJidoriPtn._iJidoriType = 0
                        End Select

                        objJidoriPtn.Add(iJidoriID, sBuff)

                        dictJidoriPtn.Add(iJidoriID, objJidoriPtn)
                    Else
                        '既存のタグ数を求める
                        Select Case Microsoft.VisualBasic.Left(sBuff.Trim, 2)
                            Case C_JIDORITYPE_SIZE
                                sBuff = sBuff.Replace(C_JIDORITYPE_SIZE, "")
                            Case C_JIDORITYPE_PERCENT
                                sBuff = sBuff.Replace(C_JIDORITYPE_PERCENT, "")
                            Case Else
                        End Select
                        objJidoriPtn.Add(iJidoriID, sBuff)
                    End If
                End If
            End If
NextLine:
            ' The stored previous line is the text after any prefix removal.
            sPrevLine = sBuff
        Next

        ' Collection order does not matter for writing, since Save sorts by ID first.
        For Each bTmpKey In dictJidoriPtn.Keys
            arJidoriItem.Add(dictJidoriPtn(bTmpKey))
        Next

        gf_Jidori_Open = True

    End Function
    '
    ' 機能      : 微調整ファイルへ書き出す
    '
    ' 返り値       : True = 正常終了、False = 異常終了
    '
    '
    ' 機能説明　  :
    '  1.ID順に並べ替え
    '  2.ファイルへ書き出し
    '
    ' 備考
    '
    Public Function gf_Jidori_Save(ByRef lstJidoriItem As List(Of clsJidoriPtn), sFileName As String) As Boolean
        gf_Jidori_Save = False

        Dim arFileOut As New List(Of String)

        Dim sBuff As String = ""
        Dim i As Integer

        Dim objJidoriPtn As clsJidoriPtn
        Dim objJidoriItem As clsJidoriPtnItem

        Dim iMaxCol As Integer

        ' Sorts the caller's list in place; when called from Delete, this reorders
        ' `arJidoriPtnList` itself.
        lstJidoriItem.Sort(New JidoriComparer()) ''微調整

        For i = 0 To lstJidoriItem.Count - 1
            objJidoriPtn = lstJidoriItem(i)

            With objJidoriPtn
                sBuff = ""
                ' Writes each block as: name line, header, data lines, default line, blank line.
                ' This mirrors what Open expects, so a saved file reads back to the same patterns.
                sBuff = sBuff & "//@ " & ._sName & vbCrLf
                sBuff = sBuff & "pattern:" & Trim(._iID) & vbCrLf

                iMaxCol = .Count

                For j As Integer = 0 To iMaxCol - 1

                    objJidoriItem = objJidoriPtn.Item(j)
                    ' The type prefix is repeated on every data line; type 0 writes none.
                    If objJidoriPtn._iJidoriType = 1 Then
                        sBuff = sBuff & C_JIDORITYPE_PERCENT
                    ElseIf objJidoriPtn._iJidoriType = 2 Then
                        sBuff = sBuff & C_JIDORITYPE_SIZE
                    Else
                    End If

                    sBuff = sBuff & objJidoriItem.sDefStr & vbCrLf

                Next

                'default値設定保存
                sBuff = sBuff & "default," & ._sDefMgnSei
                sBuff = sBuff & "," & ._sDefMgnSeiMei
                sBuff = sBuff & "," & ._sDefMgnMei & vbCrLf

                ' The blank separator is skipped by Open.
                sBuff = sBuff & vbCrLf

                arFileOut.Add(sBuff)


            End With

        Next

        ' A write failure returns False.
        If Not gf_TextFile_Save(sFileName, arFileOut, False, gf_Config_Get(ConfigKeys.CharCode), False) Then
            Exit Function
        End If

        gf_Jidori_Save = True

    End Function

    ' 機能      : 微調整を削除
    '
    ' 返り値       : True = 正常終了、False = 異常終了
    '
    ' 機能説明　  : リストから削除し、ファイルへ書き出す
    '
    Public Function gf_Jidori_Delete(ByRef arDelID As List(Of String)) As Boolean
        gf_Jidori_Delete = False

        Dim objJidori As clsJidoriPtn

        Dim lTarID As Integer

        ' For each requested ID, only the first pattern whose `_iID` equals the `Val` of
        ' `GetIDValue`'s result is removed.
        For i As Integer = 0 To arDelID.Count - 1
            For j As Integer = 0 To arJidoriPtnList.Count - 1
                objJidori = arJidoriPtnList(j)
                lTarID = Val(GetIDValue(arDelID(i)))
                If objJidori._iID = lTarID Then
                    arJidoriPtnList.Remove(objJidori)
                    ' Leaving right after `Remove` matters: the loop bound was fixed at the old
                    ' count, so continuing would index past the end of the shrunk list.
                    Exit For
                End If
            Next
        Next

        ' Writes the whole remaining list, which Save also sorts in place.
        If Not gf_Jidori_Save(arJidoriPtnList, gf_FileFolder_Get("NamePtrn.dat", False)) Then
            Exit Function
        End If

        gf_Jidori_Delete = True

    End Function

    '
    ' 機能      : 微調整ID設定の最大・新規IDを求める
    '
    ' 返り値       : 0 - 999 = プリセット・新規最大ID
    '                       -1 = エラー
    '
    ' 機能説明　  : 
    '   新規ID = endID
    '   ファイルに削除されるIDを除き、連番方式で求められた最大IDの次のIDを求める
    '
    ' 備考        :
    '
    Public Function gf_Jidori_GetMaxNewID(ByRef arJidoriItem As List(Of clsJidoriPtn)) As Integer

        Dim lItemCnt As Integer
        Dim lItemCount As Integer
        Dim arItemList As New List(Of Integer)
        Dim lNewID As Integer


        ' -1 is returned only when every ID from 50 to 999 is taken.
        gf_Jidori_GetMaxNewID = -1

        arItemList.Clear()

        lItemCount = arJidoriItem.Count

        For lItemCnt = 0 To lItemCount - 1
            arItemList.Add(arJidoriItem(lItemCnt)._iID)
        Next


        ' Finds the lowest gap, not one past the highest: existing IDs 50, 51 and 53 give 52.
        For lNewID = C_JIDORI_ID_MIN To 999
            If arItemList.Contains(lNewID) Then
            Else
                gf_Jidori_GetMaxNewID = lNewID
                Exit For
            End If

        Next

    End Function

    ''' <summary>
    ''' Fills the table in ascending value order from "0" to "9".
    ''' </summary>
    Private Sub ls_Jidori_InitSpaceValueTable()

        lstCharSpaceTable.Clear()

        lstCharSpaceTable.Add("0")
        lstCharSpaceTable.Add("1/5")
        lstCharSpaceTable.Add("1/4")
        lstCharSpaceTable.Add("1/3")
        lstCharSpaceTable.Add("2/5")
        lstCharSpaceTable.Add("1/2")
        lstCharSpaceTable.Add("3/5")
        lstCharSpaceTable.Add("2/3")
        lstCharSpaceTable.Add("3/4")
        lstCharSpaceTable.Add("4/5")
        lstCharSpaceTable.Add("1")
        lstCharSpaceTable.Add("6/5")
        lstCharSpaceTable.Add("5/4")
        lstCharSpaceTable.Add("4/3")
        lstCharSpaceTable.Add("7/5")
        lstCharSpaceTable.Add("3/2")
        lstCharSpaceTable.Add("8/5")
        lstCharSpaceTable.Add("5/3")
        lstCharSpaceTable.Add("7/4")
        lstCharSpaceTable.Add("9/5")
        lstCharSpaceTable.Add("2")
        lstCharSpaceTable.Add("9/4")
        lstCharSpaceTable.Add("7/3")
        lstCharSpaceTable.Add("5/2")
        lstCharSpaceTable.Add("8/3")
        lstCharSpaceTable.Add("3")
        lstCharSpaceTable.Add("7/2")
        lstCharSpaceTable.Add("4")
        lstCharSpaceTable.Add("9/2")
        lstCharSpaceTable.Add("5")
        lstCharSpaceTable.Add("6")
        lstCharSpaceTable.Add("7")
        lstCharSpaceTable.Add("8")
        lstCharSpaceTable.Add("9")

    End Sub

    ''' <summary>
    ''' Returns the module's own list, not a copy, so changes made by the caller affect later
    ''' callers.
    ''' </summary>
    Public Function gf_Jidori_GetSpaceValueTable() As List(Of String)

        Return lstCharSpaceTable

    End Function

End Module
