Public Class frmMatch
    Inherits AsysExtendControl.AefBase
    ''' <summary>
    ''' Holds 0 for partial match, 1 for exact match; closing the form without the button keeps the
    ''' value passed in.
    ''' </summary>
    Public _iType As Integer

    ''' <summary>
    '''初期処理
    ''' </summary>
    ''' <param name="iType"></param>
    Public Sub New(iType As Integer)
        InitializeComponent()
        _iType = iType
    End Sub

    ''' <summary>
    ''' 初期表示
    ''' </summary>
    ''' <param name="sender">イベント発生オブジェクト</param>
    ''' <param name="e">イベント発生オブジェクト</param>
    Private Sub frmMatch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any nonzero value opens with exact match selected.
        If _iType = 0 Then
            rbPartial.Checked = True
        Else
            rbPerfect.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' 【確定】ボタン押下時に選択内容を保持し、Form をクローズする
    ''' </summary>
    ''' <param name="sender">イベント発生オブジェクト</param>
    ''' <param name="e">イベント発生オブジェクト</param>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If rbPartial.Checked Then
            _iType = 0
        End If

        If rbPerfect.Checked Then
            _iType = 1
        End If

        Me.Close()
    End Sub
End Class
