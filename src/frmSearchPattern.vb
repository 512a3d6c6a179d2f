''' <summary>
''' Dialog that builds a search string from up to three combo boxes. A non-empty list passed to the
''' second constructor puts it in list mode: that list fills the first box and the second is hidden.
''' Otherwise the first constructor's side and type values apply: the first box loads from
''' "tblBunrui1" and selection changes go to shared helpers with all three boxes. OK writes the
''' composed text to the public _sSearchStr for the caller to read.
''' </summary>
Public Class frmSearchPattern
    Dim _iSide As Integer
    Dim _iType As Integer
    Dim _sComboList As String
    Public _sSearchStr As String
    Sub New(iSide As Integer, iType As Integer)

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _iSide = iSide
        _iType = iType

    End Sub

    Sub New(sList As String)

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _sComboList = sList

    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmSearchPattern_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With the first constructor _sComboList stays Nothing, and VB treats Nothing as equal to
        ' "", so that path falls to the Else branch.
        If _sComboList <> "" Then
            Call ComboBox_Set(cbBunrui1, _sComboList, False)
            cbBunrui2.Visible = False
        Else
            ' Type 1 uses only the first category, so the second box is hidden.
            If _iType = 1 Then cbBunrui2.Visible = False
            If _iType = 2 Then
            End If
            Call ComboBox_Set(cbBunrui1, "tblBunrui1", "", Nothing, True)
        End If
    End Sub

    Private Sub cbBunrui1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBunrui1.SelectedIndexChanged
        Call ComboBox_Bunrui1_Selected(cbBunrui1, cbBunrui2, cbPattern, _iSide, False)
    End Sub

    Private Sub cbBunrui2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBunrui2.SelectedIndexChanged
        Call ComboBox_Bunrui2_Selected(cbBunrui1, cbBunrui2, cbPattern, _iSide, False)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim s1 As String = cbBunrui1.Text
        Dim s2 As String = cbBunrui2.Text
        Dim s3 As String = cbPattern.Text
        ' The format depends on mode. For example, with s1 "A", s2 "B" and s3 "C", list mode and
        ' type 1 give "A", type 2 gives "(A)B", and any other type gives "(A)(B)C".
        If _sComboList <> "" Then
            _sSearchStr = s1
        Else
            If _iType = 1 Then '1:検索区分用
                _sSearchStr = s1
            ElseIf _iType = 2 Then
                _sSearchStr = "(" & s1 & ")"
                _sSearchStr += s2
            Else
                _sSearchStr = "(" & s1 & ")"
                _sSearchStr += "(" & s2 & ")"
                _sSearchStr += s3
            End If
        End If
    End Sub
End Class
