''' <summary>
''' Splits a PDF into one file per page and rejoins pages with iTextSharp, applying a page rotation
''' along the way. gf_PrintRotate checks the mode and angles, then calls gf_PDFDiv to write per-page
''' files beside the source. It then calls gf_PDFJoin to write the first two of those files back
''' over the source with the front and back rotations, optionally deleting the page files. The
''' AddDocument extension supplies the whole-reader copy that gf_PDFJoin relies on.
''' </summary>
Module mdiTextSharp
    ''' <summary>
    ''' The rotate mode selects which side's angle is validated: front, back, or both.
    ''' </summary>
    Public Const ROTATEMODE_OMOTE As Integer = 0
    Public Const ROTATEMODE_URA As Integer = 1
    Public Const ROTATEMODE_RYOMEN As Integer = 2

    ''' <summary>
    ''' Delete modes for gf_PDFJoin, where DELMODE_DEL removes the two source files after joining.
    ''' </summary>
    Public Const DELMODE_NODEL As Integer = 0
    Public Const DELMODE_DEL As Integer = 1

    Public Function gf_PrintRotate(ByVal iMode As Integer, _
                                   ByVal sTargetFile As String, _
                                   ByVal iORotate As Integer, _
                                   ByVal iURotate As Integer, _
                                   ByVal iDelMode As Integer) As Boolean

        gf_PrintRotate = False

        ' Any mode other than the three constants returns False before any file is touched.
        Select Case iMode
            Case ROTATEMODE_OMOTE
            Case ROTATEMODE_URA
            Case ROTATEMODE_RYOMEN
            Case Else
                Exit Function
        End Select

        ' An angle over 360 for a side the mode covers returns False without splitting; 360 itself
        ' is accepted and becomes 0 after Mod 360 in gf_PDFJoin.
        If iMode = ROTATEMODE_OMOTE And iORotate > 360 Then
        Else
            If iMode = ROTATEMODE_URA And iURotate > 360 Then
                Exit Function
            ElseIf iMode = ROTATEMODE_RYOMEN _
                And (iORotate > 360 _
                Or iURotate > 360) Then
                Exit Function
            Else
                Dim bJoinResult As Boolean = False
                Dim sDivFiles() As String = Nothing

                If gf_PDFDiv(sTargetFile, sDivFiles) = False Then
                    Exit Function
                End If

                Dim sOmote As String = ""
                Dim sUra As String = ""

                ' A single-page source has no second split file, so sUra stays empty and
                ' gf_PDFJoin writes only the front page.
                Try
                    sOmote = sDivFiles(0)
                    sUra = sDivFiles(1)
                Catch ex As Exception

                End Try

                ' Both angles are passed whatever the mode, and the join overwrites sTargetFile;
                ' pages after the second are not included in the joined file.
                If gf_PDFJoin(sOmote, sUra, sTargetFile, iORotate, iURotate, iDelMode) = False Then
                    Exit Function
                End If

                gf_PrintRotate = True

            End If
        End If
    End Function

    ''' <summary>
    ''' PDFファイルを分割します
    ''' </summary>
    ''' <param name="sTargetFile">分割元ファイル名　フルパス</param>
    ''' <param name="vResultFile">分割後ファイルリスト</param>
    ''' <param name="sTitle">Title文字列：省略時自動設定</param>
    ''' <param name="sSubject">Subject文字列：省略時自動設定</param>
    ''' <param name="sCreator">Creator文字列：省略時自動設定</param>
    ''' <param name="sAuthor">Author文字列：省略時自動設定</param>
    ''' <param name="sKeywords">Keywords文字列：省略時自動設定</param>
    ''' <returns>True=成功　False=失敗</returns>
    ''' <remarks>
    ''' 出力は指定元ファイルのフォルダに[指定元ファイル名_連番：01～].pdfで作成されます
    ''' </remarks>
    Public Function gf_PDFDiv(ByVal sTargetFile As String, _
                              ByRef vResultFile() As String, _
                              Optional ByVal sTitle As String = "", _
                              Optional ByVal sSubject As String = "", _
                              Optional ByVal sCreator As String = "", _
                              Optional ByVal sAuthor As String = "", _
                              Optional ByVal sKeywords As String = "") As Boolean
        gf_PDFDiv = False
        ' An empty path or a missing file returns False before any file is created.
        If sTargetFile.Length = 0 Then
            Exit Function
        Else
            If System.IO.File.Exists(sTargetFile) = False Then
                Exit Function
            End If
        End If

        ' Empty metadata arguments fall back to one fixed default string.
        If sTitle.Length = 0 Then sTitle = "BizCardPro"
        If sSubject.Length = 0 Then sSubject = "BizCardPro"
        If sCreator.Length = 0 Then sCreator = "BizCardPro"
        If sAuthor.Length = 0 Then sAuthor = "BizCardPro"
        If sKeywords.Length = 0 Then sKeywords = "BizCardPro"

        Dim bNext As Boolean = True
        Dim pdfReader As iTextSharp.text.pdf.PdfReader = New iTextSharp.text.pdf.PdfReader(sTargetFile)

        Dim i As Long = 1

        ' Names are numbered from 0 with two digits, so a two-page a.pdf yields a_00.pdf and
        ' a_01.pdf in the same folder. The whole array is filled before any page is written.
        For i = 1 - 1 To pdfReader.NumberOfPages - 1
            ReDim Preserve vResultFile(i)
            vResultFile(CInt(i)) = System.IO.Path.GetDirectoryName(sTargetFile) & "\" & System.IO.Path.GetFileNameWithoutExtension(sTargetFile) & "_" & Format(i, "00") & System.IO.Path.GetExtension(sTargetFile)
        Next

        For iPage As Integer = 1 To pdfReader.NumberOfPages
            Dim pdfDocument As iTextSharp.text.Document = Nothing
            Dim pdfWriter As iTextSharp.text.pdf.PdfWriter = Nothing
            Dim pdfContentByte As iTextSharp.text.pdf.PdfContentByte = Nothing
            Dim pdfImportedPage As iTextSharp.text.pdf.PdfImportedPage = Nothing

            Try
                '出力
                Dim sResultFile As String = vResultFile(iPage - 1)
                ' Any existing file of the same name is deleted first, with errors ignored,
                ' because the stream is opened with OpenOrCreate.
                Try
                    Kill(sResultFile)
                Catch ex As Exception

                End Try

                ' Each page goes into its own document sized to that source page, with the
                ' imported page drawn at the origin.
                pdfDocument = New iTextSharp.text.Document(pdfReader.GetPageSize(iPage))
                pdfWriter = iTextSharp.text.pdf.PdfWriter.GetInstance(pdfDocument, New System.IO.FileStream(sResultFile, System.IO.FileMode.OpenOrCreate))
                pdfWriter.Open()
                pdfDocument.Open()
                pdfContentByte = pdfWriter.DirectContent
                pdfDocument.NewPage()
                pdfImportedPage = pdfWriter.GetImportedPage(pdfReader, iPage)
                pdfContentByte.AddTemplate(pdfImportedPage, 0, 0)
                pdfDocument.AddTitle(sTitle)
                pdfDocument.AddSubject(sSubject)
                pdfDocument.AddCreator(sCreator)
                pdfDocument.AddAuthor(sAuthor)
                pdfDocument.AddKeywords(sKeywords)
                Debug.WriteLine(sResultFile)
            Catch e As Exception
                Debug.WriteLine(e.Message)
                pdfReader.Close()
                Exit Function
            Finally
                ' The document and writer are closed after every page, whether or not it
                ' succeeded, so each page file is finished before the next begins.
                If pdfDocument Is Nothing = False Then pdfDocument.Close()
                If pdfWriter Is Nothing = False Then pdfWriter.Close()
            End Try

            If bNext = False Then
                Exit For
            End If
        Next
        pdfReader.Close()

        gf_PDFDiv = True
    End Function

    ''' <summary>
    ''' PDFファイルの結合を行う
    ''' </summary>
    ''' <param name="sTrgFile1">結合するPDF１</param>
    ''' <param name="sTrgFile2">結合するPDF2　１ページ目にsTrgFile1が入る</param>
    ''' <param name="sNewFile">新規作成するファイル名（フォルダ含む）</param>
    ''' <param name="iTrgLotate1">結合するPDF１の回転（０の場合は何もしない）</param>
    ''' <param name="iTrgLotate2">結合するPDF2の回転（０の場合は何もしない）</param>
    ''' <param name="iDelMode">削除モード　０＝削除しない　１＝結合元ファイルを削除する</param>
    ''' <returns>TrueFalse</returns>
    Public Function gf_PDFJoin(ByVal sTrgFile1 As String, _
                               ByVal sTrgFile2 As String, _
                               ByVal sNewFile As String, _
                               Optional ByVal iTrgLotate1 As Integer = 0, _
                               Optional ByVal iTrgLotate2 As Integer = 0, _
                               Optional ByVal iDelMode As Integer = DELMODE_DEL) As Object
        gf_PDFJoin = False

        Dim oDocument As New iTextSharp.text.Document

        Dim oFs As System.IO.FileStream

        ' The output file is created or truncated up front; if that fails, a message box is shown
        ' and False returned.
        Try
            oFs = New System.IO.FileStream(sNewFile, IO.FileMode.Create)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "エラー")
            Exit Function
        End Try

        Dim oCopy As New iTextSharp.text.pdf.PdfCopy(oDocument, oFs)
        oDocument.Open()

        Dim oReader As iTextSharp.text.pdf.PdfReader

        ' If the first file cannot be opened, the output stream is closed, the error is shown and
        ' False returned.
        Try
            oReader = New iTextSharp.text.pdf.PdfReader(sTrgFile1)
        Catch ex As Exception
            oFs.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "エラー")
            Exit Function
        End Try

        Dim oUnderDic As New iTextSharp.text.pdf.PdfDictionary

        ' The rotation is written as the absolute ROTATE value of page 1 only, taken Mod 360: 90
        ' stays 90, 450 becomes 90, and 0 leaves the page untouched.
        If iTrgLotate1 <> 0 Then
            oUnderDic = oReader.GetPageN(1)
            Dim oTrgRct As iTextSharp.text.pdf.PdfNumber = New iTextSharp.text.pdf.PdfNumber((0 + iTrgLotate1) Mod 360)
            oUnderDic.Put(iTextSharp.text.pdf.PdfName.ROTATE, oTrgRct)
        End If

        ' All pages of the first file are copied before any of the second's, so the first file's
        ' pages lead.
        oCopy.AddDocument(oReader)
        oReader.Close()

        ' An empty second path skips the second file, and the output then holds only the first
        ' file's pages.
        If sTrgFile2.Length > 0 Then
            Try
                oReader = New iTextSharp.text.pdf.PdfReader(sTrgFile2)
            Catch ex As Exception
                oDocument.Close()
                oCopy.Close()
                MsgBox(ex.Message, MsgBoxStyle.Critical, "エラー")
                Exit Function
            End Try

            If iTrgLotate2 <> 0 Then
                oUnderDic = oReader.GetPageN(1)
                Dim oTrgRct As iTextSharp.text.pdf.PdfNumber = New iTextSharp.text.pdf.PdfNumber((0 + iTrgLotate2) Mod 360)
                oUnderDic.Put(iTextSharp.text.pdf.PdfName.ROTATE, oTrgRct)
            End If

            oCopy.AddDocument(oReader)
            oReader.Close()
        End If

        ' Deletion runs after both readers are closed, and any failure, such as an empty second
        ' path, is ignored.
        If iDelMode = DELMODE_DEL Then
            Try
                System.IO.File.Delete(sTrgFile1)
                System.IO.File.Delete(sTrgFile2)
            Catch ex As Exception
            End Try
        End If

        ' The document and then the copy are closed to finish the file, and the return is an
        ' Object holding True.
        oDocument.Close()
        oCopy.Close()
        gf_PDFJoin = True
    End Function

    ''' <summary>
    ''' PdfCopy.AddDocument, which iTextSharp.LGPLv2.Core lacks: copies every page of the reader.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension>
    Public Sub AddDocument(ByVal c As iTextSharp.text.pdf.PdfCopy, ByVal r As iTextSharp.text.pdf.PdfReader)
        ' Pages are imported in order from 1 through NumberOfPages and appended after anything
        ' already in the copy.
        For i As Integer = 1 To r.NumberOfPages
            c.AddPage(c.GetImportedPage(r, i))
        Next
    End Sub

End Module
