''' <summary>
''' 登録したボタン・メニュー等の活性／非活性をまとめて切り替える
''' </summary>
Public Class clsControlEnable

    '制御対象コントロール（AecButton / AecComboBox / ToolStripMenuItem 等）
    Private _lstControl As New List(Of Object)

    ''' <summary>
    ''' 制御対象の追加
    ''' </summary>
    Public Sub Add(ctl As Object)
        _lstControl.Add(ctl)
    End Sub

    ''' <summary>
    ''' 登録コントロールの活性／非活性を設定（引数なしは非活性）
    ''' </summary>
    Public Sub CheckControlEnable(Optional bEnable As Boolean = False)
        For Each ctl As Object In _lstControl
            ctl.Enabled = bEnable
        Next
    End Sub

    ''' <summary>
    ''' 一覧のチェック列（列0）にチェックされた行があれば活性、なければ非活性
    ''' </summary>
    Public Sub CheckControlEnableFromDataGridView(dgv As AecDataGridView)
        Call CheckControlEnable(dgv.CheckRowCount(0) > 0)
    End Sub

End Class
