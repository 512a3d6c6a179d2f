''' <summary>
''' 郵便カスタマバーコード
''' データ部は 郵便番号7桁 + 住所表示番号（13桁分）の20桁（不足はCC4で埋める）。
''' 英字は制御コード+数字の2桁（A～J:CC1+0～9、K～T:CC2+0～9、U～Z:CC3+0～5）。
''' スタート + データ20桁 + チェックデジット + ストップ を My.Resources の Yubin_* 画像で並べる。
''' </summary>
Public Class clsYubinCustomBarcode

    ''' <summary>
    ''' Filled in two stages: the caller sets the four inputs, and CreateCustomerBarCode, which
    ''' takes the structure ByRef, writes the four results back into the same value.
    ''' </summary>
    Public Structure stYubin
        '入力
        Dim sYubin As String        '郵便番号
        Dim sAdd1 As String         '住所１
        Dim sAdd2 As String         '住所２
        Dim sAdd3 As String         '住所３
        '出力
        Dim sResultYubin As String  '郵便番号（999-9999）
        Dim sResultAdd1 As String   '住所１の住所表示番号
        Dim sResultAdd2 As String   '住所２の住所表示番号
        Dim sResultAdd3 As String   '住所３の住所表示番号（住所２に続く場合は先頭にハイフン）
    End Structure

    'データ部の桁数
    Private Const C_DATA_LENGTH As Integer = 20
    '漢数字
    Private Const C_KANJI_NUM As String = "〇一二三四五六七八九"
    'チェックデジットの値順（0～9、ハイフン=10、CC1～CC8=11～18）
    Private Shared ReadOnly C_CODE() As String = {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "-", "CC1", "CC2", "CC3", "CC4", "CC5", "CC6", "CC7", "CC8"}

    ''' <summary>
    ''' 郵便番号と住所からバーコード用の文字（郵便番号、住所表示番号）を取り出す
    ''' </summary>
    ''' <returns>True:郵便番号が7桁</returns>
    Public Shared Function CreateCustomerBarCode(ByRef t As stYubin) As Boolean
        Dim sNum As String = ""

        ' Full-width digits are converted to ASCII before the digit filter, so "１２３－４５６７" keeps
        ' 1234567 and the hyphen is dropped.
        For Each c As Char In ls_ToHalf(t.sYubin)
            If Char.IsDigit(c) Then sNum &= c
        Next
        t.sResultYubin = ""
        ' Only exactly seven digits produce a result. Six or eight digits leave sResultYubin
        ' empty.
        If sNum.Length = 7 Then t.sResultYubin = sNum.Substring(0, 3) & "-" & sNum.Substring(3)

        t.sResultAdd1 = ls_GetAddressNumber(t.sAdd1)
        t.sResultAdd2 = ls_GetAddressNumber(t.sAdd2)
        t.sResultAdd3 = ls_GetAddressNumber(t.sAdd3)
        ' Example: address 2 gives "3-5" and address 3 gives "101", so address 3 becomes "-101"
        ' and the joined text reads "3-5-101".
        If t.sResultAdd2 <> "" And t.sResultAdd3 <> "" Then t.sResultAdd3 = "-" & t.sResultAdd3

        ' The address results are set even when this returns False.
        Return t.sResultYubin <> ""
    End Function

    ''' <summary>
    ''' バーコード画像の作成
    ''' </summary>
    ''' <param name="sYubin">郵便番号7桁（ハイフンなし）</param>
    ''' <param name="sAddress">住所表示番号（数字、ハイフン、英字）</param>
    Public Shared Function CreateImage(ByVal sYubin As String, ByVal sAddress As String) As Bitmap
        Dim lstCode As New List(Of String)
        Dim iSum As Integer = 0
        Dim lstImage As New List(Of Bitmap)
        Dim bmp As Bitmap
        Dim iWidth As Integer = 0
        Dim iHeight As Integer = 0
        Dim iX As Integer = 0

        'データ部
        For Each c As Char In (sYubin & sAddress).ToUpper
            If Char.IsDigit(c) Or c = "-"c Then
                lstCode.Add(c)
            ElseIf c >= "A"c And c <= "Z"c Then
                ' The letter's offset from A selects the control code and the digit. Example: "M"
                ' is 12, giving CC2 then 2. "Z" is 25, giving CC3 then 5.
                Dim iIdx As Integer = AscW(c) - AscW("A"c)
                lstCode.Add("CC" & (iIdx \ 10 + 1))
                lstCode.Add(CStr(iIdx Mod 10))
            End If
        Next
        ' The cut is by code count, not by character. A letter that starts at position 20 keeps
        ' its control code and loses its digit.
        If lstCode.Count > C_DATA_LENGTH Then lstCode.RemoveRange(C_DATA_LENGTH, lstCode.Count - C_DATA_LENGTH)
        ' Short data is padded with CC4, so the data part is always 20 codes.
        Do While lstCode.Count < C_DATA_LENGTH
            lstCode.Add("CC4")
        Loop

        'チェックデジット（合計が19の倍数になる値）
        For Each sCode As String In lstCode
            ' Each code's position in C_CODE is its check value: digits 0-9, hyphen 10, CC1-CC8
            ' 11-18.
            iSum += Array.IndexOf(C_CODE, sCode)
        Next
        ' Example: a sum of 100 leaves 5 mod 19, so the check value is 14 (CC4) and the total
        ' becomes 114, which is 6×19. A sum of 95 gives (19-0) mod 19 = 0.
        lstCode.Add(C_CODE((19 - iSum Mod 19) Mod 19))

        'スタート + データ + チェックデジット + ストップ
        lstImage.Add(My.Resources.Yubin_Start)
        For Each sCode As String In lstCode
            Select Case sCode
                Case "-" : lstImage.Add(My.Resources.Yubin_Hyphen)
                Case "0" To "9" : lstImage.Add(My.Resources.ResourceManager.GetObject("Yubin_Num" & sCode))
                ' Control codes map to resources named Yubin_CC1 through Yubin_CC8.
                Case Else : lstImage.Add(My.Resources.ResourceManager.GetObject("Yubin_" & sCode))
            End Select
        Next
        lstImage.Add(My.Resources.Yubin_Stop)

        For Each img As Bitmap In lstImage
            iWidth += img.Width
            iHeight = Math.Max(iHeight, img.Height)
        Next
        ' The width is the sum of all part widths and the height is the tallest part. Shorter
        ' parts leave white below them.
        bmp = New Bitmap(iWidth, iHeight)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            For Each img As Bitmap In lstImage
                g.DrawImage(img, iX, 0, img.Width, img.Height)
                iX += img.Width
            Next
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' 住所表示番号の抜き出し
    ''' 「&amp;」「/」「・」「.」は削除、丁目・番地・号等の前の漢数字は算用数字に変換、
    ''' 数字と1文字の英字を残し、他の文字（2文字以上続く英字を含む）はハイフンに置き換える（連続・前後のハイフンは除く）。
    ''' </summary>
    Private Shared Function ls_GetAddressNumber(ByVal sAdd As String) As String
        ' Width and case are normalized first, so the letter and digit tests below see only
        ' half-width upper case.
        Dim s As String = ls_ToHalf(sAdd).ToUpper
        Dim sRet As New System.Text.StringBuilder
        Dim c As Char

        ' These are removed rather than turned into hyphens, so "1.2" becomes "12".
        For Each sDel As String In {"&", "/", "・", "."}
            s = s.Replace(sDel, "")
        Next
        '漢数字 → 算用数字
        s = System.Text.RegularExpressions.Regex.Replace(s, "[〇一二三四五六七八九十百千]+(?=丁目|丁|番地|番|号|地割|線|の|ノ|ﾉ)", Function(m) CStr(ls_KanjiToNumber(m.Value)))

        For i As Integer = 0 To s.Length - 1
            c = s(i)
            ' The ASCII check keeps only half-width digits.
            If Char.IsDigit(c) AndAlso AscW(c) < 128 Then
                sRet.Append(c)
            ElseIf ls_IsAlpha(s, i) And Not ls_IsAlpha(s, i - 1) And Not ls_IsAlpha(s, i + 1) Then
                sRet.Append(c)
            Else
                sRet.Append("-"c)
            End If
        Next

        ' Example: "1丁目2番3号" becomes "1--2-3-", then "1-2-3" after collapsing and trimming.
        s = System.Text.RegularExpressions.Regex.Replace(sRet.ToString, "-{2,}", "-")
        Return s.Trim("-"c)
    End Function

    ''' <summary>
    ''' s の i 文字目が英字（A～Z）か（範囲外は False）
    ''' </summary>
    Private Shared Function ls_IsAlpha(ByVal s As String, ByVal i As Integer) As Boolean
        ' Out-of-range positions return False, so the i-1 and i+1 checks are safe at the ends of
        ' the string.
        If i < 0 Or i >= s.Length Then Return False
        Return s(i) >= "A"c And s(i) <= "Z"c
    End Function

    ''' <summary>
    ''' 全角英数記号を半角に、各種ダッシュをハイフンにする
    ''' </summary>
    Private Shared Function ls_ToHalf(ByVal s As String) As String
        Dim sRet As New System.Text.StringBuilder

        If s Is Nothing Then Return ""
        For Each c As Char In s
            Select Case AscW(c)
                ' Full-width ASCII symbols shift down by FEE0 into the range 21-7E.
                Case &HFF01 To &HFF5E : sRet.Append(ChrW(AscW(c) - &HFEE0))
                Case &H2010 To &H2015, &H2212, &H30FC, &HFF70 : sRet.Append("-"c)
                ' The full-width space becomes an ASCII space, which the address scan later turns
                ' into a hyphen.
                Case &H3000 : sRet.Append(" "c)
                Case Else : sRet.Append(c)
            End Select
        Next
        Return sRet.ToString
    End Function

    ''' <summary>
    ''' 漢数字を数値に変換（二十三、二〇三 など）
    ''' </summary>
    Private Shared Function ls_KanjiToNumber(ByVal s As String) As Long
        Dim lTotal As Long = 0
        Dim lNum As Long = 0

        For Each c As Char In s
            Select Case c
                ' A unit with no preceding digit counts as 1, so "十" gives 10 and "二十三" gives 20 +
                ' 3 = 23.
                Case "十"c : lTotal += IIf(lNum = 0, 1, lNum) * 10 : lNum = 0
                Case "百"c : lTotal += IIf(lNum = 0, 1, lNum) * 100 : lNum = 0
                Case "千"c : lTotal += IIf(lNum = 0, 1, lNum) * 1000 : lNum = 0
                ' Consecutive digits build place values, so "二〇三" gives 2, then 20, then 203.
                Case Else : lNum = lNum * 10 + C_KANJI_NUM.IndexOf(c)
            End Select
        Next
        Return lTotal + lNum
    End Function

End Class
