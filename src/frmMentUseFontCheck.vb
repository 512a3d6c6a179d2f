''' <summary>
''' Checks which fonts from a chosen font table file are referenced by each .dtf pattern file in a
''' folder, and writes a tab-separated usage matrix to a log file. Running the check validates both
''' paths, opens the table, and builds three dictionaries (J, E, N) sorted by font number from the
''' loaded tables. For each pattern a tFontUse record copies those numbers as its columns, the
''' pattern text is scanned for FontNOJ/FontNOE/FontNON lines, and matching columns are flagged. The
''' result writer builds its header from the dictionaries and one row per record, so both must come
''' from the same unchanged dictionaries. pbMain tracks the four stages and pbSub tracks work inside
''' a stage, with DoEvents keeping the form repainting.
''' </summary>
Public Class frmMentUseFontCheck

    ''' <summary>
    ''' One record per pattern file: each ...No array holds the table's font numbers as strings in
    ''' dictionary order, and the parallel array at the same index holds "1" when the pattern uses
    ''' that font and stays Nothing otherwise.
    ''' </summary>
    Private Structure tFontUse
        Dim lID As Long
        Dim sPattern As String
        Dim vFontJNo() As String
        Dim vFontJ() As String
        Dim vFontENo() As String
        Dim vFontE() As String
        Dim vFontNNo() As String
        Dim vFontN() As String
    End Structure

#Region " メンテフォーム独自共通定数 "

    ''' <summary>
    ''' Written under the install path's log folder and overwritten on every run.
    ''' </summary>
    Private Const RESULT_FILE As String = "UseFontCheck_Reuslt.log"

#End Region


    Private Sub frmMentUseFontCheck_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.chkPattern.Checked = True
        ' Load sets Checked to True, which enables the folder controls through
        ' chkPattern_CheckedChanged if the box was unchecked.
        Me.txtDir.Text = gf_FileFolder_Get("pattern\", False)
        Me.txtFTF.Text = gf_FileFolder_Get("BCPInstallPath", False) & "ftf\"
    End Sub

    Private Sub btnDir_Click(sender As Object, e As EventArgs) Handles btnDir.Click
        Dim strPath As String = Me.txtDir.Text
        Dim isCancel As Boolean = False
        If strPath.Length = 0 Then
            ' When the box is empty, the browse starts from the configured install path instead.
            strPath = gf_Config_Get(ConfigKeys.BizCardInstallPath)
        End If
        Dim res As String = gf_Dialog_FolderSelect(strPath, False, isCancel)
        ' isCancel is passed by reference to the dialog helper, and the text box only changes on a
        ' confirmed choice.
        If Not isCancel Then
            Me.txtDir.Text = res
        End If
    End Sub

    Private Sub btnFTF_Click(sender As Object, e As EventArgs) Handles btnFTF.Click
        Dim sPath As String = gf_FileFolder_Get("BCPInstallPath", False)
        ' Reopening starts in the folder of the current entry; otherwise it starts in the install
        ' path.
        If Me.txtFTF.Text.Length > 0 Then
            sPath = System.IO.Path.GetDirectoryName(Me.txtFTF.Text)
        End If

        'ファイルダイアログの作成
        Dim dialog As New OpenFileDialog()
        dialog.FileName = "NameCard_TT.FTF"
        dialog.InitialDirectory = sPath
        dialog.Filter = "FTFファイル(*.FTF)|*.FTF"
        dialog.FilterIndex = 1
        dialog.Title = "開くファイルを選択してください"
        dialog.RestoreDirectory = True
        dialog.CheckFileExists = True
        dialog.CheckPathExists = True

        If dialog.ShowDialog() = DialogResult.OK Then
            Me.txtFTF.Text = dialog.FileName
        End If

    End Sub

    Private Sub btnRun_Click(sender As Object, e As EventArgs) Handles btnRun.Click
        Dim isRun As Boolean = False
        ' A False result means a message was already shown, so only success gets the completion
        ' notice.
        isRun = UseFontCheck_Main(Me.txtDir.Text, Me.txtFTF.Text)
        If isRun Then
            Dim sMsg As String = "チェック完了※結果は[log\" & RESULT_FILE & "]を参照してください。"
            MsgBox(sMsg, MsgBoxStyle.Information, "確認")
        End If
    End Sub

    Private Sub chkPattern_CheckedChanged(sender As Object, e As EventArgs) Handles chkPattern.CheckedChanged
        Me.txtDir.Enabled = False
        Me.btnDir.Enabled = False
        If Me.chkPattern.Checked Then
            Me.txtDir.Enabled = True
            Me.btnDir.Enabled = True
        End If
    End Sub

    Private Function UseFontCheck_Main(ByVal sPatternDir As String, ByVal sFTFFile As String) As Boolean
        Dim ret As Boolean = False

        Dim sOmtFiles() As String = Nothing
        Dim sOmtUraFiles() As String = Nothing
        Dim vFontETbl() As String = Nothing
        Dim vFontNTbl() As String = Nothing
        Dim sWhere As String = ""
        Dim sMsg As String = ""

        ' Both checks exit before any progress bar or table work, leaving the function's default
        ' result of False.
        If Not IO.Directory.Exists(sPatternDir) Then
            sMsg = "指定された[" & sPatternDir & "]は存在しません。指定し直してください。"
            MsgBox(sMsg, MsgBoxStyle.Critical, "エラー")
            Exit Function
        End If
        If Not IO.File.Exists(sFTFFile) Then
            sMsg = "指定された[" & sFTFFile & "]は存在しません。指定し直してください。"
            MsgBox(sMsg, MsgBoxStyle.Critical, "エラー")
            Exit Function
        End If
        ' Records are appended by growing the array one slot at a time, with lCnt holding the last
        ' used index; if the folder has no .dtf files it stays Nothing and the result holds only
        ' the header.
        Dim vFontUse() As tFontUse = Nothing
        Dim lCnt As Long = -1
        pbMain.Maximum = 4
        pbMain.Value = 0
        pbMain.BringToFront()
        pbMain.Visible = True
        Application.DoEvents()

        ' isSuccess starts True, so this branch always runs; only a failed result write turns it
        ' False.
        Dim isSuccess As Boolean = True
        If isSuccess Then
            'フォントテーブルオープン
            FontTableOpen(sFTFFile)

            ' Each dictionary is passed by reference and replaced inside UseFontCheck_GetFTF with
            ' a copy ordered by font number, which fixes the column order used for both records
            ' and result.
            Dim dicFontJ As New Dictionary(Of Integer, String) 'フォントJ一覧
            UseFontCheck_GetFTF("J", dicFontJ)

            Dim dicFontE As New Dictionary(Of Integer, String) 'フォントE一覧
            UseFontCheck_GetFTF("E", dicFontE)

            Dim dicFontN As New Dictionary(Of Integer, String) 'フォントN一覧
            UseFontCheck_GetFTF("N", dicFontN)

            pbMain.Value = 1
            Application.DoEvents()

            '******************************************************************************************************************
            '  パターンフォルダ配下にあるパターンファイルを取得
            '******************************************************************************************************************
            Dim vPatternFiles() As String = IO.Directory.GetFiles(sPatternDir, "*.dtf", IO.SearchOption.TopDirectoryOnly)
            pbMain.Value = 2
            Application.DoEvents()

            ' Only the top folder is searched, and each pattern gets an ID that is its 1-based
            ' position in the returned list.
            If vPatternFiles.Length > 0 Then
                For i As Integer = 0 To vPatternFiles.Count - 1
                    lCnt = lCnt + 1
                    ReDim Preserve vFontUse(lCnt)
                    With vFontUse(lCnt)
                        .lID = i + 1
                        .sPattern = vPatternFiles(i)
                        .vFontJNo = New String() {}
                        .vFontJ = New String() {}
                        .vFontENo = New String() {}
                        .vFontE = New String() {}
                        .vFontNNo = New String() {}
                        .vFontN = New String() {}
                        Dim j As Long = 0
                        'J
                        For j = 0 To dicFontJ.Count - 1
                            ' Both arrays grow together so a flag index always equals a number
                            ' index; only the number is filled here, and the flag stays Nothing
                            ' until a match sets it.
                            ReDim Preserve .vFontJNo(j)
                            ReDim Preserve .vFontJ(j)
                            .vFontJNo(j) = dicFontJ.Keys(j)
                        Next
                        'E
                        For j = 0 To dicFontE.Count - 1
                            ReDim Preserve .vFontENo(j)
                            ReDim Preserve .vFontE(j)
                            .vFontENo(j) = dicFontE.Keys(j)
                        Next
                        'N
                        For j = 0 To dicFontN.Count - 1
                            ReDim Preserve .vFontNNo(j)
                            ReDim Preserve .vFontN(j)
                            .vFontNNo(j) = dicFontN.Keys(j)
                        Next

                        ' The array element is passed by reference, so the flags set while
                        ' scanning stay in vFontUse.
                        UseFontCheck_UseFont(vFontUse(lCnt))

                    End With
                Next
                pbMain.Value = 3
                Application.DoEvents()
            End If

            ' The result is written even when the folder had no patterns, giving a header-only
            ' file.
            If Not UseFontCheck_MakeResult(vFontUse, dicFontJ, dicFontE, dicFontN) Then
                sMsg = "結果ファイル[log\" & RESULT_FILE & "]を作成できませんでした。"
                MsgBox(sMsg, MsgBoxStyle.Critical, "エラー")
                isSuccess = False
            End If
            pbMain.Value = 4
            Application.DoEvents()

        Else
        End If
        pbMain.Visible = False
        ret = isSuccess

        Return ret
    End Function

    ''' <summary>
    ''' Unknown modes leave the dictionary untouched and return False. The loop reads entries 0
    ''' through the count inclusive, keys each by Val of its lID, and then rebuilds the dictionary
    ''' in ascending key order; for IDs 3, 1, 2 the result is ordered 1, 2, 3. Two table rows with
    ''' the same numeric ID make Add throw.
    ''' </summary>
    Private Function UseFontCheck_GetFTF(ByVal sMode As String, ByRef dicFTF As Dictionary(Of Integer, String)) As Object
        UseFontCheck_GetFTF = False
        pbSub.Maximum = 0
        pbSub.Value = 0
        pbSub.BringToFront()
        pbSub.Visible = True
        Application.DoEvents()

        Dim dicAllFTF As New Dictionary(Of Integer, String)
        Dim tmpFTF As New Dictionary(Of Integer, String)

        Dim lFontCnt As Long = 0
        Select Case sMode
            Case "J"
                lFontCnt = ft2.gFontCntJ
            Case "E"
                lFontCnt = ft2.gFontCntE
            Case "N"
                lFontCnt = ft2.gFontCntN
            Case Else
                Exit Function
        End Select
        ' With a count of zero nothing is read and the caller's dictionary stays as passed, yet
        ' the function still returns True.
        pbSub.Maximum = CInt(lFontCnt)
        If 0 < lFontCnt Then
            Dim lLoop As Long = 0
            Select Case sMode
                Case "J"
                    For lLoop = 0 To ft2.gFontCntJ
                        dicAllFTF.Add(CInt(Val(ft2.gtFontTblJ(lLoop).lID)), ft2.gtFontTblJ(lLoop).sWinFont)
                        pbSub.Value = CInt(lLoop)
                        Application.DoEvents()
                    Next
                Case "E"
                    For lLoop = 0 To ft2.gFontCntE
                        dicAllFTF.Add(CInt(Val(ft2.gtFontTblE(lLoop).lID)), ft2.gtFontTblE(lLoop).sWinFont)
                        pbSub.Value = CInt(lLoop)
                        Application.DoEvents()
                    Next
                Case "N"
                    For lLoop = 0 To ft2.gFontCntN
                        dicAllFTF.Add(CInt(Val(ft2.gtFontTblN(lLoop).lID)), ft2.gtFontTblN(lLoop).sWinFont)
                        pbSub.Value = CInt(lLoop)
                        Application.DoEvents()
                    Next
                Case Else
                    Exit Function
            End Select
            ' Sorting the keys and then inserting them into a new dictionary is what puts the
            ' entries, and therefore the result columns, in number order.
            Dim nums() As Integer = dicAllFTF.Keys.ToArray()
            System.Array.Sort(nums)

            For Each tmpKey In nums
                tmpFTF.Add(tmpKey, dicAllFTF(tmpKey).ToString)
            Next

            dicFTF.Clear()
            ' The parameter is ByRef, so assigning a new dictionary replaces the caller's variable
            ' rather than filling its old object.
            dicFTF = New Dictionary(Of Integer, String)(tmpFTF)
        End If

        pbSub.Visible = False
        Application.DoEvents()
        UseFontCheck_GetFTF = True
    End Function

    ''' <summary>
    ''' Flags each table font the pattern uses by comparing number strings: with table numbers
    ''' "1","2","5" and a pattern using 5 and 1, the flags become "1", Nothing, "1". If the pattern
    ''' names no font of a group, that group's array from UseFontCheck_GetFont stays Nothing and the
    ''' group is skipped.
    ''' </summary>
    Private Function UseFontCheck_UseFont(ByRef ltFontUse As tFontUse) As Boolean
        UseFontCheck_UseFont = False

        pbSub.Maximum = 0
        pbSub.Value = 0
        pbSub.BringToFront()
        pbSub.Visible = True
        Application.DoEvents()

        Dim lPos1 As Long = 0
        Dim lPos2 As Long = 0
        Dim sUsedFontJ() As String = Nothing
        Dim sUsedFontE() As String = Nothing
        Dim sUsedFontN() As String = Nothing
        UseFontCheck_GetFont(ltFontUse.sPattern, sUsedFontJ, sUsedFontE, sUsedFontN)
        ' Maximum is the total column count across the three groups, and each Value set is a
        ' column index below that total.
        pbSub.Maximum += ltFontUse.vFontJNo.Count
        pbSub.Maximum += ltFontUse.vFontENo.Count
        pbSub.Maximum += ltFontUse.vFontNNo.Count
        If Not IsNothing(sUsedFontJ) Then
            For lPos1 = 0 To ltFontUse.vFontJNo.Count - 1
                For lPos2 = 0 To sUsedFontJ.Count - 1
                    ' Both sides are strings: the table numbers came from integer keys and the
                    ' used numbers from numeric values, so "12" matches "12" but text such as
                    ' "012" would not.
                    If ltFontUse.vFontJNo(lPos1) = sUsedFontJ(lPos2) Then
                        ltFontUse.vFontJ(lPos1) = 1
                        Exit For
                    End If
                    pbSub.Value = CInt(lPos1)
                    Application.DoEvents()
                Next
            Next
        End If
        If Not IsNothing(sUsedFontE) Then
            For lPos1 = 0 To ltFontUse.vFontENo.Count - 1
                For lPos2 = 0 To sUsedFontE.Count - 1
                    If ltFontUse.vFontENo(lPos1) = sUsedFontE(lPos2) Then
                        ltFontUse.vFontE(lPos1) = 1
                        Exit For
                    End If
                    pbSub.Value = CInt(lPos1)
                    Application.DoEvents()
                Next
            Next
        End If
        If Not IsNothing(sUsedFontN) Then
            For lPos1 = 0 To ltFontUse.vFontNNo.Count - 1
                For lPos2 = 0 To sUsedFontN.Count - 1
                    If ltFontUse.vFontNNo(lPos1) = sUsedFontN(lPos2) Then
                        ltFontUse.vFontN(lPos1) = 1
                        Exit For
                    End If
                    pbSub.Value = CInt(lPos1)
                    Application.DoEvents()
                Next
            Next
        End If

        pbSub.Visible = False
        Application.DoEvents()

        UseFontCheck_UseFont = True
    End Function

    Private Function UseFontCheck_MakeResult(ByVal ltFontUse() As tFontUse, ByVal dicFontJ As Dictionary(Of Integer, String), ByVal dicFontE As Dictionary(Of Integer, String), ByVal dicFontN As Dictionary(Of Integer, String)) As Boolean
        UseFontCheck_MakeResult = False
        ' The log path is always under the install path, whatever folder the check ran on.
        Dim sResultFile As String = gf_FileFolder_Get("BCPInstallPath", False) & "log\" & RESULT_FILE
        Dim writer As System.IO.StreamWriter = Nothing
        Try
            ' Passing False overwrites any earlier result; if the file cannot be opened, the
            ' function returns False without writing anything.
            writer = New System.IO.StreamWriter(sResultFile, False, System.Text.Encoding.UTF8)
        Catch ex As Exception
            Exit Function
        End Try
        Dim i As Long = 0

        Dim sFTFNo As String = ""
        ' Header cells read group:number:font name, for example "J:3:" followed by the table's
        ' font name, in the same dictionary order the record columns were built in.
        sFTFNo = "パターンファイル"
        For Each pr As KeyValuePair(Of Integer, String) In dicFontJ
            sFTFNo = sFTFNo & vbTab & "J" & ":" & pr.Key & ":" & pr.Value
        Next
        For Each pr As KeyValuePair(Of Integer, String) In dicFontE
            sFTFNo = sFTFNo & vbTab & "E" & ":" & pr.Key & ":" & pr.Value
        Next
        For Each pr As KeyValuePair(Of Integer, String) In dicFontN
            sFTFNo = sFTFNo & vbTab & "N" & ":" & pr.Key & ":" & pr.Value
        Next
        writer.Write(sFTFNo)

        Dim sBuf As String = ""
        If Not IsNothing(ltFontUse) Then
            For i = 0 To ltFontUse.Count - 1
                ' Each row starts with a CrLf and the bare file name, so the file has no trailing
                ' line break and each row's cells line up under the header.
                sBuf = System.IO.Path.GetFileName(ltFontUse(i).sPattern)
                For j As Long = 0 To ltFontUse(i).vFontJ.Count - 1
                    ' A flagged column prints a dot, and an unflagged one prints an empty cell
                    ' between tabs.
                    sBuf = sBuf & vbTab & IIf(ltFontUse(i).vFontJ(j) = 1, "●", "")
                Next
                For j As Long = 0 To ltFontUse(i).vFontE.Count - 1
                    sBuf = sBuf & vbTab & IIf(ltFontUse(i).vFontE(j) = 1, "●", "")
                Next
                For j As Long = 0 To ltFontUse(i).vFontN.Count - 1
                    sBuf = sBuf & vbTab & IIf(ltFontUse(i).vFontN(j) = 1, "●", "")
                Next
                writer.Write(vbCrLf & sBuf)
            Next
        End If
        writer.Close()
        UseFontCheck_MakeResult = True
    End Function

    ''' <summary>
    ''' Queries pattern rows through the listed where clause and splits the existing .dtf files into
    ''' front (lPrintSide 0) and other lists, filling each from index 0. It returns "0=1" when no
    ''' rows match and an empty string otherwise; any iWayOfWrite other than 0 or 1 leaves the where
    ''' clause empty.
    ''' </summary>
    Private Function UseFontCheck_MakeWhere(ByVal iWayOfWrite As Integer, ByRef vOmtPtn() As String, ByRef vUraPtn() As String) As String
        Dim clsPtn As New clsDataTable("tblPattern", Nothing)

        Dim sWhereOmt As String = ""
        Dim sWhereUra As String = ""

        Dim sPatternFile As String = ""

        Dim lOmtCnt As Long = -1
        Dim lUraCnt As Long = -1

        If iWayOfWrite = 1 Then
            ' SQL binds "and" before "or", so every lPrintSide = 1 row is selected regardless of
            ' lWayOfWrite.
            sWhereOmt = "lPrintSide= 0 and lWayOfWrite = 1 or lPrintSide = 1"
        ElseIf iWayOfWrite = 0 Then
            sWhereOmt = "lPrintSide= 0 and lWayOfWrite = 0 or lPrintSide = 1"
        End If
        clsPtn.DBSelect("*", sWhereOmt, "", "lID", "")

        If clsPtn.TableValue.Rows.Count = 0 Then
            Return "0=1"
        End If

        For Each rowData As DataRow In clsPtn.TableValue.Rows
            sPatternFile = gf_FileFolder_Get("pattern\", False) & rowData.Item("sFileName")
            '拡張子をDTFに置換する
            sPatternFile = sPatternFile.ToLower.Replace(".lof", ".dtf")
            If IO.File.Exists(sPatternFile) Then
                If gf_DataRow_GetData(rowData, "lPrintSide") = "0" Then
                    lOmtCnt = lOmtCnt + 1
                    ReDim Preserve vOmtPtn(lOmtCnt)
                    vOmtPtn(lOmtCnt) = sPatternFile
                Else
                    lUraCnt = lUraCnt + 1
                    ReDim Preserve vUraPtn(lUraCnt)
                    vUraPtn(lUraCnt) = sPatternFile
                End If
            End If
        Next

        Return ""
    End Function

    ''' <summary>
    ''' Collects the distinct font numbers per group from a pattern file. Each output array stays
    ''' Nothing when the file names no font of that group, and an empty path returns False before
    ''' the file is read.
    ''' </summary>
    Private Function UseFontCheck_GetFont(ByVal sFile As String, ByRef vFontJ() As String, ByRef vFontE() As String, ByRef vFontN() As String) As Boolean
        UseFontCheck_GetFont = False

        Dim lFontJ As Long = -1
        Dim lFontE As Long = -1
        Dim lFontN As Long = -1

        If sFile.Length = 0 Then Exit Function

        Dim oReader As New IO.StreamReader(sFile, System.Text.Encoding.UTF8)
        Dim sBuf As String = oReader.ReadToEnd
        oReader.Close()

        ' Only CrLf separates lines, so a file with bare LF endings becomes one element and yields
        ' at most one number per group.
        Dim vBuf() As String = Split(sBuf, vbCrLf)
        Dim vSplit() As String = Nothing
        Dim lFont As Long = 0

        Dim i, j As Long
        For i = 0 To vBuf.Count - 1
            ' The tag is matched anywhere in the line, and the number is the Val of the text after
            ' the last "=": "FontNOJ=12" gives 12, and text that is not numeric gives 0.
            If vBuf(i).IndexOf("FontNOJ") <> -1 Then
                vSplit = Split(vBuf(i), "=")
                lFont = Val(vSplit(vSplit.Count - 1))
                '重複削除
                Dim isAdd As Boolean = False
                ' lFontJ is recomputed from the current array length, so the next append always
                ' goes at the end; a number already present, compared numerically, is skipped, so
                ' a second "FontNOJ=12" adds nothing.
                If IsNothing(vFontJ) Then
                    lFontJ = -1
                Else
                    lFontJ = vFontJ.Count - 1
                    For j = 0 To vFontJ.Count - 1
                        If lFont = Val(vFontJ(j)) Then
                            isAdd = True
                            Exit For
                        End If
                    Next
                End If
                If Not isAdd Then
                    lFontJ = lFontJ + 1
                    ReDim Preserve vFontJ(lFontJ)
                    vFontJ(lFontJ) = lFont
                End If
            End If
            ' A line holding more than one tag is checked against each group independently.
            If vBuf(i).IndexOf("FontNOE") <> -1 Then
                vSplit = Split(vBuf(i), "=")
                lFont = Val(vSplit(vSplit.Count - 1))
                '重複削除
                Dim isAdd As Boolean = False
                If IsNothing(vFontE) Then
                    lFontE = -1
                Else
                    lFontE = vFontE.Count - 1
                    For j = 0 To vFontE.Count - 1
                        If lFont = Val(vFontE(j)) Then
                            isAdd = True
                            Exit For
                        End If
                    Next
                End If
                If Not isAdd Then
                    lFontE = lFontE + 1
                    ReDim Preserve vFontE(lFontE)
                    vFontE(lFontE) = lFont
                End If
            End If
            If vBuf(i).IndexOf("FontNON") <> -1 Then
                vSplit = Split(vBuf(i), "=")
                lFont = Val(vSplit(vSplit.Count - 1))
                '重複削除
                Dim isAdd As Boolean = False
                If IsNothing(vFontN) Then
                    lFontN = -1
                Else
                    lFontN = vFontN.Count - 1
                    For j = 0 To vFontN.Count - 1
                        If lFont = Val(vFontN(j)) Then
                            isAdd = True
                            Exit For
                        End If
                    Next
                End If
                If Not isAdd Then
                    lFontN = lFontN + 1
                    ReDim Preserve vFontN(lFontN)
                    vFontN(lFontN) = lFont
                End If
            End If
        Next

        UseFontCheck_GetFont = True
    End Function

End Class
