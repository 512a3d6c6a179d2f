' Windows form with three image tools, each started by a button. The check button finds image
' files under a folder. For each file it fills a one-image layout script from a template and
' converts it to PDF through gUtfFileToPdf. Files whose conversion throws, returns zero or less,
' or yields an empty PDF are written to an error list. The PDF output button fits each listed
' image into a fixed box and passes the batch to pf_UTFPathChange2, which writes one script per
' group of ten images, converts each, and joins the results with iTextSharp through PDFCombine and
' PDFAdd. The save button re-encodes images whose content format disagrees with their extension.
Imports System.Drawing.Imaging
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IO


Public Class frmImageCheck

    Private Sub frmImageCheck_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The filter text is passed unchanged to the file search in btnCheck_Click and also
        ' appears in its not-found message.
        txtExt.Text = ".jpg;.bmp;.tif"
    End Sub

    Private Sub btnReferenceFolder_Click(sender As Object, e As EventArgs) Handles btnReferenceFolder.Click
        Me.txtFolder.Text = gf_Dialog_FolderSelect("", False, False)
    End Sub

    Private Sub btnCheck_Click(sender As Object, e As EventArgs) Handles btnCheck.Click
        Dim sBasePath As String = ""
        Dim sErrorList As New List(Of String)
        ' Install path is joined to file names with no separator added, so it must already end
        ' with one.
        Dim sInstallPath As String = gf_FileFolder_Get("BCPInstallPath", False)
        Dim sTargetExt As String = txtExt.Text
        Dim lFileNum As Long

        If sTargetExt = "" Then
            MessageBox.Show("拡張子を指定して下さい。")
            Exit Sub
        End If

        gf_File_Delete(sInstallPath & "PDFLib.log")
        gf_File_Delete(sInstallPath & "PDFlog.txt")

        '対象のファイルをすべて取得する
        Dim listFilePath As List(Of String) = gf_File_GetFolderAllFile(txtFolder.Text, sTargetExt, True, True, True, pgImageCheck)
        ' With no matches the run stops before the progress bar is shown or any file is written.
        If listFilePath.Count = 0 Then
            MessageBox.Show("指定されたフォルダに" & sTargetExt & "ファイルが見つからないため、処理を終了します。")
            Exit Sub
        End If

        pgImageCheck.Visible = True
        pgImageCheck.Value = 0
        pgImageCheck.Maximum = listFilePath.Count
        Application.DoEvents()

        '最後に作成するPDFファイル名をもってくる
        Dim sPDFFile As String = sInstallPath & "Preview_ImageCheck.pdf"

        'UTFのテンプレートファイルを取得する
        Dim sUtfBase As String = sInstallPath & "Preview.utf"
        Dim sFont As String = gf_FileFolder_Get("NameCard_TT.ftf", False)

        ' One device context is fetched here and reused for every conversion in the loop.
        Dim hDC As IntPtr = getDC(Me)

        For ii As Integer = 0 To listFilePath.Count - 1
            ' Every file reuses the same temporary script path, overwritten each pass and deleted
            ' once after the loop.
            sBasePath = sInstallPath & "Preview_tmp.utf"

            '拡張子の取得
            Dim sExt As String = System.IO.Path.GetExtension(listFilePath(ii))
            ' The extension goes into the %Ext% placeholder without its dot, e.g. "C:\img\a.tif"
            ' gives "tif".
            sExt = sExt.Replace(".", "")

            'UTFのテンプレートファイルから目標ファイルを作成する
            If pf_UTFPathChange(sUtfBase, sBasePath, listFilePath(ii), sExt, 91, 55) = True Then
                ' When pf_UTFPathChange returns False, no conversion runs and the file is not
                ' added to the error list.
                Try
                    lFileNum = gUtfFileToPdf(hDC, sPDFFile, sBasePath, sFont, gf_GetCharType_ForUTFToPDF)
                Catch ex As Exception
                    ' A thrown conversion is treated the same as a non-positive result, so it
                    ' lands in the error list.
                    lFileNum = -1
                End Try
                If lFileNum <= 0 Then
                    sErrorList.Add(listFilePath(ii))
                Else
                    ' All files convert to the same PDF path, so its length must be checked right
                    ' after this conversion, before the next one overwrites it.
                    Dim fi As New FileInfo(sPDFFile)
                    If fi.Length = 0 Then
                        sErrorList.Add(listFilePath(ii))
                    End If
                End If
            End If
            ' The bar is set to the zero-based index, so after the last file it stands at Count -
            ' 1.
            pgImageCheck.Value = ii
            Application.DoEvents()
        Next

        gf_File_Delete(sBasePath)
        gf_File_Delete(sPDFFile)

        pgImageCheck.Visible = False
        Application.DoEvents()

        If sErrorList.Count > 0 Then
            Dim sErrorListFile As String = sInstallPath & "ErrorImageList.txt"
            ' The error list is saved with the configured character encoding, one path per line.
            gf_TextFile_Save(sErrorListFile, sErrorList, False, gf_Config_Get(ConfigKeys.CharCode), False)
            MessageBox.Show("完了しました。エラー画像一覧は" & sErrorListFile & "に出力されています。")
        Else
            MessageBox.Show("完了しました。エラー画像はありませんでした。")
        End If

    End Sub

    ''' <summary>
    ''' Loads the template at sUtfBase, or creates it with a default one-image body when absent.
    ''' Replaces %Path%, %Ext%, %Width% and %Height% on every line and saves the result to sUtfFile.
    ''' Returns False only when an existing template cannot be opened; sUtfFile is then not written.
    ''' </summary>
    Private Function pf_UTFPathChange(ByVal sUtfBase As String, ByVal sUtfFile As String, ByVal sPath As String, ByVal sExt As String, ByVal iWidth As Integer, ByVal iHeight As Integer) As Boolean
        Dim bRet As Boolean = False

        Dim listTmp As New List(Of String)

        '指定されたパスのファイルが存在しない場合は、新規で作成する
        If System.IO.File.Exists(sUtfBase) = False Then
            listTmp.Add("<HD PSIZE = 91,55>")
            listTmp.Add("<HD TPOS = 0 >")
            listTmp.Add("<HD RGB=0>")
            listTmp.Add("<HD RGB=0>")
            listTmp.Add("IN 0,0 ""%Path%"" %Ext% %Width%,%Height% BL 1 1")
            ' The created template is saved to sUtfBase, so later runs open that file instead of
            ' rebuilding it.
            gf_TextFile_Save(sUtfBase, listTmp, False, gf_Config_Get(ConfigKeys.CharCode), False)
        Else
            '大元のUTFをOpenする
            If gf_TextFile_Open(sUtfBase, listTmp, "Default") = False Then
                ' Leaving here returns the initial False, which the caller treats as a skipped
                ' file.
                Exit Function
            End If
        End If

        '大元UTFに書かれている文字列を置き換える
        Dim ii As Integer
        For ii = 0 To listTmp.Count - 1
            listTmp(ii) = listTmp(ii).Replace("%Path%", sPath)
            listTmp(ii) = listTmp(ii).Replace("%Ext%", sExt)
            ' The integer arguments are converted to text for the replacement, e.g. 91 becomes
            ' "91".
            listTmp(ii) = listTmp(ii).Replace("%Width%", iWidth)
            listTmp(ii) = listTmp(ii).Replace("%Height%", iHeight)
        Next

        gf_TextFile_Save(sUtfFile, listTmp, False, gf_Config_Get(ConfigKeys.CharCode), False)

        bRet = True
        Return bRet
    End Function

    ''' <summary>
    ''' Lays out images ten per page. The three lists are index-aligned, so lstWidth and lstHeight
    ''' need at least as many entries as lstFile. Each group of ten is written to its own numbered
    ''' script and converted to PDF, and all successful PDFs are joined into Combine.pdf. Always
    ''' returns True; a failed conversion only drops that group's page from the combined file.
    ''' </summary>
    Private Function pf_UTFPathChange2(ByRef lstFile As List(Of String),
                                       ByRef lstWidth As List(Of String),
                                       ByRef lstHeight As List(Of String)) As Boolean
        Dim bRet As Boolean = False

        Dim listTmp As New List(Of String)


        ' The template holds ten image slots (%Path1% to %Path10%) and ten caption slots
        ' (%TextPath1% to %TextPath10%), filled per group below.
        listTmp.Add("<HD PSIZE = 210.0,297.00>")
        listTmp.Add("<LA T = 0 >")
        listTmp.Add("<LA CL=0,0,0,100>")
        listTmp.Add("<AA CL=0,0,0,100>")
        listTmp.Add("<HD TPOS=0>")
        listTmp.Add("<HD RGB=0>")
        listTmp.Add("<HD RGB=0>")
        listTmp.Add("%Path1%")
        listTmp.Add("<LA T=0>")              't:テーマ（PDF Xchange編集に対応）
        listTmp.Add("<LA CL=0,0,0,100>")      'cl:色（PDF Xchange編集に対応）
        listTmp.Add("<AA CL=0,0,0,100>")      'cl:色（PDF Xchange編集に対応）
        listTmp.Add("<HD TPOS=0>")
        listTmp.Add("<HD RGB=0>")
        listTmp.Add("<HD RGB=0>")
        listTmp.Add("%Path2%")
        listTmp.Add("<LA T=0>")              't:テーマ（PDF Xchange編集に対応）
        listTmp.Add("<LA CL=0,0,0,100>")      'cl:色（PDF Xchange編集に対応）
        listTmp.Add("<AA CL=0,0,0,100>")      'cl:色（PDF Xchange編集に対応）
        listTmp.Add("<HD TPOS=0>")
        listTmp.Add("<HD RGB=0>")
        listTmp.Add("<HD RGB=0>")
        listTmp.Add("%Path3%")
        listTmp.Add("<LA T=0>")              't:テーマ（PDF Xchange編集に対応）
        listTmp.Add("<LA CL=0,0,0,100>")      'cl:色（PDF Xchange編集に対応）
        listTmp.Add("<AA CL=0,0,0,100>")      'cl:色（PDF Xchange編集に対応）
        listTmp.Add("<HD TPOS=0>")
        listTmp.Add("<HD RGB=0>")
        listTmp.Add("<HD RGB=0>")
        listTmp.Add("%Path4%")
        listTmp.Add("<LA T=0>")              't:テーマ（PDF Xchange編集に対応）
        listTmp.Add("<LA CL=0,0,0,100>")      'cl:色（PDF Xchange編集に対応）
        listTmp.Add("<AA CL=0,0,0,100>")      'cl:色（PDF Xchange編集に対応）
        listTmp.Add("<HD TPOS=0>")
        listTmp.Add("<HD RGB=0>")
        listTmp.Add("<HD RGB=0>")
        listTmp.Add("%Path5%")
        listTmp.Add("<LA T=0>")              't:テーマ（PDF Xchange編集に対応）
        listTmp.Add("<LA CL=0,0,0,100>")      'cl:色（PDF Xchange編集に対応）
        listTmp.Add("<AA CL=0,0,0,100>")      'cl:色（PDF Xchange編集に対応）
        listTmp.Add("<HD TPOS=0>")
        listTmp.Add("<HD RGB=0>")
        listTmp.Add("<HD RGB=0>")
        listTmp.Add("%Path6%")
        listTmp.Add("<LA T=0>")              't:テーマ（PDF Xchange編集に対応）
        listTmp.Add("<LA CL=0,0,0,100>")      'cl:色（PDF Xchange編集に対応）
        listTmp.Add("<AA CL=0,0,0,100>")      'cl:色（PDF Xchange編集に対応）
        listTmp.Add("<HD TPOS=0>")
        listTmp.Add("<HD RGB=0>")
        listTmp.Add("<HD RGB=0>")
        listTmp.Add("%Path7%")
        listTmp.Add("<LA T=0>")              't:テーマ（PDF Xchange編集に対応）
        listTmp.Add("<LA CL=0,0,0,100>")      'cl:色（PDF Xchange編集に対応）
        listTmp.Add("<AA CL=0,0,0,100>")      'cl:色（PDF Xchange編集に対応）
        listTmp.Add("<HD TPOS=0>")
        listTmp.Add("<HD RGB=0>")
        listTmp.Add("<HD RGB=0>")
        listTmp.Add("%Path8%")
        listTmp.Add("<LA T=0>")              't:テーマ（PDF Xchange編集に対応）
        listTmp.Add("<LA CL=0,0,0,100>")      'cl:色（PDF Xchange編集に対応）
        listTmp.Add("<AA CL=0,0,0,100>")      'cl:色（PDF Xchange編集に対応）
        listTmp.Add("<HD TPOS=0>")
        listTmp.Add("<HD RGB=0>")
        listTmp.Add("<HD RGB=0>")
        listTmp.Add("%Path9%")
        listTmp.Add("<LA T=0>")              't:テーマ（PDF Xchange編集に対応）
        listTmp.Add("<LA CL=0,0,0,100>")      'cl:色（PDF Xchange編集に対応）
        listTmp.Add("<AA CL=0,0,0,100>")      'cl:色（PDF Xchange編集に対応）
        listTmp.Add("<HD TPOS=0>")
        listTmp.Add("<HD RGB=0>")
        listTmp.Add("<HD RGB=0>")
        listTmp.Add("%Path10%")
        listTmp.Add("<TA F=1>")
        listTmp.Add("<TA SZ=1.8>")
        listTmp.Add("<TA CP=0.00>")
        listTmp.Add("<TA BP=BL>")
        listTmp.Add("<TA CL=0,0,0,100>")
        listTmp.Add("<TA K=Y>")
        listTmp.Add("<TA CH=0>")
        listTmp.Add("<TA TT=0>")
        listTmp.Add("%TextPath1%")
        listTmp.Add("%TextPath2%")
        listTmp.Add("%TextPath3%")
        listTmp.Add("%TextPath4%")
        listTmp.Add("%TextPath5%")
        listTmp.Add("%TextPath6%")
        listTmp.Add("%TextPath7%")
        listTmp.Add("%TextPath8%")
        listTmp.Add("%TextPath9%")
        listTmp.Add("%TextPath10%")

        ' The lines are joined with CRLF into one string, so each group can substitute
        ' placeholders on a fresh copy.
        Dim sAllString As String = ""
        For ii As Integer = 0 To listTmp.Count - 1
            sAllString = sAllString & listTmp(ii) & vbCrLf
        Next

        Dim sUTFTemplate As String = sAllString

        Dim sInstallPath As String = gf_FileFolder_Get("BCPInstallPath", False)
        Dim hDC As IntPtr = getDC(Me)
        Dim sFont As String = gf_FileFolder_Get("NameCard_TT.ftf", False)

        Dim lstPDFPath As New List(Of String)
        Dim lstPDFPrintNum As New List(Of Integer)
        Dim sExt As String
        Dim sWidth As String
        Dim sHeight As String

        Dim iFileCount As Integer = 1
        ' Example: 23 files give groups starting at 0, 10 and 20; the last group fills slots 1 to
        ' 3 and blanks slots 4 to 10.
        For ii As Integer = 0 To lstFile.Count - 1 Step 10
            sAllString = sUTFTemplate
            For jj As Integer = 0 To 9
                Dim sFile As String = ""
                sExt = ""
                sWidth = ""
                sHeight = ""

                ' Slots past the end of the list keep an empty sFile, so their placeholders are
                ' removed rather than filled.
                If lstFile.Count > ii + jj Then
                    sFile = lstFile(ii + jj)
                    sExt = System.IO.Path.GetExtension(lstFile(ii + jj))
                    sExt = sExt.Replace(".", "")
                    sWidth = lstWidth(ii + jj)
                    sHeight = lstHeight(ii + jj)
                End If

                If sFile <> "" Then
                    Dim sIN As String = "IN "
                    Dim sT As String = "T "
                    ' Odd slots go in the right column at x 110 and even slots in the left column
                    ' at x 9, so each row holds two images.
                    If jj Mod 2 = 1 Then
                        sIN &= "110,"
                        sT &= "110,"
                    Else
                        sIN &= "9,"
                        sT &= "9,"
                    End If

                    Dim y As Integer = jj
                    Dim iY As Integer = 23
                    Dim iTextY As Integer = 8
                    ' Each pair of slots moves the image down 55 and the caption down 3. Example
                    ' for slot 9: four passes give image y 243 and caption y 20. Slots 0 and 1
                    ' stay at 23 and 8.
                    While (y > 1)
                        iY += 55
                        iTextY += 3
                        y -= 2
                    End While
                    sIN &= iY & "  """
                    sT &= iTextY & " " & sFile


                    ' Builds a line such as IN 110,78  "C:\img\b.jpg" jpg 69,52 BL 1 1. The
                    ' caption line from sT carries the same path as plain text.
                    sFile = sIN & sFile & """ " & sExt & " " & sWidth & "," & sHeight & " BL 1 1"

                    ' The closing % keeps %Path1% from matching inside %Path10% or %TextPath1%, so
                    ' the replacement order does not matter.
                    sAllString = sAllString.Replace("%Path" & jj + 1 & "%", sFile)
                    sAllString = sAllString.Replace("%TextPath" & jj + 1 & "%", sT)
                Else
                    sAllString = sAllString.Replace("%Path" & jj + 1 & "%", "")
                    sAllString = sAllString.Replace("%TextPath" & jj + 1 & "%", "")
                End If
            Next

            ' Numbering restarts at 1 on each call, so files from an earlier run with the same
            ' numbers are overwritten.
            Dim sUtfFile As String = gf_FileFolder_Get("utf\", False) & iFileCount & ".utf"
            Dim sPDFFile As String = gf_FileFolder_Get("work\", False) & iFileCount & ".pdf"
            ' The script is written as UTF-8 without a byte-order mark.
            Dim sw As New StreamWriter(sUtfFile, False, New System.Text.UTF8Encoding(False))
            sw.Write(sAllString)
            sw.Close()

            ' A failed conversion is swallowed; its PDF is left out of the combine list, and every
            ' included page is copied once.
            Try
                gUtfFileToPdf(hDC, sPDFFile, sUtfFile, sFont, gf_GetCharType_ForUTFToPDF)
                lstPDFPath.Add(sPDFFile)
                lstPDFPrintNum.Add(1)
            Catch ex As Exception

            End Try

            iFileCount += 1
        Next

        '印刷回数分をまとめる
        Dim sPDFFile2 As String = gf_FileFolder_Get("work\", False) & "Combine.pdf"
        PDFCombine(sPDFFile2, lstPDFPath, lstPDFPrintNum)

        bRet = True
        Return bRet
    End Function

    Private Sub btnPDFOutput_Click(sender As Object, e As EventArgs) Handles btnPDFOutput.Click
        ' Splitting on CR and then stripping LF accepts text box lines ending in CRLF, and blank
        ' lines are skipped.
        Dim sImagePath As String() = txtImagePath.Text.Split(vbCr)
        Dim listImagePath As New List(Of String)
        Dim listWidth As New List(Of String)
        Dim listHeight As New List(Of String)

        For ii As Integer = 0 To sImagePath.Count - 1
            Dim sImage As String = sImagePath(ii)
            '改行コードを削除
            sImage = sImage.Replace(vbLf, "")
            If sImage <> "" Then
                listImagePath.Add(sImage)

                ' A missing or unreadable file throws here, ending the handler before any script
                ' or PDF is written.
                Dim img As System.Drawing.Image = System.Drawing.Image.FromFile(sImage)
                Dim iWidth As Integer = 89
                Dim iHeight As Integer = 52

                ' Example: a 400x300 image gives height 300*89/400 = 66.75, rounded to 67. That
                ' exceeds 52, so the width becomes 89*(52/67), about 69, with height 52. A square
                ' or portrait image is fixed at height 52, e.g. 300x400 gives width 39.
                If img.Width > img.Height Then
                    iWidth = 89
                    iHeight = (img.Height * 89) / img.Width
                    If iHeight > 52 Then
                        iWidth = iWidth * (52 / iHeight)
                        iHeight = 52
                    End If
                Else
                    iHeight = 52
                    iWidth = (img.Width * 52) / img.Height
                End If

                ' The image is disposed right after sizing so the file is not held open while the
                ' remaining images are read.
                img.Dispose()

                listWidth.Add(iWidth)
                listHeight.Add(iHeight)
            End If
        Next

        pf_UTFPathChange2(listImagePath, listWidth, listHeight)

        MessageBox.Show("完了しました。")
    End Sub

    '作成されたPDFを連結する
    Private Sub PDFCombine(ByVal sOutputPDF As String, ByRef lstPDF As List(Of String), ByRef lstPDFPrintNum As List(Of Integer))
        ' Copies every page of each PDF in lstPDF into sOutputPDF, repeated lstPDFPrintNum(ii)
        ' times; the two lists are index-aligned.
        Dim reader As PdfReader
        Dim doc As New Document
        Dim fs As New FileStream(sOutputPDF, FileMode.Create)
        Dim writer As New PdfCopy(doc, fs)
        Dim PDFPath As String
        Dim bHasPage As Boolean = False


        doc.Open()

        For ii As Integer = 0 To lstPDF.Count - 1
            PDFPath = lstPDF(ii)
            Dim fi As New FileInfo(PDFPath)
            ' Zero-length files, such as a conversion that wrote nothing, are skipped before
            ' PdfReader opens them.
            If fi.Length <> 0 Then
                reader = New PdfReader(PDFPath)
                PDFAdd(reader, writer, lstPDFPrintNum(ii), False, False)
                If reader.NumberOfPages > 0 AndAlso lstPDFPrintNum(ii) > 0 Then
                    bHasPage = True
                End If
                reader.Close()
            End If
        Next
        ' The Document and PdfCopy are closed only when at least one page was copied; otherwise
        ' only the file stream is closed.
        If bHasPage Then
            doc.Close()

            writer.Close()
        Else
            fs.Close()
        End If
    End Sub

    Private Sub PDFAdd(ByRef reader As PdfReader, ByRef writer As PdfCopy, ByVal iPrintNum As Integer,
                       ByVal bKatamenRyomenKonzai As Boolean, ByVal bSurimenPrint As Boolean)
        Dim page As PdfImportedPage
        Dim bKonzai As Boolean = False
        Dim reader2 As PdfReader

        ' All pages are appended in order once per copy, e.g. 2 pages with iPrintNum 3 give
        ' 1,2,1,2,1,2. Zero or a negative count adds nothing.
        For ii As Integer = 1 To iPrintNum
            Dim n As Integer = reader.NumberOfPages
            For i As Integer = 1 To n
                page = writer.GetImportedPage(reader, i)
                writer.AddPage(page)
                If bKonzai = True Then '片面または両面混在の場合処理をいれる
                    page = writer.GetImportedPage(reader2, 1)
                    writer.AddPage(page)
                End If
            Next

        Next
        If bKonzai = True Then
            reader2.Close()
        End If
    End Sub

    Private Sub btnSaveImage_Click(sender As Object, e As EventArgs) Handles btnSaveImage.Click
        Dim sImagePath As String() = txtImagePath2.Text.Split(vbCr)

        For ii As Integer = 0 To sImagePath.Count - 1
            Dim sImage As String = sImagePath(ii)
            '改行コードを削除
            sImage = sImage.Replace(vbLf, "")
            If sImage <> "" Then
                Dim iImageType As Integer = -1
                Dim iTargetType As Integer = -1
                Dim format As ImageFormat

                Dim img As System.Drawing.Image = System.Drawing.Image.FromFile(sImage)
                ' The real format is read from the file content; formats other than these three
                ' keep -1 and the file is left alone.
                If img.RawFormat.Equals(ImageFormat.Bmp) Then
                    iImageType = 0
                ElseIf img.RawFormat.Equals(ImageFormat.Jpeg) Then
                    iImageType = 1
                ElseIf img.RawFormat.Equals(ImageFormat.Tiff) Then
                    iImageType = 2
                End If
                ' Disposed before the file is replaced, because GDI+ keeps the source file open
                ' while the Image is alive.
                img.Dispose()

                Dim sExt As String = System.IO.Path.GetExtension(sImage)
                ' Matching is case-sensitive, so an extension such as ".JPG" falls through to Case
                ' Else and the file is skipped.
                Select Case sExt
                    Case ".bmp"
                        iTargetType = 0
                        format = ImageFormat.Bmp
                    Case ".jpg", ".jpeg"
                        iTargetType = 1
                        format = ImageFormat.Jpeg
                    Case ".tif", ".tiff"
                        iTargetType = 2
                        format = ImageFormat.Tiff
                    Case Else
                End Select

                If iImageType <> -1 And iTargetType <> -1 Then
                    ' Only files whose content format differs from the format named by their
                    ' extension are re-encoded.
                    If iImageType <> iTargetType Then
                        '拡張子の不一致
                        '既存ファイルをリネームする
                        'ファイルを保存する
                        Dim sBackupFile As String = gf_File_Rename(sImage, "_save", True)
                        ' The bitmap is read from the original path and encoded in the extension's
                        ' format into the path returned by gf_File_Rename.
                        Dim bmp As Bitmap = New Bitmap(sImage)
                        ' Saved through a stream: Bitmap.Save(path) does not map the backslash of the renamed path under Mono.
                        Using fs As New FileStream(sBackupFile, FileMode.Create)
                            bmp.Save(fs, format)
                        End Using
                        ' The bitmap is disposed before the delete so the image file is not
                        ' locked.
                        bmp.Dispose()

                        '拡張子を保存した画像に変更する
                        gf_File_Delete(sImage)
                        ' The re-encoded file is moved back to the original name, so the content
                        ' now matches the extension.
                        gf_File_Move(sBackupFile, sImage)
                    End If
                End If
            End If
        Next

        MessageBox.Show("完了しました。")
    End Sub
End Class
