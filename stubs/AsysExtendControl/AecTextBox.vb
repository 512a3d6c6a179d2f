' Stand-in for the AsysExtendControl control library: AecTextBox, the bound text box of every form.
' DBColumn/InitValue/NotInitialize drive AefBase's fill, read and reset; Required_Input and String_Type
' drive AefBase.ExistInputErrorAllControl; DateTimeType formats date values filled from a DataRow.
Namespace AsysExtendControl

    Public Class AecTextBox
        Inherits TextBox

        ''' <summary>必須入力（0=任意、1=必須）。名前の意味が読めないものは任意。</summary>
        Public Enum emRequiredInput
            None = 0
            Already = 0
            emNon = 0
            emRequiredInput_Non = 0
            Enable = 0
            Enabled = 0
            eNormal = 0
            eOK = 0
            even_number = 0
            EX_None = 0
            Full_Time = 0
            Ignore = 0
            Initial = 0
            InputOK = 0
            invalid = 0
            NO = 0
            NO_INPUT = 0
            NoInput = 0
            Non = 0
            Non_Input_Prohibition = 0
            Non_Text = 0
            NonInput = 0
            NormalInput = 0
            not_require = 0
            NotRequired = 0
            NULL_ALLOWED = 0
            off = 0
            [Optional] = 0
            sNotSet = 0
            なし = 0
            無効 = 0
            Required = 1
            Already_Clear = 1
            emExists = 1
            emRequiredInput_Normal = 1
            eNG = 1
            Input = 1
            Input_Prohibition = 1
            Must = 1
            Necessaly = 1
            Necessary = 1
            Nonblank = 1
            [On] = 1
            Only_Number = 1
            rIssue = 1
            sRequire = 1
            [True] = 1
            有効 = 1
        End Enum

        ''' <summary>入力文字種（0=制限なし、1=半角、2=数字、3=符号付数値、4=カンマ付数値、5=日付、6=時刻、7=日時）</summary>
        Public Enum emStringType
            None = 0
            All = 0
            Non = 0
            Ordinary_Character = 0
            NonDBSpecialChr = 0
            NORMAL = 0
            Initial = 0
            STR_NONE = 0
            sNone = 0
            NoneAndSpecialChr = 0
            eNone = 0
            文字列 = 0
            HANKAKU_NONE = 0
            Text = 0
            [String] = 0
            sString = 0
            文字 = 0
            [Default] = 0
            StringDefault = 0
            Moji = 0
            NO_LIMITATION = 0
            非制限 = 0
            Whole_Region = 0
            OBJ_Invalid = 0
            past = 0
            Ignore = 0
            HANKAKU_KANA_KANJI = 0
            HalfString = 0
            HalfWidth = 1
            AN = 1
            HanEisu = 1
            eAlphabetNumber = 1
            sAlphabetNumeric = 1
            Abc = 1
            Number = 2
            Numeric = 2
            NumberOnly = 2
            NumericOnly = 2
            OnlyNumeric = 2
            数字 = 2
            数値 = 2
            数量 = 2
            Suuji = 2
            sSuji = 2
            sNumeric = 2
            [Integer] = 2
            HalfSizeNumber = 2
            Halt_Size_Num = 2
            NUMERIC_HANKAKU = 2
            Manegi_Int = 2
            String_Number = 2
            MinusNumber = 3
            num_manus = 3
            Sign_Number = 3
            String_Number_Comma = 4
            [Date] = 5
            日付 = 5
            YYYYMMDD = 5
            Date_YYYYMMDD = 5
            date_yyyy_MM_dd = 5
            Time = 6
            時間 = 6
            Time_HM = 6
            TimeNoneSecond = 6
            eTime = 6
            DateTime = 7
            eDateTime = 7
        End Enum

        ''' <summary>日付値の表示形式（0=そのまま、1=日付、2=時刻、3=日時）</summary>
        Public Enum emDateTimeType
            None = 0
            Non = 0
            Initial = 0
            Disable = 0
            emNON = 0
            Standard_Type = 0
            sNotSet = 0
            All = 0
            Time_UNKNOWN = 0
            [Nothing] = 0
            EM_DATETIME_NONE = 0
            Type_none = 0
            Hour_12 = 0
            dtDefault = 0
            [Not] = 0
            OBJ_Invalid = 0
            Ignore = 0
            標準 = 0
            [Date] = 1
            DateOnly = 1
            tYYYYMMDD = 1
            YYYYMMDD = 1
            emDate = 1
            日付 = 1
            Time = 2
            TimeOnly = 2
            DateTime = 3
            dDateTime = 3
        End Enum

        Private _sToolTipText As String
        Private _cCustomBorderColor As Color = Color.Empty

        Public Property DBColumn As String
        Public Property ColumnName As String
        Public Property InitValue As String
        Public Property NotInitialize As Boolean
        Public Property Required_Input As emRequiredInput
        Public Property String_Type As emStringType
        Public Property DateTimeType As emDateTimeType

        Public Property CustomBorderColor As Color
            Get
                Return _cCustomBorderColor
            End Get
            Set(value As Color)
                _cCustomBorderColor = value
                Invalidate()
            End Set
        End Property

        Public Property ToolTipText As String
            Get
                Return _sToolTipText
            End Get
            Set(value As String)
                _sToolTipText = value
                mdAecToolTip.gs_SetToolTip(Me, value)
            End Set
        End Property

        ''' <summary>DataRow の値を表示文字列にする（日付は DateTimeType の形式）</summary>
        Friend Function gf_FormatValue(oValue As Object) As String
            If oValue Is Nothing OrElse IsDBNull(oValue) Then Return ""
            If TypeOf oValue Is Date Then
                Select Case DateTimeType
                    Case emDateTimeType.Date
                        Return CDate(oValue).ToString("yyyy/MM/dd")
                    Case emDateTimeType.Time
                        Return CDate(oValue).ToString("HH:mm")
                    Case emDateTimeType.DateTime
                        Return CDate(oValue).ToString("yyyy/MM/dd HH:mm:ss")
                End Select
            End If
            Return oValue.ToString
        End Function

        ''' <summary>入力文字種チェック。誤りがあればメッセージ、なければ ""</summary>
        Friend Function gf_CheckStringType() As String
            Dim sText As String = Me.Text
            If sText = "" Then Return ""
            Select Case String_Type
                Case emStringType.HalfWidth
                    For Each c As Char In sText
                        If AscW(c) > &H7E AndAlso (AscW(c) < &HFF61 OrElse AscW(c) > &HFF9F) Then Return "は半角で入力して下さい。"
                    Next
                Case emStringType.Number
                    If Not System.Text.RegularExpressions.Regex.IsMatch(sText, "^[0-9]+(\.[0-9]+)?$") Then Return "は数字で入力して下さい。"
                Case emStringType.Sign_Number
                    If Not System.Text.RegularExpressions.Regex.IsMatch(sText, "^[-+]?[0-9]+(\.[0-9]+)?$") Then Return "は数値で入力して下さい。"
                Case emStringType.String_Number_Comma
                    If Not System.Text.RegularExpressions.Regex.IsMatch(sText, "^[0-9][0-9,]*(\.[0-9]+)?$") Then Return "は数字で入力して下さい。"
                Case emStringType.Date
                    If Not IsDate(sText) Then Return "は日付で入力して下さい。"
                Case emStringType.Time
                    If Not IsDate(sText) Then Return "は時刻で入力して下さい。"
                Case emStringType.DateTime
                    If Not IsDate(sText) Then Return "は日時で入力して下さい。"
            End Select
            Return ""
        End Function

        Protected Overrides Sub WndProc(ByRef m As Message)
            MyBase.WndProc(m)
            '枠線を指定色で描く（WM_PAINT）
            If m.Msg = &HF AndAlso BorderStyle = BorderStyle.FixedSingle AndAlso Not _cCustomBorderColor.IsEmpty Then
                Using g As Graphics = CreateGraphics()
                    ControlPaint.DrawBorder(g, ClientRectangle, _cCustomBorderColor, ButtonBorderStyle.Solid)
                End Using
            End If
        End Sub

    End Class

End Namespace
