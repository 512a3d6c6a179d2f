' Finds the layout file (.LOF) to print for a record and prepares a per-record version of it.
' gf_Pattern_FileGet_FromMoskmID and gf_Pattern_FileGet_FromPatternID look up the file name in
' tblPattern by pattern ID and side, swap a .jtf file for the layout it selects, check that the
' file exists and, when configured, copy it and its images under the work folder.
' gf_Pattern_ChangeCheck then reads the layout as a list of lines, runs the trim-type, font-rule
' and frame-line rewrites on that one list, and saves the result under a new work-folder name that
' it hands back by reference. Other public functions open a layout, rewrite its QR,
' postal-barcode, image-path or text-colour lines, and save over the same file. The module-level
' dictionaries dicLof and dicLofRev are filled by gs_FontRule_LofInfoInit, which has to run before
' gf_Lof_UseColumnGet reads dicLof.
Imports System.IO
Imports System.Text
Module mdPattern

    ''' <summary>
    ''' 【機能】パターンファイルを準備しファイルパスを返す
    ''' 【引数】
    '''                lMoskmID  ：☆IN モスクマスタのID
    '''                iPrintSide：☆IN  1：表　2：裏
    ''' 【戻値】文字列：パターンファイルのパス
    ''' </summary>
    Public Function gf_Pattern_FileGet_FromMoskmID(ByVal lMoskmID As Long, ByVal iPrintSide As Integer) As String
        Dim MSD As New clsDataTable("MSD")
        Dim lPatternID As Long
        Dim rowMSD As DataRow
        '表裏両面のパターンID取得
        Dim sReturnPath As String

        clsLog.info("プレビューするデータ　lMoskmID：" + CStr(lMoskmID))

        ' The record comes from table MSD filtered by lMoskmID, and GetRow(0) takes the first
        ' matching row, so any further rows with the same ID are ignored.
        MSD.DBSelect("lMoskmID=" & lMoskmID)
        rowMSD = MSD.GetRow(0)

        sReturnPath = ""

        ' i is the last side index visited. Any iPrintSide other than -1 leaves it at 0, so only
        ' side 0 is resolved. -1 reads the record's lPrintSide and visits sides 0 through that
        ' value; for example, lPrintSide 1 resolves side 0 and then side 1.
        Dim i As Integer = 0
        If iPrintSide = -1 Then
            i = rowMSD("lPrintSide")
        End If

        For iSideCnt As Integer = 0 To i
            ' gf_Get_DBCol turns the base name lPatternID and the side index into that side's
            ' column name in the record row.
            lPatternID = rowMSD(gf_Get_DBCol("lPatternID", iSideCnt))

            ' A fresh, unfiltered tblPattern is loaded on each pass and handed in as cPTM, so the
            ' callee searches it in memory instead of loading it again.
            Dim tblPattern As New clsDataTable("tblPattern")
            tblPattern.DBSelect("")
            ' Each pass overwrites sReturnPath, so after a two-side loop the path returned is the
            ' one for the last side resolved.
            sReturnPath = gf_Pattern_FileGet_FromPatternID(lPatternID, iSideCnt, rowMSD, tblPattern)

            ' An empty path means the callee has already shown its message. The remaining sides
            ' are skipped and the empty string is returned.
            If sReturnPath = "" Then
                'エラーメッセージは出力済みなので、処理を抜ける
                Exit For
            End If

        Next iSideCnt

        '変換はファイル名だけを渡して、確認後にフルパスにする。

        Return sReturnPath

    End Function

    ''' <summary>
    ''' 【機能】パターンIDからパターンファイルのパスを返す
    ''' 【引数】
    '''                lPatternID  ：☆IN　パターンID（tblPatternのlID）
    '''                iPrintSide  ：☆IN  1：表　2：裏
    '''                dOutputRow  ：☆IN  対象データクラス　パターンID以外の情報もここから取得する
    '''                cPTM        ：☆Optional IN tblPatternのDBDataクラス　（高速化対策）
    '''                dPatternRow ：☆Optional IN/OUT tblPatternのデータロウ　（高速化対策）
    '''                bPatternNotExistMessage：☆Optional IN パターンファイルが存在しない場合にメッセージを表示しない場合にfalseにする
    '''                lLofPatternID：☆Optional IN 実際に使用されたパターンIDを取得される場合に設定
    ''' 【戻値】文字列：パターンファイルのパス
    ''' </summary>
    Public Function gf_Pattern_FileGet_FromPatternID(ByVal lPatternID As Long, ByVal iPrintSide As Integer, ByRef dOutputRow As DataRow, Optional ByVal cPTM As clsDataTable = Nothing, Optional ByRef dPatternRow As DataRow = Nothing, Optional ByVal bPatternNotExistMessage As Boolean = True, Optional ByRef lLofPatternID As Long = 0) As String

        Dim tblPattern As clsDataTable

        ' A caller that has already loaded tblPattern passes it in to avoid a reload on every
        ' call; otherwise the whole table is loaded here.
        If cPTM IsNot Nothing Then
            tblPattern = cPTM
        Else
            tblPattern = New clsDataTable("tblPattern")
            tblPattern.DBSelect("")
        End If
        '個版データがある場合、個版用パターン優先
        Dim sLOFFileName As String = gf_GetLofFromPattern(tblPattern, lPatternID, iPrintSide, dPatternRow)


        ' No row matched this ID and side. The not-exist message is shown with the empty name and
        ' the empty string is returned, before any path is built.
        If sLOFFileName = "" Then
            Call mdMessage.ShowMessage("E", My.Resources.Msg_E_File_NotExist, sLOFFileName)
            Return sLOFFileName
        End If

        ' The stored name is relative to the pattern folder; from here on sLOFFileName is a full
        ' path.
        sLOFFileName = gf_FileFolder_Get("pattern\") & sLOFFileName
        'ハンコファイルが存在する場合、パターンネームの中で
        Dim bJTF As Boolean = False
        ' For a .jtf file this returns the full path of the .LOF it selects from the output row
        ' and sets bJTF; any other file comes back unchanged.
        sLOFFileName = gf_Pattern_CheckJTF(sLOFFileName, iPrintSide, dOutputRow, bJTF)
        If bJTF Then
            ' The chosen layout's own tblPattern row is found by file name. Single quotes are
            ' doubled so the name forms a valid SQL string literal.
            Dim sPatternFileName = System.IO.Path.GetFileName(sLOFFileName)
            Dim tblLopatternData As New clsDataTable("tblPattern")
            tblLopatternData.DBSelect("sFileName='" & Replace(sPatternFileName, "'", "''") & "'")
            If tblLopatternData.TableValue.Rows.Count = 0 Then
                ' No row carries this file name, so the caller sees 0 as the pattern ID actually
                ' used.
                lLofPatternID = 0
            Else
                lLofPatternID = tblLopatternData.TableValue.Rows(0).Item("lID")
                ' Keeps the .jtf pattern's row. The next call replaces dPatternRow with the chosen
                ' layout's row only when a row with that ID and side exists; otherwise the old row
                ' stays.
                Dim dVorPatternRow As DataRow = dPatternRow
                gf_GetLofFromPattern(tblPattern, lLofPatternID, iPrintSide, dPatternRow)
                'パターンIDをもって、LOF　Dataを取得するレアの場合、LOF情報である
                If dPatternRow IsNot Nothing AndAlso (dPatternRow("sQR1") = "" And dPatternRow("sQR2") = "" And dPatternRow("sQR3") = "") Then
                    'lofの名前はQRtypeを調整し、データを設定する
                    If dVorPatternRow("sQR1") <> "" Or dVorPatternRow("sQR2") <> "" Or dVorPatternRow("sQR3") <> "" Then
                        ' When the chosen layout has no QR settings of its own but the .jtf row
                        ' has some, all four QR fields for slots 1 to 3 are copied over, e.g.
                        ' sQR2, sQRColumn2, sQRMemo2 and sQRColor2. DataRow is a reference type,
                        ' so this writes into the row held by tblPattern, and a caller reusing
                        ' cPTM sees the copied values.
                        Dim sQR As String
                        For iQR As Integer = 1 To 3
                            sQR = "sQR" & iQR
                            dPatternRow(sQR) = dVorPatternRow(sQR)
                            sQR = "sQRColumn" & iQR
                            dPatternRow(sQR) = dVorPatternRow(sQR)
                            sQR = "sQRMemo" & iQR
                            dPatternRow(sQR) = dVorPatternRow(sQR)
                            sQR = "sQRColor" & iQR
                            dPatternRow(sQR) = dVorPatternRow(sQR)

                        Next
                    End If

                End If
            End If
            tblLopatternData = Nothing

        End If

        ' The check runs after the .jtf swap, so it tests the file that will really be printed.
        ' bPatternNotExistMessage = False suppresses only the message; the empty string is still
        ' returned.
        If System.IO.File.Exists(sLOFFileName) = False Then
            If bPatternNotExistMessage = True Then
                Call mdMessage.ShowMessage("E", My.Resources.Msg_E_File_NotExist, sLOFFileName)
            End If
            Return ""
        End If

        ' With PrintLocalCopy set to "1", ls_PrintLocalCopy may replace sLOFFileName by reference
        ' with its copy under work\pattern\.
        If gf_Config_Get(ConfigKeys.PrintLocalCopy) = "1" Then
            ls_PrintLocalCopy(sLOFFileName)
        End If

        Return sLOFFileName

    End Function

    ''' <summary>
    ''' ptternファイルの内容を専用の印刷に向けに修正が必要な場合、履歴名は変換し返す
    ''' </summary>
    ''' <param name="sLOFFile"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function gf_Pattern_ChangeCheck(ByRef sLOFFile As String, ByVal iPrintSide As Integer, ByVal lPatternID As Long, ByRef dOutputRow As DataRow, ByVal bFrameLine As Boolean) As Boolean
        Dim bResult As Boolean

        Dim lstReadLof As New List(Of String)
        Dim sFontRuleFile As String
        Dim sjidoriColumnName As String
        Dim lNeedOrder As Long
        Dim sNewLofNameRec As String
        ' This per-side column of the record switches the trim-type rewrite on.
        sjidoriColumnName = gf_Get_DBCol("lJidori", iPrintSide)
        ' The record's lMoskmID becomes part of the derived file name, so each record and side
        ' gets its own work file.
        lNeedOrder = Val(gf_DataRow_GetData(dOutputRow, "lMoskmID"))

        '初期化
        bResult = False

        '変換が必要なパターンファイルか確認する
        If gf_TextFile_Open(sLOFFile, lstReadLof, gf_Config_Get(ConfigKeys.CharCode)) = False Then
            ' An unreadable layout returns False and leaves sLOFFile unchanged.
            Return bResult
        End If

        clsLog.info("変換前パターンファイル名：" & sLOFFile)
        ' Each rewrite that changes the lines appends a tag to this base name, in this order: @JC
        ' for the trim type, @FR for font rules and @FL for the frame line.
        sNewLofNameRec = Path.GetFileNameWithoutExtension(sLOFFile)

        ' The trim rewrite runs only when the record's side-specific jidori column holds "1".
        If gf_DataRow_GetData(dOutputRow, sjidoriColumnName) = "1" Then
            '自動トリムチェック
            If lf_LOF_JidoriCut(lstReadLof) Then
                sNewLofNameRec += "@JC"
            End If
        End If

        'Font_Rule変換処理
        'フォントルールファイル確認
        sFontRuleFile = gf_FontRule_GetFileName(lPatternID, iPrintSide, sLOFFile)

        ' Font rules apply only when a rule file named from the pattern ID, the side and the
        ' layout name exists in the rule folder.
        If IO.File.Exists(sFontRuleFile) Then
            'Font_Rule変換
            If lf_LOF_FontRule(dOutputRow, lstReadLof, sFontRuleFile, iPrintSide) Then
                sNewLofNameRec += "@FR"
            End If
        End If

        '枠線附加チェック
        If bFrameLine Then
            ' bFrameLine is the caller's switch; lf_LOF_FrameLine still declines when the page
            ' size is absent or a matching frame already exists.
            If lf_LOF_FrameLine(lstReadLof) Then
                sNewLofNameRec += "@FL"
            End If
        End If
        '変換後の
        If sNewLofNameRec + ".LOF" <> sLOFFile Then
            sNewLofNameRec = sNewLofNameRec & lNeedOrder & "_" & iPrintSide & ".LOF"
            sNewLofNameRec = gf_FileFolder_Get("work\") & sNewLofNameRec
            ' Any older file for the same record and side is deleted before the new lines are
            ' saved.
            If System.IO.File.Exists(sNewLofNameRec) Then
                gf_File_Delete(sNewLofNameRec)
            End If
            Call gf_TextFile_Save(sNewLofNameRec, lstReadLof, False, gf_Config_Get(ConfigKeys.CharCode), False)        '上書した場合、上書LOFで印刷する
            ' The caller gets the derived path by reference and prints that file instead of the
            ' original.
            sLOFFile = sNewLofNameRec
            clsLog.info("変換後パターンファイル名：" & sNewLofNameRec)
        End If
        ' True means the layout was read, whether or not any rewrite changed it.
        bResult = True
        Return bResult
    End Function

    ''' <summary>
    ''' ハンコパターン（ｊｔｆ）対応じ、lofモジュールを切り替える
    ''' </summary>
    ''' <param name="sLOFFileName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function gf_Pattern_CheckJTF(ByVal sLOFFileName As String, ByVal iPrintSide As Integer, ByRef dOutputRow As DataRow, Optional ByRef bJTF As Boolean = False) As String
        ' The input path is the default result. It is kept for files that are not .jtf and when no
        ' layout is chosen.
        Dim sLofFileNameRtn As String = sLOFFileName
        ' The extension is compared in lower case, so .JTF and .jtf both count.
        If System.IO.Path.GetExtension(sLOFFileName).ToLower = ".jtf" Then
            bJTF = True
            Dim clsAutoPS As New clsAutoPS(sLOFFileName)
            ' clsAutoPS, opened on the .jtf file, picks a layout name without extension from the
            ' output row and side.
            sLOFFileName = clsAutoPS.GetPatternFromJTF(dOutputRow, iPrintSide)
            ' An empty choice keeps the .jtf path as the result, while bJTF stays True.
            If sLOFFileName <> "" Then
                ' The chosen name is taken as relative to the pattern folder and gets .LOF
                ' appended.
                sLofFileNameRtn = gf_FileFolder_Get("pattern\") & sLOFFileName & ".LOF"
            End If
        End If

        Return sLofFileNameRtn
    End Function

    ''' <summary>
    ''' パターンファイルの枠罫線をチェックし、要件に満たない場合自動的に生産にする
    ''' </summary>
    ''' <param name="lstRead"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function lf_LOF_FrameLine(ByRef lstRead As List(Of String)) As Boolean
        ' Every early exit below returns this False, and the line list is then left unchanged.
        Dim bResult As Boolean = False
        'ページサイズを取得
        Dim sPAGEDATA As String
        Dim iaSIZE() As String
        Dim lCnt As Long = 0
        Dim lCnt2 As Long
        Dim sPageWidth As String = ""
        Dim sPageHeight As String = ""
        Dim sKeiitemName As String
        Dim sSYName As String
        Dim iTwoByte As Integer
        Dim sBoaderSXpos As String

        ' The loop stops one short of the end because each PAGEDEF line is checked together with
        ' the line after it.
        For lCnt = 0 To lstRead.Count - 2
            If InStr(1, lstRead(lCnt), "PAGEDEF") <> 0 And InStr(1, lstRead(lCnt + 1), "SIZE") <> 0 Then
                sPAGEDATA = lstRead(lCnt + 1)
                ' Example: a size line of tab SIZE=91.00,55.00 loses SIZE and = and splits into
                ' 91.00 and 55.00. Tabs and spaces are trimmed from both parts next.
                sPAGEDATA = sPAGEDATA.Replace("SIZE", "")
                sPAGEDATA = sPAGEDATA.Replace("=", "")
                iaSIZE = Split(sPAGEDATA, ",")
                ' Anything other than exactly two parts ends the function with False and nothing
                ' inserted.
                If iaSIZE.Count = 2 Then
                    '要件チェック
                    sPageWidth = Trim(Replace(iaSIZE(0), vbTab, ""))
                    sPageHeight = Trim(Replace(iaSIZE(1), vbTab, ""))
                    Exit For
                Else
                    '終了
                    Exit Function
                End If
            End If
        Next
        ' No PAGEDEF/SIZE pair was found.
        If sPageWidth = "" Or sPageHeight = "" Then
            Exit Function
        End If
        '同じサイズの枠が存在する場合、処理しない

        sKeiitemName = "k_Ruledline"
        ' sSYName is the name the new border item will get. It starts as k_Ruledline, and the
        ' counter that numbers the alternative names starts at 2.
        sSYName = sKeiitemName
        iTwoByte = 2

        Dim bHasSXPos As Boolean
        Dim bHasEXPos As Boolean
        ' Each KEIITEM is scanned from its opening line to the first line containing >.
        For lCnt = 0 To lstRead.Count - 1
            If InStr(1, lstRead(lCnt), "KEIITEM") <> 0 Then
                bHasSXPos = False
                bHasEXPos = False
                For lCnt2 = lCnt To lstRead.Count
                    ' When the current candidate name appears in the item, the next candidate is
                    ' tried: k_Ruledline becomes k_Ruledline2, then k_Ruledline3, and so on. The
                    ' test is a substring match, so k_Ruledline also matches inside k_Ruledline2.
                    If InStr(1, lstRead(lCnt2), sSYName) <> 0 Then
                        sSYName = sKeiitemName & iTwoByte
                        iTwoByte = iTwoByte + 1
                    End If
                    '利用できる枠の判定
                    If InStr(1, lstRead(lCnt2), sPageWidth) <> 0 Then
                        bHasSXPos = True
                    End If
                    If InStr(1, lstRead(lCnt2), sPageHeight) <> 0 Then
                        bHasEXPos = True
                    End If
                    If InStr(1, lstRead(lCnt2), ">") <> 0 Then
                        Exit For '棒線項目の最後迄利用できないと判断する
                    End If
                Next
                ' An item whose lines mention both the page width and the page height is taken as
                ' an existing frame, and nothing is added.
                If bHasSXPos And bHasEXPos Then
                    Exit Function
                End If
            End If
        Next
        Dim bAddBorderLine As Boolean
        Dim bAddInameLine As Boolean
        bAddBorderLine = False
        bAddInameLine = False
        For lCnt = 0 To lstRead.Count - 1
            ' The border item goes in just before the first line that refers to BLKARY.LOF, as one
            ' list entry with CRLFs inside it. After Insert the index points at the new entry, and
            ' the BLKARY line moves down by one.
            If InStr(1, lstRead(lCnt), "BLKARY.LOF") <> 0 And bAddBorderLine = False Then
                sBoaderSXpos = ""
                sBoaderSXpos = sBoaderSXpos & "<KEIITEM" & vbCrLf
                sBoaderSXpos = sBoaderSXpos & vbTab & "NAME=" & sSYName & vbCrLf
                sBoaderSXpos = sBoaderSXpos & vbTab & "TYPE=2" & vbCrLf
                sBoaderSXpos = sBoaderSXpos & vbTab & "WIDTH=0.10" & vbCrLf
                sBoaderSXpos = sBoaderSXpos & vbTab & "LTYPE=0" & vbCrLf
                sBoaderSXpos = sBoaderSXpos & vbTab & "BCOLOR=0,0,0,100" & vbCrLf
                sBoaderSXpos = sBoaderSXpos & vbTab & vbTab & "SXPOS = 0.00, L, P, L" & vbCrLf
                sBoaderSXpos = sBoaderSXpos & vbTab & vbTab & "SYPOS = 0.00, T, P, T" & vbCrLf
                ' The start is 0,0 at the top-left, and the end is the page width and minus the
                ' page height, so the rectangle spans the whole page.
                sBoaderSXpos = sBoaderSXpos & vbTab & vbTab & "EXPOS = " & sPageWidth & ", R, P, L" & vbCrLf
                sBoaderSXpos = sBoaderSXpos & vbTab & vbTab & "EYPOS = -" & sPageHeight & ", B, P, T" & vbCrLf
                sBoaderSXpos = sBoaderSXpos & ">"
                lstRead.Insert(lCnt, sBoaderSXpos)
                bAddBorderLine = True

            End If
            ' This guards the look-ahead at the next line.
            If lCnt < lstRead.Count - 1 Then
                ' The first line containing > that is directly followed by a MEISI.TRL line gets
                ' an INAME line inserted in front of it. The new border item is therefore
                ' referenced as the last entry before that closing >.
                If InStr(1, lstRead(lCnt), ">") <> 0 And InStr(1, lstRead(lCnt + 1), "MEISI.TRL") <> 0 And bAddInameLine = False Then
                    sBoaderSXpos = vbTab & "INAME=" & sSYName
                    lstRead.Insert(lCnt, sBoaderSXpos)
                    bAddInameLine = True
                End If
            End If

        Next
        ' True is returned once a page size exists and no matching frame was found, even if
        ' neither anchor line was present and the list is unchanged.
        bResult = True
        Return bResult
    End Function
    ''' <summary>
    ''' パターンファイルのトリム種別を自動トリムから外部トリムに変換し、および外部トリムファイルを作成する
    ''' </summary>
    ''' <param name="lstReadLof"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function lf_LOF_JidoriCut(ByRef lstReadLof As List(Of String)) As Boolean
        ' The result is True when at least one line was changed.
        Dim bResult As Boolean = False

        '変換対象ファイルを読み込む
        For iLineNO As Integer = 0 To lstReadLof.Count - 1
            ' Every occurrence of TYPE=NAME on a line becomes TYPE=D_STANDARD.
            If InStr(1, lstReadLof(iLineNO), "TYPE=NAME") <> 0 Then
                bResult = True
                lstReadLof(iLineNO) = lstReadLof(iLineNO).Replace("TYPE=NAME", "TYPE=D_STANDARD")
                ' Changing the For variable inside the loop advances it, so together with the
                ' loop's own step the two lines after a match are not examined.
                iLineNO += 2
            End If
        Next
        Return bResult
    End Function
    ''' <summary>
    ''' 指定されているタイプのQRImageをセットする
    ''' </summary>
    ''' <param name="lstReadLof"></param>
    ''' <returns></returns>
    Private Function lf_LOF_QRImageSet(ByRef lstReadLof As List(Of String), ByVal iQRType As Integer, ByVal sQRImage As String) As Boolean
        Dim bResult As Boolean = False
        '変換対象ファイルを読み込む
        For iLineNO As Integer = 0 To lstReadLof.Count - 1
            ' NAME=QRCODEn also matches inside INAME=QRCODEn, so both definition lines and
            ' reference lines land here.
            If InStr(1, lstReadLof(iLineNO), "NAME=QRCODE" & iQRType) <> 0 Then
                If InStr(1, lstReadLof(iLineNO), "INAME=QRCODE" & iQRType) <> 0 Then
                    ' The first reference line ends the search, so only QR item definitions that
                    ' come before it are changed.
                    Exit For
                Else
                    bResult = True
                    ' The image path replaces the line two below the NAME line outright, as a tab,
                    ' FNAME= and the quoted path. The layout has to keep its FNAME line at exactly
                    ' that offset.
                    lstReadLof(iLineNO + 2) = vbTab & "FNAME=" & Chr(34) & sQRImage & Chr(34)
                    iLineNO += 2
                End If
            End If
        Next
        Return bResult
    End Function

    ''' <summary>
    ''' One INAME entry found inside a BLOCK item. BName is the block's NAME, IName is the inner
    ''' item's name, bUse marks blocks touched by a rule, and tRule holds the last rule linked to
    ''' the block.
    ''' </summary>
    Private Structure tyLofBlock
        Public BName As String
        Public IName As String
        Public bUse As Boolean
        Public tRule As tyRule
    End Structure

    ''' <summary>
    ''' One parsed line of a font-rule file. lID groups lines that share a length budget; the other
    ''' fields are the formatting values written into the layout's item definition.
    ''' </summary>
    Private Structure tyRule
        Public lID As Long
        Public sName As String
        Public lMaxSize As Long
        ''' <summary>
        ''' This is a percentage; ls_FontRule_AdaptRuleProc writes (100 - lChotai) * 0.01 as the
        ''' scale.
        ''' </summary>
        Public lChotai As Long
        Public lMojiSpace As Double
        Public lFontSizeWabun As Double
        Public lBaseWabun As Double
        Public lFontSizeObun As Double
        Public lBaseObun As Double
        Public lFontSizeNum As Double
        Public lBaseNum As Double
        ''' <summary>
        ''' Prefix for the CH line: empty for no deformation, otherwise "C, " or "H, ".
        ''' </summary>
        Public sHenkei As String
    End Structure

    ''' <summary>
    ''' Applies a font-rule file to the layout lines when the record's text is too long. Rule lines
    ''' are summed per group, linked to BLOCK items and sorted. Each rule is then applied either to
    ''' every item of its block or to a lone item. Returns True when any item definition was
    ''' rewritten.
    ''' </summary>
    Private Function lf_LOF_FontRule(ByRef dOutputRow As DataRow, ByRef lstLofRead As List(Of String), ByVal sRuleFileName As String, ByVal iPrintSide As Integer) As Boolean
        'フォントルールファイル読込
        Dim bResult As Boolean
        ' Both arrays are indexed by the rule group ID from column 0 of the rule file, so IDs must
        ' lie between 0 and 100. lLenNow sums the byte length of the record's text per group;
        ' lLenMaxSize holds the group's limit.
        Dim lLenNow(100), lLenMaxSize(100) As Long
        '初期化
        bResult = False
        '変換対象ファイルを読み込む
        Dim sString As String
        Dim lIndex, lIndex2, lRuleCnt As Long
        Dim bChange As Boolean = False


        Dim lstFontRuleFile As New List(Of String)
        ' Without a readable rule file the function returns False and the layout is untouched.
        If gf_TextFile_Open(sRuleFileName, lstFontRuleFile, gf_Config_Get(ConfigKeys.CharCode)) = False Then
            Exit Function
        End If

        Dim tBlockData() As tyLofBlock
        Dim lBlockCnt As Long

        '対象LOFのBlock項目（項目一覧ファイルの登録順）取得
        lBlockCnt = lf_FontRule_GetBlock(lstLofRead, tBlockData)


        '登録文字数カウント for Font_Rule
        Dim sParts() As String
        Dim sColumnData As String
        Dim tRule() As tyRule = New tyRule() {}
        Dim lPRecordCnt As Long = 0
        Dim sBName As String = ""
        ' Each rule line is comma-separated: group ID, quoted item name, maximum length,
        ' deformation code, deformation percent, character spacing, then size and baseline pairs
        ' for Wabun, Obun and Num text.
        For lIndex = 0 To lstFontRuleFile.Count - 1
            sString = lstFontRuleFile(lIndex)
            sParts = Split(sString, ",")
            sParts(1) = sParts(1).Replace(ControlChars.Quote, "")
            ' When several lines share a group ID, the limit from the last one read wins.
            lLenMaxSize(sParts(0)) = Val(sParts(2))

            '-----------------------------------------
            ' No62　ブロック変更判定(表のみを先におこなう)
            '-----------------------------------------
            sColumnData = gf_FontRule_GetGenkoColumn(sParts(1), iPrintSide)

            ' This is the record's value in the column mapped from the item name and side.
            Dim sValue As String = dOutputRow.Item(sColumnData)

            Select Case sParts(1)
                '郵便番号
                '(郵便番号を半角サイズに合わせて変換)
                Case "d_zip_po1", "d_zip_po2", "d_zip_po3"
                    ' Post-office part of the postal code: the first three characters, so
                    ' "123-4567" gives "123". Shorter values are kept whole.
                    sValue = Left(sValue, 3)
                ' The town part is the last four characters, so 123-4567 gives 4567.
                Case "d_zip_twn1", "d_zip_twn2", "d_zip_twn3"
                    sValue = Right(sValue, 4)
            End Select

            '登録文字数取得
            lLenNow(sParts(0)) = lLenNow(sParts(0)) + gf_GetByte_Length(sValue)
            ' tRule grows by one entry per rule line, in file order.
            ReDim Preserve tRule(lPRecordCnt)
            With tRule(lPRecordCnt)
                ' A line that lacks a field from the fourth on throws here. The error is logged,
                ' and the entry keeps the fields set before the failure, with the rest at their
                ' defaults.
                Try
                    .lID = Val(sParts(0))
                    .sName = sParts(1)
                    .lMaxSize = Val(Replace(sParts(2), ControlChars.Quote, ""))
                    .sHenkei = ""
                    ' "0" means no deformation, "1" gives the C prefix, and every other code,
                    ' including an empty one, gives H.
                    Select Case sParts(3)
                        Case "0" '変形なし
                        Case "1" '長体
                            .sHenkei = "C, "
                        Case Else '平体
                            .sHenkei = "H, "
                    End Select
                    .lChotai = Val(Replace(sParts(4), ControlChars.Quote, ""))
                    .lMojiSpace = Val(Replace(sParts(5), ControlChars.Quote, ""))
                    .lFontSizeWabun = Val(Replace(sParts(6), ControlChars.Quote, ""))
                    .lBaseWabun = Val(Replace(sParts(7), ControlChars.Quote, ""))
                    .lFontSizeObun = Val(Replace(sParts(8), ControlChars.Quote, ""))
                    .lBaseObun = Val(Replace(sParts(9), ControlChars.Quote, ""))
                    .lFontSizeNum = Val(Replace(sParts(10), ControlChars.Quote, ""))
                    .lBaseNum = Val(Replace(sParts(11), ControlChars.Quote, ""))
                Catch ex As Exception
                    clsLog.Err(ex.Message)
                    clsLog.Err("Err.Number：" & Err.Number)
                End Try
            End With

            lPRecordCnt = lPRecordCnt + 1

        Next


        '取得した項目数でソート　for Font_Rule

        For lIndex = 0 To tRule.Count - 1
            For lIndex2 = 0 To lBlockCnt - 1
                ' The block name is reset for each rule, so an item found in no block does not
                ' carry over the previous rule's block name.
                sBName = ""

                If tRule(lIndex).sName = tBlockData(lIndex2).IName Then
                    sBName = tBlockData(lIndex2).BName
                    Exit For
                End If
            Next
            '2つめ ＳｈｅｅｔID_LOFのjIname
            For lIndex2 = 0 To lBlockCnt - 1
                If sBName = tBlockData(lIndex2).BName Then
                    tBlockData(lIndex2).bUse = True
                    tBlockData(lIndex2).tRule = tRule(lIndex)
                End If
            Next
        Next

        Dim tRule2 As tyRule


        '昇順に並び替える for Font_Rule
        For lIndex = 0 To tRule.Count - 1
            For lIndex2 = lIndex + 1 To tRule.Count - 1
                If tRule(lIndex).sName > tRule(lIndex2).sName Then
                    '昇順で

                    tRule2 = tRule(lIndex)
                    tRule(lIndex) = tRule(lIndex2)
                    tRule(lIndex2) = tRule2

                ElseIf tRule(lIndex).sName = tRule(lIndex2).sName Then
                    If tRule(lIndex).lMaxSize > tRule(lIndex2).lMaxSize Then
                        tRule2 = tRule(lIndex)
                        tRule(lIndex) = tRule(lIndex2)
                        tRule(lIndex2) = tRule2
                    End If
                Else
                End If
            Next
        Next

        'Block毎に利用チェック利用されていない場合、パラメター指定の項目を優先とする
        For lBlockCnt2 As Long = 0 To lBlockCnt - 1
            ' For each used block entry, every over-limit rule whose item sits in the same block
            ' is applied to this entry's item, so one long field reformats all items of its block.
            ' Example: a block holding d_sei and d_mei, with d_sei's group at 22 bytes against a
            ' limit of 20, gets d_sei's rule on both items.
            If tBlockData(lBlockCnt2).bUse = True Then
                'パラメター指定の項目を優先とする
                For lRuleCnt = 0 To tRule.Count - 1
                    ' Reaching the limit is enough: 20 bytes against a limit of 20 applies the
                    ' rule.
                    If lLenNow(tRule(lRuleCnt).lID) >= lLenMaxSize(tRule(lRuleCnt).lID) Then
                        If lf_FontRule_CheckSameBlock(tBlockData, lBlockCnt2, lBlockCnt, tRule(lRuleCnt)) Then
                            Call ls_FontRule_AdaptRuleProc(lstLofRead, tBlockData(lBlockCnt2).IName, tRule(lRuleCnt))
                            bChange = True
                        End If
                    End If
                Next
            End If
        Next


        'Lofファイルへのルール適用
        For lRuleCnt = 0 To tRule.Count - 1
            ' Rules for items found in no block are applied to that item alone, with the same
            ' limit test.
            Dim bSame As Boolean = True
            Dim sIName As String
            sIName = Replace(tRule(lRuleCnt).sName, ControlChars.Quote, "")
            For lBlockCnt2 As Long = 0 To lBlockCnt - 1
                If sIName = tBlockData(lBlockCnt2).IName Then
                    bSame = False
                    Exit For
                End If
            Next
            If bSame = True Then
                If lLenNow(tRule(lRuleCnt).lID) >= lLenMaxSize(tRule(lRuleCnt).lID) Then
                    Call ls_FontRule_AdaptRuleProc(lstLofRead, sIName, tRule(lRuleCnt))
                    bChange = True
                End If
            End If
        Next

        ' The result is True only when some rule was applied.
        bResult = bChange

        Return bResult

    End Function
    ''' <summary>
    ''' Measures a string in code page 932 bytes: a character that encodes to two or more bytes
    ''' counts 2, and a one-byte character counts 1. A character the code page cannot hold encodes
    ''' as ? (63) and is counted as 2 unless it really is ?. Example: A followed by a full-width B
    ''' gives 3.
    ''' </summary>
    Public Function gf_GetByte_Length(ByVal sStr As String) As Integer
        Dim lLength As Integer = 0
        Dim sChar As String

        For iIndex As Integer = 0 To sStr.Count - 1
            sChar = sStr.Substring(iIndex, 1)
            Dim aa As Byte() = Encoding.GetEncoding(932).GetBytes(sChar)

            Dim iPlus As Integer

            If aa.Count >= 2 Then
                iPlus = 2
            ElseIf aa.Count = 1 Then
                iPlus = 1
                If sChar <> "?" And aa(0) = 63 Then
                    '半角！の場合は2バイトのために　補正
                    iPlus = 2
                End If
            End If
            lLength += iPlus


        Next
        Return lLength
    End Function
    ''' <summary>
    ''' フォントルールファイル名を返す（rule\パターンID_面_パターンファイル名.rle）
    ''' </summary>
    Public Function gf_FontRule_GetFileName(ByVal lPatternID As Long, ByVal iPrintSide As Integer, ByVal sLOFFile As String) As String
        ' Example: pattern 12, side 1 and a layout path ending in ABC.LOF give 12_1_ABC plus the
        ' rule-file extension, inside the rule folder.
        Return gf_FileFolder_Get(C_FOLDER_RULE, False) & lPatternID & "_" & iPrintSide & "_" & Path.GetFileNameWithoutExtension(sLOFFile) & C_EXT_FONTRULE
    End Function
    Public Function gf_FontRule_GetGenkoColumn(ByVal sData As String, ByVal lPrintSide As Long) As String
        ' Maps a layout item name to its base column in the record table, and gf_Get_DBCol then
        ' adapts that column to the side. An unknown item leaves the base name empty before that
        ' call. The postal-code part items share the postal-code columns; the font-rule code later
        ' cuts those values to the first three or last four characters.
        Dim sReturn As String = ""
        Select Case sData
            Case "d_kaisha"
                sReturn = "sKaisyaNm"
            Case "d_jusho-m"
                sReturn = "sAddressNm1"
            Case "d_yubin"
                sReturn = "sYubin1"
            Case "d_jusho1"
                sReturn = "sAddressA1"
            Case "d_jusho2"
                sReturn = "sAddressB1"
            Case "d_jusho3"
                sReturn = "sAddressC1"
            Case "d_busho1"
                sReturn = "sBusyoNm1"
            Case "d_busho2"
                sReturn = "sBusyoNm2"
            Case "d_busho3"
                sReturn = "sBusyoNm3"
            Case "d_yakushoku1"
                sReturn = "sYakuNm1"
            Case "d_yakushoku2"
                sReturn = "sYakuNm2"
            Case "d_shikaku1"
                sReturn = "sSikakuNm1"
            Case "d_shikaku2"
                sReturn = "sSikakuNm2"
            Case "d_sei"
                sReturn = "sNameSei"
            Case "d_mei"
                sReturn = "sNameMei"
            Case "d_rub1"
                sReturn = "sRubiSei"
            Case "d_rub2"
                sReturn = "sRubiMei"
            Case "d_tel1"
                sReturn = "sTelA1"
            Case "d_tel2"
                sReturn = "sTelB1"
            Case "d_fax"
                sReturn = "sFax1"
            Case "d_keitai"
                sReturn = "sKeitai"
            Case "d_paso"
                sReturn = "sPasoID"
            Case "d_e_mail"
                sReturn = "sEmail"
            Case "d_v_mail"
                sReturn = "sVmail"
            Case "d_sosiki"
                sReturn = "sSosikiNm"
            Case "d_URL"
                sReturn = "sURL"
            Case "d_jushoB-m"
                sReturn = "sAddressNm2"
            Case "d_yubinB"
                sReturn = "sYubin2"
            Case "d_jushoB1"
                sReturn = "sAddressA2"
            Case "d_jushoB2"
                sReturn = "sAddressB2"
            Case "d_jushoB3"
                sReturn = "sAddressC2"
            Case "d_telB1"
                sReturn = "sTelA2"
            Case "d_telB2"
                sReturn = "sTelB2"
            Case "d_faxB"
                sReturn = "sFax2"
            Case "d_jushoC-m"
                sReturn = "sAddressNm3"
            Case "d_yubinC"
                sReturn = "sYubin3"
            Case "d_jushoC1"
                sReturn = "sAddressA3"
            Case "d_jushoC2"
                sReturn = "sAddressB3"
            Case "d_jushoC3"
                sReturn = "sAddressC3"
            Case "d_telC1"
                sReturn = "sTelA3"
            Case "d_telC2"
                sReturn = "sTelB3"
            Case "d_faxC"
                sReturn = "sFax3"
            Case "d_id"
                sReturn = "sSyainNo"
            Case "d_k2"
                sReturn = "sKeitai2"
            Case "d_k3"
                sReturn = "sKeitai3"
            Case "d_m2"
                sReturn = "sEmail2"
            Case "d_m3"
                sReturn = "sEmail3"

            Case "d_teigi1"
                sReturn = "sFree1"
            Case "d_teigi2"
                sReturn = "sFree2"
            Case "d_teigi3"
                sReturn = "sFree3"

            Case "d_j4"
                sReturn = "sFree4"
            Case "d_j5"
                sReturn = "sFree5"
            Case "d_j6"
                sReturn = "sFree6"
            Case "d_j7"
                sReturn = "sFree7"
            Case "d_j8"
                sReturn = "sFree8"
            Case "d_j9"
                sReturn = "sFree9"
            Case "d_j10"
                sReturn = "sFree10"

            Case "d_ta3"
                sReturn = "sTelFaxD1"
            Case "d_ta4"
                sReturn = "sTelFaxE1"
            Case "d_ta5"
                sReturn = "sTelFaxF1"
            Case "d_tb3"
                sReturn = "sTelFaxD2"
            Case "d_tb4"
                sReturn = "sTelFaxE2"
            Case "d_tb5"
                sReturn = "sTelFaxF2"
            Case "d_tc3"
                sReturn = "sTelFaxD3"
            Case "d_tc4"
                sReturn = "sTelFaxE3"
            Case "d_tc5"
                sReturn = "sTelFaxF3"

            Case "d_file1"
                sReturn = "sParts1"
            Case "d_file2"
                sReturn = "sParts2"
            Case "d_file3"
                sReturn = "sParts3"
            Case "d_file4"
                sReturn = "sParts4"
            Case "d_file5"
                sReturn = "sParts5"
            Case "d_file6"
                sReturn = "sParts6"
            Case "d_file7"
                sReturn = "sParts7"
            Case "d_file8"
                sReturn = "sParts8"
            Case "d_file9"
                sReturn = "sParts9"
            Case "d_file10"
                sReturn = "sParts10"
            Case "d_filekoyu"
                sReturn = "sPartsKoyu"
            Case "d_filesentaku1"
                sReturn = "sPartsSentaku1"
            Case "d_filesentaku2"
                sReturn = "sPartsSentaku2"
            Case "d_filesentaku3"
                sReturn = "sPartsSentaku3"
            Case "d_filesentaku4"
                sReturn = "sPartsSentaku4"
            Case "d_zip_po1"
                sReturn = "sYubin1"
            Case "d_zip_po2"
                sReturn = "sYubin2"
            Case "d_zip_po3"
                sReturn = "sYubin3"
            Case "d_zip_twn1"
                sReturn = "sYubin1"
            Case "d_zip_twn2"
                sReturn = "sYubin2"
            Case "d_zip_twn3"
                sReturn = "sYubin3"
        End Select
        sReturn = gf_Get_DBCol(sReturn, lPrintSide)
        Return sReturn
    End Function
    Private Sub ls_FontRule_AdaptRuleProc(ByRef sChangeData As List(Of String), ByVal sPartsName As String, ByVal tRule As tyRule)
        Dim bSame As Boolean
        ' The loop starts at 1 because the line before each candidate must be the ITEMDEF line.
        For CharCount As Integer = 1 To sChangeData.Count - 1
            bSame = True
            ' NAME=d_yubin is a prefix of NAME=d_yubinB and NAME=d_yubinC, so those lines are
            ' excluded when the rule targets d_yubin; d_fax is handled the same way.
            If sPartsName = "d_yubin" Then
                If (InStr(1, sChangeData(CharCount), "NAME=d_yubinB") Or InStr(1, sChangeData(CharCount), "NAME=d_yubinC")) Then
                    bSame = False
                End If
            End If
            If sPartsName = "d_fax" Then
                If (InStr(1, sChangeData(CharCount), "NAME=d_faxB") Or InStr(1, sChangeData(CharCount), "NAME=d_faxC")) Then
                    bSame = False
                End If
            End If
            If bSame = True Then
                ' The NAME line must follow an ITEMDEF line directly, which keeps INAME references
                ' inside blocks from matching.
                If InStr(1, sChangeData(CharCount), "NAME=" & sPartsName) > 0 AndAlso InStr(1, sChangeData(CharCount - 1), "ITEMDEF") > 0 Then

                    ' The rewritten area runs from the line after NAME up to the first MAXLNO
                    ' line.
                    Dim iProc As Integer = CharCount + 1
                    'ブロック単位のループです MAXLNO以下にあるキーワードを処理する
                    Do While iProc < sChangeData.Count AndAlso InStr(1, sChangeData(iProc), "MAXLNO") = 0
                        'CS
                        If (InStr(1, sChangeData(iProc), "CH")) Then
                            ' The CH line is replaced only when a deformation is set; with lChotai
                            ' 80 it becomes CH = C, 0.2, 0.1, 0.01.
                            If tRule.sHenkei <> "" Then
                                sChangeData(iProc) = vbTab & vbTab & "CH    = " & tRule.sHenkei & CStr((100 - tRule.lChotai) * 0.01) & ", 0.1, 0.01"
                            End If
                        End If
                        ' Matching is by substring, so every line in the area that contains CP is
                        ' overwritten with the spacing.
                        If (InStr(1, sChangeData(iProc), "CP")) Then
                            sChangeData(iProc) = vbTab & vbTab & "CP    = " & Format(tRule.lMojiSpace, "0.00")
                        End If
                        If (InStr(1, sChangeData(iProc), "CSIZE")) Then
                            ' A plain CSIZE line takes the Wabun size, while CSIZEE and CSIZEN
                            ' lines are left to the next two checks, which set the Obun and Num
                            ' sizes. Values have two decimals, so 9 becomes 9.00.
                            If (InStr(1, sChangeData(iProc), "CSIZEE") = 0 And InStr(1, sChangeData(iProc), "CSIZEN") = 0) Then '文字サイズ
                                sChangeData(iProc) = vbTab & vbTab & "CSIZE  = " & Format(tRule.lFontSizeWabun, "0.00")
                            End If
                        End If
                        If (InStr(1, sChangeData(iProc), "CSIZEE")) Then
                            sChangeData(iProc) = vbTab & vbTab & "CSIZEE = " & Format(tRule.lFontSizeObun, "0.00")
                        End If
                        If (InStr(1, sChangeData(iProc), "CSIZEN")) Then
                            sChangeData(iProc) = vbTab & vbTab & "CSIZEN = " & Format(tRule.lFontSizeNum, "0.00")
                        End If
                        If (InStr(1, sChangeData(iProc), "BASELINE")) Then
                            ' Baselines follow the same three-way split as sizes, but these lines
                            ' are written with a single leading tab.
                            If (InStr(1, sChangeData(iProc), "BASELINEE") = 0 And InStr(1, sChangeData(iProc), "BASELINEN") = 0) Then 'B/L設定
                                sChangeData(iProc) = vbTab & "BASELINE  = " & Format(tRule.lBaseWabun, "0.00")
                            End If
                        End If
                        If (InStr(1, sChangeData(iProc), "BASELINEE")) Then
                            sChangeData(iProc) = vbTab & "BASELINEE = " & Format(tRule.lBaseObun, "0.00")
                        End If
                        If (InStr(1, sChangeData(iProc), "BASELINEN")) Then
                            sChangeData(iProc) = vbTab & "BASELINEN = " & Format(tRule.lBaseNum, "0.00")
                        End If
                        iProc += 1
                        If iProc >= sChangeData.Count Then
                            Exit Do
                        End If
                    Loop
                    ' Only the first matching definition is processed.
                    Exit For
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Collects the INAME entries of every BLOCK item, recognised as an &lt;ITEMDEF line with its
    ''' NAME on the next line and TYPE=BLOCK on the line after that. Returns the entry count;
    ''' setLofBlock stays Nothing when there are no entries.
    ''' </summary>
    Private Function lf_FontRule_GetBlock(ByRef lstLofRead As List(Of String), ByRef setLofBlock() As tyLofBlock) As Long
        Dim tLofBlock() As tyLofBlock
        Dim lIndex As Long
        Dim lIndex2 As Long
        Dim sITEMDEFNAME As String = ""
        Erase tLofBlock
        Dim lCnt As String = 0
        For lIndex = 0 To lstLofRead.Count - 1
            If InStr(1, lstLofRead(lIndex), "<ITEMDEF") <> 0 Then
                lIndex = lIndex + 1
                If InStr(1, lstLofRead(lIndex), "NAME=") <> 0 Then
                    Dim sParts() As String = Nothing
                    sParts = Split(lstLofRead(lIndex), "=")
                    ' The text after the first = is the block name. If the NAME line is absent,
                    ' the previous block's name is kept.
                    sITEMDEFNAME = sParts(1)
                End If
                lIndex = lIndex + 1
                If InStr(1, lstLofRead(lIndex), "TYPE=BLOCK") <> 0 Then
                    ' The INAME search begins eight lines past TYPE=BLOCK, so INAME lines within
                    ' those eight lines are never collected.
                    lIndex = lIndex + 8
                    lIndex2 = lIndex
                    Do
                        If InStr(1, lstLofRead(lIndex2), "INAME=") <> 0 Then
                            ReDim Preserve tLofBlock(lCnt)
                            Dim sTemp() As String = Nothing
                            sTemp = Split(lstLofRead(lIndex2), "=")
                            With tLofBlock(lCnt)
                                .BName = sITEMDEFNAME
                                ' IName is everything after the first =, so a line of tab
                                ' INAME=d_sei gives d_sei.
                                .IName = sTemp(1)
                                .bUse = False
                            End With
                            lCnt = lCnt + 1
                        End If
                        ' The > line ends the block. lIndex is set to it so the For step continues
                        ' on the line after it.
                        If InStr(1, lstLofRead(lIndex2), ">") <> 0 Then
                            lIndex2 = lIndex2 + 1
                            lIndex = lIndex2 - 1
                            Exit Do
                        End If
                        lIndex2 = lIndex2 + 1
                    Loop
                End If
            End If
        Next
        setLofBlock = tLofBlock
        Return lCnt
    End Function
    Private Function lf_FontRule_CheckSameBlock(ByRef tBlock() As tyLofBlock, ByVal Index As Integer, ByVal lBlockCnt As Long, ByRef tRule As tyRule) As Boolean
        ' True when the block entry at Index belongs to the same block as the rule's item. The
        ' rule's item is looked up among the entries first; if it is in no block, the result is
        ' False.
        Dim bResult As Boolean = False
        Dim IsBname As String = ""
        Dim lIndex As Long
        For lIndex = 0 To lBlockCnt - 1
            If tBlock(lIndex).IName = Replace(tRule.sName, ControlChars.Quote, "") Then
                IsBname = tBlock(lIndex).BName
                Exit For
            End If
        Next

        If IsBname <> "" Then
            If tBlock(Index).BName = IsBname Then
                bResult = True
            End If
        End If
        Return bResult

    End Function

    Public Function gf_Pattern_RGBorCMYKCheck(ByVal sLOFFile As String) As Boolean
        ' The result is decided by the first line containing COLOR= in any case, BCOLOR= included.
        ' Three comma-separated values give True; any other count gives False. Example: 0,0,0,100
        ' has four parts and gives False. A layout that cannot be read or has no colour line also
        ' gives False.
        Dim bResult As Boolean

        Dim lstReadLof As New List(Of String)
        Dim lIndex As Integer
        Dim sTemp() As String
        bResult = False
        gf_TextFile_Open(sLOFFile, lstReadLof, gf_Config_Get(ConfigKeys.CharCode))

        For lIndex = 0 To lstReadLof.Count - 1
            If InStr(1, StrConv(lstReadLof(lIndex), vbUpperCase), "COLOR=") <> 0 Then
                Dim sTemp2() As String
                sTemp = Split(lstReadLof(lIndex), "=")
                sTemp2 = Split(sTemp(1), ",")
                If sTemp2.Count = 3 Then       'RGB
                    bResult = True
                End If
                Exit For
            End If
        Next
        Return bResult
    End Function
    Public Function gf_Pattern_QRCheck(ByVal sLOFFile As String, ByRef dOutputRow As DataRow, ByRef dPatternRow As DataRow) As Boolean
        ' For each reference line INAME=QRCODE1 to 3, gf_QR_Make builds the code image from the
        ' record and pattern rows, and lf_LOF_QRImageSet writes its path into the matching
        ' definitions. The file is overwritten in place only when some line changed, and the
        ' result tells whether it was saved.
        Dim bResult As Boolean

        Dim lstReadLof As New List(Of String)
        Dim lIndex As Integer
        Dim sQrImage As String
        bResult = False
        Dim bChanged As Boolean
        bChanged = False
        gf_TextFile_Open(sLOFFile, lstReadLof, gf_Config_Get(ConfigKeys.CharCode))

        For lIndex = 0 To lstReadLof.Count - 1
            For QrType As Integer = 1 To 3
                If InStr(1, lstReadLof(lIndex), "INAME=QRCODE" & QrType) <> 0 Then
                    ' The image is built again for every reference line found, even for a QR type
                    ' already handled.
                    sQrImage = gf_QR_Make(QrType, dOutputRow, dPatternRow)

                    If lf_LOF_QRImageSet(lstReadLof, QrType, sQrImage) Then
                        bChanged = True
                    End If
                End If
            Next
        Next

        If bChanged Then
            gf_TextFile_Save(sLOFFile, lstReadLof, False, gf_Config_Get(ConfigKeys.CharCode), False)
            bResult = True
        End If
        Return bResult
    End Function
    Public Sub gs_FontRule_LofInfoInit()
        ' dicLof maps each layout item name to its column caption from resources, plus the
        ' deformation codes 0, 1 and 2 to their labels. Calling this again replaces both
        ' dictionaries.
        dicLof = New Dictionary(Of String, String)

        dicLof.Add("d_kaisha", My.Resources.Column_Name_KaisyaNm)
        dicLof.Add("d_sosiki", My.Resources.Column_Name_SoshikiNm)
        dicLof.Add("d_busho1", My.Resources.Column_Name_BusyoNm1)
        dicLof.Add("d_busho2", My.Resources.Column_Name_BusyoNm2)
        dicLof.Add("d_busho3", My.Resources.Column_Name_BusyoNm3)
        dicLof.Add("d_yakushoku1", My.Resources.Column_Name_YakuNm1)
        dicLof.Add("d_yakushoku2", My.Resources.Column_Name_YakuNm2)
        dicLof.Add("d_shikaku1", My.Resources.Column_Name_ShikakuNm1)
        dicLof.Add("d_shikaku2", My.Resources.Column_Name_ShikakuNm2)
        dicLof.Add("d_sei", My.Resources.Column_Name_NameSei)
        dicLof.Add("d_mei", My.Resources.Column_Name_NameMei)
        dicLof.Add("d_rub1", My.Resources.Column_Name_RubiSei)
        dicLof.Add("d_rub2", My.Resources.Column_Name_RubiMei)
        dicLof.Add("d_keitai", My.Resources.Column_Name_Keitai1)
        dicLof.Add("d_k2", My.Resources.Column_Name_Keitai2)
        dicLof.Add("d_k3", My.Resources.Column_Name_Keitai3)
        dicLof.Add("d_paso", My.Resources.Column_Name_PasoID)
        dicLof.Add("d_URL", My.Resources.Column_Name_URL)
        dicLof.Add("d_v_mail", My.Resources.Column_Name_VoiceMail)
        dicLof.Add("d_e_mail", My.Resources.Column_Name_Email1)
        dicLof.Add("d_m2", My.Resources.Column_Name_Email2)
        dicLof.Add("d_m3", My.Resources.Column_Name_Email3)

        dicLof.Add("d_jusho-m", My.Resources.Column_Name_AddressNm1)
        dicLof.Add("d_yubin", My.Resources.Column_Name_Yubin1)
        dicLof.Add("d_jusho1", My.Resources.Column_Name_Address1_1)
        dicLof.Add("d_jusho2", My.Resources.Column_Name_Address1_2)
        dicLof.Add("d_jusho3", My.Resources.Column_Name_Address1_3)
        dicLof.Add("d_tel1", My.Resources.Column_Name_TELFAX1_1)
        dicLof.Add("d_tel2", My.Resources.Column_Name_TELFAX1_2)
        dicLof.Add("d_fax", My.Resources.Column_Name_TELFAX1_3)
        dicLof.Add("d_ta3", My.Resources.Column_Name_TELFAX1_4)
        dicLof.Add("d_ta4", My.Resources.Column_Name_TELFAX1_5)
        dicLof.Add("d_ta5", My.Resources.Column_Name_TELFAX1_6)

        dicLof.Add("d_jushoB-m", My.Resources.Column_Name_AddressNm2)
        dicLof.Add("d_yubinB", My.Resources.Column_Name_Yubin2)
        dicLof.Add("d_jushoB1", My.Resources.Column_Name_Address2_1)
        dicLof.Add("d_jushoB2", My.Resources.Column_Name_Address2_2)
        dicLof.Add("d_jushoB3", My.Resources.Column_Name_Address2_3)
        dicLof.Add("d_telB1", My.Resources.Column_Name_TELFAX2_1)
        dicLof.Add("d_telB2", My.Resources.Column_Name_TELFAX2_2)
        dicLof.Add("d_faxB", My.Resources.Column_Name_TELFAX2_3)
        dicLof.Add("d_tb3", My.Resources.Column_Name_TELFAX2_4)
        dicLof.Add("d_tb4", My.Resources.Column_Name_TELFAX2_5)
        dicLof.Add("d_tb5", My.Resources.Column_Name_TELFAX2_6)

        dicLof.Add("d_jushoC-m", My.Resources.Column_Name_AddressNm3)
        dicLof.Add("d_yubinC", My.Resources.Column_Name_Yubin3)
        dicLof.Add("d_jushoC1", My.Resources.Column_Name_Address3_1)
        dicLof.Add("d_jushoC2", My.Resources.Column_Name_Address3_2)
        dicLof.Add("d_jushoC3", My.Resources.Column_Name_Address3_3)
        dicLof.Add("d_telC1", My.Resources.Column_Name_TELFAX3_1)
        dicLof.Add("d_telC2", My.Resources.Column_Name_TELFAX3_2)
        dicLof.Add("d_faxC", My.Resources.Column_Name_TELFAX3_3)
        dicLof.Add("d_tc3", My.Resources.Column_Name_TELFAX3_4)
        dicLof.Add("d_tc4", My.Resources.Column_Name_TELFAX3_5)
        dicLof.Add("d_tc5", My.Resources.Column_Name_TELFAX3_6)

        dicLof.Add("d_id", My.Resources.Column_Name_SyainNo)
        dicLof.Add("d_teigi1", My.Resources.Column_Name_Free1)
        dicLof.Add("d_teigi2", My.Resources.Column_Name_Free2)
        dicLof.Add("d_teigi3", My.Resources.Column_Name_Free3)
        dicLof.Add("d_j4", My.Resources.Column_Name_Free4)
        dicLof.Add("d_j5", My.Resources.Column_Name_Free5)
        dicLof.Add("d_j6", My.Resources.Column_Name_Free6)
        dicLof.Add("d_j7", My.Resources.Column_Name_Free7)
        dicLof.Add("d_j8", My.Resources.Column_Name_Free8)
        dicLof.Add("d_j9", My.Resources.Column_Name_Free9)
        dicLof.Add("d_j10", My.Resources.Column_Name_Free10)


        dicLof.Add("d_file1", My.Resources.Column_Name_Image1)
        dicLof.Add("d_file2", My.Resources.Column_Name_Image2)
        dicLof.Add("d_file3", My.Resources.Column_Name_Image3)
        dicLof.Add("d_file4", My.Resources.Column_Name_Image4)
        dicLof.Add("d_file5", My.Resources.Column_Name_Image5)
        dicLof.Add("d_file6", My.Resources.Column_Name_Image6)
        dicLof.Add("d_file7", My.Resources.Column_Name_Image7)
        dicLof.Add("d_file8", My.Resources.Column_Name_Image8)
        dicLof.Add("d_file9", My.Resources.Column_Name_Image9)
        dicLof.Add("d_file10", My.Resources.Column_Name_Image10)
        dicLof.Add("d_filekoyu", My.Resources.Column_Name_KoyuImage)
        dicLof.Add("d_filesentaku1", My.Resources.Column_Name_SentakuImage1)
        dicLof.Add("d_filesentaku2", My.Resources.Column_Name_SentakuImage2)
        dicLof.Add("d_filesentaku3", My.Resources.Column_Name_SentakuImage3)
        dicLof.Add("d_filesentaku4", My.Resources.Column_Name_SentakuImage4)
        dicLof.Add("d_zip_po1", My.Resources.Column_Name_KyokuNo1)
        dicLof.Add("d_zip_po2", My.Resources.Column_Name_KyokuNo2)
        dicLof.Add("d_zip_po3", My.Resources.Column_Name_KyokuNo3)
        dicLof.Add("d_zip_twn1", My.Resources.Column_Name_ChoikiNo1)
        dicLof.Add("d_zip_twn2", My.Resources.Column_Name_ChoikiNo2)
        dicLof.Add("d_zip_twn3", My.Resources.Column_Name_ChoikiNo3)

        dicLof.Add("0", "変形なし")
        dicLof.Add("1", "長体")
        dicLof.Add("2", "平体")

        dicLofRev = New Dictionary(Of String, String)
        ' dicLofRev is the reverse map. Dictionary.Add throws on a repeated key, so every caption
        ' and label must be distinct.
        For Each skeyItem As String In dicLof.Keys
            dicLofRev.Add(dicLof(skeyItem), skeyItem)
        Next

    End Sub

    Public Function gf_Lof_UseColumnGet(ByRef lstRead As List(Of String)) As List(Of String)
        ' Returns, in file order, the item names from INAME lines that dicLof knows; an item
        ' referenced twice appears twice. dicLof must already be filled by
        ' gs_FontRule_LofInfoInit.
        Dim lstReturn As New List(Of String)
        Dim sLine As String
        Dim sIname() As String
        Dim iIndex As Integer

        For iIndex = 0 To lstRead.Count - 1
            sLine = lstRead(iIndex)
            If InStr(1, sLine, "INAME") <> 0 Then
                ' Mid from position 2 drops the first character, the leading tab, and the text
                ' after the first = is the item name; for example, tab INAME=d_sei gives d_sei.
                sIname = Split(Mid(sLine, 2, sLine.Length - 1), "=")
                If dicLof.ContainsKey(sIname(1)) Then
                    lstReturn.Add(sIname(1))
                End If
            End If
        Next
        Return lstReturn
    End Function
    Public Function gf_Lof_UseDBColumnGet(ByRef lstLofColumn As List(Of String)) As List(Of String)
        ' Turns item names into record columns, passing side 0 to gf_Get_DBCol; items whose column
        ' comes back empty are skipped.
        Dim lstReturn As New List(Of String)
        Dim ssDBColumn As String

        For iIndex As Integer = 0 To lstLofColumn.Count - 1
            ssDBColumn = gf_FontRule_GetGenkoColumn(lstLofColumn(iIndex), 0)
            If ssDBColumn <> "" Then
                lstReturn.Add(ssDBColumn)
            End If

        Next
        Return lstReturn
    End Function

    Public Function gf_GetLof_fromPatternCombo(ByRef cbPattern As AsysExtendControl.AecComboBox, ByVal lPrintSide As Long) As String

        ' Returns the file name of the first tblPattern row with the selected ID and the given
        ' side. The result is empty when nothing is selected or no such row exists.
        Dim tblPattern As New clsDataTable("tblPattern")
        Dim sSelected As String
        Dim sReturn As String = ""

        sSelected = cbPattern.GetSelectedItem_KVP_Key

        If sSelected <> "" Then
            ' Val turns the key into a number, so a non-numeric key queries lID=0.
            tblPattern.DBSelect("lID=" & Val(sSelected) & " and lPrintSide=" & lPrintSide)
            For Each dt As DataRow In tblPattern.GetAllRows
                sReturn = dt("sFileName")
                Exit For
            Next
        End If

        Return sReturn
    End Function

    Public Function gf_GetLofFromPattern(ByVal cPatternData As clsDataTable, ByVal lPatternID As Long, ByVal iPrintSide As Integer, Optional ByRef dPTMRow As DataRow = Nothing) As String
        ' Searches the already loaded table in memory, comparing ID and side as text. The first
        ' match supplies the file name and is returned in dPTMRow. With no match, dPTMRow is left
        ' as passed and the result is empty.
        Dim sReturn As String = ""
        For Each dOutputRowFlg As DataRow In cPatternData.GetAllRows
            If lPatternID.ToString = gf_DataRow_GetData(dOutputRowFlg, "lID") And iPrintSide.ToString = gf_DataRow_GetData(dOutputRowFlg, "lPrintSide") Then
                sReturn = gf_DataRow_GetData(dOutputRowFlg, "sFileName")
                dPTMRow = dOutputRowFlg
                Exit For
            End If
        Next

        Return sReturn
    End Function

    'ReRuleパターンのQRコードスキャン方向を取得
    Public Function gf_PatternDirectionCheck(ByVal sLOFFileName As String, ByRef iWayOfWrite As Integer, ByRef sHeight As String, ByRef sWidth As String) As Boolean
        ' The page size is taken from the line after the first <PAGEDEF line: a width greater than
        ' the height gives iWayOfWrite 1, otherwise 0. Example: SIZE=91,55 gives 1, width 91 and
        ' height 55. When no such pair is found, the result is False and the outputs are
        ' untouched.
        Dim bResult As Boolean
        Dim lstReadLof As New List(Of String)

        bResult = False

        gf_TextFile_Open(sLOFFileName, lstReadLof, gf_Config_Get(ConfigKeys.CharCode))

        Dim sHKData As String
        Dim sArr As String()
        For iCnt As Integer = 0 To lstReadLof.Count - 2
            If lstReadLof(iCnt).IndexOf("<PAGEDEF") <> -1 _
             And lstReadLof(iCnt + 1).IndexOf("SIZE=") <> -1 Then
                sHKData = lstReadLof(iCnt + 1).Replace("SIZE=", "")
                sArr = sHKData.Split(",")
                ' Val skips leading whitespace, so a tab before SIZE= does not affect the
                ' comparison.
                If Val(sArr(0)) > Val(sArr(1)) Then
                    iWayOfWrite = 1
                Else
                    iWayOfWrite = 0
                End If
                ' Width and height are returned as the raw text on either side of the comma, not
                ' as numbers.
                sWidth = sArr(0)
                sHeight = sArr(1)
                bResult = True
                Exit For
            End If
        Next

        Return bResult
    End Function

    Public Sub ls_PrintLocalCopy(ByRef sLofFile As String)
        'フォルダ作成
        Dim sPrintLocalCopyDir As String = gf_FileFolder_Get("work\") & "pattern\"

        If Directory.Exists(sPrintLocalCopyDir) = False Then
            gf_Folder_Create(sPrintLocalCopyDir)
        End If
        sPrintLocalCopyDir = gf_Path_EndsWith(sPrintLocalCopyDir, "\")
        '存在する場合、コピーせずそのパスを使用
        Dim saDestLofFileFullName() As String
        ' Example: a path ending \Pattern\sub\ABC.LOF is lower-cased and split on \pattern\; the
        ' last piece, sub\abc.lof, becomes the relative path under work\pattern\.
        saDestLofFileFullName = sLofFile.ToLower.Split(New String() {"\pattern\"}, StringSplitOptions.None)

        Dim iIndex As Long = saDestLofFileFullName.Count - 1
        gf_Folder_CreateWithSubFolder(saDestLofFileFullName(iIndex), sPrintLocalCopyDir)
        Dim sDestLofFile As String = sPrintLocalCopyDir & saDestLofFileFullName(iIndex)
        ' An existing copy is reused as it is, without comparing it to the source.
        If System.IO.File.Exists(sDestLofFile) = True Then
            sLofFile = sDestLofFile
            Exit Sub
        End If
        'ファイルがない場合、コピー、失敗する場合、コピーの先要件チェック


        'lofコピー
        If gf_File_Copy(sLofFile, sDestLofFile, True) Then

            '当該パターンが入っているLofファイル内容をチェック
            If gm_LofImagePathChange(sDestLofFile) = True Then
                ' The path is replaced only by a copy whose image paths were processed; otherwise
                ' the copy is deleted. When the copy itself fails, sLofFile keeps pointing at the
                ' original.
                sLofFile = sDestLofFile
            Else
                'コピー失敗場合にコピー先をけす
                gf_File_Delete(sDestLofFile)

            End If
        End If
    End Sub

    ''' <summary>
    ''' LOFファイル内のファイルパスを変換する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function gm_LofImagePathChange(ByVal sFileName As String) As Boolean

        'ファイルパス変換
        Dim bResult As Boolean
        Dim lstReadLof As List(Of String) = Nothing
        Dim sLineData As String
        Dim sbefore As String
        Dim sAfter As String
        Dim bChangeFlg As Boolean = False

        ' Rewrites each image path in the layout to a work-folder copy and saves the file only
        ' when some path changed.
        bResult = False

        If gf_TextFile_Open(sFileName, lstReadLof, gf_Config_Get(ConfigKeys.CharCode)) Then
            For i As Integer = 0 To lstReadLof.Count - 1
                ' Each FNAME= line other than INCLUDE FNAME= holds an image path. FNAME=, quotes
                ' and tabs are removed to get the bare path.
                If InStr(1, lstReadLof(i), "FNAME=") <> 0 And InStr(1, lstReadLof(i), "INCLUDE FNAME=") = 0 Then
                    sLineData = lstReadLof(i)
                    sbefore = Replace(sLineData, "FNAME=", "")
                    sbefore = Replace(sbefore, ControlChars.Quote, "")
                    sbefore = Replace(sbefore, vbTab, "")
                    ' lf_ImagePathChange returns either a work-folder copy or the original path.
                    sAfter = lf_ImagePathChange(sbefore)

                    If sAfter <> sbefore Then
                        'ファイルパスを更新し、フラグ立て
                        lstReadLof.Item(i) = vbTab & "FNAME=" & Chr(34) & sAfter & Chr(34)
                        bChangeFlg = True
                    End If
                End If
            Next
        End If

        If bChangeFlg Then
            Call gf_TextFile_Save(sFileName, lstReadLof, False, gf_Config_Get(ConfigKeys.CharCode), False)
        End If

        ' The result is True whatever happened above.
        bResult = True

        Return bResult

    End Function

    ''' <summary>
    ''' ファイルパスを変換する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function lf_ImagePathChange(ByVal sImagePath As String) As String

        Dim sReturn As String = ""
        Dim sWorkFolder As String
        Dim saDestImageFileFullName() As String

        'workパス作成
        saDestImageFileFullName = sImagePath.ToLower.Split(New String() {"\image\"}, StringSplitOptions.None)
        Dim iIndex As Long = saDestImageFileFullName.Count - 1
        sReturn = gf_FileFolder_Get("work\") & "image\" & saDestImageFileFullName(iIndex)

        ' An existing work copy is returned without copying again.
        If System.IO.File.Exists(sReturn) Then
            'workに存在していればそのパスを返す。
            Return sReturn
        End If

        sWorkFolder = gf_FileFolder_Get("work\") & "image\"
        If Directory.Exists(sWorkFolder) = False Then
            gf_Folder_Create(sWorkFolder)
        End If

        'フォルダ作成
        If gf_Folder_CreateWithSubFolder(saDestImageFileFullName(iIndex), sWorkFolder) Then
            'image表裏コピー
            If gf_File_Copy(sImagePath, sReturn, True) = False Then
                ' When the copy fails, the original path is returned, so the layout keeps pointing
                ' at the source image.
                sReturn = sImagePath
            End If
        End If

        Return sReturn

    End Function


    ''' <summary>
    ''' パターンファイルのバーコードチェックを行う
    ''' </summary>
    ''' <param name="sLOFFile"></param>
    ''' <param name="dOutputRow"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function gf_Pattern_YubinBarCodeCheck(ByVal sLOFFile As String, ByRef dOutputRow As DataRow, ByRef dPatternRow As DataRow) As Boolean
        ' Same flow as gf_Pattern_QRCheck, but for the postal barcode. Each INAME=YUBINBARCODE
        ' line triggers gf_YubinBarcode_Make, the image path goes into the definitions before the
        ' first reference, and the file is overwritten only when a line changed.
        Dim bResult As Boolean

        Dim lstReadLof As New List(Of String)
        Dim lIndex As Integer
        Dim sQrImage As String
        bResult = False
        Dim bChanged As Boolean
        bChanged = False

        gf_TextFile_Open(sLOFFile, lstReadLof, gf_Config_Get(ConfigKeys.CharCode))

        For lIndex = 0 To lstReadLof.Count - 1
            If InStr(1, lstReadLof(lIndex), "INAME=YUBINBARCODE") <> 0 Then
                sQrImage = gf_YubinBarcode_Make(dOutputRow, dPatternRow)

                If lf_LOF_YubinBarcodeImageSet(lstReadLof, sQrImage) Then
                    bChanged = True
                End If
            End If
        Next

        If bChanged Then
            gf_TextFile_Save(sLOFFile, lstReadLof, False, gf_Config_Get(ConfigKeys.CharCode), False)
            bResult = True
        End If
        Return bResult
    End Function

    Private Function lf_LOF_YubinBarcodeImageSet(ByRef lstReadLof As List(Of String), ByVal sYubinImage As String) As Boolean
        ' Works like lf_LOF_QRImageSet: definition lines get the image path two lines below their
        ' NAME line, and the first INAME reference stops the search.
        Dim bResult As Boolean
        Dim iQrImageNo As Integer
        bResult = False
        iQrImageNo = 0

        For iQrImageNo = 0 To lstReadLof.Count - 1
            If InStr(1, lstReadLof(iQrImageNo), "NAME=YUBINBARCODE") <> 0 Then
                If InStr(1, lstReadLof(iQrImageNo), "INAME=YUBINBARCODE") <> 0 Then
                    '元の設定終了
                    Exit For
                Else
                    bResult = True
                    lstReadLof(iQrImageNo + 2) = vbTab & "FNAME=" & Chr(34) & sYubinImage & Chr(34)
                    iQrImageNo = iQrImageNo + 2
                End If
            End If
        Next
        Return bResult
    End Function

    '表裏文字色一括変換
    Function gf_Pattern_StrKPrint(sLOFFile As String) As Boolean
        clsLog.Debug("sLOFFile =" & sLOFFile)

        ' The mode comes from configuration. 1 sets every colour line to the conversion colour, 2
        ' swaps only the target colour, and 0 or a non-numeric value does nothing and returns
        ' False.
        Dim iConvMode As Integer = Val(gf_Config_Get(ConfigKeys.Print_StrColorChange))
        Dim sConvertionColor As String = gf_Config_Get(ConfigKeys.Print_StrColorChange_ConversionColor)
        Dim sTargetColor As String = gf_Config_Get(ConfigKeys.Print_StrColorChange_TargetColor)

        clsLog.Debug("iConvMode =" & iConvMode)
        clsLog.Debug("sConvertionColor =" & sConvertionColor)
        clsLog.Debug("sTargetColor =" & sTargetColor)

        Dim sWork As String
        sWork = ""
        gf_Pattern_StrKPrint = False

        'LOFファイル名が未指定
        If sLOFFile.Length = 0 Then
            ' Each failed precondition is logged at debug level and returns False with the file
            ' untouched.
            sWork = "LOFファイル名が未指定"
            clsLog.Debug(sWork)
            Exit Function
        End If

        '処理モードが未指定
        If iConvMode = 0 Then
            sWork = "処理モードが未指定"
            clsLog.Debug(sWork)
            Exit Function
        End If

        'LOFファイルが存在しない
        If IO.File.Exists(sLOFFile) = False Then
            sWork = "LOFファイルが存在しない"
            clsLog.Debug(sWork)
            Exit Function
        End If


        '変換する色が未指定
        If sConvertionColor.Length = 0 Then
            sWork = "変換する色が未指定sConvertionColor=[" & sConvertionColor & "]"
            clsLog.Debug(sWork)
            Exit Function
        End If

        'LOFファイル読込
        Dim lstLOFData As New List(Of String)
        Dim sLOFData As String
        gf_TextFile_Open(sLOFFile, lstLOFData, gf_Config_Get(ConfigKeys.CharCode))
        ' The lines are joined with CRLF so mode 2 can replace across the whole text; both modes
        ' split the text back into lines for saving.
        sLOFData = String.Join(vbCrLf, lstLOFData)

        'LOFファイルの中身が無い
        If sLOFData.Length = 0 Then
            sWork = "LOFファイルの中身が無い"
            clsLog.Debug(sWork)
            Exit Function
        End If



        'ファイル名,拡張子分割
        Dim sDirectory As String
        Dim sFileName As String
        Dim sExpName As String
        sDirectory = IO.Path.GetDirectoryName(sLOFFile) '作業フォルダ
        sFileName = IO.Path.GetFileNameWithoutExtension(sLOFFile)
        sExpName = IO.Path.GetExtension(sLOFFile)
        clsLog.Debug("sFileName =" & sFileName)
        clsLog.Debug("sExpName=" & sExpName)

        'バックアップファイル作成
        Dim sBackupFile As String
        ' Example: a layout ABC.LOF is copied to ABC@.LOF in the same folder before any change,
        ' even when mode 2 later stops because no target is set.
        sBackupFile = sDirectory & "\" & sFileName & "@" & sExpName
        FileCopy(sLOFFile, sBackupFile)

        ' 表のTextColor全般を切り替える
        If iConvMode = 1 Then
            Dim aWork As String()
            aWork = Split(sLOFData, vbCrLf)

            Dim lLineNo As Long = 0
            Do While lLineNo <= aWork.Count - 1
                ' Only the first seven characters are upper-cased and searched, so a line matches
                ' only when it starts with one tab followed by COLOR= in any case. BCOLOR lines
                ' and lines indented by two tabs are skipped.
                If InStr(Left(aWork(lLineNo), 7).ToUpper, vbTab & "COLOR=") <> 0 Then
                    ' The whole line is replaced, so anything after the colour values on it is
                    ' lost.
                    aWork(lLineNo) = vbTab & "COLOR=" & sConvertionColor
                End If
                lLineNo += 1
            Loop

            '内容をファイルに書く
            gf_TextFile_Save(sLOFFile, New List(Of String)(aWork), False, gf_Config_Get(ConfigKeys.CharCode), False)
            gf_Pattern_StrKPrint = True
        End If

        ' " sTargetColor " が含まれれば " sConvertionColor　"に切り替える
        If iConvMode = 2 Then
            If sTargetColor.Length = 0 Then
                sWork = "変換対象が未指定sTargetColor=[" & sTargetColor & "]"
                clsLog.Debug(sWork)
                Exit Function
            End If

            ' Replace is case-sensitive and works on the text, so only a tab, COLOR= and the exact
            ' target text are swapped.
            sLOFData = Replace(sLOFData, vbTab & "COLOR=" & sTargetColor, vbTab & "COLOR=" & sConvertionColor)

            gf_TextFile_Save(sLOFFile, New List(Of String)(Split(sLOFData, vbCrLf)), False, gf_Config_Get(ConfigKeys.CharCode), False)
            ' True means the file was rewritten.
            gf_Pattern_StrKPrint = True
        End If

    End Function
End Module
