' Reads and writes a text definition file made of bracketed sections: <ARYPTRN ...> for patterns,
' <BLKARY ...> for sheet blocks and <TMBLIST ...> for tombo file names. FileLoad walks the lines
' with a small mode machine, opening a section on a line with '<', filling the current object from
' key=value lines and committing it on '>'. FileSave writes the same sections back in the order
' patterns, blocks, tombo list, and also saves the tombo files of generated blocks. The three
' lists are shared by loading, saving, FindBlock and Add_Block, and a successful FileLoad replaces
' their contents.
Imports System.IO

Public Class clsMentsukeList
    Private mcPatterns As List(Of clsMentsukePtn) = New List(Of clsMentsukePtn)
    Public mcBlocks As List(Of clsMentsukeBlock) = New List(Of clsMentsukeBlock)
    Public arTomboFileList As New List(Of String)
    ''' <summary>
    ''' Set when FileLoad cannot open the file; nothing here clears it afterwards.
    ''' </summary>
    Public msErrorMsg As String

    ''' <summary>
    ''' START means a '&lt;' was seen but no section keyword has chosen one of the section modes
    ''' yet.
    ''' </summary>
    Public Enum emDefLoadMode
        L_MODE_NONE
        L_MODE_START
        L_MODE_PATTERN
        L_MODE_BLOCK
        L_MODE_TOMBO
    End Enum
    ''' <summary>
    ''' Returns the first block whose name matches, or Nothing. With bDelMode the block is removed
    ''' instead and Nothing is returned; if its tombo file name is in arTomboFileList, the name is
    ''' dropped from the list and the file is deleted from the systemdef folder.
    ''' </summary>
    Public Function FindBlock(sName As String, Optional bDelMode As Boolean = False) As clsMentsukeBlock
        Dim oRetBlock As clsMentsukeBlock = Nothing
        Dim i As Integer
        Dim iRepeatNum As Integer = mcBlocks.Count()
        Dim sTomboFile As String
        For i = 0 To iRepeatNum - 1
            If mcBlocks(i)._sName = sName Then
                If Not bDelMode Then
                    oRetBlock = mcBlocks(i)
                Else
                    sTomboFile = mcBlocks(i)._sTomboFile
                    mcBlocks.RemoveAt(i)
                    If arTomboFileList.Contains(sTomboFile) Then
                        arTomboFileList.Remove(sTomboFile)
                        sTomboFile = gf_FileFolder_Get("systemdef\", False) & sTomboFile
                        If File.Exists(sTomboFile) Then
                            gf_File_Delete(sTomboFile)
                        End If
                    End If
                End If
                ' Leaving the loop matters in delete mode: the bound was taken before RemoveAt, so
                ' continuing would index past the shortened list.
                Exit For
            End If
        Next i
        Return oRetBlock
    End Function
    Public Function FileLoad(sFileName As String) As Boolean
        Dim bRetc As Boolean
        Dim sBuff As String
        Dim sLastBuff As String
        Dim iMode As emDefLoadMode
        Dim sComment As String
        Dim iWkPos As Integer
        Dim oBlock As clsMentsukeBlock
        Dim oPtn As clsMentsukePtn
        Dim arBuff As List(Of String) = New List(Of String)

        bRetc = False
        oBlock = Nothing
        oPtn = Nothing
        ' On open failure the lists keep their previous contents; on success they are cleared
        ' before parsing.
        If gf_TextFile_Open(sFileName, arBuff, gf_Config_Get(ConfigKeys.CharCode)) = False Then
            msErrorMsg = "ファイルのオープンに失敗しました"
        Else
            mcBlocks.Clear()
            arTomboFileList.Clear()
            mcPatterns.Clear()

            iMode = emDefLoadMode.L_MODE_NONE
            sComment = ""
            sLastBuff = ""
            For iLine As Integer = 0 To arBuff.Count - 1
                sBuff = arBuff(iLine)
                ' Tabs become spaces so that indented keys start the line after trimming.
                sBuff = Replace(sBuff, vbTab, " ")
                iWkPos = InStr(sBuff, "//")
                If iWkPos > 0 Then
                    ' Lines holding //@ (a section comment) or //Mark (a block setting) keep their
                    ' text, while any other // starts a comment that is cut off. The Or combines
                    ' two positions, so the test passes when either marker is found.
                    If (InStr(sBuff, "//@") Or InStr(sBuff, "//Mark")) Then
                    Else
                        If iWkPos = 1 Then
                            sBuff = ""
                        Else
                            sBuff = Left(sBuff, iWkPos - 1)
                        End If
                    End If
                End If
                sBuff = Trim(sBuff)

                ' Any '<' opens a section, and a //@ line directly before it supplies the section
                ' comment: "//@ A4 two across" followed by "<BLKARY" gives the comment "A4 two
                ' across".
                If sBuff.IndexOf("<") >= 0 Then
                    iMode = emDefLoadMode.L_MODE_START
                    If Left(Trim(sLastBuff), 3) = "//@" Then
                        sComment = Trim(Right(sLastBuff, sLastBuff.Length - 3))
                    Else
                        sComment = ""
                    End If
                End If
                If iMode = emDefLoadMode.L_MODE_START Then

                    ' The keyword sits on the '<' line; the new object created here is filled by
                    ' the lines that follow.
                    If sBuff.IndexOf("ARYPTRN") >= 0 Then
                        iMode = emDefLoadMode.L_MODE_PATTERN
                        oPtn = New clsMentsukePtn
                    End If
                    If sBuff.IndexOf("TMBLIST") >= 0 Then
                        iMode = emDefLoadMode.L_MODE_TOMBO
                        ' Clearing here means only the last TMBLIST section's names are kept.
                        arTomboFileList.Clear()
                    End If
                    If sBuff.IndexOf("BLKARY") >= 0 Then
                        iMode = emDefLoadMode.L_MODE_BLOCK
                        oBlock = New clsMentsukeBlock
                    End If
                End If

                Dim sWork As String = ""
                ' Keys match only at the start of a line, so a key on the '<' line itself is not
                ' read.
                Select Case iMode
                    Case emDefLoadMode.L_MODE_PATTERN
                        If (l_GetDefStrValue(sBuff, "NAME", sWork)) Then oPtn._sName = sWork
                        If (l_GetDefStrValue(sBuff, "DATANUM", sWork)) Then oPtn._iDataNum = Val(sWork)
                        If (l_GetDefStrValue(sBuff, "REPEATCNT", sWork)) Then oPtn._iRepeatCnt = Val(sWork)
                        If (l_GetDefStrValue(sBuff, "DATAORDER", sWork)) Then oPtn.sDataOrder = sWork

                    Case emDefLoadMode.L_MODE_TOMBO
                        If (l_GetDefStrValue(sBuff, "TMB", sWork)) Then arTomboFileList.Add(sWork)

                    Case emDefLoadMode.L_MODE_BLOCK
                        If (l_GetDefStrValue(sBuff, "//Mark", sWork)) Then oBlock._bHasMark = IIf(Val(sWork) = 0, False, True)
                        If (l_GetDefStrValue(sBuff, "NAME", sWork)) Then oBlock._sName = sWork
                        If (l_GetDefStrValue(sBuff, "PAPERSZ", sWork)) Then oBlock.sPaperSize = sWork
                        If (l_GetDefStrValue(sBuff, "OFFSET", sWork)) Then oBlock.sOFFSET = sWork
                        If (l_GetDefStrValue(sBuff, "LOFFSET", sWork)) Then oBlock.sLOFFSET = sWork
                        If (l_GetDefStrValue(sBuff, "TMB", sWork)) Then oBlock._sTomboFile = sWork
                        If (l_GetDefStrValue(sBuff, "MarkSize", sWork)) Then oBlock.sMarkSize = sWork
                        If (l_GetDefStrValue(sBuff, "MarkOffset", sWork)) Then oBlock.sMarkOffset = sWork
                        If (l_GetDefStrValue(sBuff, "NEW_PTRN", sWork)) Then oBlock.sNEW_PTRN = sWork

                    Case emDefLoadMode.L_MODE_NONE
                    Case emDefLoadMode.L_MODE_START
                End Select

                ' A '>' commits the current object and returns to NONE; a value on that same line
                ' is read first and keeps the '>' in its text.
                If iMode <> emDefLoadMode.L_MODE_NONE And _
                    InStr(1, sBuff, ">") Then
                    Select Case iMode
                        Case emDefLoadMode.L_MODE_PATTERN
                            oPtn._sComment = sComment
                            ' Contains compares object references here, so it only stops the same
                            ' object being added twice; two sections with the same NAME both stay.
                            If Not mcPatterns.Contains(oPtn) Then mcPatterns.Add(oPtn)
                        Case emDefLoadMode.L_MODE_TOMBO
                        Case emDefLoadMode.L_MODE_BLOCK
                            oBlock._sComment = sComment
                            If Not mcBlocks.Contains(oBlock) Then mcBlocks.Add(oBlock)
                        Case emDefLoadMode.L_MODE_NONE
                        Case emDefLoadMode.L_MODE_START
                    End Select
                    iMode = emDefLoadMode.L_MODE_NONE
                End If
                sLastBuff = sBuff
            Next
            bRetc = True
        End If
        Return bRetc
    End Function
    ''' <summary>
    ''' Builds the whole file as one string in arBuff. Pattern names are rewritten through
    ''' FixAryptrnName on the objects themselves, so the list keeps the new names after saving.
    ''' </summary>
    Public Function FileSave(sFileName As String) As Boolean
        Dim ii As Integer
        Dim iAryCnt As Integer
        Dim bRetc As Boolean
        Dim sList As String
        Dim sFGDaisu As String
        Dim arBuff As List(Of String) = New List(Of String)

        bRetc = False
        sList = ""
        iAryCnt = mcPatterns.Count()
        sFGDaisu = ""
        For ii = 0 To iAryCnt - 1
            Dim oPtn As clsMentsukePtn = mcPatterns.Item(ii)
            '読み込みパターンデータの名称 OK?
            mcPatterns.Item(ii)._sName = FixAryptrnName(mcPatterns.Item(ii)._sName)
            sFGDaisu &= "//@ " & oPtn._sComment & vbNewLine
            sFGDaisu &= "<ARYPTRN" & vbNewLine
            sFGDaisu &= vbTab & "NAME=" & oPtn._sName & vbNewLine
            sFGDaisu &= vbTab & "DATANUM=" & CStr(oPtn._iDataNum) & vbNewLine
            sFGDaisu &= vbTab & "REPEATCNT=" & CStr(oPtn._iRepeatCnt) & vbNewLine
            sFGDaisu &= vbTab & "DATAORDER=" & oPtn.sDataOrder & vbNewLine
            sFGDaisu &= ">" & vbNewLine

            oPtn = Nothing
        Next ii
        sList &= sFGDaisu

        Dim oBlock As clsMentsukeBlock
        Dim sBlocks As String
        iAryCnt = mcBlocks.Count()
        sBlocks = ""
        For ii = 0 To iAryCnt - 1
            Dim sTomboFile As String
            oBlock = mcBlocks.Item(ii)

            sBlocks &= "//@ " & oBlock._sComment & vbNewLine
            sBlocks &= "<BLKARY" & vbNewLine
            ' Written unindented; FileLoad still reads it because lines containing //Mark escape
            ' comment stripping.
            sBlocks &= "//Mark=" & IIf(oBlock._bHasMark = True, "1", "0") & vbNewLine

            sBlocks &= vbTab & "NAME=" & oBlock._sName & vbNewLine
            sBlocks &= vbTab & "PAPERSZ=" & oBlock.sPaperSize & vbNewLine
            sBlocks &= vbTab & "NEW_PTRN=" & oBlock.sNEW_PTRN & vbNewLine
            sBlocks &= vbTab & "OFFSET=" & oBlock.sOFFSET & vbNewLine
            sBlocks &= vbTab & "LOFFSET=" & oBlock.sLOFFSET & vbNewLine

            ' TMB is written only for a non-blank name. For generated blocks the name is added to
            ' the list once, the tombo data is saved, and when BASE_PATH is configured the file is
            ' also copied from the gf_FileFolder_Get path built with True to the one built with
            ' False.
            If oBlock._sTomboFile.Trim() <> "" Then
                sBlocks &= vbTab & "TMB=" & oBlock._sTomboFile & vbNewLine
                If oBlock._bTomboGen Then
                    If Not arTomboFileList.Contains(oBlock._sTomboFile) Then arTomboFileList.Add(oBlock._sTomboFile)
                    sTomboFile = gf_FileFolder_Get("systemdef\", True) & oBlock._sTomboFile
                    ' Used without a check, so _bTomboGen requires _oTombo to be assigned.
                    oBlock._oTombo.TomboSave(sTomboFile, oBlock._iMarkWidth, oBlock._iMarkHeight, oBlock._iMarkFromLeft, oBlock._iMarkFromBottom)
                    If gf_Config_Get(ConfigKeys.BASE_PATH) <> "" Then
                        Dim sBaseTomboFile As String = gf_FileFolder_Get("systemdef\", False) & oBlock._sTomboFile
                        gf_File_Copy(sTomboFile, sBaseTomboFile, True)
                    End If
                End If
            End If
            sBlocks &= vbTab & "MarkSize=" & oBlock.sMarkSize & vbNewLine
            sBlocks &= vbTab & "MarkOffset=" & oBlock.sMarkOffset & vbNewLine
            sBlocks &= ">" & vbNewLine
            oBlock = Nothing
        Next ii
        sList &= sBlocks

        'トンボファイル名のリスト
        Dim sTombos As String
        Dim jj As Integer
        iAryCnt = arTomboFileList.Count()
        ' Names are sorted before writing, and TMBLIST comes last, so FileLoad, which clears the
        ' list when that section opens, reads back this full list.
        arTomboFileList.Sort()
        sTombos = "<TMBLIST" & vbCrLf
        For jj = 0 To iAryCnt - 1
            sTombos &= vbTab & "TMB=" & arTomboFileList(jj) & vbNewLine
        Next
        sTombos &= ">" & vbNewLine
        sList &= sTombos

        arBuff.Add(sList)

        ' Returns True only when gf_TextFile_Save reports success.
        If gf_TextFile_Save(sFileName, arBuff, False, gf_Config_Get(ConfigKeys.CharCode), False) Then
            bRetc = True
        End If
        Return bRetc
    End Function
    ''' <summary>
    ''' Maps the twelve listed names to their YOKO forms, so "10-10_URA" becomes "10-10YOKO_URA";
    ''' any other name is returned unchanged.
    ''' </summary>
    Private Function FixAryptrnName(sName As String) As String
        Dim sRetc As String
        sRetc = sName
        Select Case sRetc
            Case "06-06" : sName = "06-06YOKO"
            Case "06-06_URA" : sName = "06-06YOKO_URA"
            Case "08-08" : sName = "08-08YOKO"
            Case "08-08_URA" : sName = "08-08YOKO_URA"
            Case "10-10" : sName = "10-10YOKO"
            Case "10-10_URA" : sName = "10-10YOKO_URA"
            Case "15-15" : sName = "15-15YOKO"
            Case "15-15_URA" : sName = "15-15YOKO_URA"
            Case "20-20" : sName = "20-20YOKO"
            Case "20-20_URA" : sName = "20-20YOKO_URA"
            Case "21-21" : sName = "21-21YOKO"
            Case "21-21_URA" : sName = "21-21YOKO_URA"
            Case Else
        End Select
        Return sName
    End Function
    Public Sub Add_Block(oBlock As clsMentsukeBlock)
        If Not mcBlocks.Contains(oBlock) Then
            mcBlocks.Add(oBlock)
        End If
    End Sub
    ''' <summary>
    ''' Succeeds only when the trimmed line starts with sDefName and has '=' somewhere after it;
    ''' sRet gets everything after that first '=', trimmed, so "PAPERSZ=210,297" yields "210,297".
    ''' On failure sRet is left as it was.
    ''' </summary>
    Private Function l_GetDefStrValue(sBuff As String, sDefName As String, ByRef sRet As String) As Boolean
        Dim iWkPos As Integer
        Dim iPos As Integer
        Dim bRetc = False

        sBuff = sBuff.TrimStart()
        iWkPos = InStr(1, sBuff, sDefName)
        If iWkPos = 1 Then
            iWkPos += sDefName.Length
            iPos = InStr(iWkPos, sBuff, "=")
            If iPos > 0 Then
                sRet = Trim(Right(sBuff, sBuff.Length - iPos))
                bRetc = True
            End If
        End If
        Return bRetc
    End Function
End Class
