' Stand-in for the AsysExtendControl control library: AecComboBox, the bound combo box of every form.
' Items are KeyValuePair entries shown by Value; the bound value is the Key (GetSelectedItem_KVP_Key).
' MouseScroll decides whether the wheel changes the selection; Border* draw the frame.
Namespace AsysExtendControl

    Public Class AecComboBox
        Inherits ComboBox

        ''' <summary>必須入力（0=任意、1=必須）。名前の意味が読めないものは任意。</summary>
        Public Enum emRequiredInput
            None = 0
            Already = 0
            Disable = 0
            Enable = 0
            eOK = 0
            Full_Time = 0
            Initial = 0
            invalid = 0
            Kinou = 0
            NO = 0
            Non_Input_Prohibition = 0
            Non_Text = 0
            NonInput = 0
            not_require = 0
            [Nothing] = 0
            NULL_ALLOWED = 0
            OFF = 0
            sNotSet = 0
            なし = 0
            無効 = 0
            Required = 1
            eNG = 1
            eRequired = 1
            Hissu = 1
            Input_Prohibition = 1
            sRequire = 1
            [True] = 1
            入力 = 1
            有効 = 1
        End Enum

        ''' <summary>マウスホイールで選択を変えるか（0=標準どおり、1=無効、2=未選択時のみ有効）</summary>
        Public Enum emMouseScroll
            Enable = 0
            Enabled = 0
            [On] = 0
            Ok = 0
            Initial = 0
            sNotSet = 0
            not_Set = 0
            None = 0
            Non = 0
            Kinou = 0
            イベント = 0
            Disable = 1
            Disabled = 1
            sDisabled = 1
            CannotScroll = 1
            Prohibition = 1
            invalid = 1
            eNo = 1
            無効 = 1
            選択項目がない場合のみ有効 = 2
        End Enum

        Private Const WM_PAINT As Integer = &HF
        Private Const WM_MOUSEWHEEL As Integer = &H20A

        Private _sToolTipText As String

        Public Property DBColumn As String
        Public Property ColumnName As String
        Public Property InitValue As String
        Public Property NotInitialize As Boolean
        Public Property Required_Input As emRequiredInput
        Public Property MouseScroll As emMouseScroll
        Public Property BorderColor As Color
        Public Property BorderStyle As ButtonBorderStyle = ButtonBorderStyle.None
        Public Property BorderWidth As Integer = 1

        Public Property ToolTipText As String
            Get
                Return _sToolTipText
            End Get
            Set(value As String)
                _sToolTipText = value
                mdAecToolTip.gs_SetToolTip(Me, value)
            End Set
        End Property

        Public Sub New()
            MyBase.New()
            'KeyValuePair の項目は Value を表示し、Key を値とする
            Me.DisplayMember = "Value"
            Me.ValueMember = "Key"
        End Sub

        ''' <summary>選択中の KeyValuePair の Key（未選択・KeyValuePair でなければ ""）</summary>
        Public ReadOnly Property GetSelectedItem_KVP_Key As String
            Get
                Return gf_ItemKey(Me.SelectedItem)
            End Get
        End Property

        ''' <summary>Dictionary の各要素を KeyValuePair の項目として設定する</summary>
        Public Sub SetValue_Dictionary(dic As Dictionary(Of String, String))
            Me.Items.Clear()
            For Each kvp As KeyValuePair(Of String, String) In dic
                Me.Items.Add(kvp)
            Next
        End Sub

        ''' <summary>項目が KeyValuePair ならその Key、そうでなければ ""</summary>
        Friend Shared Function gf_ItemKey(oItem As Object) As String
            If oItem Is Nothing OrElse Not gf_IsKVP(oItem) Then Return ""
            Dim oKey As Object = oItem.GetType.GetProperty("Key").GetValue(oItem, Nothing)
            Return If(oKey Is Nothing, "", oKey.ToString)
        End Function

        ''' <summary>フォーム値（選択式で KeyValuePair なら Key、入力できるコンボや KeyValuePair 以外は表示文字列）</summary>
        Friend Function gf_GetValue() As String
            If Me.DropDownStyle = ComboBoxStyle.DropDownList AndAlso Me.SelectedItem IsNot Nothing AndAlso gf_IsKVP(Me.SelectedItem) Then
                Return gf_ItemKey(Me.SelectedItem)
            End If
            Return Me.Text
        End Function

        ''' <summary>Key が一致する項目を選択。KeyValuePair の項目がなければ文字列で選択</summary>
        Friend Sub gs_SetValue(sValue As String)
            Dim bKVP As Boolean = False
            For i As Integer = 0 To Me.Items.Count - 1
                If gf_IsKVP(Me.Items(i)) Then
                    bKVP = True
                    If gf_ItemKey(Me.Items(i)) = sValue Then
                        Me.SelectedIndex = i
                        Return
                    End If
                End If
            Next
            If bKVP AndAlso Me.DropDownStyle = ComboBoxStyle.DropDownList Then
                Me.SelectedIndex = -1
            Else
                Me.Text = sValue
            End If
        End Sub

        Private Shared Function gf_IsKVP(oItem As Object) As Boolean
            Dim tType As Type = oItem.GetType
            Return tType.IsGenericType AndAlso tType.GetGenericTypeDefinition Is GetType(KeyValuePair(Of ,))
        End Function

        Protected Overrides Sub WndProc(ByRef m As Message)
            If m.Msg = WM_MOUSEWHEEL AndAlso Not Me.DroppedDown Then
                'ホイールでの選択変更を抑止する
                If MouseScroll = emMouseScroll.Disable Then Return
                If MouseScroll = emMouseScroll.選択項目がない場合のみ有効 AndAlso Me.SelectedIndex >= 0 Then Return
            End If
            MyBase.WndProc(m)
            If m.Msg = WM_PAINT AndAlso BorderStyle <> ButtonBorderStyle.None AndAlso BorderWidth > 0 Then
                Using g As Graphics = CreateGraphics()
                    ControlPaint.DrawBorder(g, ClientRectangle, BorderColor, BorderWidth, BorderStyle,
                                            BorderColor, BorderWidth, BorderStyle,
                                            BorderColor, BorderWidth, BorderStyle,
                                            BorderColor, BorderWidth, BorderStyle)
                End Using
            End If
        End Sub

    End Class

End Namespace
