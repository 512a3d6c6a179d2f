' Builds, reads and validates per-column gaiji strings, and converts between characters and the
' hex codes of the configured character encoding. A gaiji string holds records of column name,
' character index and hex code joined by commas, with records joined by "|". SetGaijiString writes
' one record, GetGaijiValue reads one back, gf_GenkoGaiji_MakeLine builds the whole string from
' tblGenkoGaiji rows, and gf_GenkoGaiji_FormatCheck validates it against the keys from
' gf_GenkoGaiji_ColumnGet. gf_Gaiji_CheckCode and gf_Get_CharCode read the CharCode setting on
' each call and branch on "UTF8" and "Shift-JIS". The code functions log exceptions through clsLog
' and return False instead of throwing.
Imports System.Text

Module mdGaiji

    ''' <summary>
    ''' 原稿外字を登録するデフォルトカラムの辞書配列
    ''' </summary>
    ''' <returns>変換辞書</returns>
    Public Function gf_GenkoGaiji_ColumnGet() As Dictionary(Of String, String)
        ' Keys are DB column names and values are display names read from resources. The first
        ' entry maps the empty key to an empty name, and Add throws on a duplicate key, so each
        ' new column needs a unique key.
        Dim subDic As New Dictionary(Of String, String)
        subDic.Clear()

        '追加する場合はDBカラム名を辞書のvalueと合わせて追加すること。
        subDic.Add("", "")
        subDic.Add("sKaisyaNm", My.Resources.Column_Name_KaisyaNm)
        subDic.Add("sSosikiNm", My.Resources.Column_Name_SoshikiNm)
        subDic.Add("sBusyoNm1", My.Resources.Column_Name_BusyoNm1)
        subDic.Add("sBusyoNm2", My.Resources.Column_Name_BusyoNm2)
        subDic.Add("sBusyoNm3", My.Resources.Column_Name_BusyoNm3)
        subDic.Add("sYakuNm1", My.Resources.Column_Name_YakuNm1)
        subDic.Add("sYakuNm2", My.Resources.Column_Name_YakuNm2)
        subDic.Add("sSikakuNm1", My.Resources.Column_Name_ShikakuNm1)
        subDic.Add("sSikakuNm2", My.Resources.Column_Name_ShikakuNm2)
        subDic.Add("sNameSei", My.Resources.Column_Name_NameSei)
        subDic.Add("sNameMei", My.Resources.Column_Name_NameMei)
        subDic.Add("sAddressNm1", My.Resources.Column_Name_AddressNm1)
        subDic.Add("sAddressA1", My.Resources.Column_Name_Address1_1)
        subDic.Add("sAddressB1", My.Resources.Column_Name_Address1_2)
        subDic.Add("sAddressC1", My.Resources.Column_Name_Address1_3)
        subDic.Add("sAddressNm2", My.Resources.Column_Name_AddressNm2)
        subDic.Add("sAddressA2", My.Resources.Column_Name_Address2_1)
        subDic.Add("sAddressB2", My.Resources.Column_Name_Address2_2)
        subDic.Add("sAddressC2", My.Resources.Column_Name_Address2_3)
        subDic.Add("sAddressNm3", My.Resources.Column_Name_AddressNm3)
        subDic.Add("sAddressA3", My.Resources.Column_Name_Address3_1)
        subDic.Add("sAddressB3", My.Resources.Column_Name_Address3_2)
        subDic.Add("sAddressC3", My.Resources.Column_Name_Address3_3)
        subDic.Add("sFree1", My.Resources.Column_Name_Free1)
        subDic.Add("sFree2", My.Resources.Column_Name_Free2)
        subDic.Add("sFree3", My.Resources.Column_Name_Free3)
        subDic.Add("sFree4", My.Resources.Column_Name_Free4)
        subDic.Add("sFree5", My.Resources.Column_Name_Free5)
        subDic.Add("sFree6", My.Resources.Column_Name_Free6)
        subDic.Add("sFree7", My.Resources.Column_Name_Free7)
        subDic.Add("sFree8", My.Resources.Column_Name_Free8)
        subDic.Add("sFree9", My.Resources.Column_Name_Free9)
        subDic.Add("sFree10", My.Resources.Column_Name_Free10)

        ' A new dictionary is built on each call, so a caller may change the returned one without
        ' affecting later calls.
        Return subDic

    End Function

    ''' <summary>
    ''' 外字作成文字列を作る
    ''' </summary>
    ''' <param name="sGaiji">作成する外字文字列</param>
    ''' <param name="sCol">対象のカラム名</param>
    ''' <param name="sIndex">対象インデックス</param>
    ''' <param name="sCode">対応の外字変換コード(UTF8の場合コード値、SHIFT-JISの場合は2バイトの機械コード)</param>
    Public Sub SetGaijiString(ByRef sGaiji As String, ByVal sCol As String, ByVal sIndex As String, ByVal sCode As String)

        ' The separator is added only when text is already present, so the first record has no
        ' leading "|". For example, starting from "" with ("sFree1","3","ABCD") gives
        ' "sFree1,3,ABCD", and a second call with ("sNameSei","1","0041") gives
        ' "sFree1,3,ABCD|sNameSei,1,0041".
        If sGaiji <> "" Then
            sGaiji = sGaiji & "|"
        End If
        sGaiji = sGaiji & sCol & "," & sIndex & "," & sCode

    End Sub

    ''' <summary>
    ''' 外字作成文字列から情報を戻す。
    ''' </summary>
    ''' <param name="sGaiji">対象外字文字列</param>
    ''' <param name="sCol">対象のカラム名</param>
    ''' <param name="sIndex">対象インデックス</param>
    ''' <param name="sCode">対応の外字変換コード(UTF8の場合コード値、SHIFT-JISの場合は2バイトの機械コード)</param>
    Public Sub GetGaijiValue(ByVal sGaiji As String, ByRef sCol As String, ByRef sIndex As String, ByRef sCode As String)

        ' The outputs are cleared first so a caller reusing its variables never keeps values from
        ' a previous record.
        sCol = ""
        sIndex = ""
        sCode = ""

        Dim sGArr As String() = sGaiji.Split(",")
        ' Input that does not split into exactly three parts, including an empty record, is
        ' replaced by an array of Nothing elements. All three outputs then come back as Nothing,
        ' which VB string comparison treats as empty.
        If sGArr.Count <> 3 Then
            ReDim sGArr(3)
        End If
        sCol = sGArr(0)
        ' Only the exact text "0" is changed, so "sFree1,0,ABCD" yields "sFree1", "1" and "ABCD".
        If sGArr(1) = "0" Then sGArr(1) = "1"
        sIndex = sGArr(1)
        sCode = sGArr(2)

    End Sub


    ''' <summary>
    ''' 原稿の外字文字列を作成する
    ''' </summary>
    ''' <param name="lGenkoID">原稿ID</param>
    ''' <param name="iPrintSide">印字面</param>
    ''' <returns>外字文字列</returns>
    Public Function gf_GenkoGaiji_MakeLine(ByVal lGenkoID As Long, ByVal iPrintSide As Integer) As String

        Dim tbl As New clsDataTable("tblGenkoGaiji", Nothing)
        Dim sGaiji As String = ""

        ' Both values are numbers, so they go into the filter text without quoting.
        Dim sWhere As String = "lGenkoID=" & lGenkoID & " and lPrintSide=" & iPrintSide
        tbl.DBSelect(sWhere, "lNo", Nothing, 0, False)

        ' Each row becomes one record, in the order the table returns them; with no rows the
        ' result is an empty string.
        For Each tblRow As DataRow In tbl.GetAllRows()
            SetGaijiString(sGaiji,
                           tblRow("sCol"),
                           tblRow("lCharIndex"),
                           tblRow("sGaiji"))
        Next

        Return sGaiji

    End Function

    ''' <summary>
    ''' 渡された原稿外字文字列の書式チェックをする
    ''' </summary>
    ''' <param name="sGaiji">原稿外字文字列</param>
    ''' <returns>チェックリザルト</returns>
    Public Function gf_GenkoGaiji_FormatCheck(ByVal sGaiji As String) As Boolean

        ' An empty string, or one made only of separators such as "||", means there is no gaiji
        ' and passes.
        If sGaiji = "" Then Return True
        If sGaiji.Replace("|", "") = "" Then Return True

        Dim sGArr As String() = sGaiji.Split("|")
        Dim sChkFlg As Boolean = True

        '外字の情報がない場合(カンマが含まれない場合は処理しない。)
        For i As Integer = 0 To sGArr.Count - 1
            If sGArr(i) <> "" Then
                If sGArr(i).Contains(",") = True Then
                    sChkFlg = False
                    Exit For
                End If
            End If
        Next
        ' Text such as "abc|def" therefore returns True without the column and index checks below.
        If sChkFlg = True Then Return True

        '外字の情報としてはおかしくない時だけ先に進む

        sChkFlg = True
        '各Itemでカラム→外字インデックス→変換コードの順で情報が入っている。
        '当然カラムの中味は決まっているため、第一階層をチェックする。
        Dim dic_colList As Dictionary(Of String, String) = gf_GenkoGaiji_ColumnGet()
        Dim sCol As String = ""
        Dim sIndex As String = ""
        Dim sCode As String = ""

        sGArr = sGaiji.Split("|")
        For i As Integer = 0 To sGArr.Count - 1
            sCol = ""
            sIndex = ""
            sCode = ""

            ' A non-empty entry must split into exactly three comma parts, so "sFree1,3" and
            ' "sFree1,3,AB,CD" fail. An entry such as ",," passes here and is skipped below
            ' because all its parts are empty.
            If sGArr(i) <> "" AndAlso sGArr(i).Split(",").Count <> 3 Then
                sChkFlg = False
                Exit For
            End If

            GetGaijiValue(sGArr(i), sCol, sIndex, sCode)

            ' Only the column and the index are validated; the code just has to be non-empty.
            If sCol <> "" And sIndex <> "" And sCode <> "" Then

                'Item1 : カラム名である事
                Dim bCheck As Boolean = False
                For Each key As String In dic_colList.Keys
                    If key = sCol Then
                        bCheck = True
                        Exit For
                    End If
                Next
                If bCheck = False Then
                    sChkFlg = False
                    Exit For

                End If


                '数値に変換できる名
                If Val(sIndex) <= 0 Then
                    ' Val reads a leading number, so "2x" passes as 2, while "abc" and "-1" fail.
                    ' "0" cannot fail here because GetGaijiValue has already turned it into "1".
                    sChkFlg = False
                    Exit For
                End If

            Else
                ' Entries with the wrong number of parts are rejected before reaching here; empty
                ' entries land here and are skipped.
                If sCol = "" And sIndex = "" And sCode = "" Then
                    '何もなければ何もしない。
                Else
                    '3つに1つでも値が入っていたらNG
                    sChkFlg = False
                    Exit For
                End If

            End If
        Next

        ' The result stays True only when every entry passed; the first failing entry ends the
        ' loop.
        Return sChkFlg

    End Function

    ''' <summary>
    ''' 外字文字コードがシステムでサポートされている文字コードサイズかチェックする
    ''' </summary>
    ''' <param name="sGaiji">外字コード</param>
    ''' <returns>チェック結果</returns>
    Public Function gf_Gaiji_CheckCode(ByVal sGaiji As String, ByRef sConvCode As String) As Boolean

        Try
            '16進数での文字列でくるため、10進数にして処理を行う。
            Dim iInt As Integer = CInt("&H" & sGaiji)
            ' On a little-endian machine the value's bytes come out low byte first, so "ABCD"
            ' yields CD AB 00 00. Hex text that CInt cannot read throws, and the Catch returns
            ' False.
            Dim bGaiji As Byte() = BitConverter.GetBytes(iInt)
            Dim b As Byte
            Dim sCharCode As String = mdCommon.gf_Config_Get(ConfigKeys.CharCode)
            Select Case sCharCode
                Case "UTF8"
                    ' The hex text is taken as a Unicode code point; a value ConvertFromUtf32
                    ' rejects throws and ends in the Catch.
                    sConvCode = Convert.ToString(Char.ConvertFromUtf32(Convert.ToInt32(sGaiji, 16)))

                Case "Shift-JIS"
                    '2バイトの文字の順序を入れ替えする
                    b = bGaiji(0)
                    ' After the swap the two-byte code is in lead-then-trail order, for example AB
                    ' CD 00 00. Code page 932 decodes the zero bytes as null characters, which are
                    ' stripped. A one-byte code "41" becomes 00 41 00 00, leaving only the
                    ' character for 41.
                    bGaiji(0) = bGaiji(1)
                    bGaiji(1) = b

                    sConvCode = System.Text.Encoding.GetEncoding(932).GetString(bGaiji).Replace(vbNullChar, "")

            End Select

            ' True is also returned when CharCode matches neither case, leaving sConvCode as the
            ' caller passed it.
            Return True

        Catch ex As Exception
            clsLog.Err(ex.Message, Nothing)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' 設定の文字コードに合わせた機械コードを調べて返す
    ''' </summary>
    ''' <param name="sChar">1バイトもしくは2バイトの文字列</param>
    ''' <param name="sCharCode">該当の文字コード</param>
    ''' <returns>処理結果</returns>
    Public Function gf_Get_CharCode(ByVal sChar As String, ByRef sCharCode As String) As Boolean

        ' An empty sChar gives an empty byte array, so the indexing below throws and the function
        ' returns False.
        Try
            Dim bData As Byte()
            Dim iConvNo As Byte
            Dim sConvCode As String = mdCommon.gf_Config_Get(ConfigKeys.CharCode)
            Select Case sConvCode
                Case "UTF8"
                    ' Encoding.Unicode is UTF-16 little-endian, so "A" gives 41 00. Swapping gives
                    ' 00 41 and the result "0041"; only the first UTF-16 unit is written.
                    bData = System.Text.Encoding.Unicode.GetBytes(sChar)

                    '2バイトの文字の順序を入れ替えする
                    iConvNo = bData(0)
                    bData(0) = bData(1)
                    bData(1) = iConvNo

                    sCharCode = Hex(bData(0)).PadLeft(2, "0"c) & Hex(bData(1)).PadLeft(2, "0"c)

                Case "Shift-JIS"
                    ' A one-byte Shift-JIS character yields a single byte and is written as two
                    ' hex digits.
                    bData = System.Text.Encoding.GetEncoding(932).GetBytes(sChar)

                    ' Hex does not pad, so PadLeft keeps a byte such as 0x0A as "0A". A two-byte
                    ' character yields four digits, lead byte first.
                    sCharCode = Hex(bData(0)).PadLeft(2, "0"c)
                    If bData.Length > 1 Then sCharCode &= Hex(bData(1)).PadLeft(2, "0"c)

            End Select

            Return True

        Catch ex As Exception
            clsLog.Err(ex.Message, Nothing)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' シフトJISコードからUNICODEコードに変換する
    ''' </summary>
    ''' <param name="sShiftJisCode">シフトJISコード</param>
    ''' <param name="sConvCode">変換済みコード</param>
    ''' <returns>処理結果</returns>
    Public Function gf_CharCodeConvert_From_ShiftJis_To_Unicode(ByVal sShiftJisCode As String, ByRef sConvCode As String) As Boolean

        ' utf16 holds code page 932 and sjis holds UTF-16 little-endian, so below the code is
        ' decoded as Shift-JIS and re-encoded as UTF-16.
        Dim sjis As Encoding = Encoding.Unicode
        Dim utf16 As Encoding = Encoding.GetEncoding(932)

        Try

            Dim iInt As Integer = CInt("&H" & sShiftJisCode)
            Dim bGaiji As Byte() = BitConverter.GetBytes(iInt)

            '文字列の入れ替え
            Dim b As Byte = bGaiji(0)
            ' As in gf_Gaiji_CheckCode, the swap puts the code in lead-then-trail order before
            ' decoding, and the nulls produced by the zero bytes are removed.
            bGaiji(0) = bGaiji(1)
            bGaiji(1) = b

            Dim sChar As String = utf16.GetString(bGaiji).Replace(vbNullChar, "")
            Dim bCode As Byte() = sjis.GetBytes(sChar)

            '文字列の入れ替え
            b = bCode(0)
            ' This swap puts the first UTF-16 unit in big-endian order. For example, "41" decodes
            ' to one character, encodes as 41 00, swaps to 00 41 and returns "0041". An empty
            ' decode result makes this indexing throw, so the function returns False.
            bCode(0) = bCode(1)
            bCode(1) = b

            sConvCode = BitConverter.ToString(bCode).Replace("-", "")

            Return True

        Catch ex As Exception
            clsLog.Err(ex.Message, Nothing)
            Return False
        End Try

    End Function


End Module
