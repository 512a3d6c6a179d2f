' Single-text-box search dialog. The type passed to the constructor (default 4) chooses the input
' restriction at load. The caller may preset _sSearchStr to prefill the box, and OK copies the
' edited text back into it.
Imports AsysExtendControl

Public Class frmSearchText

    Public _sSearchStr As String
    Public _iType As Integer
    Sub New(Optional iType As Integer = 4)

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _iType = iType
    End Sub
    Private Sub frmSearchText_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Type 11 allows only digits and 12 half-width input. Any other value, including the
        ' default 4, leaves input unrestricted.
        If _iType = 11 Then
            '11:数字のみ
            txtString.String_Type = AecTextBox.emStringType.Number
        ElseIf _iType = 12 Then
            '12:半角で入力
            txtString.String_Type = AecTextBox.emStringType.HalfWidth
        Else
            '指定なし（４）（全角・半角入力）
            txtString.String_Type = AecTextBox.emStringType.Non
        End If
        txtString.Text = _sSearchStr
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        _sSearchStr = txtString.Text
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
