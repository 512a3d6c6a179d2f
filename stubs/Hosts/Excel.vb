' Stand-in for Microsoft Excel's COM application (ProgId Excel.Application), as
' src/mdReport.vb lf_Report_ExcelToPDF drives it late-bound: Workbooks.Open, Sheets,
' ExportAsFixedFormat, Save, Close, Quit, DisplayAlerts. The workbook is read with ClosedXML and
' the export writes a plain PDF listing each sheet's cells (its print areas, else its used range)
' row by row; there is no spreadsheet renderer on this machine.
Imports System.IO
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Namespace Excel

    <ProgId("Excel.Application")>
    <ComVisible(True)>
    Public Class Application
        Public Property DisplayAlerts As Boolean = True
        Public ReadOnly Property Workbooks As New Workbooks()

        Public Sub Quit()
            Workbooks.CloseAll()
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly _lstBook As New List(Of Workbook)

        Public Function Open(ByVal Filename As String) As Workbook
            Dim wb As New Workbook(Filename.Replace("\"c, "/"c))
            _lstBook.Add(wb)
            Return wb
        End Function

        Friend Sub CloseAll()
            For Each wb As Workbook In _lstBook
                wb.Close()
            Next
            _lstBook.Clear()
        End Sub
    End Class

    Public Class Workbook
        Private _xlBook As XLWorkbook

        Friend Sub New(ByVal sFile As String)
            _xlBook = New XLWorkbook(sFile)
        End Sub

        Public ReadOnly Property Sheets As Object
            Get
                Return _xlBook.Worksheets
            End Get
        End Property

        ''' <summary>
        ''' Type 0 = PDF. Writes every visible sheet as lines of its cells' displayed text (A4,
        ''' IPA Gothic). OpenAfterPublish is not followed: there is no PDF viewer to hand it to.
        ''' </summary>
        Public Sub ExportAsFixedFormat(ByVal [Type] As Object, Optional ByVal Filename As Object = Nothing, Optional ByVal Quality As Object = Nothing,
                                       Optional ByVal IncludeDocProperties As Object = Nothing, Optional ByVal IgnorePrintAreas As Object = Nothing,
                                       Optional ByVal OpenAfterPublish As Object = Nothing)
            Dim bf As BaseFont = BaseFont.CreateFont(UtfToPdf.C_FONT_FILE, BaseFont.IDENTITY_H, BaseFont.EMBEDDED)
            Dim font As New iTextSharp.text.Font(bf, 8)
            Dim doc As New Document(PageSize.A4, 36, 36, 36, 36)
            PdfWriter.GetInstance(doc, New FileStream(CStr(Filename).Replace("\"c, "/"c), FileMode.Create))
            doc.Open()
            For Each ws As IXLWorksheet In _xlBook.Worksheets
                If ws.Visibility <> XLWorksheetVisibility.Visible Then Continue For
                Dim lstRange As New List(Of IXLRange)
                If IgnorePrintAreas Is Nothing OrElse CBool(IgnorePrintAreas) = False Then lstRange.AddRange(ws.PageSetup.PrintAreas)
                If lstRange.Count = 0 AndAlso ws.RangeUsed() IsNot Nothing Then lstRange.Add(ws.RangeUsed())
                doc.NewPage()
                doc.Add(New Paragraph(ws.Name, font))
                For Each rng As IXLRange In lstRange
                    For Each row As IXLRangeRow In rng.Rows()
                        Dim lstText As New List(Of String)
                        For Each cell As IXLCell In row.Cells()
                            If cell.IsEmpty() = False Then lstText.Add(cell.GetFormattedString())
                        Next
                        If lstText.Count > 0 Then doc.Add(New Paragraph(String.Join("  ", lstText), font))
                    Next
                Next
            Next
            doc.Close()
        End Sub

        ''' <summary>The stand-in changes nothing in the workbook, so there is nothing to write back.</summary>
        Public Sub Save()
        End Sub

        Public Sub Close()
            If _xlBook IsNot Nothing Then _xlBook.Dispose()
            _xlBook = Nothing
        End Sub
    End Class

End Namespace
