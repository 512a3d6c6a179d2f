''' <summary>
''' Encrypts or decrypts typed text with a user-entered key, and also converts files: it decodes a
''' selected import file and encrypts a chosen CSV file. The file-select buttons only fill txtFile
''' or txtCSVFile, which the decode and encode buttons then read. Text work uses the key in txtKey,
''' while file encryption takes its key from configuration.
''' </summary>
Public Class frmEncDecString
    ''' <summary>
    ''' ボタンクリック時、暗号・復号化
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnEncDec_Click(sender As Object, e As EventArgs) Handles btnEncrypt.Click, btnDecrypt.Click
        Dim wOriginString As String = txtString.Text
        Dim wKey As String = txtKey.Text

        ' Both the text and the key must be non-empty; otherwise nothing runs and txtResult keeps
        ' its previous value.
        If wOriginString <> "" And wKey <> "" Then
            ' One handler serves both buttons, so the button name picks the operation, and any
            ' name other than btnEncrypt leads to decryption.
            If DirectCast(sender, AsysExtendControl.AecButton).Name = "btnEncrypt" Then
                'EncryptString
                txtResult.Text = clsCipher_Decording.EncryptString(wOriginString, wKey)
            Else
                'DecryptString
                txtResult.Text = clsCipher_Decording.DecryptString(wOriginString, wKey)
            End If
        Else
            '処理なし
        End If
    End Sub

#Region "ファイル参照処理"

    Private Sub btnReferenceFile_Click(sender As Object, e As EventArgs) Handles btnReferenceFile.Click
        Call mdFile.gf_Dialog_FileSelect(Me.txtFile, 9, "")
    End Sub
    Private Sub btnReferenceFile2_Click(sender As Object, e As EventArgs) Handles btnReferenceFile2.Click
        Call mdFile.gf_Dialog_FileSelect(Me.txtCSVFile, 2, "")
    End Sub

#End Region


#Region "ファイル暗号・復号化処理"
    Private Sub btnDecodeFile_Click(sender As Object, e As EventArgs) Handles btnDecodeFile.Click
        Dim wOriginFile As String = txtFile.Text

        'wOriginFile → CSV変換後のファイルパス
        Dim wCsvPath As String = mdImport.DecodeImportFile(wOriginFile)
        ' The path shown is whatever DecodeImportFile returned for the selected file.
        MessageBox.Show("復号化したファイルパス：" & wCsvPath)
    End Sub

    Private Sub btnEncodeFile_Click(sender As Object, e As EventArgs) Handles btnEncodeFile.Click
        Dim wCsvPath As String = txtCSVFile.Text
        'wCsvPath -->  wEncodeFilePath
        Dim wEncodeFilePath As String = wCsvPath & ".bwd"

        ' The output goes next to the source with ".bwd" appended, so "data.csv" becomes
        ' "data.csv.bwd".
        Call clsCipher_Decording.EncryptFile(wCsvPath, wEncodeFilePath, mdCommon.gf_Config_Get(ConfigKeys.CipherKey))
        MessageBox.Show("暗号化したファイルパス：" & wEncodeFilePath)
    End Sub

#End Region
End Class
