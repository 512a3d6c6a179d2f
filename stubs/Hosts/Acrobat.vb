' Stand-in for Adobe Acrobat: the COM document AcroExch.PDDoc (Acrobat.CAcroPDDoc/AcroPDDoc) with
' its JavaScript print object, and the Reader control AxAcroPDFLib.AxAcroPDF. The control shows
' the PDF's first page (rendered by Debian's pdftoppm); printing hands the PDF to CUPS' lp when
' it is installed, else copies it (once per copy) into the "spool" folder of the working folder.
Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Acrobat

    Public Interface CAcroPDDoc
        Function Open(ByVal szFullPath As String) As Integer
        Function Close() As Integer
        Function GetJSObject() As Object
    End Interface

    <ProgId("AcroExch.PDDoc")>
    <ComVisible(True)>
    Public Class AcroPDDoc
        Implements CAcroPDDoc

        Private _sFile As String = ""

        ''' <summary>-1 (True) when the PDF exists and starts like a PDF, else 0.</summary>
        Public Function Open(ByVal szFullPath As String) As Integer Implements CAcroPDDoc.Open
            _sFile = szFullPath.Replace("\"c, "/"c)
            If File.Exists(_sFile) = False Then Return 0
            Using fs As New FileStream(_sFile, FileMode.Open, FileAccess.Read)
                Dim b(4) As Byte
                fs.Read(b, 0, 5)
                If Text.Encoding.ASCII.GetString(b) <> "%PDF-" Then Return 0
            End Using
            Return -1
        End Function

        Public Function Close() As Integer Implements CAcroPDDoc.Close
            _sFile = ""
            Return -1
        End Function

        Public Function GetJSObject() As Object Implements CAcroPDDoc.GetJSObject
            Return New AcroJSDoc(_sFile)
        End Function
    End Class

    ''' <summary>The document's JavaScript object: getPrintParams and print.</summary>
    Public Class AcroJSDoc
        Private ReadOnly _sFile As String

        Friend Sub New(ByVal sFile As String)
            _sFile = sFile
        End Sub

        Public Function getPrintParams() As Object
            Return New AcroPrintParams()
        End Function

        Public Sub print(ByVal oParams As Object)
            AcroPrint.PrintOut(_sFile, CInt(oParams.NumCopies), CInt(oParams.DuplexType))
        End Sub
    End Class

    Public Class AcroPrintParams
        Public Property pageSubset As Object = -3
        Public Property NumCopies As Integer = 1
        Public Property pageHandling As Object = 0
        Public Property bitmapDPI As Integer = 300
        Public Property DuplexType As Integer = 0
        Public Property Interactive As Object = 1
        Public ReadOnly Property constants As New AcroConstants()
    End Class

    Public Class AcroConstants
        Public ReadOnly Property subsets As New AcroSubsets()
        Public ReadOnly Property handling As New AcroHandling()
        Public ReadOnly Property duplexTypes As New AcroDuplexTypes()
        Public ReadOnly Property interactionLevel As New AcroInteractionLevel()
    End Class

    Public Class AcroSubsets
        Public ReadOnly Property all As Integer = -3
    End Class

    Public Class AcroHandling
        Public ReadOnly Property none As Integer = 0
    End Class

    Public Class AcroDuplexTypes
        Public ReadOnly Property Simplex As Integer = 0
        Public ReadOnly Property DuplexFlipShortEdge As Integer = 1
        Public ReadOnly Property DuplexFlipLongEdge As Integer = 2
    End Class

    Public Class AcroInteractionLevel
        Public ReadOnly Property automatic As Integer = 0
        Public ReadOnly Property full As Integer = 1
        Public ReadOnly Property silent As Integer = 2
    End Class

    Friend Module AcroPrint
        ''' <summary>lp -n copies (sides by duplex type) when CUPS is installed, else copies into spool\.</summary>
        Friend Sub PrintOut(ByVal sFile As String, ByVal iCopies As Integer, ByVal iDuplex As Integer)
            If File.Exists("/usr/bin/lp") Then
                Dim sSides As String = {"one-sided", "two-sided-short-edge", "two-sided-long-edge"}(iDuplex)
                Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("lp", "-n " & iCopies & " -o sides=" & sSides & " """ & sFile & """") With {.UseShellExecute = False}).WaitForExit()
            Else
                Dim sSpool As String = Path.Combine(Environment.CurrentDirectory, "spool")
                Directory.CreateDirectory(sSpool)
                For i As Integer = 1 To iCopies
                    File.Copy(sFile, Path.Combine(sSpool, Now.ToString("yyyyMMddHHmmssfff") & "_" & i & "_" & Path.GetFileName(sFile)), True)
                Next
            End If
        End Sub
    End Module

End Namespace

Namespace AxAcroPDFLib

    ''' <summary>Adobe Reader control: shows the first page of the loaded PDF, fitted to the control.</summary>
    Public Class AxAcroPDF
        Inherits Control
        Implements ISupportInitialize

        Private _sSrc As String = ""

        Public Sub New()
            BackgroundImageLayout = ImageLayout.Zoom
        End Sub

        ''' <summary>The ActiveX state from the form's .resx: accepted (also Nothing) and not used.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property OcxState As AxHost.State

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property src As String
            Get
                Return _sSrc
            End Get
            Set(value As String)
                LoadFile(value)
            End Set
        End Property

        ''' <summary>pdftoppm renders page 1 to a temporary PNG shown as the background image.</summary>
        Public Function LoadFile(ByVal fileName As String) As Boolean
            _sSrc = fileName.Replace("\"c, "/"c)
            Dim sPng As String = Path.Combine(Path.GetTempPath(), "AxAcroPDF_" & Guid.NewGuid().ToString("N"))
            Try
                Dim p As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("pdftoppm", "-png -r 96 -f 1 -l 1 -singlefile """ & _sSrc & """ """ & sPng & """") With {.UseShellExecute = False})
                p.WaitForExit()
                If File.Exists(sPng & ".png") = False Then Return False
                Using fs As New FileStream(sPng & ".png", FileMode.Open, FileAccess.Read)
                    BackgroundImage = New Bitmap(Image.FromStream(fs))
                End Using
                File.Delete(sPng & ".png")
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>The stand-in has no toolbar.</summary>
        Public Sub setShowToolbar(ByVal bOn As Boolean)
        End Sub

        ''' <summary>The stand-in has no scroll bars.</summary>
        Public Sub setShowScrollbars(ByVal bOn As Boolean)
        End Sub

        ''' <summary>The page is always fitted to the control.</summary>
        Public Sub setZoom(ByVal percent As Single)
        End Sub

        Public Sub printWithDialog()
            Acrobat.AcroPrint.PrintOut(_sSrc, 1, 0)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
