' Searches a chosen folder for files of one extension and replaces a string inside every line that
' contains it. The grep button checks the inputs and asks for confirmation. It then collects
' matching files with gf_File_GetFolderAllFile and hands each list to ReplaceString, which reads
' each file, replaces text line by line and saves it back in the selected encoding. In pattern
' mode two passes run: .LOF files with the strings as typed, then .DTF files with backslashes
' doubled. Otherwise the extension typed in txtExt is used.
Imports System.IO

Public Class frmGrepTool

    Private Sub frmGrepTool_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sets the extension box state at load, before any CheckedChanged event has fired.
        rbFileType()

        Me.cbCharCode.Items.Clear()
        Me.cbCharCode.Items.Add("UTF8")
        Me.cbCharCode.Items.Add("Shift-JIS")
        ' Index 0 makes UTF8 the default, and the combo text is passed to the file helpers as the
        ' encoding name.
        Me.cbCharCode.SelectedIndex = 0

        Me.rbPattern.Checked = True
    End Sub

    Private Sub btnRef_Click(sender As Object, e As EventArgs) Handles btnRef.Click
        Me.txtFolder.Text = gf_Dialog_FolderSelect(Me.txtFolder.Text, False, False)
    End Sub


    ''' <summary>
    ''' ファイルが変える変更時（ロード時含む）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub rbFile_CheckedChanged(sender As Object, e As EventArgs) Handles rbFile.CheckedChanged
        rbFileType()
    End Sub
    Private Sub rbFileType()
        Dim bEnabled As Boolean = False
        ' The extension box is enabled only while rbFile is checked.
        If Me.rbFile.Checked = True Then bEnabled = True
        Me.lblExtExplanation.Enabled = bEnabled
        Me.txtExt.Enabled = bEnabled
    End Sub

    ''' <summary>
    ''' 対象ファイルより文字列を置換する
    ''' </summary>
    ''' <param name="lstFile"></param>
    ''' <param name="sSearchStr"></param>
    ''' <param name="sReplaceStr"></param>
    Public Sub ReplaceString(ByRef lstFile As List(Of String), sSearchStr As String, sReplaceStr As String, sEnc As String)
        Dim lstText As List(Of String) = Nothing
        Dim ii As Integer
        Dim sTmp As String = ""
        Dim eCompare As CompareMethod = CompareMethod.Text
        ' Binary makes Replace match case exactly, while Text ignores case.
        If Me.chkBigSmall.Checked = True Then eCompare = CompareMethod.Binary

        '比較用に小文字にする
        Dim compareTmp As String = sSearchStr.ToLower()

        For ii = 0 To lstFile.Count - 1
            ' lstText is passed to gf_TextFile_Open and then read as that file's lines.
            gf_TextFile_Open(lstFile(ii), lstText, sEnc)

            For iLine As Integer = 0 To lstText.Count - 1
                'クエリ用に文字列ごと小文字にする
                sTmp = lstText(iLine)
                sTmp = sTmp.ToLower()

                ' Both sides are lowercased, so this check ignores case even when case matching is
                ' on. For example, searching "Abc" on the line "abc" passes this check, but a
                ' Binary Replace then finds nothing and the line stays the same.
                If sTmp.Contains(compareTmp) = True Then
                    '検索＆置換
                    lstText(iLine) = Replace(lstText(iLine), sSearchStr, sReplaceStr, , , eCompare)

                End If
            Next

            ' Every listed file is written back, even when no line changed.
            gf_TextFile_Save(lstFile(ii), lstText, False, sEnc, False)
        Next

    End Sub

    Private Sub btnGrep_Click(sender As Object, e As EventArgs) Handles btnGrep.Click

        Dim bSub As Boolean = Me.chkSubFolder.Checked
        Dim sSearch As String = Me.txtSearchPath.Text
        Dim sReplace As String = Me.txtReplace.Text
        Dim sPath As String = Me.txtFolder.Text
        Dim sExt As String
        Dim bGrepPattern As Boolean = Me.rbPattern.Checked
        Dim lstFile As List(Of String)
        Dim sEnc As String = Me.cbCharCode.Text

        If sSearch.Equals("") = True Then
            MessageBox.Show("")
            Me.txtSearchPath.Focus()
            Exit Sub
        End If

        If sPath.Equals("") = True Then
            MessageBox.Show("")
            Me.txtFolder.Focus()
            Exit Sub
        End If

        If Directory.Exists(sPath) = False Then
            MessageBox.Show("指定されたフォルダが見つかりません。")
            Me.txtFolder.Focus()
            Exit Sub
        End If

        If Me.cbCharCode.Text = "" Then
            MessageBox.Show("文字コードを指定してください。")
            Me.cbCharCode.Focus()
            Exit Sub
        End If

        ' Cancel stops here, before any file is read or written.
        Dim result As DialogResult = MessageBox.Show("Grepを開始します。よろしいですか。" & vbLf & vbLf &
                                                     "※Grep前にバックアップを取っておくことをおすすめします。",
                                                     "確認",
                                                     MessageBoxButtons.OKCancel,
                                                     MessageBoxIcon.Question)
        If result = DialogResult.Cancel Then
            Exit Sub
        End If

        If bGrepPattern = True Then
            sExt = ".LOF"

            '対象ファイル取得
            lstFile = gf_File_GetFolderAllFile(sPath, sExt, True, bSub, False, Nothing)

            ReplaceString(lstFile, sSearch, sReplace, sEnc)

            sExt = ".DTF"
            '\を\\にする
            sSearch = sSearch.Replace("\", "\\")
            sReplace = sReplace.Replace("\", "\\")

            '対象ファイル取得
            lstFile = gf_File_GetFolderAllFile(sPath, sExt, True, bSub, False, Nothing)

            ReplaceString(lstFile, sSearch, sReplace, sEnc)

        Else
            sExt = Me.txtExt.Text
            '対象ファイル取得
            lstFile = gf_File_GetFolderAllFile(sPath, sExt, True, bSub, False, Nothing)

            ReplaceString(lstFile, sSearch, sReplace, sEnc)
        End If

        MessageBox.Show("Grep完了しました。")

    End Sub
End Class
