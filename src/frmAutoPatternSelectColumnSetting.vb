' Shows the columns not yet selected in a checked list box and, on save, replaces the selection
' list with the checked items. The caller must fill both public lists before Load runs and read
' _lstSelData afterwards; _lstColumn itself is trimmed during Form_Init.
Imports AsysExtendControl

''' <summary>
''' ベース更新キーパネル項目選択
''' </summary>
Public Class frmAutoPatternSelectColumnSetting
    Inherits AefBase

    ''' <summary>選択項目格納リスト</summary>
    Public _lstSelData As List(Of String)

    ''' <summary>全項目格納リスト</summary>
    Public _lstColumn As List(Of String)
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        _lstSelData = New List(Of String)
        _lstColumn = New List(Of String)
    End Sub

    ''' <summary>
    ''' フォームロード時処理
    ''' </summary>
    Private Sub frmAutoPatternSelectColumnSetting_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Form_Init()
    End Sub

    ''' <summary>
    ''' 初期処理
    ''' </summary>
    Private Sub Form_Init()

        '全データリストから選択済データをリストに登録済みであれば削除する
        For p As Integer = _lstColumn.Count - 1 To 0 Step -1
            ' Removal walks p downward, so RemoveAt never shifts an index still to be visited; for
            ' example, columns A,B,C with B selected leave A,C.
            For q As Integer = 0 To _lstSelData.Count - 1
                If _lstColumn(p) = _lstSelData(q) Then
                    _lstColumn.RemoveAt(p)
                    Exit For
                End If
            Next
        Next

        For i As Integer = 0 To _lstColumn.Count - 1
            clstBox.Items.Add(_lstColumn(i))
        Next
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        '閉じるボタンクリック時は何もせず閉じる
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Earlier selections were removed from the box, so only items checked now remain; saving
        ' leaves the form open.
        _lstSelData.Clear()

        For i As Integer = 0 To clstBox.CheckedItems.Count - 1
            _lstSelData.Add(clstBox.CheckedItems(i).ToString)
        Next

    End Sub
End Class
