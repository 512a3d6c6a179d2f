''' <summary>
''' Holds one pattern section of the definition file; DATAORDER is stored split on commas and
''' rejoined with commas when read.
''' </summary>
Public Class clsMentsukePtn
    Public _sComment As String
    Public _sName As String
    Public _iDataNum As Integer
    Public _iRepeatCnt As Integer
    Private _sDataOrderArr() As String
    Public Property sDataOrder() As String
        Get
            Dim i As Integer
            Dim ii As Integer
            Dim sRet As String = ""
            ' Must be set before reading, since UBound needs an array.
            ii = UBound(_sDataOrderArr)
            For i = 0 To ii
                sRet &= _sDataOrderArr(i)
                If i <> ii Then sRet &= ","
            Next
            Return sRet
        End Get
        Set(value As String)
            _sDataOrderArr = Split(value, ",")
        End Set
    End Property
End Class
