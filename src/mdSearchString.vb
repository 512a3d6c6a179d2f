''' <summary>
''' Builds SQL WHERE clause text by appending conditions to a string that each caller passes ByRef
''' and accumulates. Each SearchString_* routine adds one condition for a column: text, numeric,
''' empty-or-NULL, combo box, range or date-time. Callers chain conditions by calling
''' SearchString_CombineAnd before each one. Values are made into literals by Add_SingleQuotes or
''' To_NumericValue, and Add_Not negates a condition. Date conditions may contain the %TODAY% and
''' %DATE% markers, which SearchString_CheckDateString must resolve before the string is run as SQL.
''' </summary>
Module mdSearchString

    '============================================================
    '定数定義
    '============================================================
    Public Const C_CHECKBOX_CHECKED = "1"
    Public Const C_CHECKBOX_NOTCHECKED = "0"
    Public Const C_WHERE_NoData As String = "0=1" '検索結果が全く無いとなるWhere条件
    Public Const C_WHERE_AllData As String = "1=1" '全データ取得となるWhere条件

    '依存文字の定数定義
    Public Const C_VALUE_TRUE As String = "True" '条件式の依存文字否定（When否定の場合False）
    Public Const C_VALUE_FALSE As String = "False" '条件式の依存文字肯定（When肯定の場合False）

    ''' <summary>
    ''' The leading and trailing spaces let these be placed straight between a column and its
    ''' literals, giving text such as col between 'a' and 'b'.
    ''' </summary>
    Public Const C_Condition_Between As String = " between " '文字列結合時の依存文字（間）
    Public Const C_Condition_And As String = " and " '文字列結合時の依存文字（かつ）

    '特殊文字定数定義
    Public Const C_SearchDate_Today As String = "%TODAY%" '本日の日付へ置き換える特殊文字
    ''' <summary>
    ''' %DATE% is replaced by a whole " between ... and ..." clause, so it must follow a column name
    ''' directly. %TODAY% is replaced by the bare date text only, so it belongs inside a quoted
    ''' literal.
    ''' </summary>
    Public Const C_SearchDate_DATE As String = "%DATE%" '日付で置き換える特殊文字

    '------------------------------------------------------------
    'Section   : SearchString_CombineAnd
    'Purpose   : 文字列結合時の依存文字（AND）設定
    'Date      : 2017/09/14
    'Add      :  And連結
    ' Arguments:
    '　　sWhere : Where条件文字列
    'Return    :
    '------------------------------------------------------------
    Public Sub SearchString_CombineAnd(ByRef sWhere As String)
        ' The separator is added only after existing text, so the first condition never starts
        ' with " and ". Calling this before each append joins the conditions in order.
        If sWhere <> "" Then
            sWhere = sWhere & C_Condition_And
        End If
    End Sub


    '------------------------------------------------------------
    'Section   : SearchString_DateTime
    'Purpose   : 検索文字列の追加（TimeStamp）
    'Date      : 2017/09/14
    ' Arguments:
    '　　sWhere     : Where条件
    '　　sDateS     : 開始日
    '　　sTimeS     : 開始時刻
    '　　sDateE     : 終了日
    '　　sTimeE     : 終了時刻
    '　　sDBColName : 対象DBColumn名
    '　　bNot       :
    '　　bToday     : 
    'Return    :
    '------------------------------------------------------------
    Public Sub SearchString_DateTime(ByRef sWhere As String,
                                     sDateS As String, sTimeS As String,
                                     sDateE As String, sTimeE As String,
                                     sDBColName As String,
                                     Optional ByVal bNot As Boolean = False,
                                     Optional ByVal bToday As Boolean = False)

        Dim sDayTime As String

        ' There are four cases: start date only gives >=, end date only gives <=, both dates give
        ' between, and neither gives an optional whole-day range for today.
        If sDateS <> "" And sDateE = "" Then
            'Where条件の設定（〜）
            sWhere = sWhere + sDBColName + ">="

            ' A missing start time defaults to the start of the day, so the whole start day
            ' matches. For example, date D with no time gives col>='D 00:00:00'.
            sDayTime = sDateS & " "
            If sTimeS <> "" Then
                sDayTime = sDayTime & sTimeS

            Else
                sDayTime = sDayTime & "00:00:00"
            End If

            ' The column and operator are joined with no spaces, which SQL accepts for >= and <=.
            sWhere = sWhere + Add_SingleQuotes(sDayTime)

        ElseIf sDateS = "" And sDateE <> "" Then
            'Where条件の設定（〜）
            sWhere = sWhere + sDBColName + "<="

            ' A missing end time defaults to 23:59:59, so every time on the end day is included.
            sDayTime = sDateE & " "
            If sTimeE <> "" Then
                sDayTime = sDayTime & sTimeE

            Else
                sDayTime = sDayTime & "23:59:59"
            End If

            sWhere = sWhere + Add_SingleQuotes(sDayTime)

        ElseIf sDateS <> "" And sDateE <> "" Then
            'Where条件の設定（間）
            sWhere = sWhere + sDBColName + C_Condition_Between

            ' Each bound uses the same time defaults as the one-sided cases, giving col between 'S
            ' 00:00:00' and 'E 23:59:59' when no times are set.
            sDayTime = sDateS & " "
            If sTimeS <> "" Then
                sDayTime = sDayTime & sTimeS

            Else
                sDayTime = sDayTime & "00:00:00"
            End If

            sWhere = sWhere + Add_SingleQuotes(sDayTime)
            sWhere = sWhere + C_Condition_And

            sDayTime = sDateE & " "
            If sTimeE <> "" Then
                sDayTime = sDayTime & sTimeE

            Else
                sDayTime = sDayTime & "23:59:59"
            End If

            sWhere = sWhere + Add_SingleQuotes(sDayTime)

        Else
            ' With no dates, the %TODAY% markers are written unresolved, for
            ' SearchString_CheckDateString to replace later with the current date. Without bToday,
            ' nothing is appended.
            If bToday Then
                'Where条件の設定（間）
                sWhere = sWhere + sDBColName + C_Condition_Between

                sWhere = sWhere + Add_SingleQuotes(C_SearchDate_Today & " " & "00:00:00")
                sWhere = sWhere + C_Condition_And
                sWhere = sWhere + Add_SingleQuotes(C_SearchDate_Today & " " & "23:59:59")

            End If
        End If

        ' Add_Not wraps the whole of sWhere as it stands, including any text present before this
        ' call, not only the date condition added here.
        If bNot And sWhere <> "" Then
            'Where条件の設定（否定）
            sWhere = Add_Not(sWhere)
        End If

    End Sub

    '------------------------------------------------------------
    'Section   : SearchString_Txt
    'Purpose   : Where条件設定（文字列）
    'Date      : 2017/09/14
    ' Arguments:
    '　　sWhere     : Where条件文字列
    '　　sDBColName : DBColumn名
    '　　sJoken     : 連結文字
    '　　sValue     : 比較値
    '　　bValString : DBColumn名はString型の場合True, Int型の場合False
    '　　bNot       : Where条件が否定の場合True
    '　　          : デフォルト=False
    'Return    : Where条件にて追記
    '------------------------------------------------------------
    Public Sub SearchString_Txt(ByRef sWhere As String,
                                sDBColName As String,
                                sJoken As String,
                                sValue As String,
                                Optional bValString As Boolean = True,
                                Optional bNot As Boolean = False)

        Dim sTemp As String = ""

        ' An empty value appends nothing, so an unfilled search field adds no condition.
        If sValue <> "" Then
            Select Case sJoken
                ' For these operators, string columns are always quoted. Numeric columns go
                ' through To_NumericValue, which still quotes text that does not parse as a
                ' number.
                Case "=", "<>", "!=", "<=", ">=", ">"

                    If bValString Then
                        sValue = Add_SingleQuotes(sValue)
                    Else
                        sValue = To_NumericValue(sValue)
                    End If
                ' This is a contains match: abc becomes '%abc%', with any quotes inside doubled
                ' first.
                Case "like", "Not like"
                    sValue = Add_SingleQuotes("%" & sValue & "%")
                ' The value is quoted without added wildcards, so any % or _ the caller put in it
                ' controls the match. The operator is then rewritten to a plain like. Any other
                ' sJoken leaves the value unchanged.
                Case "likeNotPercent"
                    sValue = Add_SingleQuotes(sValue)
                    sJoken = "like"
            End Select


            '⊘絵文字対応（Surrogate Pair対応）2024.07.03
            If ContainSurrogatePair(sValue) Then
                ' The value is already quoted here, so the N prefix makes it a Unicode literal.
                ' For example, 'x' becomes N'x' COLLATE Japanese_90_BIN2, a SQL Server collation
                ' applied to this comparison.
                sValue = "N" & sValue & " COLLATE Japanese_90_BIN2"
            End If
            '⊘------------------------------------------
            'Where条件の設定
            sTemp = sDBColName + " " + sJoken + " " + sValue

            ' Unlike SearchString_DateTime, only this one condition is negated, giving Not(col =
            ' 'a').
            If bNot And sTemp <> "" Then
                sTemp = Add_Not(sTemp)
            End If


            ' No separator is added here; the caller joins conditions with
            ' SearchString_CombineAnd.
            sWhere = sWhere + sTemp

        End If

    End Sub

    '------------------------------------------------------------
    'Section   : SearchString_More
    'Purpose   : Where条件設定（比較（〜以上））
    'Date      : 2017/09/14
    ' Arguments:
    '　　sWhere     : Where条件文字列
    '　　sDBColName : DBColumn名
    '　　sValue     : 比較値（文字列）
    'Return    : Where条件文字列に追記
    '------------------------------------------------------------
    Public Sub SearchString_More(ByRef sWhere As String,
                                 sDBColName As String,
                                 sValue As String)

        Dim sTemp As String = ""

        If sValue <> "" Then

            'Where条件の設定
            sTemp = sDBColName + " >= " + To_NumericValue(sValue)

            sWhere = sWhere + sTemp

        End If

    End Sub

    '------------------------------------------------------------
    'Section   : SearchString_Less
    'Purpose   : Where条件設定（比較（〜以下））
    'Date      : 2017/09/14
    ' Arguments:
    '　　sWhere     : Where条件文字列
    '　　sDBColName : DBColumn名
    '　　sValue     : 比較値（文字列）
    'Return    : Where条件文字列に追記
    '------------------------------------------------------------
    Public Sub SearchString_Less(ByRef sWhere As String,
                                 sDBColName As String,
                                 sValue As String)

        Dim sTemp As String = ""

        If sValue <> "" Then

            'Where条件の設定
            sTemp = sDBColName + " <= " + To_NumericValue(sValue)
            ' This works like SearchString_More, but with <= as an upper bound.
            sWhere = sWhere + sTemp

        End If

    End Sub

    '------------------------------------------------------------
    'Section   : SearchString_TxtEmpty
    'Purpose   : Where条件設定（文字列が空文字）
    'Date      : 2017/09/14
    ' Arguments:
    '　　sWhere     : Where条件文字列
    '　　sDBColName : DBColumn名
    '　　bNot       : 否定ならTrue, 肯定ならFalse
    'Return    : Where条件文字列に追記
    '------------------------------------------------------------
    Public Sub SearchString_TxtEmpty(ByRef sWhere As String,
                                     sDBColName As String,
                                     bNot As Boolean)

        Dim sTemp As String = ""
        Dim sEmpty As String = ""      '空文字


        ' Quoting the empty string gives the literal '', which is two quote characters.
        sEmpty = Add_SingleQuotes(sEmpty)

        ' The negated form needs the column to be both non-empty and not NULL. The positive form
        ' treats '' and NULL alike, as (col = '' or col is NULL). The parentheses keep the inner
        ' or grouped when the result is joined with other conditions.
        If bNot Then
            'Where条件の設定
            sTemp = "("
            sTemp = sTemp & sDBColName + " != " + sEmpty
            sTemp = sTemp & C_Condition_And
            sTemp = sTemp & sDBColName + " is not NULL"
            sTemp = sTemp & ")"


        Else
            'Where条件の設定
            sTemp = "("
            sTemp = sTemp & sDBColName + " = " + sEmpty
            sTemp = sTemp & " or "
            sTemp = sTemp & sDBColName + " is NULL"
            sTemp = sTemp & ")"

        End If

        sWhere = sWhere + sTemp

    End Sub

    '------------------------------------------------------------
    'Section   : SearchString_Combo
    'Purpose   : Where条件設定（コンボボックス）
    'Date      : 2017/09/14
    ' Arguments:
    '　　sWhere     : Where条件文字列
    '　　sDBColName : DBColumn名
    '　　cbBox      : 対象コンボボックス（GetSelectedItem_KVP_Key値、空ならText）
    '　　bNot       : Where条件が否定の場合True
    '             　: デフォルト=False
    'Return    : Where条件文字列に追記
    '------------------------------------------------------------
    Public Sub SearchString_Combo(ByRef sWhere As String,
                                  sDBColName As String,
                                  ByRef cbBox As AsysExtendControl.AecComboBox,
                                  Optional ByVal bNot As Boolean = False)

        Dim sValue As String = ""

        '比較値取得
        sValue = cbBox.GetSelectedItem_KVP_Key()
        ' If the selected item has an empty key, for example when nothing is selected, the typed
        ' text is used instead.
        If sValue = "" Then
            sValue = cbBox.Text
        End If

        ' This is always a quoted equality on strings. An empty value from both sources adds no
        ' condition.
        SearchString_Txt(sWhere, sDBColName, "=", sValue, True, bNot)


    End Sub

    '------------------------------------------------------------
    'Section   : SearchString_Between
    'Purpose   : Where条件設定（指定した範囲の数値）
    'Date      : 2017/09/14
    ' Arguments:
    '　　sWhere     : Where条件文字列
    '　　sDBCol     : DBColumn名
    '　　sFrom      : 比較開始値
    '　　sTo        : 比較終了値
    ' 　bAddSingleQuote : 値の前後にシングルクォーテーション付加フラグ
    'Return    : Where条件文字列に追記
    '------------------------------------------------------------
    Public Sub SearchString_Between(ByRef sWhere As String,
                                    sDBCol As String,
                                    sFrom As String,
                                    sTo As String,
                                    bAddSingleQuote As Boolean)

        'Where条件の設定
        sWhere = sWhere + sDBCol + C_Condition_Between

        'From
        If bAddSingleQuote Then
            ' Neither bound is checked for empty input, so an empty bound becomes '' in the
            ' clause.
            sWhere = sWhere + Add_SingleQuotes(sFrom)
        Else
            sWhere = sWhere + To_NumericValue(sFrom)
        End If
        sWhere = sWhere + C_Condition_And

        'To
        If bAddSingleQuote Then
            sWhere = sWhere + Add_SingleQuotes(sTo)
        Else
            sWhere = sWhere + To_NumericValue(sTo)
        End If

    End Sub

    '------------------------------------------------------------
    'Section   : Add_SingleQuotes
    'Purpose   : 単一引用符追加
    'Date      : 2017/09/14
    ' Arguments:
    '　　sValue      : 加工対象文字列
    'Return    : 単一引用符付き文字列
    '------------------------------------------------------------
    Public Function Add_SingleQuotes(sValue As String) As String

        ' Embedded single quotes are doubled so the value stays one SQL string, for example O'Neil
        ' becomes 'O''Neil'.
        Return "'" & Replace(sValue, "'", "''") & "'"

    End Function

    '------------------------------------------------------------
    'Section   : To_NumericValue
    'Purpose   : 数値ならそのまま、数値以外は単一引用符付きで返す
    ' Arguments:
    '　　sValue      : 加工対象文字列
    'Return    : 条件式に埋め込む値
    '------------------------------------------------------------
    Private Function To_NumericValue(sValue As String) As String

        Dim dValue As Decimal

        ' Float style with the invariant culture accepts text such as -1.5 or 1e3, but rejects
        ' thousands separators. The original text is returned, not the parsed Decimal, so its
        ' formatting is kept.
        If Decimal.TryParse(sValue, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, dValue) Then
            Return sValue
        End If

        Return Add_SingleQuotes(sValue)

    End Function


    '------------------------------------------------------------
    'Section   : Add_Not
    'Purpose   : not追加
    'Date      : 2017/09/14
    ' Arguments:
    '　　sValue      : 加工対象文字列
    'Return    : Not付き文字列
    '------------------------------------------------------------
    Public Function Add_Not(sValue As String) As String

        ' The parentheses make the negation cover the whole expression, including any and/or
        ' inside it.
        Return "Not(" & sValue & ")"    '文字列編集

    End Function

    '-----------------------------------------------------------------------
    'Section   : SearchString_CheckDateString
    'Purpose   : 検索時に日付文字列を置き換える
    'Date      : 2017/09/14
    ' Arguments:
    ' 　sWhere   : ByRef Where条件文字列
    'Return    : 検索対象がある場合、True
    '---------------------------------------------------------------
    Public Function SearchString_CheckDateString(ByRef sWhere As String) As Boolean

        Dim bRet As Boolean

        ' This control holds the date chosen in the dialog; only its Text is read afterwards.
        Dim dtPicker = New AsysExtendControl.AecTextBox

        bRet = True


        ' An empty clause is returned unchanged with True.
        If sWhere <> "" Then
            If Not sWhere.IndexOf(C_SearchDate_DATE) = -1 Then
                '---------------------------------------------------------------
                '日付入力ダイアログを表示し、選択された日付を検索文字に置き換える
                '---------------------------------------------------------------
                gs_Calender_DateSet(dtPicker)

                ' If no date is chosen, the function returns False straight away and leaves the
                ' clause unchanged, so any %TODAY% markers stay unreplaced.
                If dtPicker.Text <> "" Then
                    Dim sDate As String

                    ' For a chosen date D, col%DATE% becomes col between 'D 00:00:00' and 'D
                    ' 23:59:59'. Every %DATE% occurrence gets the same date.
                    sDate = C_Condition_Between & Add_SingleQuotes(dtPicker.Text + " 00:00:00") & C_Condition_And & Add_SingleQuotes(dtPicker.Text + " 23:59:59")
                    sWhere = sWhere.Replace(C_SearchDate_DATE, sDate)

                Else
                    bRet = False
                    Exit Function

                End If
            End If

            If Not sWhere.IndexOf(C_SearchDate_Today) = -1 Then
                '⊘------------------------------------------
                '現在日付を検索文字に置き換える
                sWhere = sWhere.Replace(C_SearchDate_Today, Format(Now, "yyyy/MM/dd"))

            End If
        End If

        Return bRet

    End Function

    '---------------------------------------------------------------------------------------
    '⊘
    '   Name       : ContainSurrogatePair
    '   Description: 絵文字対応（Surrogate Pair対応）⇒SQLServerコレーション設定対応
    '   Arguments  : ByVal s As String
    '   Returns    : Boolean
    '   Create     : 2024.07.03
    '   Update     :
    '---------------------------------------------------------------------------------------
    Public Function ContainSurrogatePair(s As String) As Boolean

        Dim bRet As Boolean = False

        ' An empty string returns False.
        If s = "" Then Return bRet

        Dim sInfo As Globalization.StringInfo = New Globalization.StringInfo(s)

        ' A surrogate pair counts as one text element but two chars, so fewer elements than chars
        ' gives True. A base letter followed by combining marks also counts as one element and
        ' gives True as well.
        If sInfo.LengthInTextElements < s.Length Then

            bRet = True

        End If

        Return bRet

    End Function
    '⊘------------------------------------------

End Module
