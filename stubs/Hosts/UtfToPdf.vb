' Stand-in for UtfToPdf.DLL (UtfFileToPdf, declared in src/mdPrint.vb as gUtfFileToPdf): draws the
' engine's UTF page description into a PDF with iTextSharp. Units are mm, origin bottom left.
' Understood: <HD PSIZE=w,h>, <HD PGCHG>, <LA W=w>, <LA CL=c,m,y,k>, <AA CL=c,m,y,k>,
' "L x1,y1 x2,y2", "PL ..." point lines "PLEND" (filled with AC), "T x,y text",
' "IN x,y "file" ext w,h ...". Other tags are ignored. Text uses the IPA Gothic TrueType font.
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Public Module UtfToPdf

    ''' <summary>Japanese TrueType font (Debian fonts-ipafont-gothic).</summary>
    Friend Const C_FONT_FILE As String = "/usr/share/fonts/opentype/ipafont-gothic/ipag.ttf"
    Private Const C_FONT_SIZE As Single = 7

    Private ReadOnly rxPSize As New Regex("PSIZE\s*=\s*([-\d.]+)\s*,\s*([-\d.]+)")
    Private ReadOnly rxCL As New Regex("CL\s*=\s*([-\d.]+)\s*,\s*([-\d.]+)\s*,\s*([-\d.]+)\s*,\s*([-\d.]+)")
    Private ReadOnly rxW As New Regex("<LA\s+W\s*=\s*([-\d.]+)")
    Private ReadOnly rxPoint As New Regex("^\s*([-\d.]+)\s*,\s*([-\d.]+)")
    Private ReadOnly rxLine As New Regex("^L\s+([-\d.]+)\s*,\s*([-\d.]+)\s+([-\d.]+)\s*,\s*([-\d.]+)")
    Private ReadOnly rxText As New Regex("^T\s+([-\d.]+)\s*,\s*([-\d.]+) ?(.*)$")
    Private ReadOnly rxImage As New Regex("^IN\s+([-\d.]+)\s*,\s*([-\d.]+)\s+""([^""]*)""\s+(\S+)\s+([-\d.]+)\s*,\s*([-\d.]+)")

    Private Function mm(ByVal s As String) As Single
        Return CSng(Double.Parse(s, CultureInfo.InvariantCulture) * 72 / 25.4)
    End Function

    ''' <summary>
    ''' UTF ファイルを PDF に変換する。nRes 1: Shift-JIS, 2: UTF-8.
    ''' Returns the page count, 1 when the UTF file can't be read or is empty, 99 when an image
    ''' could not be placed (the PDF is then left empty).
    ''' </summary>
    Public Function gUtfFileToPdf(ByVal hDC As Integer, ByRef sOutFile As String, ByRef sUtfFile As String, ByRef sFontTbl As String, ByVal nRes As Integer) As Integer
        Dim lstLine As String()
        Try
            lstLine = File.ReadAllLines(gf_HostPath(sUtfFile), gf_HostEncoding(nRes = 1))
        Catch ex As Exception
            Return 1
        End Try

        'ページ分割
        Dim lstPage As New List(Of List(Of String))
        lstPage.Add(New List(Of String))
        For Each sLine As String In lstLine
            If sLine.Trim = "<HD PGCHG>" Then
                lstPage.Add(New List(Of String))
            ElseIf sLine.Trim <> "" Then
                lstPage(lstPage.Count - 1).Add(sLine.Trim)
            End If
        Next
        Do While lstPage.Count > 0 AndAlso lstPage(lstPage.Count - 1).Count = 0
            lstPage.RemoveAt(lstPage.Count - 1)
        Loop
        If lstPage.Count = 0 Then Return 1

        Dim bf As BaseFont = BaseFont.CreateFont(C_FONT_FILE, BaseFont.IDENTITY_H, BaseFont.EMBEDDED)
        Dim bImageError As Boolean = False
        Dim sWidth As String = "91"
        Dim sHeight As String = "55"
        Dim doc As New Document()
        Dim fsOut As New FileStream(gf_HostPath(sOutFile), FileMode.Create)
        Dim writer As PdfWriter = PdfWriter.GetInstance(doc, fsOut)

        For iPage As Integer = 0 To lstPage.Count - 1
            For Each sLine As String In lstPage(iPage)
                Dim m As Match = rxPSize.Match(sLine)
                If sLine.StartsWith("<HD") AndAlso m.Success Then
                    sWidth = m.Groups(1).Value
                    sHeight = m.Groups(2).Value
                End If
            Next
            doc.SetPageSize(New iTextSharp.text.Rectangle(mm(sWidth), mm(sHeight)))
            If iPage = 0 Then
                doc.Open()
            Else
                doc.NewPage()
            End If
            writer.PageEmpty = False

            Dim cb As PdfContentByte = writer.DirectContent
            Dim lstPoint As List(Of Single()) = Nothing
            Dim bFill As Boolean = False
            Dim sAreaCL As String() = {"0", "0", "0", "100"}
            cb.SetLineWidth(mm("0.1"))
            For Each sLine As String In lstPage(iPage)
                Dim m As Match
                If lstPoint IsNot Nothing Then
                    '多角形の点
                    m = rxPoint.Match(sLine)
                    If sLine.StartsWith("PLEND") Then
                        If lstPoint.Count > 0 Then
                            cb.MoveTo(lstPoint(0)(0), lstPoint(0)(1))
                            For i As Integer = 1 To lstPoint.Count - 1
                                cb.LineTo(lstPoint(i)(0), lstPoint(i)(1))
                            Next
                            If bFill Then
                                cb.SetCMYKColorFillF(CSng(sAreaCL(0)) / 100, CSng(sAreaCL(1)) / 100, CSng(sAreaCL(2)) / 100, CSng(sAreaCL(3)) / 100)
                                cb.ClosePathFillStroke()
                            Else
                                cb.ClosePathStroke()
                            End If
                        End If
                        lstPoint = Nothing
                    ElseIf m.Success Then
                        lstPoint.Add(New Single() {mm(m.Groups(1).Value), mm(m.Groups(2).Value)})
                    End If
                    Continue For
                End If

                If sLine.StartsWith("<LA") Then
                    m = rxW.Match(sLine)
                    If m.Success Then cb.SetLineWidth(mm(m.Groups(1).Value))
                    m = rxCL.Match(sLine)
                    If m.Success Then cb.SetCMYKColorStrokeF(CSng(m.Groups(1).Value) / 100, CSng(m.Groups(2).Value) / 100, CSng(m.Groups(3).Value) / 100, CSng(m.Groups(4).Value) / 100)
                ElseIf sLine.StartsWith("<AA") Then
                    m = rxCL.Match(sLine)
                    If m.Success Then sAreaCL = {m.Groups(1).Value, m.Groups(2).Value, m.Groups(3).Value, m.Groups(4).Value}
                ElseIf sLine.StartsWith("PL") Then
                    lstPoint = New List(Of Single())
                    bFill = sLine.Contains(" AC")
                ElseIf rxLine.IsMatch(sLine) Then
                    m = rxLine.Match(sLine)
                    cb.MoveTo(mm(m.Groups(1).Value), mm(m.Groups(2).Value))
                    cb.LineTo(mm(m.Groups(3).Value), mm(m.Groups(4).Value))
                    cb.Stroke()
                ElseIf rxText.IsMatch(sLine) Then
                    m = rxText.Match(sLine)
                    cb.BeginText()
                    cb.SetCMYKColorFillF(0, 0, 0, 1)
                    cb.SetFontAndSize(bf, C_FONT_SIZE)
                    cb.ShowTextAligned(PdfContentByte.ALIGN_LEFT, m.Groups(3).Value, mm(m.Groups(1).Value), mm(m.Groups(2).Value), 0)
                    cb.EndText()
                ElseIf rxImage.IsMatch(sLine) Then
                    m = rxImage.Match(sLine)
                    Try
                        Dim img As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(lf_ImageAsPng(m.Groups(3).Value))
                        img.ScaleAbsolute(mm(m.Groups(5).Value), mm(m.Groups(6).Value))
                        img.SetAbsolutePosition(mm(m.Groups(1).Value), mm(m.Groups(2).Value))
                        cb.AddImage(img)
                    Catch ex As Exception
                        bImageError = True
                    End Try
                End If
            Next
        Next
        doc.Close()
        ' iTextSharp leaves the stream open: close it so the same file can be written again.
        fsOut.Close()

        If bImageError Then
            File.WriteAllBytes(gf_HostPath(sOutFile), New Byte() {})
            Return 99
        End If
        Return lstPage.Count
    End Function

    ''' <summary>Any image System.Drawing reads (jpg, png, bmp, gif, tif), as PNG bytes.</summary>
    Private Function lf_ImageAsPng(ByVal sFile As String) As Byte()
        Using fs As New FileStream(gf_HostPath(sFile), FileMode.Open, FileAccess.Read)
            Using bmp As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                Using ms As New MemoryStream()
                    bmp.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
                    Return ms.ToArray()
                End Using
            End Using
        End Using
    End Function

End Module
