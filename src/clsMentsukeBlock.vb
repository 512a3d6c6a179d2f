''' <summary>
''' Describes one sheet layout: paper size, a grid of equal tiles with gaps between them, the sheet
''' offset, and an optional mark and tombo file. Most settings travel as comma-separated pairs
''' through properties that SetSize parses and GetSize formats, while sNEW_PTRN packs the whole tile
''' grid into one string of sizes and gaps. The stored sheet offset includes a print correction,
''' which GetBottomLeft removes and SetBottomLeft adds back, so callers work in uncorrected
''' positions while the OFFSET value saved to file keeps the corrected one.
''' </summary>
Public Class clsMentsukeBlock
    Public C_PRINT_OFFSET_X As Integer = -5
    Public C_PRINT_OFFSET_Y As Integer = 5

    ''' <summary>
    ''' Selectors shared by SetSize and GetSize to choose which pair of fields a comma-separated
    ''' string maps to.
    ''' </summary>
    Private Const C_TYPE_PAPERSIZE As Integer = 0
    Private Const C_TYPE_MARKSIZE As Integer = 1
    Private Const C_TYPE_MARKOFFSET As Integer = 2
    Private Const C_TYPE_MEISHIOFFSET As Integer = 3
    Private Const C_TYPE_TOMBOOFFSET As Integer = 4
    Public _sComment As String
    Public _sName As String
    Public _iPaperSize_X As Integer = 210
    Public _iPaperSize_Y As Integer = 297
    Public _iTanmenSize_X As Integer = 91
    Public _iTanmen_XNum As Integer = 2
    Public _iTanmenSize_Y As Integer = 55
    Public _iTanmen_YNum As Integer = 5
    ''' <summary>
    ''' Field initializers run in declaration order, so this starts as 10 + (-5) = 5 and _dOffsetY
    ''' as 10 + 5 = 15; GetBottomLeft turns these back into 10 and 10.
    ''' </summary>
    Public _dOffsetX As Double = 10 + C_PRINT_OFFSET_X
    Public _dOffsetY As Double = 10 + C_PRINT_OFFSET_Y
    Public _dTomboOffsetX As Double = 0.0
    Public _dTomboOffsetY As Double = 0.0
    Public _sTomboFile As String = ""
    ''' <summary>
    ''' Gaps between adjacent tiles, at most one fewer than the tile count; sNEW_PTRN writes 0 for
    ''' any gap that is missing or empty.
    ''' </summary>
    Public _sDobuX As String = ""
    Public _sDobuY As String = ""
    Public _bHasMark As Boolean = False
    Public _iMarkWidth As Integer
    Public _iMarkHeight As Integer
    Public _iMarkFromLeft As Integer
    Public _iMarkFromBottom As Integer
    ''' <summary>
    ''' When set, FileSave in the list class writes _oTombo to the file named by _sTomboFile, so
    ''' _oTombo has to be assigned along with it.
    ''' </summary>
    Public _bTomboGen As Boolean = False
    Public _oTombo As clsMentsukeTombo
    Public _sMentsukeUra As String
    Public _lUraRotateAngle As Long

    Public Property sNEW_PTRN() As String
        Get
            Dim sRet As String
            Dim ii As Integer
            Dim sTemp As String = ""
            Dim sDobu() As String
            ' Split of an empty string yields one empty element, so index 0 can still be tested
            ' below.
            sDobu = Split(_sDobuX, ",")
            ' Each tile but the last adds its size and the gap after it; gaps past the end of the
            ' list become 0, extra gaps are ignored, and a count of 0 leaves the axis empty.
            For ii = 0 To _iTanmen_XNum - 1
                If ii <> _iTanmen_XNum - 1 Then
                    sTemp &= IIf(ii = 0, "", ",") & CStr(_iTanmenSize_X) & ","
                    If ii > UBound(sDobu) Then
                        sTemp &= "0"
                    Else
                        If sDobu(ii) = "" Then sDobu(ii) = "0"
                        sTemp &= sDobu(ii)
                    End If
                Else
                    sTemp &= IIf(ii = 0, "", ",") & CStr(_iTanmenSize_X)
                End If
            Next ii
            sRet = sTemp

            sTemp = ""
            sDobu = Split(_sDobuY, ",")
            For ii = 0 To _iTanmen_YNum - 1
                If ii <> _iTanmen_YNum - 1 Then
                    sTemp &= IIf(ii = 0, "", ",") & CStr(_iTanmenSize_Y) & ","
                    If ii > UBound(sDobu) Then
                        sTemp &= "0"
                    Else
                        If sDobu(ii) = "" Then sDobu(ii) = "0"
                        sTemp &= sDobu(ii)
                    End If
                Else
                    sTemp &= IIf(ii = 0, "", ",") & CStr(_iTanmenSize_Y)
                End If
            Next ii
            ' Example with the defaults and _sDobuX = "5": X gives 91,5,91 and Y, with no gaps
            ' stored, gives 55,0,55,0,55,0,55,0,55, joined as 91,5,91;55,0,55,0,55,0,55,0,55.
            sRet &= ";" & sTemp

            Return sRet
        End Get
        Set(value As String)
            ' Every grid field is reset first, so a value that does not split into exactly two
            ' parts on ';' leaves a zero-sized grid with no gaps.
            _iTanmenSize_X = 0
            _iTanmen_XNum = 0
            _iTanmenSize_Y = 0
            _iTanmen_YNum = 0
            _sDobuX = ""
            _sDobuY = ""
            Dim sTemp() As String
            Dim sData() As String
            sTemp = Split(value, ";")
            Dim ii As Integer
            Dim iWk As Integer
            If UBound(sTemp) = 1 Then
                sData = Split(sTemp(0), ",")
                ii = UBound(sData)
                ' The axis is read only when this check on the last index passes; otherwise its
                ' size and count stay 0. For "91,5,91" the last index is 2, so the count comes
                ' from gf_Divide(4, 2).
                If gf_Divide_Mod(ii, 2) = 0 Then
                    _iTanmen_XNum = CInt(gf_Divide(ii + 2, 2))
                    ' Only element 0 is taken as the size; later sizes at even indexes are
                    ' skipped, and the odd indexes 1, 3, ... are collected as gaps, so "91,5,91"
                    ' stores the gap string "5".
                    _iTanmenSize_X = Val(sData(0))
                    _sDobuX = ""
                    For iWk = 1 To ii Step 2
                        _sDobuX &= IIf(iWk = 1, "", ",") & sData(iWk)
                    Next
                Else
                    _sDobuX = ""
                End If

                sData = Split(sTemp(1), ",")
                ii = UBound(sData)
                If gf_Divide_Mod(ii, 2) = 0 Then
                    _iTanmen_YNum = CInt(gf_Divide(ii + 2, 2))
                    _iTanmenSize_Y = Val(sData(0))
                    _sDobuY = ""
                    For iWk = 1 To ii Step 2
                        _sDobuY &= IIf(iWk = 1, "", ",") & sData(iWk)
                    Next
                Else
                    _sDobuY = ""
                End If

            End If
        End Set
    End Property
    ''' <summary>
    ''' Needs at least two comma-separated parts; shorter input leaves the fields unchanged and
    ''' parts after the second are ignored. Val reads the leading number of each part, so
    ''' non-numeric text becomes 0.
    ''' </summary>
    Private Sub SetSize(sValue As String, iType As Integer)
        Dim ii As Integer
        Dim sList() As String = Split(sValue, ",")
        ii = UBound(sList)
        If ii >= 1 Then
            Select Case iType
                Case C_TYPE_PAPERSIZE
                    _iPaperSize_X = Val(sList(0))
                    _iPaperSize_Y = Val(sList(1))
                Case C_TYPE_MARKSIZE
                    _iMarkWidth = Val(sList(0))
                    _iMarkHeight = Val(sList(1))
                Case C_TYPE_MARKOFFSET
                    _iMarkFromLeft = Val(sList(0))
                    _iMarkFromBottom = Val(sList(1))
                Case C_TYPE_MEISHIOFFSET
                    _dOffsetX = Val(sList(0))
                    _dOffsetY = Val(sList(1))
                Case C_TYPE_TOMBOOFFSET
                    _dTomboOffsetX = Val(sList(0))
                    _dTomboOffsetY = Val(sList(1))
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Formats the selected pair as "first,second"; an unknown selector gives an empty string.
    ''' </summary>
    Private Function GetSize(iType As Integer) As String
        Dim sRet As String = ""
        Select Case iType
            Case C_TYPE_PAPERSIZE
                sRet = _iPaperSize_X & "," & _iPaperSize_Y
            Case C_TYPE_MARKSIZE
                sRet = _iMarkWidth & "," & _iMarkHeight
            Case C_TYPE_MARKOFFSET
                sRet = _iMarkFromLeft & "," & _iMarkFromBottom
            Case C_TYPE_MEISHIOFFSET
                sRet = _dOffsetX & "," & _dOffsetY
            Case C_TYPE_TOMBOOFFSET
                sRet = _dTomboOffsetX & "," & _dTomboOffsetY
        End Select
        Return sRet
    End Function

    Public Property sPaperSize() As String
        Get
            Return GetSize(C_TYPE_PAPERSIZE)
        End Get
        Set(value As String)
            SetSize(value, C_TYPE_PAPERSIZE)
        End Set
    End Property
    Public Property sMarkSize As String
        Get
            Return GetSize(C_TYPE_MARKSIZE)
        End Get
        Set(value As String)
            SetSize(value, C_TYPE_MARKSIZE)
        End Set
    End Property
    Public Property sMarkOffset As String
        Get
            Return GetSize(C_TYPE_MARKOFFSET)
        End Get
        Set(value As String)
            SetSize(value, C_TYPE_MARKOFFSET)
        End Set
    End Property
    ''' <summary>
    ''' Reads and writes the raw offsets, print correction included, which is the form the OFFSET
    ''' key of the definition file holds.
    ''' </summary>
    Public Property sOFFSET As String
        Get
            Return GetSize(C_TYPE_MEISHIOFFSET)
        End Get
        Set(value As String)
            SetSize(value, C_TYPE_MEISHIOFFSET)
        End Set
    End Property
    Public Property sLOFFSET As String
        Get
            Return GetSize(C_TYPE_TOMBOOFFSET)
        End Get
        Set(value As String)
            SetSize(value, C_TYPE_TOMBOOFFSET)
        End Set
    End Property

    ''' <summary>
    ''' Bottom comes first in the arguments; each result is the stored offset minus the print
    ''' correction.
    ''' </summary>
    Public Sub GetBottomLeft(ByRef lBtmPos As Double, ByRef lLeftPos As Double)
        lLeftPos = _dOffsetX - C_PRINT_OFFSET_X
        lBtmPos = _dOffsetY - C_PRINT_OFFSET_Y
    End Sub
    ''' <summary>
    ''' Inverse of GetBottomLeft, so a later GetBottomLeft returns the same two values.
    ''' </summary>
    Public Sub SetBottomLeft(lBtmPos As Double, lLeftPos As Double)
        _dOffsetX = lLeftPos + C_PRINT_OFFSET_X
        _dOffsetY = lBtmPos + C_PRINT_OFFSET_Y
    End Sub
End Class
