' Acts as a maintenance menu in which each button handler creates one tool form, shows it modally
' and lets the Using block dispose it once the dialog closes. The handlers share no state. The
' only extra logic is a login gate before license registration and the opening of a font list file
' alongside one dialog.
Imports System.IO

Public Class frmMenteMenu

    ''' <summary>
    ''' Registration is reachable only after the login dialog leaves its _bOK flag True. The login
    ''' form is disposed before the registration form is created.
    ''' </summary>
    Private Sub btnLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLicense.Click
        Using fa As New frmLicenseLogin
            fa.ShowDialog()
            ' End stops the whole application at once rather than just returning from this
            ' handler, so whenever _bOK is False every open form closes.
            If fa._bOK = False Then
                'OKでなかった場合処理を終了する
                End
            End If
        End Using

        Using fa As New frmLicenseRegist
            fa.ShowDialog()
        End Using
    End Sub

    Private Sub btnEncDec_Click(sender As Object, e As EventArgs) Handles btnEncDec.Click
        Using fa As New frmEncDecString
            fa.ShowDialog()
        End Using
    End Sub

    Private Sub btnMentenance_Click(sender As Object, e As EventArgs) Handles btnMentenance.Click
        Using fa As New frmMente
            fa.ShowDialog()
        End Using
    End Sub

    Private Sub btnAutoCheck_Click(sender As Object, e As EventArgs) Handles btnAutoCheck.Click
        Using fr As New frmAutoVerification
            fr.ShowDialog()
        End Using
    End Sub

    Private Sub btnGrep_Click(sender As Object, e As EventArgs) Handles btnGrep.Click
        Using fr As New frmGrepTool
            fr.ShowDialog()
        End Using
    End Sub

    Private Sub btnImageCheck_Click(sender As Object, e As EventArgs) Handles btnImageCheck.Click
        Using fr As New frmImageCheck
            fr.ShowDialog()
        End Using
    End Sub

    Private Sub btnMakeGaijiImage_Click(sender As Object, e As EventArgs) Handles btnMakeGaijiImage.Click
        Using fr As New frmGaijiImgMake
            fr.ShowDialog()
        End Using
    End Sub

    Private Sub btnChangeFontSize_Click(sender As Object, e As EventArgs) Handles btnChangeFontSize.Click
        Using fr As New frmMenteChangeFontSize
            fr.ShowDialog()
        End Using
    End Sub

    Private Sub btnFontCheckWeb_Click(sender As Object, e As EventArgs) Handles btnFontCheckWeb.Click
        Using fr As New frmMasterList
            'テキストファイルを直接開く
            Dim txtPath As String = gf_Config_Get(ConfigKeys.BizCardInstallPath) & "\ftf\Web代替フォント一覧.csv"
            ' If the CSV is missing, no editor is launched and the dialog still opens on its own.
            If File.Exists(txtPath) Then
                ' The list opens in the text editor before the modal dialog is shown, because
                ' ShowDialog blocks until the dialog closes.
                ' The path is quoted so that spaces (and, under Mono, backslashes) reach the editor intact.
                ProcessStart(gf_Config_Get(ConfigKeys.TextEditor), """" & txtPath & """", False, False, False)
            End If

            fr.ShowDialog()
        End Using
    End Sub

    Private Sub btnUserFontCheck_Click(sender As Object, e As EventArgs) Handles btnUserFontCheck.Click
        Using fr As New frmMentUseFontCheck
            fr.ShowDialog()
        End Using
    End Sub

    Private Sub btnQRGet_Click(sender As Object, e As EventArgs) Handles btnQRGet.Click
        Using fr As New frmMenteV3QRConvert
            fr.ShowDialog()
        End Using
    End Sub
End Class
