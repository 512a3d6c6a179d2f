''' <summary>
''' ライセンス登録画面の前のサインイン。呼び出し元は _bOK が False のとき処理を終了する。
''' 照合する認証情報はプロジェクトに存在しないため、すべてのサインインを拒否し、_bOK は False のままとなる。
''' </summary>
Public Class frmLicenseLogin

    Public _bOK As Boolean = False

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        clsLog.info("ライセンス認証サインイン　失敗")
        _bOK = False
        ShowMessage("E", My.Resources.Msg_E_License_Fail, "")
        txtPassword.Text = ""
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
