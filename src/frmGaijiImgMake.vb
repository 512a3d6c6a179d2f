' Renders character codes as images in an installed font the user picks, and saves them as JPEG
' files. On load, the font box is filled with the system's font names. The preview button draws
' only the first code in the text box. The make button draws each line and saves every image into
' a subfolder of the chosen folder. Drawing and saving share one routine, which reads the font,
' size and position from the form on every call.
Partial Public Class frmGaijiImgMake

#Region "フォームイベント"

    Private Sub frmGaijiImgMake_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ''Windowsのフォント一覧取得
        Dim lFontList() As String = Nothing
        ' Only a count above -1 is treated as a filled list; otherwise the font box stays empty.
        Dim lcnt As Integer = gf_Font_GetFontList(lFontList)

        cbWindowsFont.Items.Clear()

        If lcnt > -1 Then
            For ii As Integer = 0 To lFontList.Length - 1

                ' Names starting with "@" are the vertical-writing variants that Windows lists
                ' next to each font, so they are left out.
                If lFontList(ii).Substring(0, 1) <> "@" Then
                    cbWindowsFont.Items.Add(lFontList(ii))
                End If

            Next
        End If

    End Sub

    Private Sub GaijiPreview(ByVal sGaiji As String, ByVal bSave As Boolean)

        Dim bmpCanvas As New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim gCanbas As Graphics = Graphics.FromImage(bmpCanvas)

        ''描画のクリア
        gCanbas.Clear(Color.White)


        ''Fontの登録
        Dim sX As String = txtX.Text
        Dim sY As String = txtY.Text
        Dim sFontName As String = cbWindowsFont.Text
        Dim sFontSize As String = txtFontSize.Text

        ' Empty boxes fall back to a 20-point font drawn at the top-left corner, 0,0.
        If sFontSize = "" Then sFontSize = "20"

        If sX = "" Then sX = "0"
        If sY = "" Then sY = "0"

        Dim fSetFont As Font = New Font(sFontName, CInt(sFontSize))

        Dim sFontPrase As String = ""

        ' The code is drawn only if the check returns text for it; otherwise the blank white
        ' canvas is still shown and, when saving, written to file as it is.
        If gf_Gaiji_CheckCode(sGaiji, sFontPrase) Then
            gCanbas.DrawString(sFontPrase, fSetFont, Brushes.Black, CInt(sX), CInt(sY))
        End If

        fSetFont.Dispose()

        gCanbas.Dispose()

        ''作成した外字をPictureBoxへセット
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        ' The old image is disposed before the new bitmap replaces it, and the save below writes
        ' this same image.
        PictureBox1.Image = bmpCanvas

        If bSave Then
            ''作成した外字を保存
            Dim sSaveFolderPath As String = txtGaijiPath.Text
            sSaveFolderPath = gf_Path_EndsWith(sSaveFolderPath, "\")

            ' The first two characters pick the subfolder, so "F040" is saved as
            ' <folder>\F0\F040.jpg, and a one-character code "A" as <folder>\A\A.jpg.
            Dim sFirstCode As String = Microsoft.VisualBasic.Left(sGaiji, 2)
            sSaveFolderPath = sSaveFolderPath & sFirstCode & "\"

            If Not IO.Directory.Exists(sSaveFolderPath) Then
                gf_Folder_Create(sSaveFolderPath)
            End If

            ' Saved through a stream: Image.Save(path) does not map the backslashes under Mono.
            Using fs As New IO.FileStream(sSaveFolderPath & sGaiji & ".jpg", IO.FileMode.Create)
                PictureBox1.Image.Save(fs, Imaging.ImageFormat.Jpeg)
            End Using
        End If

    End Sub



#Region "画面　ボタンイベント"

    ''' <summary>
    ''' プレビュー
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPreview.Click
        MakeGaiji(True)
    End Sub

    ''' <summary>
    ''' 作成
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnMake_Click(sender As Object, e As EventArgs) Handles btnMake.Click
        MakeGaiji(False)
    End Sub

    Private Sub MakeGaiji(ByVal bPreview As Boolean)

        If txtFontCode.Text = "" Then
            MessageBox.Show("外字コードを入力して下さい。")
        End If

        Dim sFontCode As String = txtFontCode.Text

        Dim sFont() As String = sFontCode.Split(vbCrLf)
        Dim lMax As Integer = sFont.Count - 1
        ' Each line of the text box holds one code; a preview draws only the first line.
        If bPreview Then
            lMax = 0
        End If

        For ii As Integer = 0 To lMax

            ' Any line feed left over from the split is removed, so the file name is just the
            ' code.
            sFont(ii) = sFont(ii).Replace(vbLf, "")

            If sFont(ii) <> "" Then
                ' The IIf yields the opposite of the preview flag, so images are saved when making
                ' and not when previewing.
                GaijiPreview(sFont(ii), IIf(bPreview, False, True))
            End If

        Next

    End Sub

    ''' <summary>
    ''' フォルダ参照
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnReferenceFolder_Click(sender As Object, e As EventArgs) Handles btnReferenceFolder.Click
        txtGaijiPath.Text = gf_Dialog_FolderSelect("", False, False)
    End Sub

#End Region

#End Region

End Class
