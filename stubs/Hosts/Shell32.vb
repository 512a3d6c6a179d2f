' Stand-in for the Windows Shell COM library Shell32 (Shell.NameSpace, Folder.ParseName,
' Folder.GetDetailsOf), as src/mdPreview.vb uses it to read an image's dimensions. Detail column
' 31 gives "w x h" between the direction marks U+202A and U+202C, as Explorer writes it.
Imports System.IO

Namespace Shell32

    Public Class Shell
        Public Function [NameSpace](ByVal vDir As Object) As Folder
            Return New Folder(CStr(vDir))
        End Function
    End Class

    Public Class Folder
        Private ReadOnly _sDir As String

        Friend Sub New(ByVal sDir As String)
            _sDir = sDir
        End Sub

        Public Function ParseName(ByVal bName As String) As FolderItem
            Return New FolderItem(Path.Combine(_sDir, bName))
        End Function

        ''' <summary>Column 31 (dimensions) of an image; "" for other files and columns.</summary>
        Public Function GetDetailsOf(ByVal vItem As Object, ByVal iColumn As Integer) As String
            If iColumn <> 31 OrElse vItem Is Nothing Then Return ""
            Try
                Using fs As New FileStream(CType(vItem, FolderItem).Path, FileMode.Open, FileAccess.Read)
                    Using img As Image = Image.FromStream(fs)
                        Return ChrW(&H202A) & img.Width & " x " & img.Height & ChrW(&H202C)
                    End Using
                End Using
            Catch ex As Exception
                Return ""
            End Try
        End Function
    End Class

    Public Class FolderItem
        Public ReadOnly Property Path As String

        Friend Sub New(ByVal sPath As String)
            Me.Path = sPath.Replace("\"c, "/"c)
        End Sub
    End Class

End Namespace
