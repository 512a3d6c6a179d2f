Imports System.IO

''' <summary>
''' Takes incoming card data files from input to registration: it expands zip archives, decrypts
''' .bwd files, optionally rewrites the older three-line record layout into single-line records,
''' renames legacy header names, checks every value, and then hands the rows to gf_MSD_REGIST,
''' moving or copying the files afterwards. Most helpers share one table shape, a List(Of
''' Dictionary(Of Integer, String)) whose element 0 maps column index to column name and whose later
''' elements are data rows keyed by the same indexes, so header lookups assume contiguous keys from
''' 0. Per-column conversion settings and the DB-to-CSV column map are built by LoadCSVImportDef and
''' then consumed by CSVConvert, which applies ImportCSVConvert to each cell. MakeCSVHeader must run
''' while element 0 is still the file's first line, before SetCSVHeader replaces or prepends the
''' header. A quote-aware splitter, Lib_csv_SepToArr, relies on Lib_csv_ItemCnt to size its output
''' array.
''' </summary>
Module mdImport
    ''' <summary>
    ''' One column's conversion options, read from an import definition row; each conversion has an
    ''' on/mode value and an order value that chooses the slot (0 to 3) it runs in within
    ''' ImportCSVConvert.
    ''' </summary>
    Structure T_CSVConvertSetting
        ''' <summary>
        ''' Holds the value looked up in dicRowNoDBColExchange, not the raw lDBCol of the row;
        ''' CSVConvert uses it as the key into dicRelation.
        ''' </summary>
        Dim lDBCol As Long
        ''' <summary>
        ''' 1 lowers the case and 2 raises it in ImportCSVConvert; any other value leaves the text
        ''' alone.
        ''' </summary>
        Dim lBigToSmall As Long
        ''' <summary>
        ''' 0 means no change; any other value is passed unchanged as the mode of
        ''' gf_StringConv_KanaHenkan (1 to 4 are handled there).
        ''' </summary>
        Dim lHanToZen As Long
        ''' <summary>
        ''' 1 converts with vbKatakana and 2 with vbHiragana; other values do nothing.
        ''' </summary>
        Dim lKanaToHira As Long
        ''' <summary>
        ''' 1 calls gf_StringConv_StringToKanjiNum with PostFlg False (digit by digit) and 2 with
        ''' PostFlg True (with place units).
        ''' </summary>
        Dim lNumToKanji As Long
        ''' <summary>
        ''' The four order fields are compared with the loop counter 0..3 in ImportCSVConvert, so a
        ''' value outside that range means the step never runs.
        ''' </summary>
        Dim lBigToSmallOrder As Long
        Dim lHanToZenOrder As Long
        Dim lKanaToHiraOrder As Long
        Dim lNumToKanjiOrder As Long
        ''' <summary>
        ''' When non-empty, every conversion is skipped and this text is used only for cells that
        ''' are empty.
        ''' </summary>
        Dim sInit As String
    End Structure
    ''' <summary>
    ''' Rebuilds the conversion list and the DB-to-CSV column map from the rows of cImportDef;
    ''' dicRowNoDBColExchange is read only and must already hold the mapping for each lDBCol that
    ''' should be imported.
    ''' </summary>
    Public Sub LoadCSVImportDef(ByRef cImportDef As clsDataTable, ByRef lstConvertSetting As List(Of T_CSVConvertSetting), ByRef dicRelation As Dictionary(Of Integer, Integer), ByRef dicRowNoDBColExchange As Dictionary(Of Integer, Integer), Optional ByVal sID As String = "")
        Dim sConvert As T_CSVConvertSetting
        Dim bAddFlg As Boolean

        ' Both outputs are cleared so repeated calls do not mix definitions; the exchange map is
        ' left as the caller passed it.
        lstConvertSetting.Clear()
        dicRelation.Clear()

        For Each row As DataRow In cImportDef.GetAllRows()
            bAddFlg = False
            ' An empty sID takes every definition row; otherwise only rows whose lID matches sID
            ' as text are used.
            If sID = "" Then
                bAddFlg = True
            Else
                If gf_DataRow_GetData(row, "lID") = sID Then
                    bAddFlg = True
                End If
            End If

            If bAddFlg Then
                ' Rows whose lDBCol has no entry in the exchange map are ignored completely,
                ' producing neither a setting nor a relation.
                If dicRowNoDBColExchange.ContainsKey(CInt(row("lDBCol"))) Then
                    sConvert = New T_CSVConvertSetting()
                    sConvert.lDBCol = dicRowNoDBColExchange.Item(CInt(row("lDBCol")))
                    sConvert.lBigToSmall = CLng(row("lBigToSmall"))
                    sConvert.lHanToZen = CLng(row("lHanToZen"))
                    sConvert.lKanaToHira = CLng(row("lKanaToHira"))
                    sConvert.lNumToKanji = CLng(row("lNumToKanji"))
                    sConvert.lBigToSmallOrder = CLng(row("lBigToSmallOrder"))
                    sConvert.lHanToZenOrder = CLng(row("lHanToZenOrder"))
                    sConvert.lKanaToHiraOrder = CLng(row("lKanaToHiraOrder"))
                    sConvert.lNumToKanjiOrder = CLng(row("lNumToKanjiOrder"))
                    sConvert.sInit = gf_DataRow_GetData(row, "sInit")
                    ' A setting is kept only if it changes something; for example a row with all
                    ' four flags 0 and an empty sInit is not stored but still gets its relation
                    ' below.
                    If sConvert.lBigToSmall <> 0 Or sConvert.lHanToZen <> 0 Or sConvert.lKanaToHira <> 0 Or sConvert.lNumToKanji <> 0 Or sConvert.sInit <> "" Then
                        lstConvertSetting.Add(sConvert)
                    End If
                    ' Maps the exchanged DB column to the CSV column index; Dictionary.Add throws
                    ' ArgumentException if two selected rows exchange to the same DB column.
                    dicRelation.Add(dicRowNoDBColExchange.Item(CInt(row("lDBCol"))), CInt(row("lCSVCol")))
                End If
            End If

        Next

    End Sub

    ''' <summary>
    ''' 暗号化ファイルを復号する
    ''' </summary>
    Public Function DecodeImportFile(ByVal sFilePath As String) As String
        ' Produces a decrypted copy of sFilePath and returns its path, or an empty string when the
        ' in-process decryption reports failure.
        Dim sRetFile As String
        Dim sDesPath As String

        sRetFile = ""
        ' The output name appends to the full input name, so "C:\in\a.bwd" becomes
        ' "C:\in\a.bwd_DEC.csv"; gf_Import_WebDataImport relies on this double extension when it
        ' derives the file ID.
        sDesPath = sFilePath & "_DEC.csv"

        ' The WebOld setting chooses between an external program in the install folder and the
        ' clsCipher_Decording class with the configured cipher key.
        If gf_Config_Get(ConfigKeys.WebOld) = "1" Then

            Dim sAppPath As String
            Dim sArg As String

            sAppPath = gf_Config_Get(ConfigKeys.BizCardInstallPath) & "\as_des.exe"
            sArg = "-K<DES_KEY> -D """ & sFilePath & """ """ & sDesPath & """"
            clsLog.Debug(sAppPath & " -D """ & sFilePath & """ """ & sDesPath & """", Nothing)

            ' This branch always continues to the assignment below, so callers receive sDesPath
            ' without any result being inspected here.
            ProcessStart(sAppPath, sArg, True, True, True)
        Else

            ' A False result skips the assignment of sDesPath, leaving the empty return value.
            If Not clsCipher_Decording.DecryptFile(sFilePath, sDesPath, gf_Config_Get(ConfigKeys.CipherKey)) Then
                GoTo EndProc
            End If
        End If

        sRetFile = sDesPath

EndProc:
        Return sRetFile
    End Function

    ''' <summary>
    ''' Applies one column's conversions to a single cell value and returns the new text, logging it
    ''' before and after.
    ''' </summary>
    Public Function ImportCSVConvert(ByVal sText As String, ByVal lBigToSmall As Long, ByVal lHanToZen As Long, ByVal lKanaToHira As Long, ByVal lNumToKanji As Long, ByVal lBigToSmallOrder As Integer, ByVal lHanToZenOrder As Integer, ByVal lKanaToHiraOrder As Integer, ByVal lNumToKanjiOrder As Integer, ByVal sInit As String) As String

        Dim sConv As String

        sConv = sText
        clsLog.info("変換前文字列：" & sConv)

        ' sInit and the four conversions are exclusive: with a non-empty sInit the text is only
        ' replaced when it is empty, and a non-empty text comes back unchanged.
        If sInit <> "" Then
            If sText = "" Then
                sConv = sInit
            End If
        Else
            ' Each of the four slots runs at most one conversion, the first in the ElseIf chain
            ' whose order equals the slot; example: orders BigToSmall 2, HanToZen 0, KanaToHira 1,
            ' NumToKanji 3 run width, then kana, then case, then numerals, while two steps with
            ' the same order value mean only the earlier one in the chain runs.
            For lRet As Integer = 0 To 3
                If lBigToSmallOrder = lRet Then
                    Select Case lBigToSmall
                        Case 1
                            sConv = StrConv(sConv, vbLowerCase)
                        Case 2
                            sConv = StrConv(sConv, vbUpperCase)
                    End Select
                ElseIf lHanToZenOrder = lRet Then
                    Select Case lHanToZen
                        ' Mode 0 is an explicit no-op so that only non-zero modes reach the width
                        ' conversion routine.
                        Case 0
                        Case Else
                            sConv = gf_StringConv_KanaHenkan(sConv, lHanToZen)
                    End Select
                ElseIf lKanaToHiraOrder = lRet Then
                    Select Case lKanaToHira
                        Case 1
                            sConv = StrConv(sConv, vbKatakana)
                        Case 2
                            sConv = StrConv(sConv, vbHiragana)
                    End Select
                ElseIf lNumToKanjiOrder = lRet Then
                    Select Case lNumToKanji
                        Case 1
                            sConv = gf_StringConv_StringToKanjiNum(sConv, False)
                        Case 2
                            sConv = gf_StringConv_StringToKanjiNum(sConv, True)
                    End Select
                End If
            Next

        End If

        clsLog.info("変換後文字列：" & sConv)

        Return sConv

    End Function


    '-------------------------------------------------------------------------------
    '   機能:文字列中に含まれる半角カナと全角カナの変換
    '   引数:sStr       :変換する文字列
    '       :lMode      :変換モード
    '                       0:変換なし
    '                       1:全角にする
    '                       2:半角にする
    '                       3:半角→全角
    '                       4:全角→半角
    '  戻値:変換後の文字列
    '-------------------------------------------------------------------------------
    Function gf_StringConv_KanaHenkan(ByVal sStr As String, ByVal lMode As Long) As String

        ' Converts character width according to lMode (see header); modes 3 and 4 work per
        ' character and leave alone any character gf_StringConv_KanaCheck reports as kana.
        Dim lLoop As Long
        Dim sConv As String  '変換後文字列
        Dim sChar As String  '変換前の文字列の１文字分
        Dim info As System.Globalization.StringInfo

        sConv = ""
        ' The input is the default result, covering mode 0, unknown modes and an empty string in
        ' modes 3 and 4.
        gf_StringConv_KanaHenkan = sStr

        Select Case lMode
            Case 0  '変換なし
            Case 1 '全角にする
                gf_StringConv_KanaHenkan = StrConv(sStr, vbWide)
            Case 2 '半角にする
                gf_StringConv_KanaHenkan = StrConv(sStr, vbNarrow)
            Case 3, 4  '3:半角→全角　4:全角→半角
                ' StringInfo splits the text into text elements, so surrogate pairs and combining
                ' sequences are passed to StrConv as one unit.
                info = New System.Globalization.StringInfo(sStr)
                If info.LengthInTextElements > 0 Then
                    For lLoop = 0 To info.LengthInTextElements - 1 Step 1
                        '１文字抽出
                        sChar = info.SubstringByTextElements(lLoop, 1)
                        ' Characters classified 1 or 2 by the configured patterns are appended
                        ' unchanged; every other character is widened in mode 3 or narrowed in
                        ' mode 4.
                        Select Case gf_StringConv_KanaCheck(sChar)
                            Case 1, 2
                            Case Else
                                If lMode = 3 Then
                                    '半角から全角
                                    sChar = StrConv(sChar, vbWide)
                                Else
                                    '全角から半角
                                    sChar = StrConv(sChar, vbNarrow)
                                End If
                        End Select

                        sConv = sConv & sChar
                    Next lLoop
                    gf_StringConv_KanaHenkan = sConv
                End If
        End Select


    End Function
    '-------------------------------------------------------------------------------
    '   機能:半角カナかどうかを判断する。
    '   引数:sChar      :半角カナかどうか判断する文字列（文字）
    '  戻値:0:半角カナではない
    '       1:半角カナ
    '       2:全角カナ
    '-------------------------------------------------------------------------------
    Function gf_StringConv_KanaCheck(ByVal sChar As String) As Integer

        ' Classifies one character with two regular expressions taken from configuration,
        ' returning 0, 1 or 2 as in the header.
        Dim sHankakuPattern As String   '判断する半角カナ
        Dim sZenkakuPattern As String   '判断する全角カナ

        sHankakuPattern = gf_Config_Get(ConfigKeys.HankakuKana)
        sZenkakuPattern = gf_Config_Get(ConfigKeys.ZenkakuKana)

        gf_StringConv_KanaCheck = 0
        ' An empty pattern disables that test; Regex.IsMatch finds a match anywhere in sChar
        ' unless the configured pattern is anchored.
        If sHankakuPattern <> "" Then
            ' The half-width test runs first and exits, so a character matching both patterns is
            ' reported as 1.
            If System.Text.RegularExpressions.Regex.IsMatch(sChar, sHankakuPattern) Then
                gf_StringConv_KanaCheck = 1
                Exit Function
            End If
        End If
        If sZenkakuPattern <> "" Then
            If System.Text.RegularExpressions.Regex.IsMatch(sChar, sZenkakuPattern) Then
                gf_StringConv_KanaCheck = 2
            Else
            End If
        Else
        End If

    End Function

    ''' <summary>
    ''' Rewrites each run of digits in agStr as kanji numerals and keeps all other characters in
    ''' place; example with PostFlg True: "ab12c" becomes "ab十二c", with PostFlg False it becomes
    ''' "ab一二c".
    ''' </summary>
    Function gf_StringConv_StringToKanjiNum(ByVal agStr As String, PostFlg As Boolean) As String

        Dim wStrBuff As String   '数値を漢数字に変化した文字列
        Dim ReturnStr As String  '戻り値文字列
        Dim CPos As Integer      '文字報位置
        Dim GetChar As String    '１文字取得
        Dim StrLeng As Integer   '文字列長
        Dim Number As Long       '数値

        '空白の場合、なにもしない
        If agStr.Trim = "" Then
            ' Empty or whitespace-only input is returned as it came in.
            Return agStr
        End If

        StrLeng = agStr.Length
        CPos = 0
        wStrBuff = Nothing
        ReturnStr = Nothing
        Dim ContinueFlg As Boolean = False

        ' Reads one character per pass and collects digits in wStrBuff; the run is flushed to
        ' kanji when a non-digit arrives, when it exceeds 8 characters, when the run is just "0",
        ' or at the last character.
        Do While StrLeng - CPos > 0
            '１文字取得
            GetChar = Mid(agStr, CPos + 1, 1)
            '取得文字が数値かチェック
            If IsNumeric(GetChar) Then
                ContinueFlg = False '継続中を解除
                '数値の場合
                GetChar = StrConv(GetChar, vbNarrow) '半角に変換
                wStrBuff = wStrBuff & GetChar        '数値文字列に追加
                GetChar = Nothing
                '９桁以上か、"0"の場合
                If wStrBuff.Length > 8 Or wStrBuff = "0" Then
                    ' Forcing a flush at nine digits keeps Number well inside the Long range, so
                    ' "1234567890" is converted as a nine-digit number followed by a separate "0";
                    ' a leading "0" is flushed alone, so "05" becomes "〇" then "五".
                    ContinueFlg = True
                End If
            Else
                '数値以外の場合 は継続中
                ContinueFlg = True
            End If
            '継続中　かつ、数値文字列がある か、最後の１文字
            If (ContinueFlg = True And wStrBuff <> "") Or _
               (StrLeng = CPos + 1 And wStrBuff <> "") Then
                ' The digit run is converted from its string form; it holds only narrowed digits
                ' at this point.
                Number = wStrBuff  '文字列で受け取って、数値に変換
                '数値->漢数字
                wStrBuff = lf_StringConv_StringNumberToKanji(Number, PostFlg, False)
                ' When the flush was caused by a non-digit, GetChar still holds it, so the kanji
                ' go in front of it; when caused by a digit, GetChar was cleared and only the
                ' kanji are appended.
                GetChar = wStrBuff & GetChar
                wStrBuff = Nothing
            End If
            'リターン文字列に文字を追加
            ReturnStr = ReturnStr & GetChar
            CPos = CPos + 1
        Loop

        gf_StringConv_StringToKanjiNum = ReturnStr

    End Function
    ''' <summary>
    ''' Turns a non-negative number into kanji, either digit by digit (PostFlg False) or with place
    ''' units such as 十, 百, 千, 万 and 億 (PostFlg True); negative input returns Nothing.
    ''' </summary>
    Private Function lf_StringConv_StringNumberToKanji(ByVal Number As Long, PostFlg As Boolean, ExtFlg As Boolean) As String

        Dim param(2, 10) As String     '単位
        Dim unit(2, 11) As String      '単位
        Dim NumChar As String          '数値文字
        Dim Rgth As Integer            '文字列長
        Dim CPos As Integer            '処理位置
        Dim OneChar As String          '１文字
        Dim IntChar As Integer         '１文字を数値に変換

        '　戻り値文字列
        lf_StringConv_StringNumberToKanji = Nothing
        '　数値チェック
        If Number < 0 Then Exit Function

        '単位(万未満)設定
        param(0, 0) = "〇" : param(1, 0) = "零"
        ' Row 0 of param holds the plain numerals and row 1 the alternative forms; ch selects the
        ' row.
        param(0, 1) = "一" : param(1, 1) = "壱"
        param(0, 2) = "二" : param(1, 2) = "弐"
        param(0, 3) = "三" : param(1, 3) = "参"
        param(0, 4) = "四" : param(1, 4) = "四"
        param(0, 5) = "五" : param(1, 5) = "五"
        param(0, 6) = "六" : param(1, 6) = "六"
        param(0, 7) = "七" : param(1, 7) = "七"
        param(0, 8) = "八" : param(1, 8) = "八"
        param(0, 9) = "九" : param(1, 9) = "九"

        ' unit is indexed by the power of ten of the digit, so 4 gives 万 and 8 gives 億 and the
        ' 十/百/千 pattern repeats inside each group of four; indexes run to 11, covering twelve
        ' digits.
        unit(0, 0) = Nothing : unit(1, 1) = Nothing
        unit(0, 1) = "十" : unit(1, 1) = "拾"
        unit(0, 2) = "百" : unit(1, 2) = "百"
        unit(0, 3) = "千" : unit(1, 3) = "千"
        unit(0, 4) = "万" : unit(1, 4) = "万"
        unit(0, 5) = "十" : unit(1, 5) = "拾"
        unit(0, 6) = "百" : unit(1, 6) = "百"
        unit(0, 7) = "千" : unit(1, 7) = "千"
        unit(0, 8) = "億" : unit(1, 8) = "億"
        unit(0, 9) = "十" : unit(1, 9) = "拾"
        unit(0, 10) = "百" : unit(1, 10) = "百"
        unit(0, 11) = "千" : unit(1, 11) = "千"

        '数値を文字列に変換
        NumChar = CStr(Number)
        ' Digits are taken from the right, so CPos is the power of ten of the current digit and
        ' each result is prepended to wStrBuff.
        Rgth = NumChar.Length
        CPos = 0
        Dim wStrBuff As String = Nothing
        Dim ch As Integer = 0
        ' ch is 1 only when both PostFlg and ExtFlg are True; the call in this file passes ExtFlg
        ' False, so it produces row 0 characters.
        If PostFlg Then
            ch = IIf(ExtFlg, 1, 0)
        End If
        '--------------------------------------------------------------------
        'string -> kanji
        '--------------------------------------------------------------------
        Do While Rgth - CPos > 0
            '1文字抽出（下位から抽出していく）
            OneChar = Mid(NumChar, Rgth - CPos, 1)
            '漢数字に変換
            IntChar = CInt(Val(OneChar))
            ' With units, a zero digit normally produces nothing, 1 drops its numeral before 十, 百
            ' and 千, and other digits produce numeral plus unit; example 120000 gives 二万 at CPos 4
            ' and then 十 at CPos 5, so "十二万".
            If PostFlg Then
                Select Case IntChar
                    Case 0
                        ' A one-digit zero is the only case where 〇 is written with units on.
                        If Rgth = 1 Then
                            wStrBuff = param(ch, IntChar)
                        ElseIf (CPos = 4 Or CPos = 8) And Val(Left(NumChar, Rgth - CPos)) Mod 10000 <> 0 Then
                            ' 単位が万または億の場合は桁内に数値があれば単位を表示
                            wStrBuff = unit(ch, CPos) & wStrBuff
                        End If
                    Case 1
                        ' With ExtFlg True the ones digit 1 keeps its numeral even though the
                        ' condition also matches the leading digit of a number.
                        If (Rgth = CPos + 1) And ExtFlg Then
                            ' 下一桁を拡張した場合は"一"を必ず記載
                            wStrBuff = param(ch, IntChar) & unit(ch, CPos) & wStrBuff
                        Else
                            ' A 1 in the ones place, at 万 or at 億 keeps its numeral, as in 一万 for
                            ' 10000; before 十, 百 or 千 only the unit is written, as in 十二 for 12.
                            Select Case unit(ch, CPos)
                                Case Nothing, "万", "億"
                                    '単位なしの場合
                                    '単位が万または億の場合
                                    wStrBuff = param(ch, IntChar) & unit(ch, CPos) & wStrBuff
                                Case Else
                                    ' 単位がある場合は"一"を表示しない
                                    wStrBuff = unit(ch, CPos) & wStrBuff
                            End Select
                        End If

                    Case Else
                        wStrBuff = param(ch, IntChar) & unit(ch, CPos) & wStrBuff
                End Select
            Else
                ' Without units every digit maps directly, zeros included: 2024 becomes "二〇二四".
                wStrBuff = param(ch, IntChar) & wStrBuff
            End If
            CPos = CPos + 1
        Loop

        lf_StringConv_StringNumberToKanji = wStrBuff

    End Function

    ''' <summary>
    ''' Imports every file in lstFile and returns the outcome; the first file that fails to open or
    ''' fails validation stops the loop and returns False, while a failed registration sets False
    ''' but lets later files continue and may be overwritten by a later success.
    ''' </summary>
    Function gf_Import_WebDataImport(ByRef lstFile As List(Of String), bMailRecv As Boolean, ByRef dicCSVData As Dictionary(Of String, String), sSaveMailRecv As String) As Boolean

        Dim sImportFile As String
        Dim sCSVFile As String
        Dim cCSV As clsCSV
        Dim sFileID As String

        Dim lstTmp As New List(Of String)
        Dim lstZipExtract As List(Of String)
        Dim bRet As Boolean
        Dim bDecFile As Boolean

        Dim lstMailBodyFormat As List(Of String) = Nothing


        bRet = True
        gf_Import_WebDataImport = False

        'zipファイルは解凍したファイルを対象にする
        For i As Integer = 0 To lstFile.Count - 1
            ' The extension comparison is case-sensitive here, so only names ending in lowercase
            ' ".zip" are expanded; their extracted files replace them in the list.
            If Path.GetExtension(lstFile(i)) = ".zip" Then
                lstZipExtract = gf_Zip_Extract(lstFile(i))
                For j As Integer = 0 To lstZipExtract.Count - 1
                    lstTmp.Add(lstZipExtract(j))
                Next
            Else
                lstTmp.Add(lstFile(i))
            End If
        Next

        ' lstFile is passed ByRef and is refilled with the expanded list, so the caller sees the
        ' extracted file names.
        lstFile.Clear()
        For i As Integer = 0 To lstTmp.Count - 1
            lstFile.Add(lstTmp(i))
        Next

        ' The mail template is loaded only for mail reception; otherwise lstMailBodyFormat stays
        ' Nothing and ImportResultSave is never called.
        If bMailRecv Then
            gf_TextFile_Open("mail_recieve.txt", lstMailBodyFormat, "Default")
        End If

        For i As Integer = 0 To lstFile.Count - 1
            sImportFile = lstFile(i)
            clsLog.info("インポートファイル：" & sImportFile)

            bDecFile = False
            ' bDecFile records that sCSVFile is the decrypted copy, which changes how the file ID
            ' is derived below.
            If Path.GetExtension(sImportFile).ToLower = ".bwd" Then
                sCSVFile = DecodeImportFile(sImportFile)
                bDecFile = True
            Else
                sCSVFile = sImportFile
            End If

            ' The layout conversion deletes the file it reads and returns a new "_V5Convert.csv"
            ' path, so sCSVFile is replaced.
            If gf_Config_Get(ConfigKeys.WebOld) = "1" Then
                sCSVFile = ConvertOldBWDToNewBWD(sCSVFile)
            End If

            cCSV = New clsCSV()
            ' Only after a successful open is cCSV.csv used; a failed open is handled in the Else
            ' branch at the end of the loop.
            If cCSV.CSVFileOpen(sCSVFile, True, False) Then
                clsLog.info("ファイルオープンに成功")

                If bMailRecv Then

                    ' Backslashes are normalised before taking the name; for a decrypted
                    ' "X.bwd_DEC.csv" the first call gives "X.bwd_DEC" and the second call below
                    ' strips ".bwd_DEC", leaving "X".
                    sFileID = IO.Path.GetFileNameWithoutExtension(sCSVFile.Replace("\"c, IO.Path.DirectorySeparatorChar))

                    If bDecFile Then
                        '復号化したファイル名はファイル名の拡張子はbwdとする
                        sFileID = IO.Path.GetFileNameWithoutExtension(sFileID)
                    End If

                    ' In mail mode only sMailID is set, and only when dicCSVData has an entry for
                    ' this file ID.
                    If dicCSVData.ContainsKey(sFileID) Then
                        cCSV.SetValue("sMailID", dicCSVData.Item(sFileID))
                    End If
                Else
                    ' Outside mail mode every key/value pair of dicCSVData is passed to SetValue
                    ' for this file.
                    For Each sKey As String In dicCSVData.Keys
                        cCSV.SetValue(sKey, dicCSVData(sKey))
                    Next
                End If

                ' Legacy header names must be renamed before validation, which looks columns up by
                ' their new names.
                gf_Import_ColumnNameChange(cCSV.csv)

                Dim lstError As New List(Of String)

                ' The check returns True when it found errors, so this branch is the rejected
                ' case; it also writes the "_ImportError.txt" file that ImportErrorFileCopy picks
                ' up.
                If gf_Import_CheckSaveDataValue(sCSVFile, cCSV.csv, lstError, bMailRecv, True, False) Then
                    clsLog.info("インポート内容　NG")


                    If bMailRecv Then
                        clsLog.info("メール受信のため、エラーファイルをインポートエラーフォルダーにコピー")
                        Call ImportErrorFileCopy(sImportFile, sCSVFile)
                        gf_File_Delete(sImportFile)
                        gf_File_Delete(sCSVFile)
                    End If

                    bRet = False
                    ' Exit For also skips the gf_File_Delete at the end of the loop body, so
                    ' outside mail mode the working file and its error report stay where they are.
                    Exit For
                Else
                    clsLog.info("インポート内容　OK")
                    Dim bPBS As Boolean = False
                    Dim bLordara_Mode As Boolean = False

                    If gf_Config_Get(ConfigKeys.PBS) = "1" Then
                        bPBS = True
                    End If
                    If gf_Config_Get(ConfigKeys.Lordara_Mode) = "1" Then
                        bLordara_Mode = True
                    End If

                    ' bRet is overwritten for each registered file, so with no validation error
                    ' the returned value reflects the last file registered.
                    If Not gf_MSD_REGIST(cCSV.csv, 0, False, bPBS, bLordara_Mode, True) Then
                        bRet = False
                    Else
                        bRet = True
                    End If

                    ' In mail mode the summary is written and both the original and the working
                    ' file are deleted whatever the registration result was.
                    If bMailRecv Then
                        Call ImportResultSave(cCSV.csv, lstMailBodyFormat, sImportFile, sSaveMailRecv)
                        gf_File_Delete(sImportFile)
                        gf_File_Delete(sCSVFile)
                    Else
                        ' Outside mail mode a successful import moves the original into the Back
                        ' folder and a failed one copies it and its working files to ImportError.
                        If bRet = True Then
                            ' Back  フォルダへ移動
                            gf_File_MoveUnderFolder(sImportFile, "Back\", "")
                        Else
                            Call ImportErrorFileCopy(sImportFile, sCSVFile)
                        End If
                    End If

                End If

                ' When the file was used directly, sCSVFile is the same path as sImportFile, so
                ' this deletes the import file itself.
                gf_File_Delete(sCSVFile)
            Else
                ' An unreadable file is copied to ImportError and ends the whole run with False.
                clsLog.info("CSVオープン　NG")
                Call ImportErrorFileCopy(sImportFile, sCSVFile)
                bRet = False
                Exit For
            End If

        Next

        gf_Import_WebDataImport = bRet

    End Function

    ''' <summary>
    ''' Copies up to three files into the relative ImportError folder: the original import file, the
    ''' working CSV and the "_ImportError.txt" report written by gf_Import_ErrorFileSave; each is
    ''' copied only if it exists.
    ''' </summary>
    Private Sub ImportErrorFileCopy(sImportFileName As String, sCSVFileName As String)
        Dim sErrFile As String = ""

        ' Only the file name is kept, so the copy lands directly in ImportError whatever folder
        ' the source was in.
        sErrFile = "ImportError\" & Path.GetFileName(sImportFileName)
        If File.Exists(sImportFileName) Then
            gf_File_Copy(sImportFileName, sErrFile, True)
            clsLog.info("コピー元：" & sImportFileName & "　コピー先：" & sErrFile)
        End If

        sErrFile = "ImportError\" & Path.GetFileName(sCSVFileName)
        If File.Exists(sCSVFileName) Then
            gf_File_Copy(sCSVFileName, sErrFile, True)
            clsLog.info("コピー元：" & sCSVFileName & "　コピー先：" & sErrFile)
        End If

        ' The report name is derived from the working CSV path, matching the name
        ' gf_Import_ErrorFileSave builds from the same path.
        sErrFile = "ImportError\" & Path.GetFileName(sCSVFileName) & "_ImportError.txt"
        If File.Exists(sCSVFileName & "_ImportError.txt") Then
            gf_File_Copy(sCSVFileName & "_ImportError.txt", sErrFile, True)
            clsLog.info("コピー元：" & sCSVFileName & "_ImportError.txt　コピー先：" & sErrFile)
        End If

    End Sub

    Public Function ConvertOldBWDToNewBWD(ByVal sCSVFileName As String) As String
        Dim sHeaderFile As String
        Dim lstHeader As New List(Of String)
        Dim sHeader1 As String
        Dim arrHeader1() As String
        Dim lstData As New List(Of String)
        Dim iLocateSeikyu As Integer = -1
        Dim iLocateDeliveryTo As Integer = -1
        Dim iLocateGenkoGaiji As Integer = -1
        Dim iLocateRubiStsSei As Integer = -1
        Dim iLocateRubiStsMei As Integer = -1
        Dim iLocateRubiSei As Integer = -1
        Dim iLocateRubiMei As Integer = -1
        Dim iLocateNameSei As Integer = -1
        Dim iLocateNameMei As Integer = -1
        Dim iLocateNameOut As Integer = -1
        Dim iLocateParts1 As Integer = -1
        Dim iLocateParts2 As Integer = -1
        Dim iLocateParts3 As Integer = -1
        Dim iLocateParts4 As Integer = -1
        Dim arrData() As String
        Dim arrGenko() As String
        Dim info As System.Globalization.StringInfo
        Dim sConvertName As String
        Dim iPos As Integer
        Dim sGaiji() As String
        Dim sGaijiEncoding As String
        Dim sConvertString As String

        sHeaderFile = gf_Config_Get(ConfigKeys.BizCardInstallPath) & "\V4BWDHeader.txt"
        gf_TextFile_Open(sHeaderFile, lstHeader, "Default")

        sHeader1 = lstHeader(1)
        arrHeader1 = sHeader1.Split(",")
        sHeader1 = ""
        For i As Integer = 0 To CInt(arrHeader1.Count) - 1
            If i <> 0 Then
                sHeader1 &= ","
            End If
            sHeader1 &= "ura_" & arrHeader1(i)
        Next
        lstHeader.Add(sHeader1)

        iLocateSeikyu = -1
        iLocateDeliveryTo = -1
        iLocateGenkoGaiji = -1
        iLocateRubiStsSei = -1
        iLocateRubiStsMei = -1
        iLocateRubiSei = -1
        iLocateRubiMei = -1
        iLocateNameSei = -1
        iLocateNameMei = -1
        iLocateNameOut = -1
        iLocateParts1 = -1
        iLocateParts2 = -1
        iLocateParts3 = -1
        iLocateParts4 = -1
        'ヘッダー行を変換
        '追加する項目の位置を取得
        arrHeader1 = lstHeader(0).Split(",")
        For i As Integer = 0 To CInt(arrHeader1.Count) - 1
            If arrHeader1(i) = "sSeikyu" Then
                iLocateSeikyu = i
            End If
            If arrHeader1(i) = "sDeliveryTo" Then
                iLocateDeliveryTo = i
            End If
        Next
        arrHeader1 = lstHeader(1).Split(",")
        For i As Integer = 0 To CInt(arrHeader1.Count) - 1
            If arrHeader1(i) = "sGenkoGaiji" Then
                iLocateGenkoGaiji = i
            End If
            If arrHeader1(i) = "sRubiStsSei" Then
                iLocateRubiStsSei = i
            End If
            If arrHeader1(i) = "sRubiStsMei" Then
                iLocateRubiStsMei = i
            End If

            If arrHeader1(i) = "sRubiSei" Then
                iLocateRubiSei = i
            End If
            If arrHeader1(i) = "sRubiMei" Then
                iLocateRubiMei = i
            End If

            If arrHeader1(i) = "sNameSei" Then
                iLocateNameSei = i
            End If

            If arrHeader1(i) = "sNameMei" Then
                iLocateNameMei = i
            End If

            If arrHeader1(i) = "lNameOut" Then
                iLocateNameOut = i
            End If
            If arrHeader1(i) = "sPartsSentaku1" Then
                iLocateParts1 = i
            End If
            If arrHeader1(i) = "sPartsSentaku2" Then
                iLocateParts2 = i
            End If
            If arrHeader1(i) = "sPartsSentaku3" Then
                iLocateParts3 = i
            End If
            If arrHeader1(i) = "sPartsSentaku4" Then
                iLocateParts4 = i
            End If
        Next
        ' The header expands sSeikyu into two names and sDeliveryTo into eight, matching the field
        ' counts the data loop writes for those positions.
        If iLocateSeikyu >= 0 Then
            lstHeader(0) = lstHeader(0).Replace("sSeikyu", "sSeikyuID,sSeikyuName")
        End If
        If iLocateDeliveryTo >= 0 Then
            lstHeader(0) = lstHeader(0).Replace("sDeliveryTo", "sHaisoID,sHaisoName,sHaisoSendName,sHaisoYubin,sHaisoAdd1,sHaisoAdd2,sHaisoAdd3,sHaisoContact")
        End If

        ' The output header is the three header lines joined, in the same order as the three data
        ' lines are joined below.
        lstData.Add(lstHeader(0) & "," & lstHeader(1) & "," & lstHeader(2))

        Dim lstCSV As New List(Of String)
        'CSVファイルを１行ずつ読込
        gf_TextFile_Open(sCSVFileName, lstCSV, "Default")

        ' arrGenko must exist before being passed ByRef; Lib_csv_SepToArr leaves it unchanged for
        ' an empty line, so such a line would reuse the previous record's fields.
        arrGenko = New String() {}
        For i As Integer = 1 To lstCSV.Count - 1
            'BIUD分
            If lstCSV(i) = "" Then
                ' A blank line is skipped on its own, so it does not consume the two following
                ' lines.
                Continue For
            End If
            ' The record line is split on every comma with no quote handling, unlike the other two
            ' lines, which go through Lib_csv_SepToArr.
            arrData = lstCSV(i).Split(",")
            ' A non-empty value becomes several fields by turning tabs into commas and dropping
            ' quotes; an empty value becomes "," (two empty fields), and for sDeliveryTo seven
            ' commas give eight empty fields.
            If iLocateSeikyu >= 0 Then
                If arrData(iLocateSeikyu).Replace("""", "") <> "" Then
                    arrData(iLocateSeikyu) = arrData(iLocateSeikyu).Replace(vbTab, ",").Replace("""", "")
                Else
                    arrData(iLocateSeikyu) = ","
                End If
            End If

            If iLocateDeliveryTo >= 0 Then
                If arrData(iLocateDeliveryTo).Replace("""", "") <> "" Then
                    arrData(iLocateDeliveryTo) = arrData(iLocateDeliveryTo).Replace(vbTab, ",").Replace("""", "")
                Else
                    arrData(iLocateDeliveryTo) = ",,,,,,,"
                End If
            End If
            ' The record line is rebuilt from the modified fields, so the expansions above add
            ' fields to it.
            lstCSV(i) = ""
            For k As Integer = 0 To CInt(arrData.Count) - 1
                If k <> 0 Then
                    lstCSV(i) &= ","
                End If
                lstCSV(i) &= arrData(k)
            Next
            'オモテ分
            Lib_csv_SepToArr(lstCSV(i + 1), arrGenko)

            ' The gaiji field holds one "|"-separated entry per character position across sNameSei
            ' followed by sNameMei; non-empty entries are rewritten as "name column, 1-based
            ' position, code".
            If iLocateGenkoGaiji >= 0 And arrGenko(iLocateGenkoGaiji) <> "" Then    '外字設定されていない場合はスキップ
                sGaiji = arrGenko(iLocateGenkoGaiji).Replace("""", "").Split("|"c)

                sConvertString = ""
                For k As Integer = 0 To sGaiji.Count - 1
                    If sGaiji(k) <> "" Then
                        ' Positions are counted in text elements of sNameSei; example: with two
                        ' elements, entry k=0 becomes sNameSei,1 and entry k=3 becomes sNameMei
                        ' with iPos 3+1-2 = 2.
                        info = New System.Globalization.StringInfo(arrGenko(iLocateNameSei).Replace("""", ""))
                        If info.LengthInTextElements - 1 >= k Then
                            sConvertName = "sNameSei" & ","
                            iPos = k + 1
                        Else
                            sConvertName = "sNameMei" & ","
                            iPos = k + 1 - info.LengthInTextElements
                        End If
                        sGaijiEncoding = ""
                        ' With a CharCode setting of "Shift-JIS" the code is kept as written;
                        ' otherwise gf_CharCodeConvert_From_ShiftJis_To_Unicode fills
                        ' sGaijiEncoding.
                        If gf_Config_Get(ConfigKeys.CharCode) = "Shift-JIS" Then
                            sGaijiEncoding = sGaiji(k)
                        Else
                            gf_CharCodeConvert_From_ShiftJis_To_Unicode(sGaiji(k), sGaijiEncoding)
                        End If

                        If sConvertString <> "" Then
                            sConvertString &= "|"
                        End If
                        sConvertString &= sConvertName & iPos & "," & sGaijiEncoding
                    End If
                Next
                arrGenko(iLocateGenkoGaiji) = sConvertString
            End If

            ' Rubi status text is turned into the rubi columns for both name parts of this line.
            ConvertOldBWDToNewBWD_MonoRubi(arrGenko, iLocateRubiStsSei, iLocateRubiSei, iLocateNameSei)
            ConvertOldBWDToNewBWD_MonoRubi(arrGenko, iLocateRubiStsMei, iLocateRubiMei, iLocateNameMei)

            ' lNameOut is set to "1" on both lines whatever value the old file held.
            If iLocateNameOut >= 0 Then
                arrGenko(iLocateNameOut) = "1"
            End If


            ' A parts file name loses its quotes, surrounding spaces, folder and extension and
            ' gets ".jpg"; example "dir\logo.png" becomes "logo.jpg", while empty values are left
            ' as read.
            If iLocateParts1 >= 0 Then
                sConvertString = arrGenko(iLocateParts1).Trim().Replace("""", "")
                clsLog.Debug("おもて選択画像１：" & sConvertString, Nothing)
                If sConvertString <> "" Then
                    sConvertString = System.IO.Path.GetFileNameWithoutExtension(sConvertString) & ".jpg"
                    arrGenko(iLocateParts1) = sConvertString
                    clsLog.Debug("おもて選択画像１：" & sConvertString, Nothing)
                End If
            End If
            If iLocateParts2 >= 0 Then
                sConvertString = arrGenko(iLocateParts2).Trim().Replace("""", "")
                clsLog.Debug("おもて選択画像２：" & sConvertString, Nothing)
                If sConvertString <> "" Then
                    sConvertString = System.IO.Path.GetFileNameWithoutExtension(sConvertString) & ".jpg"
                    arrGenko(iLocateParts2) = sConvertString
                    clsLog.Debug("おもて選択画像２：" & sConvertString, Nothing)
                End If
            End If
            If iLocateParts3 >= 0 Then
                sConvertString = arrGenko(iLocateParts3).Trim().Replace("""", "")
                clsLog.Debug("おもて選択画像３：" & sConvertString, Nothing)
                If sConvertString <> "" Then
                    sConvertString = System.IO.Path.GetFileNameWithoutExtension(sConvertString) & ".jpg"
                    arrGenko(iLocateParts3) = sConvertString
                    clsLog.Debug("おもて選択画像３：" & sConvertString, Nothing)
                End If
            End If
            If iLocateParts4 >= 0 Then
                sConvertString = arrGenko(iLocateParts4).Trim().Replace("""", "")
                clsLog.Debug("おもて選択画像４：" & sConvertString, Nothing)
                If sConvertString <> "" Then
                    sConvertString = System.IO.Path.GetFileNameWithoutExtension(sConvertString) & ".jpg"
                    arrGenko(iLocateParts4) = sConvertString
                    clsLog.Debug("おもて選択画像４：" & sConvertString, Nothing)
                End If
            End If

            lstCSV(i + 1) = ""
            ' Every field of the line is written back wrapped in double quotes.
            For k As Integer = 0 To CInt(arrGenko.Count) - 1
                If k <> 0 Then
                    lstCSV(i + 1) &= ","
                End If
                lstCSV(i + 1) &= """" & arrGenko(k) & """"
            Next

            'ウラ分の変換

            Lib_csv_SepToArr(lstCSV(i + 2), arrGenko)
            ' The third line gets the same rubi, lNameOut and parts handling as the second line,
            ' but its gaiji field is not rewritten.
            ConvertOldBWDToNewBWD_MonoRubi(arrGenko, iLocateRubiStsSei, iLocateRubiSei, iLocateNameSei)
            ConvertOldBWDToNewBWD_MonoRubi(arrGenko, iLocateRubiStsMei, iLocateRubiMei, iLocateNameMei)

            If iLocateNameOut >= 0 Then
                arrGenko(iLocateNameOut) = "1"
            End If


            If iLocateParts1 >= 0 Then
                sConvertString = arrGenko(iLocateParts1).Trim().Replace("""", "")
                clsLog.Debug("うら選択画像１：" & sConvertString, Nothing)
                If sConvertString <> "" Then
                    sConvertString = System.IO.Path.GetFileNameWithoutExtension(sConvertString) & ".jpg"
                    arrGenko(iLocateParts1) = sConvertString
                    clsLog.Debug("うら選択画像１：" & sConvertString, Nothing)
                End If
            End If

            If iLocateParts2 >= 0 Then
                sConvertString = arrGenko(iLocateParts2).Trim().Replace("""", "")
                clsLog.Debug("うら選択画像２：" & sConvertString, Nothing)
                If sConvertString <> "" Then
                    sConvertString = System.IO.Path.GetFileNameWithoutExtension(sConvertString) & ".jpg"
                    arrGenko(iLocateParts2) = sConvertString
                    clsLog.Debug("うら選択画像２：" & sConvertString, Nothing)
                End If
            End If
            If iLocateParts3 >= 0 Then
                sConvertString = arrGenko(iLocateParts3).Trim().Replace("""", "")
                clsLog.Debug("うら選択画像３：" & sConvertString, Nothing)
                If sConvertString <> "" Then
                    sConvertString = System.IO.Path.GetFileNameWithoutExtension(sConvertString) & ".jpg"
                    arrGenko(iLocateParts3) = sConvertString
                    clsLog.Debug("うら選択画像３：" & sConvertString, Nothing)
                End If
            End If
            If iLocateParts4 >= 0 Then
                sConvertString = arrGenko(iLocateParts4).Trim().Replace("""", "")
                clsLog.Debug("うら選択画像４：" & sConvertString, Nothing)
                If sConvertString <> "" Then
                    sConvertString = System.IO.Path.GetFileNameWithoutExtension(sConvertString) & ".jpg"
                    arrGenko(iLocateParts4) = sConvertString
                    clsLog.Debug("うら選択画像４：" & sConvertString, Nothing)
                End If
            End If

            lstCSV(i + 2) = ""
            For k As Integer = 0 To CInt(arrGenko.Count) - 1
                If k <> 0 Then
                    lstCSV(i + 2) &= ","
                End If
                lstCSV(i + 2) &= """" & arrGenko(k) & """"
            Next

            ' The three rebuilt lines become one output line, in the same order as the combined
            ' header.
            lstData.Add(lstCSV(i) & "," & lstCSV(i + 1) & "," & lstCSV(i + 2))

            ' Together with the Next increment this advances i by three, so the next pass starts
            ' at the following record's first line; the lines at i+1 and i+2 must exist.
            i = i + 2

        Next

        ' The output path appends to the full input name, so "a.bwd_DEC.csv" becomes
        ' "a.bwd_DEC.csv_V5Convert.csv".
        sConvertString = sCSVFileName & "_V5Convert.csv"
        gf_TextFile_Save(sConvertString, lstData, False, "Default", False)
        gf_File_Delete(sCSVFileName)

        Return sConvertString

    End Function

    ''' <summary>
    ''' Builds the rubi column from the rubi status column of one line, leaving it alone when the
    ''' status is empty, equal to the name, or the status column is absent.
    ''' </summary>
    Private Sub ConvertOldBWDToNewBWD_MonoRubi(ByRef sGenko() As String, iLocateRubiSts As Integer, iLocateRubi As Integer, iLocateName As Integer)
        Dim sConvert As String
        Dim arrTmp() As String

        If iLocateRubiSts >= 0 And sGenko(iLocateRubiSts).Replace("""", "") <> "" Then
            If sGenko(iLocateRubiSts).Replace("""", "") = sGenko(iLocateName).Replace("""", "") Then
                Return
            End If
            sConvert = ""
            ' Each piece ending with "}" contributes the text after its first "!"; example
            ' "{A!a}{B!b}" splits into "{A!a", "{B!b" and an empty tail, and gives "@\a,b".
            arrTmp = sGenko(iLocateRubiSts).Split("}")
            ' The last piece, after the final "}", is never read.
            For j As Integer = 0 To arrTmp.Count - 2
                If sConvert = "" Then
                    sConvert &= "@\"
                Else
                    sConvert &= ","
                End If
                sConvert &= arrTmp(j).Split("!")(1).Replace("""", "")
            Next
            ' The result is stored already wrapped in quotes.
            sGenko(iLocateRubi) = """" & sConvert & """"
        End If

    End Sub

    ''' <summary>
    ''' Writes a mail summary of the imported rows to sSaveMailRecv, using the first three template
    ''' lines as subject, a heading line and a per-row line; nothing is written when lstCSV has no
    ''' data rows.
    ''' </summary>
    Public Sub ImportResultSave(ByRef lstCSV As List(Of Dictionary(Of Integer, String)), ByRef lstMailBody As List(Of String), sImportFilePath As String, sSaveMailRecv As String)
        Dim lstMailBody_OUT As New List(Of String)
        Dim MailSubjectFormat As String
        Dim MailObiFormat As String
        Dim MailBodyFormat As String
        Dim MailSubjectOut As String
        Dim MailBodyLine As String
        Dim dicCSVCol As Dictionary(Of Integer, String)
        Dim dicCSVData As Dictionary(Of Integer, String)
        Dim sColName As String

        MailBodyFormat = ""
        MailObiFormat = ""
        MailSubjectFormat = ""

        ' With fewer than three template lines all formats stay empty, so the output still gets
        ' one line per row plus the heading lines, all blank.
        If lstMailBody.Count >= 3 Then
            'メール題名フォーマットの取得（１行目）
            MailSubjectFormat = lstMailBody.Item(0)
            'メール本文明細フォーマットの取得（２行目）
            MailObiFormat = lstMailBody.Item(1)
            'メール本文フォーマットの取得（３行目）
            MailBodyFormat = lstMailBody.Item(2)
        End If

        'メール題名の出力
        MailSubjectOut = MailSubjectFormat

        ' Now is converted to text with the current culture's date format.
        MailSubjectOut = MailSubjectOut.Replace("%RECIEVE_DATETIME%", Now)
        MailSubjectOut = MailSubjectOut.Replace("%sTempFilePath%", sImportFilePath)

        If lstCSV.Count > 1 Then

            dicCSVCol = lstCSV(0)

            ' Row 1 supplies the values for the subject; every row supplies one body line.
            For i As Integer = 1 To lstCSV.Count - 1

                dicCSVData = lstCSV(i)

                '明細部のを出力
                MailBodyLine = MailBodyFormat

                '明細部の置換処理
                For j As Integer = 0 To dicCSVCol.Count - 1

                    ' Column placeholders are written as %name%; every header key from 0 to
                    ' Count-1 must exist in each data row, or the indexer throws
                    ' KeyNotFoundException.
                    sColName = "%" & dicCSVCol(j) & "%"

                    If i = 1 Then
                        MailSubjectOut = MailSubjectOut.Replace(sColName, dicCSVData(j))
                    End If
                    MailBodyLine = MailBodyLine.Replace(sColName, dicCSVData(j))

                Next

                ' The subject and the heading line are written once, before the first body line;
                ' the heading line is copied with no placeholder replacement.
                If i = 1 Then
                    lstMailBody_OUT.Add(MailSubjectOut)
                    lstMailBody_OUT.Add(MailObiFormat)
                End If

                lstMailBody_OUT.Add(MailBodyLine)

            Next

            ' A blank line closes the block written for this file.
            lstMailBody_OUT.Add("")

            gf_TextFile_Save(sSaveMailRecv, lstMailBody_OUT, True, gf_Config_Get(ConfigKeys.CharCode), False)

        End If

    End Sub

    ''' <summary>
    ''' Renames legacy column names in the header row in place, for example "sTelFaxC1" to "sFax1"
    ''' and "lSeiOut" to "lNameOut"; data rows are untouched because they are keyed by index.
    ''' </summary>
    Public Sub gf_Import_ColumnNameChange(ByRef lstCSV As List(Of Dictionary(Of Integer, String)))
        Dim diclstCSVColumn As Dictionary(Of Integer, String)

        diclstCSVColumn = lstCSV(0)
        For i As Integer = 0 To CInt(diclstCSVColumn.Count) - 1
            ' Keys are assumed to run from 0 to Count-1; names not listed are kept.
            Select Case diclstCSVColumn(i)
                Case "lPAPR_MODE"
                    diclstCSVColumn(i) = "lPrintSide"
                Case "sSeikyuCode"
                    diclstCSVColumn(i) = "sSeikyuID"
                Case "sHaisoCode"
                    diclstCSVColumn(i) = "sHaisoID"
                Case "lSeiOut"
                    diclstCSVColumn(i) = "lNameOut"
                Case "ura_lSeiOut"
                    diclstCSVColumn(i) = "ura_lNameOut"
                ' Renaming to a name containing "Dummy" excludes the column from checks in
                ' gf_Import_CheckSaveDataValue.
                Case "dLastPrintDate"
                    diclstCSVColumn(i) = "DummyLastPrintDate"
                Case "sTelFaxA1"
                    diclstCSVColumn(i) = "sTelA1"
                Case "sTelFaxB1"
                    diclstCSVColumn(i) = "sTelB1"
                Case "sTelFaxC1"
                    diclstCSVColumn(i) = "sFax1"
                Case "sTelFaxA2"
                    diclstCSVColumn(i) = "sTelA2"
                Case "sTelFaxB2"
                    diclstCSVColumn(i) = "sTelB2"
                Case "sTelFaxC2"
                    diclstCSVColumn(i) = "sFax2"
                Case "sTelFaxA3"
                    diclstCSVColumn(i) = "sTelA3"
                Case "sTelFaxB3"
                    diclstCSVColumn(i) = "sTelB3"
                Case "sTelFaxC3"
                    diclstCSVColumn(i) = "sFax3"

                Case "sJidori"
                    diclstCSVColumn(i) = "lJidori"
            End Select
        Next
        lstCSV(0) = diclstCSVColumn

    End Sub

    ''' <summary>
    ''' Checks every cell against pattern, type and value rules and returns True when any error was
    ''' found; messages collect in lstError, and some cells are rewritten in place (quantities,
    ''' postal codes, blank flags, single quotes).
    ''' </summary>
    Public Function gf_Import_CheckSaveDataValue(sCSVFileName As String, ByRef lstImportCSV As List(Of Dictionary(Of Integer, String)), ByRef lstError As List(Of String), bMailRecv As Boolean, Optional bErrorFileOutput As Boolean = True, Optional bGenkoInput As Boolean = False) As Boolean
        Dim bError As Boolean
        Dim cTable As New clsDataTable("tblGenko", Nothing)
        Dim cMoskm As New clsDataTable("tblMoskm", Nothing)
        Dim cAddress As New clsDataTable("tblAddress", Nothing)
        Dim cPartsFile As New clsDataTable("tblPartsFile", Nothing)

        Dim cPattern As New clsDataTable("tblPattern", Nothing)

        Dim lstMoskmCols As New List(Of DataColumn)
        Dim lstNoukiCol As New List(Of DataColumn)
        Dim lstAddressCols As New List(Of DataColumn)
        Dim lstPartsFileCols As New List(Of DataColumn)
        Dim lstSaveCols As New List(Of DataColumn)

        Dim dicCSVData As Dictionary(Of Integer, String)
        Dim column As New DataColumn

        Dim sData As String
        Dim bNotEqual As Boolean
        Dim sNotEqualData As String
        Dim iRet As Integer

        bError = False

        ' Column definitions come from four tables and are searched in this order, so a name
        ' present in more than one table is checked against the first match.
        lstMoskmCols = cMoskm.GetDataColumns()
        lstNoukiCol = cTable.GetDataColumns()
        lstAddressCols = cAddress.GetDataColumns()
        lstPartsFileCols = cPartsFile.GetDataColumns()

        lstSaveCols.AddRange(lstMoskmCols)
        lstSaveCols.AddRange(lstNoukiCol)
        lstSaveCols.AddRange(lstAddressCols)
        lstSaveCols.AddRange(lstPartsFileCols)

        Dim dicCheckColumn As New Dictionary(Of Integer, String)

        ' Header row of the import data, keyed by column index.
        dicCSVData = lstImportCSV(0)

        Dim dicHeader As Dictionary(Of String, String) = New Dictionary(Of String, String)

        Dim clsTab As clsDataTable = New clsDataTable("tblCSVImportColumn", Nothing)
        ' Display names for messages come from tblCSVImportColumn rows with lType=1 ordered by
        ' lID; the first row for a DB column name wins.
        Call clsTab.DBSelect("lType=1", "lID", Nothing, 0, False)
        For Each row As DataRow In clsTab.TableValue.Rows
            If Not dicHeader.ContainsKey(row("sDBColName")) Then
                dicHeader.Add(row("sDBColName"), row("sName"))
            End If
        Next
        ' dicCheckColumn gives each column index a display name, falling back to the raw header
        ' name when no display name is defined.
        For Each key As Integer In dicCSVData.Keys

            dicCheckColumn.Add(key, dicCSVData(key))
            For Each Col As String In dicHeader.Keys
                If Col = dicCSVData(key) Then
                    dicCheckColumn(key) = dicHeader(Col)
                    Exit For
                End If
            Next
        Next

        ' -1 marks a column missing from the file; the indexes are needed for the pattern check.
        Dim dicCSVCheck As New Dictionary(Of String, Integer)
        dicCSVCheck.Add("lPatternID", -1)
        dicCSVCheck.Add("ura_lPatternID", -1)
        dicCSVCheck.Add("lPrintSide", -1)
        For i As Integer = 0 To CInt(dicCSVData.Count) - 1
            Select Case dicCSVData(i)
                Case "lPatternID"
                    dicCSVCheck("lPatternID") = i
                Case "ura_lPatternID"
                    dicCSVCheck("ura_lPatternID") = i
                Case "lPrintSide"
                    dicCSVCheck("lPrintSide") = i
            End Select
        Next

        '' パターンマスタロード
        Call cPattern.DBSelect("", "", Nothing, 0, False)

        ' Without an lPrintSide column one error is recorded and the pattern checks are skipped
        ' for all rows.
        If dicCSVCheck("lPrintSide") = -1 Then
            bError = True
            lstError.Add("項目名：刷面　CSVに刷面の列が存在しません。")
        Else
            ' Rows start at 1 because row 0 is the header.
            For i As Integer = 1 To lstImportCSV.Count - 1

                '表裏両面の場合
                iRet = 0
                ' A numeric lPrintSide equal to 1 makes j run over 0 and 1, so both sides' pattern
                ' IDs are checked; any other value checks only side 0.
                If IsNumeric(lstImportCSV(i)(dicCSVCheck("lPrintSide"))) Then
                    If CDbl(lstImportCSV(i)(dicCSVCheck("lPrintSide"))) = 1 Then
                        iRet = 1
                    End If
                End If
                For j As Integer = 0 To iRet
                    Dim sKeyName As String = gf_Get_DBCol("lPatternID", j)
                    ' A missing pattern column for a side records an error and stops the side loop
                    ' for this row; the next row reports it again.
                    If dicCSVCheck(sKeyName) = -1 Then
                        bError = True
                        lstError.Add("項目名：パターンID　CSVに「" & sKeyName & "」列が存在しません。")
                        Exit For
                    End If
                    'パターンIDのチェック
                    If lstImportCSV(i).ContainsKey(dicCSVCheck(sKeyName)) Then
                        ' A row with no cell at that index is not checked.
                        Dim sValue As String = lstImportCSV(i).Item(dicCSVCheck(sKeyName))

                        ' The pattern ID must be non-empty, numeric and known to
                        ' gf_GetLofFromPattern for side j; messages carry the row number unless
                        ' bGenkoInput is set.
                        If sValue <> "" And IsNumeric(sValue) Then
                            If gf_GetLofFromPattern(cPattern, CLng(lstImportCSV(i)(dicCSVCheck(sKeyName))), j, Nothing) = "" Then
                                bError = True
                                lstError.Add(IIf(bGenkoInput, "", i & "行目　") & "項目名：パターンID、刷面　内容：パターンID「" & lstImportCSV(i)(dicCSVCheck(sKeyName)) & "」,刷面「" & j & "」パターンマスタに登録されていません。")
                            End If
                        Else
                            bError = True
                            lstError.Add(IIf(bGenkoInput, "", i & "行目　") & "項目名：パターンID、刷面　内容：パターンID「" & lstImportCSV(i)(dicCSVCheck(sKeyName)) & "」,刷面「" & j & "」パターンが指定されていません。")
                        End If
                    End If
                Next
            Next
        End If

        ' Any header containing "Dummy" is skipped, which covers columns named by MakeCSVHeader
        ' and the renamed dLastPrintDate.
        For i As Integer = 0 To dicCSVData.Count - 1
            If Not dicCSVData(i).IndexOf("Dummy") >= 0 Then
                bNotEqual = False
                For j As Integer = 0 To lstSaveCols.Count - 1
                    ' Every "ura_" is removed before comparing, so a second-side column is checked
                    ' against the same DB column as its first-side counterpart.
                    If dicCSVData(i).Replace("ura_", "") = lstSaveCols.Item(j).ColumnName Then
                        column = lstSaveCols.Item(j)
                        bNotEqual = True
                        Exit For
                    End If
                Next
                '' 判定対象のカラムの場合
                If bNotEqual Then
                    '' 各行について型チェック
                    For j As Integer = 1 To lstImportCSV.Count - 1
                        ' A missing cell is checked as an empty string.
                        sData = ""
                        If lstImportCSV(j).ContainsKey(i) Then
                            sData = lstImportCSV(j)(i)
                        End If
                        sNotEqualData = ""
                        bNotEqual = False

                        '型チェック
                        iRet = DBColumnTypeCheck(column, sData, "")

                        ' A positive code from DBColumnTypeCheck is an error unless one of the
                        ' repairs below clears it; the code also chooses the message text.
                        If iRet > 0 Then
                            bNotEqual = True
                        End If

                        If iRet > 0 Then
                            '' 範囲チェック(現状、lMoskmNum,sYubinのみチェック)

                            Select Case column.ColumnName
                                Case "lMoskmNum"
                                    Dim lMoskmNum As Integer
                                    ' A quantity is repaired when Val of its narrowed text is
                                    ' positive, for example "１０" is stored as 10; "0" or "abc"
                                    ' remain errors.
                                    lMoskmNum = Val(StrConv(sData, vbNarrow))
                                    If lMoskmNum > 0 Then
                                        lstImportCSV(j)(i) = lMoskmNum
                                        bNotEqual = False
                                    End If
                                Case "sYubin1", "sYubin2", "sYubin3"
                                    ' A leading "?" is removed and the code is accepted if it then
                                    ' fits the column's MaxLength; the trimmed value is written
                                    ' back to the row.
                                    If sData.Substring(0, 1) = "?" Then
                                        sData = sData.Substring(1)
                                    End If
                                    If column.MaxLength >= sData.Length Then
                                        lstImportCSV(j)(i) = sData
                                        bNotEqual = False
                                    End If
                            End Select
                        End If

                        ' The message uses the DB column name rather than the display name.
                        If bNotEqual Then
                            bError = True
                            sNotEqualData = "項目名：" & column.ColumnName & "　内容：「" & sData & "」"
                            sNotEqualData = sNotEqualData & mdCommon.GetDataErrorType(iRet)
                            lstError.Add(IIf(bGenkoInput, "", j & "行目　") & sNotEqualData)
                        End If

                        ' The value rules run after the type check whether or not it failed, using
                        ' sData as it is now.
                        Select Case dicCSVData(i)
                            'オーダー印刷時刷面チェック(1:オモテのみ 0:表裏)
                            Case "lPrintSide"
                                ' lPrintSide accepts only "0" or "1"; empty is an error here.
                                If sData = "0" Or sData = "1" Then
                                    'OK
                                Else
                                    '' 設定できる値が限られている列
                                    bError = True
                                    lstError.Add(IIf(bGenkoInput, "", j & "行目　") & "項目名：" & dicCheckColumn(i) & "　内容：「" & sData & "」設定できる値は0か1のみです。")
                                End If
                            '名前出力のチェック
                            Case "lNameOut", "ura_lNameOut"
                                '' 値が0か1(入力なしの場合は1に変換)
                                If sData = "0" Or sData = "1" Then
                                    'OK
                                Else
                                    ' Empty lNameOut is filled with "1" rather than reported.
                                    If sData = "" Then
                                        lstImportCSV(j)(i) = "1"
                                    Else
                                        '' 設定できる値が限られている列
                                        bError = True
                                        lstError.Add(IIf(bGenkoInput, "", j & "行目　") & "項目名：" & dicCheckColumn(i) & "　内容：「" & sData & "」設定できる値は0か1のみです。")
                                    End If
                                End If

                            Case "lJidori", "ura_lJidori"
                                '' 値が0か1(入力なしの場合は0へ変換)
                                If sData = "0" Or sData = "1" Then
                                    'OK
                                Else
                                    ' Empty lJidori is filled with "0" rather than reported.
                                    If sData = "" Then
                                        lstImportCSV(j)(i) = "0"
                                    Else
                                        '' 設定できる値が限られている列
                                        bError = True
                                        lstError.Add(IIf(bGenkoInput, "", j & "行目　") & "項目名：" & dicCheckColumn(i) & "　内容：「" & sData & "」設定できる値は0か1のみです。")
                                    End If
                                End If

                            ' Image columns accept only the listed extensions, compared
                            ' case-insensitively; a name with no extension is rejected, and .pdf
                            ' is accepted only when bPDFOption is True.
                            Case "sParts1", "sParts2", "sParts3", "sParts4", "sParts5", "sParts6", "sParts7", "sParts8", "sParts9", "sParts10", "ura_sParts1", "ura_sParts2", "ura_sParts3", "ura_sParts4", "ura_sParts5", "ura_sParts6", "ura_sParts7", "ura_sParts8", "ura_sParts9", "ura_sParts10", "sPartsSentaku1", "sPartsSentaku2", "sPartsSentaku3", "sPartsSentaku4", "ura_sPartsSentaku1", "ura_sPartsSentaku2", "ura_sPartsSentaku3", "ura_sPartsSentaku4"
                                If sData <> "" Then
                                    sData = sData.Trim()
                                End If
                                '' 名称付き画像項目
                                If sData <> "" Then
                                    Dim strExt As String = IO.Path.GetExtension(sData)
                                    Select Case strExt.ToUpper
                                        Case ".jpg".ToUpper,
                                             ".jpeg".ToUpper,
                                             ".bmp".ToUpper,
                                             ".tif".ToUpper,
                                             ".tiff".ToUpper,
                                             ".png".ToUpper
                                        Case ".pdf".ToUpper
                                            If bPDFOption = False Then
                                                bError = True
                                                lstError.Add(IIf(bGenkoInput, "", j & "行目　") & "項目名：" & dicCheckColumn(i) & "　内容：「" & sData & "」指定できない拡張子です。")
                                            End If
                                        Case Else
                                            bError = True
                                            lstError.Add(IIf(bGenkoInput, "", j & "行目　") & "項目名：" & dicCheckColumn(i) & "　内容：「" & sData & "」指定できない拡張子です。")
                                    End Select
                                End If

                            Case "sKaisyaNm", "sSosikiNm", "sBusyoNm1", "sBusyoNm2", "sBusyoNm3", "sYakuNm1", "sYakuNm2", "sSikakuNm1", "sSikakuNm2", "sNameSei", "sNameMei", "sRubiSei", "sRubiMei", "sFree1", "sFree2", "sFree3", "sFree4", "sFree5", "sFree6", "sFree7", "sFree8", "sFree9", "sFree10", "sTelFaxD1", "sTelFaxE1", "sTelFaxF1", "sTelFaxD2", "sTelFaxE2", "sTelFaxF2", "sTelFaxD3", "sTelFaxE3", "sTelFaxF3", "sAddressNm1", "sAddressNm2", "sAddressNm3", "sYubin1", "sYubin2", "sYubin3", "sAddressA1", "sAddressB1", "sAddressC1", "sAddressA2", "sAddressB2", "sAddressC2", "sAddressA3", "sAddressB3", "sAddressC3", "sTelA1", "sTelB1", "sTelA2", "sTelB2", "sTelA3", "sTelB3", "sFax1", "sFax2", "sFax3", "sKeitai", "sKeitai2", "sKeitai3", "sEmail", "sEmail2", "sEmail3", "sURL", "sVmail", "sPasoID"
                                If sData <> "" Then
                                    ' A "|" in a text column is reported as an error.
                                    If sData.IndexOf("|") >= 0 Then
                                        bError = True
                                        lstError.Add(IIf(bGenkoInput, "", j & "行目　") & "項目名：" & dicCheckColumn(i) & "　内容：「" & sData & "」使用不可の文字（パイプ文字：|）が含まれています。")
                                    End If
                                    '' エスケープ処理
                                    If sData.IndexOf("'") >= 0 Then
                                        ' Single quotes are replaced with "^" in the stored value;
                                        ' the message above shows the value before this
                                        ' replacement.
                                        sData = sData.Replace("'", "^")
                                        lstImportCSV(j)(i) = sData
                                    End If
                                End If

                        End Select
                    Next
                Else
                    '' 判定対象外のカラムの場合

                    '既存の外字の設定されたカラムの特殊処理
                    For j As Integer = 1 To lstImportCSV.Count - 1
                        ' Columns with no DB definition are checked only if they are gaiji
                        ' columns, using gf_GenkoGaiji_FormatCheck.
                        sData = ""
                        If lstImportCSV(j).ContainsKey(i) Then
                            sData = lstImportCSV(j)(i)
                        End If
                        Select Case dicCSVData(i)
                            Case "sGenkoGaiji", "ura_sGenkoGaiji", "sGaiji", "ura_sGaiji"
                                '' 外字項目(DB長以内、外字チェック)
                                If gf_GenkoGaiji_FormatCheck(sData) = False Then
                                    bError = True
                                    lstError.Add(IIf(bGenkoInput, "", j & "行目　") & "項目名：" & dicCheckColumn(i) & "　内容：「" & sData & "」外字のフォーマットが不正です。")
                                End If
                        End Select
                    Next
                End If
            End If
            ' ループ終わり(項目)
        Next

        ' The report is written only when errors exist and the caller asked for it; the list is
        ' still returned through lstError either way.
        If bError = True And bErrorFileOutput = True Then
            gf_Import_ErrorFileSave(sCSVFileName, lstError)
        End If

        Return bError

    End Function

    ''' <summary>
    ''' Writes lstError to the CSV path plus "_ImportError.txt" in the configured character set, the
    ''' name ImportErrorFileCopy looks for.
    ''' </summary>
    Public Sub gf_Import_ErrorFileSave(sCSVFileName As String, ByRef lstError As List(Of String))
        Dim sOutFile As String

        sOutFile = sCSVFileName & "_ImportError.txt"

        gf_TextFile_Save(sOutFile, lstError, False, gf_Config_Get(ConfigKeys.CharCode), False)

    End Sub

    '指定項目分のヘッダの作成
    Public Sub MakeCSVHeader(ByRef lstRegistCSV As List(Of Dictionary(Of Integer, String)), ByRef dicCSVHeader As Dictionary(Of Integer, String), ByRef dicRelation As Dictionary(Of Integer, Integer), ByRef lstMSDHeader As List(Of String))
        ' Builds header names for the file's columns from dicRelation (DB column to CSV column)
        ' and lstMSDHeader (names by DB column); column slots come from the width of
        ' lstRegistCSV(0), which must still be the file's first line.
        Dim iDestCol As Integer
        Dim iSrcCol As Integer
        Dim sDestData As String
        Dim iDestCol_New As Integer
        Dim lstDestNewCol As New List(Of Integer)
        Dim lstNewCol As New List(Of String)

        ' Every file column starts unnamed; dicCSVHeader must be empty on entry or Add throws.
        For i As Integer = 0 To lstRegistCSV(0).Count - 1
            dicCSVHeader.Add(i, "")
        Next

        ' When two DB columns map to the same file column, the one enumerated first names it and
        ' each later one gets a new column holding a copy of the values.
        For Each iKey As Integer In dicRelation.Keys
            iDestCol = iKey
            iSrcCol = dicRelation.Item(iKey)

            ' Relations pointing past the width of the first line are ignored.
            If dicCSVHeader.ContainsKey(iSrcCol) Then
                If dicCSVHeader.Item(iSrcCol) = "" Then
                    dicCSVHeader.Item(iSrcCol) = lstMSDHeader(iDestCol)
                Else
                    lstDestNewCol.Add(iSrcCol)
                    lstNewCol.Add(lstMSDHeader(iDestCol))
                End If
            End If

        Next
        ' Unnamed columns become "Dummy" plus their index so the checks skip them; for example
        ' column 1 becomes "Dummy1".
        For i As Integer = 0 To dicCSVHeader.Count - 1
            If dicCSVHeader.Item(i) = "" Then
                dicCSVHeader.Item(i) = "Dummy" & i
            End If
        Next

        If lstDestNewCol.Count > 0 Then
            For i As Integer = 0 To lstDestNewCol.Count - 1
                iSrcCol = lstDestNewCol(i)
                ' Each copied column takes the next index after the current width, so with three
                ' columns the first copy becomes column 3.
                iDestCol_New = lstRegistCSV(0).Count

                ' The loop starts at row 0, so the file's first line is copied too; that line is
                ' either a header later replaced by SetCSVHeader or a data row that needs the
                ' copy.
                For j As Integer = 0 To lstRegistCSV.Count - 1
                    sDestData = lstRegistCSV(j)(iSrcCol)
                    lstRegistCSV(j).Add(iDestCol_New, sDestData)
                Next
                dicCSVHeader.Add(iDestCol_New, lstNewCol(i))
            Next
        End If

    End Sub

    ''' <summary>
    ''' With b1RowAsHeader the file's own first line is replaced by the built header; otherwise the
    ''' header is inserted so the first line stays as data.
    ''' </summary>
    Public Sub SetCSVHeader(ByRef lstRegistCSV As List(Of Dictionary(Of Integer, String)), ByRef dicCSVHeader As Dictionary(Of Integer, String), b1RowAsHeader As Boolean)

        If b1RowAsHeader Then
            lstRegistCSV(0) = dicCSVHeader
        Else
            lstRegistCSV.Insert(0, dicCSVHeader)
        End If

    End Sub

    ''' <summary>
    ''' Applies values entered on screen to the import rows: missing columns are added with the
    ''' value for every row, and existing ones have their blank cells filled.
    ''' </summary>
    Public Sub SetDisplayValueToCSV(ByRef lstRegistCSV As List(Of Dictionary(Of Integer, String)), sOrgaID As String, sOrderDate As String, sOrderTime As String, sSeisakuTanto As String, sOrderTantoSei As String, sOrderTantoMei As String, sPrintSide As String, sOmotePatternID As String, sUraPatternID As String)
        Dim dicsCol As New Dictionary(Of String, String)
        Dim dicCSVCol As New Dictionary(Of Integer, String)
        Dim iColIndex As Integer

        dicsCol.Add("sOrgaID", sOrgaID)

        ' The order date becomes a timestamp: a fixed default when no date is given, midnight when
        ' only the date is given, otherwise date and time joined with a space.
        If sOrderDate = "" Then
            dicsCol.Add("dMoskmDate", "1980-01-01 00:00:00.000")
        Else
            If sOrderTime = "" Then
                dicsCol.Add("dMoskmDate", sOrderDate & " 00:00:00.000")
            Else
                dicsCol.Add("dMoskmDate", sOrderDate & " " & sOrderTime)
            End If
        End If
        dicsCol.Add("sSeisakuTanto", sSeisakuTanto)
        dicsCol.Add("sMoskmNameSei", sOrderTantoSei)
        dicsCol.Add("sMoskmNameMei", sOrderTantoMei)
        dicsCol.Add("lPrintSide", sPrintSide)
        dicsCol.Add("lPatternID", sOmotePatternID)
        dicsCol.Add("ura_lPatternID", sUraPatternID)
        dicsCol.Add("lNameOut", "1")
        dicsCol.Add("ura_lNameOut", "1")

        For Each sKeyName As String In dicsCol.Keys
            ' An empty screen value neither adds a column nor fills cells.
            If dicsCol.Item(sKeyName) = "" Then
                Continue For
            End If
            dicCSVCol = lstRegistCSV(0)
            If Not dicCSVCol.ContainsValue(sKeyName) Then
                ' The new column takes the current header width as its key, so keys must be
                ' contiguous from 0 for it to be unused.
                iColIndex = dicCSVCol.Count
                lstRegistCSV(0).Add(iColIndex, sKeyName)
                For j As Integer = 1 To lstRegistCSV.Count - 1
                    lstRegistCSV(j).Add(iColIndex, dicsCol.Item(sKeyName))
                Next
            Else
                Select Case sKeyName
                    Case "lPatternID", "ura_lPatternID", "sOrgaID", "dMoskmDate", "sSeisakuTanto", "sMoskmNameSei", "sMoskmNameMei", "lNameOut", "ura_lNameOut", "lPrintSide"
                    Case Else
                        Continue For
                End Select
                For i As Integer = 0 To dicCSVCol.Count - 1
                    If dicCSVCol.Item(i) = sKeyName Then
                        iColIndex = CInt(i)
                        For j As Integer = 1 To lstRegistCSV.Count - 1
                            ' Cells that already hold a value keep it, except pattern ID cells
                            ' holding non-numeric text, which are replaced; for example "abc"
                            ' becomes the screen value while "5" stays.
                            If lstRegistCSV(j)(iColIndex) = "" Then
                                lstRegistCSV(j)(iColIndex) = dicsCol.Item(sKeyName)
                            Else
                                If sKeyName = "lPatternID" Or sKeyName = "ura_lPatternID" Then
                                    If Not IsNumeric(lstRegistCSV(j)(iColIndex)) Then
                                        lstRegistCSV(j)(iColIndex) = dicsCol.Item(sKeyName)
                                    End If
                                End If
                            End If
                        Next
                        Exit For
                    End If
                Next
            End If
        Next

    End Sub
    '' 1行目をDB名とした場合に氏名ルビのスペースをチェック
    Public Sub CSVImportNameRubiSpaceCheck(sColSei As String, sColMei As String, ByRef lstRegistCSV As List(Of Dictionary(Of Integer, String)))
        ' When the sColSei column exists and the sColMei column does not, adds sColMei and moves
        ' the second space-separated word of each sColSei value into it; in any other case nothing
        ' changes.
        Dim dicCSVData As New Dictionary(Of Integer, String)

        dicCSVData = lstRegistCSV(0)
        Dim bSeiExist As Boolean = False
        Dim bMeiExist As Boolean = False
        Dim iSeiIndex As Integer
        Dim iMeiIndex As Integer

        ' If a name appears twice in the header, the last index found is used.
        For i As Integer = 0 To dicCSVData.Count - 1
            If dicCSVData(i) = sColSei Then
                bSeiExist = True
                iSeiIndex = i
            End If
            If dicCSVData(i) = sColMei Then
                bMeiExist = True
                iMeiIndex = i
            End If
        Next
        If bSeiExist = True And bMeiExist = False Then
            '' 姓はあるが名はない場合
            Dim iMainoKey As Integer

            ' The new column's key is the current header width.
            Do
                '　空きのキーを探す
                iMainoKey = dicCSVData.Count
            Loop While lstRegistCSV(0).ContainsKey(iMainoKey)
            lstRegistCSV(0).Add(iMainoKey, sColMei)
            Dim sName As String
            Dim arrSplit() As String
            Dim sNameSpace As String
            For i As Integer = 1 To lstRegistCSV.Count - 1
                sName = lstRegistCSV(i).Item(iSeiIndex)
                ' Full-width spaces count as separators; for "AB CD EF", "AB" stays and the new
                ' cell is the prefix from lf_Rubi_SeparateString followed by "CD", with "EF"
                ' dropped.
                sName = sName.Replace("　", " ")
                arrSplit = sName.Split(" ")
                ' Two adjacent spaces give an empty second word, so the new cell gets only the
                ' prefix.
                If arrSplit.Count >= 2 Then
                    lstRegistCSV(i).Item(iSeiIndex) = arrSplit(0)
                    sNameSpace = ""
                    Call lf_Rubi_SeparateString(arrSplit(0), sNameSpace, "", True)
                    lstRegistCSV(i).Add(iMainoKey, sNameSpace & arrSplit(1))
                Else
                    ' Rows with no space get an empty cell so every row has the new key.
                    lstRegistCSV(i).Add(iMainoKey, "")
                End If
            Next

        End If

    End Sub

    ''
    ''外字フォーマット変換関数()
    ''
    Public Sub CSVImportGaijiFormatConvert(ByRef lstRegistCSV As List(Of Dictionary(Of Integer, String)))
        ' Finds the gaiji and name columns for both sides and converts each data row's gaiji
        ' entries; a side is skipped when any of its three columns is missing.
        Dim iColIndexGaiji As Integer = -1
        Dim iColIndexNameSei As Integer = -1
        Dim iColIndexNameMei As Integer = -1
        Dim iColIndexGaiji_Ura As Integer = -1
        Dim iColIndexNameSei_Ura As Integer = -1
        Dim iColIndexNameMei_Ura As Integer = -1
        Dim sColumn As String

        If lstRegistCSV.Count > 0 Then
            For j As Integer = 0 To lstRegistCSV(0).Count - 1
                sColumn = lstRegistCSV(0)(j)
                Select Case sColumn
                    Case "sNameSei"
                        iColIndexNameSei = j
                    Case "sNameMei"
                        iColIndexNameMei = j
                    Case "sGenkoGaiji"
                        iColIndexGaiji = j
                    Case "ura_sNameSei"
                        iColIndexNameSei_Ura = j
                    Case "ura_sNameMei"
                        iColIndexNameMei_Ura = j
                    Case "ura_sGenkoGaiji"
                        iColIndexGaiji_Ura = j
                End Select
            Next
        End If

        For i As Integer = 1 To lstRegistCSV.Count - 1
            CSVImportGaijiFormatConvertFromV3ToV5(lstRegistCSV, i, iColIndexGaiji, iColIndexNameSei, iColIndexNameMei)
            CSVImportGaijiFormatConvertFromV3ToV5(lstRegistCSV, i, iColIndexGaiji_Ura, iColIndexNameSei_Ura, iColIndexNameMei_Ura)
        Next
    End Sub
    ''' <summary>
    ''' Rewrites entries of one row's gaiji cell that hold only a code into the
    ''' "column,position,code" form; entries already containing a comma are kept.
    ''' </summary>
    Private Sub CSVImportGaijiFormatConvertFromV3ToV5(ByRef lstRegistCSV As List(Of Dictionary(Of Integer, String)), iLine As Integer, iIndexGaiji As Integer, iIndexNameSei As Integer, iIndexNameMei As Integer)
        Dim sData As String
        Dim sGaiji As String
        Dim sNameSei As String
        Dim sNameMei As String
        Dim sGaijiTmp As String = ""
        Dim bChange As Boolean

        If iIndexGaiji = -1 Or iIndexNameSei = -1 Or iIndexNameMei = -1 Then
            Exit Sub
        End If

        sData = lstRegistCSV(iLine)(iIndexGaiji)
        If sData = "" Then
            Exit Sub
        End If

        Dim arrGaiji() As String
        Dim sItem As String
        Dim iPos As Integer
        ' The entry index is a character position across sNameSei followed by sNameMei, counted in
        ' String.Length units.
        arrGaiji = sData.Split("|"c)
        bChange = False
        For j As Integer = 0 To arrGaiji.Count - 1
            If arrGaiji(j) <> "" Then

                If arrGaiji(j).Contains(",") = True Then
                    'V5型：[sNameSei[or]sNameMei],[位置],[文字コード｜16進数]|… の形式のため変換しない
                    Continue For
                Else
                    'V3型：インポートCSVの外字情報列に「JISコード値」のみ設定されている場合
                    'インポートCSVの外字情報列を下記の形式に変換する
                    '「姓/名　外字ポジション,UnicodeのCharCode16進数」
                    sGaijiTmp = ""
                    ' An entry is changed only if the code converts and its position is inside the
                    ' combined names; example sNameSei "AB", sNameMei "CDE": index 1 becomes
                    ' sNameSei,2,code and index 2 becomes sNameMei,1,code.
                    If gf_CharCodeConvert_From_ShiftJis_To_Unicode(arrGaiji(j), sGaijiTmp) Then
                        sNameSei = lstRegistCSV(iLine)(iIndexNameSei)
                        sNameMei = lstRegistCSV(iLine)(iIndexNameMei)
                        If sNameMei.Length + sNameSei.Length >= j + 1 Then
                            If sNameSei.Length >= j + 1 Then
                                sItem = "sNameSei"
                                iPos = j + 1
                            Else
                                sItem = "sNameMei"
                                iPos = j + 1 - sNameSei.Length
                            End If
                            arrGaiji(j) = sItem & "," & iPos & "," & sGaijiTmp
                            bChange = True
                        End If
                    End If

                End If
            End If
        Next
        ' The cell is rejoined with "|" only when at least one entry changed, so empty entries
        ' keep their positions.
        If bChange Then
            sGaiji = ""
            For j As Integer = 0 To arrGaiji.Count - 1
                If j <> 0 Then
                    sGaiji &= "|"
                End If
                sGaiji &= arrGaiji(j)
            Next
            lstRegistCSV(iLine)(iIndexGaiji) = sGaiji
        End If
    End Sub

    ''
    ''単漢字ルビフォーマット変換関数()
    ''
    Public Sub CSVImportMonoRubiFormatConvert(ByRef lstRegistCSV As List(Of Dictionary(Of Integer, String)))
        ' Converts brace-style rubi in the rubi columns of both sides for each data row; an
        ' sRubiSei value can spill its second word into an empty sRubiMei.
        Dim iColIndexRubiSei As Integer = -1
        Dim iColIndexRubiMei As Integer = -1
        Dim iColIndexRubiSei_Ura As Integer = -1
        Dim iColIndexRubiMei_Ura As Integer = -1
        Dim sColumn As String

        If lstRegistCSV.Count > 0 Then
            For j As Integer = 0 To lstRegistCSV(0).Count - 1
                sColumn = lstRegistCSV(0)(j)
                Select Case sColumn
                    Case "sRubiSei"
                        iColIndexRubiSei = j
                    Case "sRubiMei"
                        iColIndexRubiMei = j
                    Case "ura_sRubiSei"
                        iColIndexRubiSei_Ura = j
                    Case "ura_sRubiMei"
                        iColIndexRubiMei_Ura = j
                End Select
            Next
        End If

        ' sRubiSei is converted first because it may fill sRubiMei, which is converted afterwards;
        ' a filled value has no braces and stays as it is.
        For i As Integer = 1 To lstRegistCSV.Count - 1
            If iColIndexRubiSei <> -1 Then
                CSVImportMonoRubiFormatConvertFromV3ToV5(lstRegistCSV, i, iColIndexRubiSei, iColIndexRubiMei)
            End If
            If iColIndexRubiMei <> -1 Then
                CSVImportMonoRubiFormatConvertFromV3ToV5(lstRegistCSV, i, iColIndexRubiMei, -1)
            End If
            If iColIndexRubiSei_Ura <> -1 Then
                CSVImportMonoRubiFormatConvertFromV3ToV5(lstRegistCSV, i, iColIndexRubiSei_Ura, iColIndexRubiMei_Ura)
            End If
            If iColIndexRubiMei_Ura <> -1 Then
                CSVImportMonoRubiFormatConvertFromV3ToV5(lstRegistCSV, i, iColIndexRubiMei_Ura, -1)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Converts one rubi cell containing both "{" and "}"; each space-separated word keeps only the
    ''' text between "!" and "}", joined by commas after "@\", and other cells are left alone.
    ''' </summary>
    Private Sub CSVImportMonoRubiFormatConvertFromV3ToV5(ByRef lstRegistCSV As List(Of Dictionary(Of Integer, String)), iLine As Integer, iIndexRubiSei As Integer, iIndexRubiMei As Integer)
        Dim sData As String = lstRegistCSV(iLine)(iIndexRubiSei)
        If sData <> "" Then
            If sData.Contains("{") And sData.Contains("}") Then
                Dim arrData() As String
                Dim sData_Out As String
                Dim sItem As String
                Dim bReadStart As Boolean
                Dim bReadEnd As Boolean

                ' Example: "{A!a}{B!b} {C!c}" splits into two words that become "@\a,b" and "@\c".
                arrData = sData.Split(" ")
                For i As Integer = 0 To arrData.Count - 1
                    sData_Out = "@\"
                    bReadStart = False
                    bReadEnd = False
                    For j As Integer = 0 To arrData(i).Length - 1
                        sItem = arrData(i).Substring(j, 1)
                        ' "!" starts collecting and "}" stops it; text outside these markers,
                        ' including the base characters, is dropped.
                        If sItem = "!" Then
                            bReadStart = True
                            bReadEnd = False
                        Else
                            If sItem = "}" Then
                                bReadStart = False
                                bReadEnd = True
                            End If
                            If bReadStart And Not bReadEnd Then
                                sData_Out &= sItem
                            End If
                            If Not bReadStart And bReadEnd Then
                                ' A "}" at the end of the word ends it without a trailing comma;
                                ' any other "}" adds a comma before the next group.
                                If j = arrData(i).Length - 1 Then
                                    Exit For
                                End If
                                sData_Out &= ","
                                bReadStart = False
                                bReadEnd = False
                            End If
                        End If
                    Next
                    arrData(i) = sData_Out
                Next
                ' The first converted word replaces the cell; words after the second are
                ' discarded.
                lstRegistCSV(iLine)(iIndexRubiSei) = arrData(0)
                ' The second word is moved only when a partner column exists and its cell is
                ' empty, so an existing value is never overwritten.
                If iIndexRubiMei <> -1 AndAlso arrData.Count >= 2 AndAlso lstRegistCSV(iLine)(iIndexRubiMei) = "" Then
                    lstRegistCSV(iLine)(iIndexRubiMei) = arrData(1)
                End If
            End If
        End If
    End Sub
    'インポート変換設定に従って変換
    Public Sub CSVConvert(ByRef lstRegistCSV As List(Of Dictionary(Of Integer, String)), ByRef lstConvertSetting As List(Of T_CSVConvertSetting), ByRef dicRelation As Dictionary(Of Integer, Integer))
        ' Applies each stored conversion setting to its column in every data row, rewriting the
        ' cells in place.
        Dim iCol As Long
        Dim sConvert As T_CSVConvertSetting

        For i As Integer = 0 To lstConvertSetting.Count - 1

            For j As Integer = 1 To lstRegistCSV.Count - 1

                sConvert = lstConvertSetting(i)
                ' Each setting's lDBCol must be a key in dicRelation or the indexer throws;
                ' LoadCSVImportDef adds a relation for every setting it stores.
                iCol = dicRelation(sConvert.lDBCol)

                ' Rows without a cell at that column are skipped.
                If lstRegistCSV(j).ContainsKey(iCol) Then
                    lstRegistCSV(j).Item(iCol) = ImportCSVConvert(lstRegistCSV(j).Item(iCol), sConvert.lBigToSmall, sConvert.lHanToZen, sConvert.lKanaToHira, sConvert.lNumToKanji, sConvert.lBigToSmallOrder, sConvert.lHanToZenOrder, sConvert.lKanaToHiraOrder, sConvert.lNumToKanjiOrder, sConvert.sInit)
                End If

            Next

        Next

    End Sub

    'csv項目をカンマで区切り、配列として返す
    Public Function Lib_csv_SepToArr(sStr As String, ByRef sStrArr() As String) As Integer
        '初めの領域を確保しておかないと、ByRef配列を返せないので注意！
        Const csCOMMA As String = ","
        Const csDQ As String = """"

        ' Splits one CSV line into sStrArr, sized from Lib_csv_ItemCnt, and returns the field
        ' count; an empty line returns 0 and leaves the array as it was.
        Dim LenS As Integer
        Dim iCount As Integer
        Dim Pos As Integer
        Dim QF As Integer
        Dim MONO As String

        Lib_csv_SepToArr = 0

        iCount = Lib_csv_ItemCnt(sStr)
        If iCount = 0 Then
            Exit Function
        End If

        ' Both functions toggle quote state the same way, so the array size matches the fields
        ' written here.
        ReDim sStrArr(iCount - 1)
        LenS = Len(sStr)
        Dim buff As String = ""
        Dim wordCount As Integer = 0
        Pos = 1
        QF = 0
        Dim quoteCount As Integer = 0
        Do
            MONO = Mid(sStr, Pos, 1)
            Select Case MONO
                Case csCOMMA
                    If QF = 0 Then
                        sStrArr(wordCount) = buff
                        MONO = Nothing
                        buff = Nothing
                        wordCount = wordCount + 1

                        quoteCount = 0
                    End If
                Case csDQ
                    QF = IIf(QF = 0, 1, 0)
                    ' Within a field the 1st, 2nd, 4th, 6th… quote marks are dropped and the 3rd,
                    ' 5th… kept, so "a""b" in quotes gives a"b, while every quote still toggles
                    ' whether commas split.
                    If quoteCount = 0 Or quoteCount Mod 2 <> 0 Then
                        MONO = Nothing
                    End If
                    quoteCount = quoteCount + 1
                Case Else
            End Select
            buff = buff & MONO
            Pos = Pos + 1
            ' The last field is stored when the end is passed, so a trailing comma yields a final
            ' empty field: "a," gives "a" and "".
            If (Pos > LenS) Then
                sStrArr(wordCount) = buff
                Exit Do
            End If
        Loop
        '   戻り値の設定
        Lib_csv_SepToArr = iCount

    End Function

    'csv項目数を数える
    Public Function Lib_csv_ItemCnt(sStr As String) As Integer
        ' Counts fields as commas outside double quotes plus one, so a,"b,c",d gives 3; an empty
        ' string gives 0.
        Const csCOMMA As String = ","
        Const csDQ As String = """"

        Dim LenS As Integer
        Dim iCount As Integer
        Dim Mono As String
        Dim Pos As Integer
        Dim QF As Integer

        Lib_csv_ItemCnt = 0
        LenS = Len(sStr)
        If LenS = 0 Then
            Exit Function
        End If
        iCount = 1
        Pos = 1
        QF = 0
        ' start split
        Do
            Mono = Mid(sStr, Pos, 1)
            Select Case Mono
                Case csCOMMA
                    If QF = 0 Then
                        iCount = iCount + 1
                    End If
                ' Each quote flips the in-quotes state, which keeps this count equal to the fields
                ' Lib_csv_SepToArr writes.
                Case csDQ
                    QF = IIf(QF = 0, 1, 0)
                Case Else
            End Select
            Pos = Pos + 1
            If (Pos > LenS) Then
                Exit Do
            End If
        Loop
        '   戻り値の設定
        Lib_csv_ItemCnt = iCount

    End Function

End Module
