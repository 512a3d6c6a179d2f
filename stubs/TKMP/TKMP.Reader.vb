' Stand-in for the TKMP mail library (TKMP.Reader: the MIME reader), as clsMailRecieve calls it.
' Parsing is handed to MimeKit.
Imports MimeKit

Namespace TKMP.Reader

    Public Class MailReader
        Public ReadOnly Property HeaderCollection As New List(Of Header.HeaderString)
        Public ReadOnly Property FileCollection As New List(Of File)

        ''' <summary>Reads a mail; with bHeaderOnly only the headers are parsed.</summary>
        Public Sub New(stream As System.IO.Stream, bHeaderOnly As Boolean)
            If bHeaderOnly Then
                For Each h As MimeKit.Header In HeaderList.Load(stream)
                    HeaderCollection.Add(New Header.HeaderString(h.Field, h.Value))
                Next
                Return
            End If
            Dim msg As MimeMessage = MimeMessage.Load(stream)
            For Each h As MimeKit.Header In msg.Headers
                HeaderCollection.Add(New Header.HeaderString(h.Field, h.Value))
            Next
            For Each part As MimeEntity In msg.Attachments
                If TypeOf part Is MimePart Then FileCollection.Add(New File(DirectCast(part, MimePart)))
            Next
        End Sub

        Public ReadOnly Property FileCount As Integer
            Get
                Return FileCollection.Count
            End Get
        End Property
    End Class

    ''' <summary>An attached file of a mail.</summary>
    Public Class File
        Private ReadOnly _part As MimePart
        Friend Sub New(part As MimePart)
            _part = part
        End Sub

        Public ReadOnly Property FileName As String
            Get
                Return _part.FileName
            End Get
        End Property

        ''' <summary>Writes the decoded content to sFolder\sName.</summary>
        Public Sub FileSave(sFolder As String, sName As String)
            Dim sPath As String = System.IO.Path.Combine(sFolder.Replace("\"c, System.IO.Path.DirectorySeparatorChar), sName)
            Using fs As System.IO.FileStream = System.IO.File.Create(sPath)
                _part.Content.DecodeTo(fs)
            End Using
        End Sub
    End Class

    Namespace Header
        Public Class HeaderString
            Public ReadOnly Property Name As String
            Public ReadOnly Property Data As String
            Public Sub New(sName As String, sData As String)
                Name = sName : Data = sData
            End Sub
        End Class
    End Namespace

End Namespace
