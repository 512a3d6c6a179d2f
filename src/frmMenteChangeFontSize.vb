' Rescales font sizes inside pattern files. The form lists Japanese, Western and numeral fonts
' from the loaded font table and lets the user queue grid rows, each naming fonts plus a ratio. On
' conversion it rewrites every .LOF and .DTF file at the top level of the chosen folder in place.
' For each grid row and each non-empty font cell, btnConvert_Click calls ChangeFontSize, which
' reads each file with the encoding guessed by GetCode, tracks the current font numbers line by
' line, sends matching size lines to ConvertLine and writes the file back. The font table must be
' opened before Form_Init fills the combo boxes, and the grid's column order must follow emList
' because conversion reads cells by column index.
Imports System.Text.RegularExpressions
Imports DTCTBL2.FontTbl

''' <summary>
''' Declares no fields; all working state lives in the combo boxes, the ratio and folder text boxes
''' and the dgvList grid, which the click handlers read when clicked.
''' </summary>
Public Class frmMenteChangeFontSize

    ''' <summary>
    ''' ダイアログ｜パターン
    ''' </summary>
    Private Sub btnReferencePattern_Click(sender As Object, e As EventArgs) Handles btnReferencePattern.Click
        ' The chosen path is only stored here; it is checked for existence when conversion starts.
        Me.txtPatternFolder.Text = gf_Dialog_FolderSelect("", False, False)
    End Sub

    Private Sub frmMenteChangeFontSize_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Must run before Form_Init, which reads the ft2 font arrays to fill the combo boxes.
        FontTableOpen(gf_FileFolder_Get("NameCard_TT.ftf", False))
        Form_Init()
    End Sub

    Private Sub Form_Init()

        ' Each combo starts with a blank entry, which sorts first and lets a grid row leave that
        ' font kind empty.
        SetFormControlInitValue()

        Dim FontTbl As tFontTbl = Nothing
        Dim FontTbl_Array As tFontTbl = Nothing

        cbFontWabun.Items.Clear()
        cbFontObun.Items.Clear()
        cbFontNum.Items.Clear()

        cbFontWabun.Items.Add("")
        cbFontObun.Items.Add("")
        cbFontNum.Items.Add("")

        ' Japanese entries keep rows whose ID is 0, while the Western and numeral loops below skip
        ' them.
        For ii = 0 To ft2.gtFontTblJ.Length - 1
            cbFontWabun.Items.Add(Format(ft2.gtFontTblJ(ii).lID, "#000") & " : " & ft2.gtFontTblJ(ii).sName)
        Next

        For ii = 0 To ft2.gtFontTblE.Length - 1
            If ft2.gtFontTblE(ii).lID = 0 Then Continue For
            cbFontObun.Items.Add(Format(ft2.gtFontTblE(ii).lID, "#000") & " : " & ft2.gtFontTblE(ii).sName)
        Next

        For ii = 0 To ft2.gtFontTblN.Length - 1
            If ft2.gtFontTblN(ii).lID = 0 Then Continue For
            cbFontNum.Items.Add(Format(ft2.gtFontTblN(ii).lID, "#000") & " : " & ft2.gtFontTblN(ii).sName)
        Next

        ' Sorting is by text, so the "#000" padding keeps numeric order, e.g. 7 becomes "007" and
        ' sorts before "012"; IDs above 999 print four digits and no longer sort numerically.
        cbFontWabun.Sorted = True
        cbFontObun.Sorted = True
        cbFontNum.Sorted = True

        Form_Init_DgvList()
    End Sub

    ''' <summary>
    ''' テキストのFont No., Sizeを書き換え
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ChangeFontSize(ByVal sPatternFolder As String, ByVal bSubFolder As Boolean, ByVal iFontNo As Integer, ByVal iFontType As Integer, ByVal dRatio As Double, ByVal sOutPutFolder As String)

        ' iFontType is 0 for Japanese, 1 for Western and 2 for numeral fonts, matching the Select
        ' Case below; iFontNo is compared against the font numbers read from each file.
        Dim pStart As Date = Now

        '出力フォルダチェック
        Dim Folder As String = sOutPutFolder
        ' When called from btnConvert_Click this is the pattern folder, which has already been
        ' checked to exist.
        If IO.Directory.Exists(Folder) = False Then
            IO.Directory.CreateDirectory(Folder)
            clsLog.info("フォルダ作成：" & Folder)
        End If

        'サブディレクトリを含める場合
        '出力フォルダにサブフォルダのPathを追加する
        Dim FolderList As New List(Of String)
        ' Files are listed from this folder alone, top directory only, and each one is read and
        ' overwritten in place.
        FolderList.Add(Folder)

        Dim EachFolder As String

        For Each EachFolder In FolderList

            'パターンファイル抽出（LOF）
            Dim LOFList() As String = System.IO.Directory.GetFiles(EachFolder, "*.LOF", IO.SearchOption.TopDirectoryOnly)
            For Each LOF As String In LOFList

                Dim Original As New List(Of String)
                Dim Revised As New List(Of String)
                ' GetCode returns Nothing for binary-looking or ambiguous bytes; falling back to
                ' the shared Encoding.UTF8 instance also decides which writer is built further
                ' down.
                Dim LOFEncode As System.Text.Encoding = GetCode(System.IO.File.ReadAllBytes(LOF))
                If IsNothing(LOFEncode) Then
                    LOFEncode = System.Text.Encoding.UTF8
                End If

                Dim tr As New System.IO.StreamReader(LOF, LOFEncode)
                Dim LOFText As String = tr.ReadToEnd
                tr.Close()

                ' Only CRLF separates rows, so a file that uses bare LF line ends is treated as
                ' one single row.
                Original.AddRange(Split(LOFText, vbCrLf))

                ' These font numbers are reset for each file and persist from row to row, so a
                ' CSIZE row is matched against the last FONT row read before it.
                Dim FontNoJ As Integer = 0
                Dim FontNoE As Integer = 0
                Dim FontNoN As Integer = 0

                For Each Row As String In Original
                    ' Contains is case-sensitive, and "FONT" and "CSIZE" also match the
                    ' FONTN/FONTE and CSIZEN/CSIZEE keys, so every key row reaches the Else
                    ' branch.
                    If Row.Contains("FONT") = False And Row.Contains("CSIZE") = False Then

                        Revised.Add(Row)

                    Else
                        Dim Revise As String = Row

                        ' FONTN and FONTE are excluded because they contain "FONT". A row with
                        ' exactly one number sets the Japanese font number; a value such as "3.5"
                        ' fails Integer.TryParse and resets it to 0, and a row with two numbers
                        ' keeps the previous value.
                        If Row.Contains("FONT") And Row.Contains("FONTN") = False And Row.Contains("FONTE") = False Then
                            Dim matches As MatchCollection = Regex.Matches(Row, "[0-9]+\.?[0-9]*")
                            If matches.Count = 1 Then
                                Integer.TryParse(matches(0).Value, FontNoJ)
                            End If
                        End If
                        If Row.Contains("FONTN") Then
                            Dim matches As MatchCollection = Regex.Matches(Row, "[0-9]+\.?[0-9]*")
                            If matches.Count = 1 Then
                                Integer.TryParse(matches(0).Value, FontNoN)
                            End If
                        End If
                        If Row.Contains("FONTE") Then
                            Dim matches As MatchCollection = Regex.Matches(Row, "[0-9]+\.?[0-9]*")
                            If matches.Count = 1 Then
                                Integer.TryParse(matches(0).Value, FontNoE)
                            End If
                        End If

                        ' The same row is tested against font numbers that may have just been
                        ' updated from it; FONT rows hold no CSIZE key, so in practice only later
                        ' CSIZE rows are rescaled.
                        Select Case iFontType
                            Case 0 '和文
                                ' CSIZEN and CSIZEE follow the Japanese font only while no numeral
                                ' or Western font number has been seen (still 0). Example: with
                                ' FONT 12, no FONTN, CSIZEN 8, iFontNo 12 and ratio 1.5, the row
                                ' becomes CSIZEN 12.
                                If iFontNo = FontNoJ Then
                                    If Row.Contains("CSIZE") And Row.Contains("CSIZEN") = False And Row.Contains("CSIZEE") = False Then
                                        Revise = ConvertLine(Row, dRatio, 2)
                                    End If
                                    If FontNoN = 0 Then
                                        If Row.Contains("CSIZEN") Then
                                            Revise = ConvertLine(Row, dRatio, 2)
                                        End If
                                    End If
                                    If FontNoE = 0 Then
                                        If Row.Contains("CSIZEE") Then
                                            Revise = ConvertLine(Row, dRatio, 2)
                                        End If
                                    End If
                                End If
                            Case 1 '欧文
                                ' Western sizes change only when a FONTE number matched; there is
                                ' no fallback to the Japanese font.
                                If iFontNo = FontNoE Then
                                    If Row.Contains("CSIZEE") Then
                                        Revise = ConvertLine(Row, dRatio, 2)
                                    End If
                                End If
                            Case 2 '数字
                                If iFontNo = FontNoN Then
                                    If Row.Contains("CSIZEN") Then
                                        Revise = ConvertLine(Row, dRatio, 2)
                                    End If
                                End If
                        End Select

                        Revised.Add(Revise)
                    End If
                Next

                ' Splitting text that ends in CRLF leaves a trailing "" element. Dropping it and
                ' letting WriteLine add one line end keeps the ending, e.g. "A\r\nB\r\n" gives
                ' {"A","B",""}, then "A\r\nB" plus a line end. A file without a final line end
                ' gains one.
                If Revised(Revised.Count - 1) = "" Then
                    Revised.RemoveAt(Revised.Count - 1)
                End If

                Dim sw As System.IO.StreamWriter
                ' This is a reference comparison with the shared Encoding.UTF8 instance. When it
                ' holds, the writer's default UTF-8 is used, which writes no byte-order mark; any
                ' other detected encoding is written back as detected.
                If LOFEncode Is System.Text.Encoding.UTF8 Then
                    sw = New System.IO.StreamWriter(LOF, False)
                Else
                    sw = New System.IO.StreamWriter(LOF, False, LOFEncode)
                End If

                Dim ConcatText As String = String.Join(vbCrLf, Revised.ToArray)

                sw.WriteLine(ConcatText)
                sw.Close()

            Next

            ' The DTF pass repeats the LOF logic with the FontNO/FontSize keys and rounds sizes to
            ' whole numbers (iDigits -1).
            Dim DTFList() As String = System.IO.Directory.GetFiles(EachFolder, "*.DTF", IO.SearchOption.TopDirectoryOnly)

            For Each DTF In DTFList

                Dim Original As New List(Of String)
                Dim Revised As New List(Of String)
                Dim DTFEncode As System.Text.Encoding = GetCode(System.IO.File.ReadAllBytes(DTF))
                If IsNothing(DTFEncode) Then
                    DTFEncode = System.Text.Encoding.UTF8
                End If

                Dim tr As New System.IO.StreamReader(DTF, DTFEncode)
                Dim DTFText As String = tr.ReadToEnd
                tr.Close()

                Original.AddRange(Split(DTFText, vbCrLf))

                ' These keep their values between rows in the same way as in the LOF loop,
                ' and are reset for each file.
                Dim FontNoJ As Integer = 0
                Dim FontNoE As Integer = 0
                Dim FontNoN As Integer = 0

                For Each Row As String In Original

                    ' Case-sensitive; "FontNO" and "FontSize" also match their J, N and E suffixed
                    ' forms.
                    If Row.Contains("FontNO") = False And Row.Contains("FontSize") = False Then

                        Revised.Add(Row)

                    Else
                        Dim Revise As String = Row

                        ' Unlike the LOF pass, a bare "FontNO" key with no suffix sets none of the
                        ' three font numbers.
                        If Row.Contains("FontNOJ") Then
                            Dim matches As MatchCollection = Regex.Matches(Row, "[0-9]+\.?[0-9]*")
                            If matches.Count = 1 Then
                                Integer.TryParse(matches(0).Value, FontNoJ)
                            End If
                        End If
                        If Row.Contains("FontNON") Then
                            Dim matches As MatchCollection = Regex.Matches(Row, "[0-9]+\.?[0-9]*")
                            If matches.Count = 1 Then
                                Integer.TryParse(matches(0).Value, FontNoN)
                            End If
                        End If
                        If Row.Contains("FontNOE") Then
                            Dim matches As MatchCollection = Regex.Matches(Row, "[0-9]+\.?[0-9]*")
                            If matches.Count = 1 Then
                                Integer.TryParse(matches(0).Value, FontNoE)
                            End If
                        End If

                        Select Case iFontType
                            Case 0 '和文
                                If iFontNo = FontNoJ Then
                                    If Row.Contains("FontSizeJ") Then
                                        ' Whole-number rounding away from zero, e.g. FontSizeJ=10
                                        ' with ratio 1.25 gives 12.5, written as 13.
                                        Revise = ConvertLine(Row, dRatio, -1)
                                    End If
                                    If FontNoN = 0 Then
                                        If Row.Contains("FontSizeN") Then
                                            Revise = ConvertLine(Row, dRatio, -1)
                                        End If
                                    End If
                                    If FontNoE = 0 Then
                                        If Row.Contains("FontSizeE") Then
                                            Revise = ConvertLine(Row, dRatio, -1)
                                        End If
                                    End If
                                End If
                            Case 1 '欧文
                                If iFontNo = FontNoE Then
                                    If Row.Contains("FontSizeE") Then
                                        Revise = ConvertLine(Row, dRatio, -1)
                                    End If
                                End If
                            Case 2 '数字
                                If iFontNo = FontNoN Then
                                    If Row.Contains("FontSizeN") Then
                                        Revise = ConvertLine(Row, dRatio, -1)
                                    End If
                                End If
                        End Select

                        Revised.Add(Revise)
                    End If

                Next

                If Revised(Revised.Count - 1) = "" Then
                    Revised.RemoveAt(Revised.Count - 1)
                End If

                Dim sw As System.IO.StreamWriter
                If DTFEncode Is System.Text.Encoding.UTF8 Then
                    sw = New System.IO.StreamWriter(DTF, False)
                Else
                    sw = New System.IO.StreamWriter(DTF, False, DTFEncode)
                End If

                Dim ConcatText As String = String.Join(vbCrLf, Revised.ToArray)

                sw.WriteLine(ConcatText)
                sw.Close()

            Next

        Next

    End Sub

    ''' <summary>
    ''' 選択されたフォントの"FontSize"のみを書き換える
    ''' </summary>
    ''' <param name="line"></param>
    ''' <param name="dRatio"></param>
    ''' <param name="iDigits"></param>
    ''' <returns></returns>
    Private Function ConvertLine(ByVal line As String, ByVal dRatio As Double, ByVal iDigits As Integer) As String

        ' Lines with zero or several numeric tokens are returned unchanged.
        Dim Revised As String = line

        Dim matches As MatchCollection = Regex.Matches(line, "[0-9]+\.?[0-9]*")
        If matches.Count = 1 Then
            Dim dblValue As Double
            If Double.TryParse(matches(0).Value, dblValue) Then '数値である
                Dim dblResult As Double
                ' iDigits -1 rounds to an integer; any other value rounds to two decimals.
                ' Example: "CSIZE 10.5" with ratio 1.2 becomes "CSIZE 12.6".
                If iDigits = -1 Then
                    dblResult = Math.Round(dblValue * dRatio, MidpointRounding.AwayFromZero)
                Else
                    dblResult = Math.Round(dblValue * dRatio, 2, MidpointRounding.AwayFromZero)
                End If
                ' The token is the line's only digit run, so Replace swaps just that text. The
                ' result is formatted by Double.ToString with the current culture.
                Revised = Revised.Replace(matches(0).Value, dblResult.ToString)
            End If
        End If

        Return Revised
    End Function

    ''' <summary>
    ''' Guesses a text encoding from raw bytes in stages: UTF-16 or binary markers, pure ASCII,
    ''' ISO-2022-JP escape sequences, and finally byte-pair scores for Shift_JIS, EUC-JP and UTF-8.
    ''' Returns Nothing when no stage decides.
    ''' </summary>
    Public Shared Function GetCode(ByVal bytes As Byte()) As System.Text.Encoding

        Dim b1 As Byte
        Dim b2 As Byte
        Dim b3 As Byte
        Dim b4 As Byte

        ' An empty array skips every loop and is reported as ASCII.
        Dim len As Integer = bytes.Length

        '2バイト長の文字コードを判定
        Dim unicode As Boolean = False
        ' Control bytes 0-6, 0x7F or 0xFF mark non-text. A 0x00 followed by a byte up to 127 (e.g.
        ' UTF-16LE "AB" = 41 00 42 00) returns Encoding.Unicode; flagged bytes without such a pair
        ' return Nothing.
        For k As Integer = 0 To len - 1
            b1 = bytes(k)
            If b1 <= 6 OrElse b1 = &H7F OrElse b1 = &HFF Then
                unicode = True
                If b1 = 0 AndAlso k < len - 1 AndAlso bytes(k + 1) <= 127 Then
                    Return System.Text.Encoding.Unicode
                End If
            End If
        Next
        If unicode Then
            Return Nothing
        End If

        'ASCIIか調べる
        Dim iso2022jp As Boolean = True
        ' With no ESC byte and nothing at or above 128, the data is plain ASCII.
        For i As Integer = 0 To len - 1
            b1 = bytes(i)
            If b1 = &H1B OrElse 128 <= b1 Then
                iso2022jp = False
                Exit For
            End If
        Next
        If iso2022jp Then
            Return System.Text.Encoding.ASCII
        End If

        '日本語コードか調べる
        Dim sjisC As Integer = 0
        Dim eucC As Integer = 0
        Dim utf8C As Integer = 0

        ' Any recognised ESC sequence returns code page 50220; the four- and six-byte forms are
        ' bounds-checked before reading past i+2.
        For i As Integer = 0 To len - 1 - 2

            b1 = bytes(i)
            b2 = bytes(i + 1)
            b3 = bytes(i + 2)

            'ISO-2022-JP
            If b1 = &H1B Then
                If b2 = &H24 AndAlso b3 = &H40 _
                OrElse b2 = &H24 AndAlso b3 = &H42 _
                OrElse b2 = &H28 AndAlso (b3 = &H42 OrElse b3 = &H4A) _
                OrElse b2 = &H28 AndAlso b3 = &H49 _
                Then
                    Return System.Text.Encoding.GetEncoding(50220)
                End If
                If i < len - 3 Then
                    b4 = bytes(i + 3)
                    If b2 = &H24 AndAlso b3 = &H28 AndAlso b4 = &H44 _
                    OrElse i < len - 5 AndAlso b2 = &H26 AndAlso b3 = &H40 AndAlso b4 = &H1B AndAlso bytes(i + 4) = &H24 AndAlso bytes(i + 5) = &H42 _
                    Then
                        Return System.Text.Encoding.GetEncoding(50220)
                    End If
                End If

                'Shift_JIS
            End If

        Next

        ' Each valid Shift_JIS lead/trail pair scores 2 and skips its trail byte, so bytes are not
        ' counted twice.
        For i As Integer = 0 To len - 1 - 1
            b1 = bytes(i)
            b2 = bytes(i + 1)
            If (&H81 <= b1 AndAlso b1 <= &H9F OrElse &HE0 <= b1 AndAlso b1 <= &HFC) AndAlso _
                (&H40 <= b2 AndAlso b2 <= &H7E OrElse &H80 <= b2 AndAlso b2 <= &HFC) Then
                sjisC += 2
                i += 1
            End If
        Next
        ' Two-byte EUC-JP pairs (including 0x8E half-width kana) score 2, and 0x8F three-byte
        ' sequences score 3.
        For i As Integer = 0 To len - 1 - 1
            b1 = bytes(i)
            b2 = bytes(i + 1)
            If (&HA1 <= b1 AndAlso b1 <= &HFE AndAlso _
                    &HA1 <= b2 AndAlso b2 <= &HFE) OrElse _
                (b1 = &H8E AndAlso &HA1 <= b2 AndAlso b2 <= &HDF) Then
                'EUC-JPかもしれない
                eucC += 2
                i += 1
            ElseIf i < len - 2 Then
                b3 = bytes(i + 2)
                If b1 = &H8F AndAlso &HA1 <= b2 AndAlso b2 <= &HFE AndAlso _
                    &HA1 <= b3 AndAlso b3 <= &HFE Then
                    'EUC-JPかもしれない
                    eucC += 3
                    i += 2
                End If
            End If
        Next
        ' Only two- and three-byte UTF-8 sequences are counted; four-byte sequences add nothing.
        For i As Integer = 0 To len - 1 - 1
            b1 = bytes(i)
            b2 = bytes(i + 1)
            If &HC0 <= b1 AndAlso b1 <= &HDF AndAlso _
                &H80 <= b2 AndAlso b2 <= &HBF Then
                'UTF-8かもしれない
                utf8C += 2
                i += 1
            ElseIf i < len - 2 Then
                b3 = bytes(i + 2)
                If &HE0 <= b1 AndAlso b1 <= &HEF AndAlso _
                    &H80 <= b2 AndAlso b2 <= &HBF AndAlso _
                    &H80 <= b3 AndAlso b3 <= &HBF Then
                    'UTF-8かもしれない
                    utf8C += 3
                    i += 2
                End If
            End If
        Next
        System.Diagnostics.Debug.WriteLine(String.Format("sjis = {0}, euc = {1}, utf8 = {2}", sjisC, eucC, utf8C))
        ' The highest score wins and UTF-8 also wins ties with either rival; e.g. sjis=0, euc=0,
        ' utf8=0 returns UTF8.
        If eucC > sjisC AndAlso eucC > utf8C Then
            'EUC-JP
            Return System.Text.Encoding.GetEncoding(51932)
        ElseIf sjisC > eucC AndAlso sjisC > utf8C Then
            'Shift JIS
            Return System.Text.Encoding.GetEncoding(932)
        ElseIf utf8C >= eucC AndAlso utf8C >= sjisC Then
            'UTF-8
            Return System.Text.Encoding.UTF8
        End If

        ' Reached when Shift_JIS and EUC-JP tie above UTF-8, e.g. sjis=4, euc=4, utf8=2.
        Return Nothing

    End Function

#Region "フォントグリッド"
    Private Sub btnClearWabun_Click(sender As Object, e As EventArgs) Handles btnClearWabun.Click
        ' Index -1 shows no selection, so the cell text stored by btnAdd_Click is empty and
        ' conversion skips that font kind.
        cbFontWabun.SelectedIndex = -1
    End Sub

    Private Sub btnClearObun_Click(sender As Object, e As EventArgs) Handles btnClearObun.Click
        cbFontObun.SelectedIndex = -1
    End Sub

    Private Sub btnClearNum_Click(sender As Object, e As EventArgs) Handles btnClearNum.Click
        cbFontNum.SelectedIndex = -1
    End Sub

#End Region

#Region "フォント変換リスト"
    ''' <summary>
    ''' フォント追加リストデータグリッド 初期設定
    ''' </summary>
    Private Sub Form_Init_DgvList()

        ' The checkbox column is added first and ColumnCount = 5 then appends four text columns,
        ' so indices 0-4 match emList.
        dgvList.Rows.Clear()

        With dgvList
            .RowHeadersVisible = False

            dgvList.Columns.Add(New DataGridViewCheckBoxColumn)

            .ColumnCount = 5

            .Columns(emList.Sel).HeaderText = My.Resources.Column_DGVHeader_Select
            .Columns(emList.Wabun).HeaderText = "和文"
            .Columns(emList.Obun).HeaderText = "欧文"
            .Columns(emList.Number).HeaderText = "数字"
            .Columns(emList.Ratio).HeaderText = "倍率"

            .Columns(emList.Sel).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(emList.Wabun).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(emList.Obun).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(emList.Number).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(emList.Ratio).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns(emList.Sel).Width = 50
            .Columns(emList.Wabun).Width = 200
            .Columns(emList.Obun).Width = 200
            .Columns(emList.Number).Width = 200
            .Columns(emList.Ratio).Width = 60
        End With

    End Sub

    ''' <summary>
    ''' フォント追加ボタン
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click

        ' The blank entry at index 0 counts as a selection here, and it adds an empty cell that
        ' btnConvert_Click skips.
        If cbFontWabun.SelectedIndex = -1 And cbFontObun.SelectedIndex = -1 And cbFontNum.SelectedIndex = -1 Then
            MessageBox.Show("フォントを指定して下さい")
            Exit Sub
        End If
        If txtRatio.Text = "" Then
            MessageBox.Show("倍率を指定して下さい")
            Exit Sub
        End If
        ' CDbl throws on non-numeric text, which is caught below; zero and negative values get
        ' separate messages.
        Try
            If CDbl(txtRatio.Text) = 0 Then
                MessageBox.Show("正しい倍率を指定して下さい")
                Exit Sub
            End If
            If CDbl(txtRatio.Text) <= 0 Then
                MessageBox.Show("０より大きい値を指定して下さい")
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show("倍率の入力値が不正です。")
            Exit Sub
        End Try

        ' Stores the combo text, e.g. "012 : Name", and the raw ratio text; both are parsed again
        ' in btnConvert_Click.
        With dgvList
            Dim row As Integer = .RowCount
            .RowCount = row + 1
            dgvList.Item(emList.Wabun, row).Value = cbFontWabun.Text
            dgvList.Item(emList.Obun, row).Value = cbFontObun.Text
            dgvList.Item(emList.Number, row).Value = cbFontNum.Text
            dgvList.Item(emList.Ratio, row).Value = txtRatio.Text
        End With

    End Sub

    ''' <summary>
    ''' フォント追加クリアボタン
    ''' </summary>
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click

        dgvList.Rows.Clear()

    End Sub

    ''' <summary>
    ''' 追加フォント削除ボタン
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click

        With dgvList
            ' Rows are walked from the end so that removing one does not shift rows not yet
            ' visited; an unchecked cell whose Value is Nothing converts to False.
            For row As Integer = .RowCount - 1 To 0 Step -1
                If dgvList.Item(emList.Sel, row).Value Then
                    dgvList.Rows.RemoveAt(row)
                End If
            Next
        End With

    End Sub

    Private Sub btnConvert_Click(sender As Object, e As EventArgs) Handles btnConvert.Click

        Dim sPatternFolder As String = txtPatternFolder.Text
        If sPatternFolder = "" Then
            MessageBox.Show("パターンフォルダを指定して下さい")
            Exit Sub
        End If

        If IO.Directory.Exists(sPatternFolder) = False Then
            MessageBox.Show("指定したパターンフォルダが存在しません")
            Exit Sub
        End If

        If dgvList.RowCount = 0 Then
            MessageBox.Show("変換設定が1件も登録されていません。")
            Exit Sub
        End If

        If MessageBox.Show("開始します。よろしいですか。" & vbLf & vbLf & "※開始前にバックアップを取っておくことをおすすめします。", "確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.Cancel Then
            Exit Sub
        End If

        ' Each row is applied in order, so two rows with ratio 2 for the same font scale its sizes
        ' by 4.
        With dgvList
            For iRow = 0 To .RowCount - 1
                ' iJOE selects column iJOE + 1 (Wabun, Obun, Number) and is also passed as
                ' iFontType, so emList order and the Select Case numbering in ChangeFontSize must
                ' stay aligned.
                For iJOE = 0 To 2
                    Dim iID As Integer
                    Dim dRatio As Double
                    Dim Wabun As String = dgvList.Item(iJOE + 1, iRow).Value
                    If Wabun <> "" Then
                        Dim WordSplit() = Wabun.Split(" ")
                        ' "012 : Name" splits on spaces into "012", which is converted implicitly
                        ' to the integer 12.
                        iID = Trim(WordSplit(0))
                        dRatio = dgvList.Item(emList.Ratio, iRow).Value

                        ' The pattern folder is passed as the output folder too, so files are
                        ' rewritten in place. Every non-empty cell triggers a full pass over all
                        ' files in the folder.
                        ChangeFontSize(sPatternFolder, False, iID, iJOE, dRatio, sPatternFolder)
                    End If
                Next
            Next
        End With

        MessageBox.Show("完了しました")
    End Sub

    ''' <summary>
    ''' Column indices for dgvList; Sel is the checkbox column read by btnDelete_Click.
    ''' </summary>
    Private Enum emList
        Sel
        Wabun
        Obun
        Number
        Ratio
    End Enum

#End Region

End Class
