' Builds a plain-text drawing as one string and writes it to a file. The text holds a header with
' paper size and line width, then optional corner and gap marks as straight segments, an optional
' rectangle at a given position, and optional outlines for every cell of a grid. Callers set the
' public fields (counts, cell size, flags), place the layout with SetBottomLeft, supply gaps with
' SetDobu, then call TomboSave. TomboSave runs MakeTomboLine, MakeSensorMark and MakeMenWaku in
' that order and appends their output. Cell positions come from the cell size, the four margin
' widths and cumulative gap sums from mGetDobuSum.
Option Explicit On
Option Infer Off

Public Class clsMentsukeTombo
    Public _sFileName As String
    Public _sName As String
    Public _iPaperSize_X As Double
    Public _iPaperSize_Y As Double
    ''' <summary>
    ''' Written as-is into the "&lt;LA W=...&gt;" header line of every saved file.
    ''' </summary>
    Public _dLineWidth As Double = 0.2

    Public _bSensorMark As Boolean
    ''' <summary>
    ''' Defaults: grid outlines are off and the corner and gap marks are on, so a new instance
    ''' writes only the header and the marks.
    ''' </summary>
    Public _bMenWaku As Boolean = False
    Public _bHasTombo As Boolean = True
    ''' <summary>
    ''' Origin of all output coordinates. SetBottomLeft sets it so the grid corner lands on the
    ''' requested point.
    ''' </summary>
    Public _dTomboOffsetX As Double
    Public _dTomboOffsetY As Double
    Public _iX_Count As Integer
    Public _iY_Count As Integer
    Public _dMenSize_X As Double
    Public _dMenSize_Y As Double

    ''' <summary>
    ''' Length of the single centre segment added by Dobu_CenterLine. It is also used, plus 2, to
    ''' pull that segment's start back from the far tick row or column.
    ''' </summary>
    Private Const C_CenterLine_Length As Integer = 20

    ''' <summary>
    ''' One straight segment from (x1,y1) to (x2,y2). TomboSave writes each one as an "L" line.
    ''' </summary>
    Public Structure T_2POINT
        Dim x1 As Double
        Dim y1 As Double
        Dim x2 As Double
        Dim y2 As Double
    End Structure

    Public Structure T_POINT
        Dim x As Double
        Dim Y As Double
    End Structure

    ''' <summary>
    ''' Element i is the gap after cell i along that axis. The constructor seeds a single 0, so two
    ''' cells with no SetDobu call still index safely. Three or more cells need an array with at
    ''' least count - 1 elements, or MakeTomboLine throws IndexOutOfRangeException.
    ''' </summary>
    Private dDobuArrX() As Double
    Private dDobuArrY() As Double

    ''' <summary>
    ''' Cleared and refilled on each MakeTomboLine call, so it always reflects the fields as they
    ''' were at the last save.
    ''' </summary>
    Private lstTombo As List(Of T_2POINT)

    Public Enum emPaperSizeDef
        EM_PPS_A1 = 1
        EM_PPS_A2 = 2
        EM_PPS_A3 = 3
        EM_PPS_A4 = 4
        EM_PPS_A5 = 5
        EM_PPS_A6 = 6
        EM_PPS_A7 = 7
        EM_PPS_A1Y = 8
        EM_PPS_A2Y = 9
        EM_PPS_A3Y = 10
        EM_PPS_A4Y = 11
        EM_PPS_A5Y = 12
        EM_PPS_A6Y = 13
        EM_PPS_A7Y = 14
    End Enum

    ''' <summary>
    ''' Outer and inner margin widths on each axis. Together they put 4 units between the origin and
    ''' the grid edge on every side, and all mark geometry is built from them.
    ''' </summary>
    Private dWidthIn As Double = 2
    Private dWidthOut As Double = 2
    Private dHeightIn As Double = 2
    Private dHeightOut As Double = 2

    ''' <summary>
    ''' Defaults the paper to 210 x 297 through the PaperSizeDef setter.
    ''' </summary>
    Public Sub New()
        PaperSizeDef = emPaperSizeDef.EM_PPS_A4
        ReDim dDobuArrX(0)
        dDobuArrX(0) = 0
        ReDim dDobuArrY(0)
        dDobuArrY(0) = 0
        lstTombo = New List(Of T_2POINT)
    End Sub

    ''' <summary>
    ''' Only the setter has an effect: it writes the two paper-size fields that go into the header.
    ''' </summary>
    Public Property PaperSizeDef As Object
        Get
            Return 0
        End Get
        Set(value As Object)
            ' The second group of seven members has the X and Y of the first seven swapped. Values
            ' outside the enum fall to Case Else and leave the size unchanged.
            Select Case value
                Case emPaperSizeDef.EM_PPS_A1
                    _iPaperSize_X = 594
                    _iPaperSize_Y = 841
                Case emPaperSizeDef.EM_PPS_A2
                    _iPaperSize_X = 420
                    _iPaperSize_Y = 594
                Case emPaperSizeDef.EM_PPS_A3
                    _iPaperSize_X = 297
                    _iPaperSize_Y = 420
                Case emPaperSizeDef.EM_PPS_A4
                    _iPaperSize_X = 210
                    _iPaperSize_Y = 297
                Case emPaperSizeDef.EM_PPS_A5
                    _iPaperSize_X = 148
                    _iPaperSize_Y = 210
                Case emPaperSizeDef.EM_PPS_A6
                    _iPaperSize_X = 105
                    _iPaperSize_Y = 148
                Case emPaperSizeDef.EM_PPS_A7
                    _iPaperSize_X = 74
                    _iPaperSize_Y = 105

                Case emPaperSizeDef.EM_PPS_A1Y
                    _iPaperSize_X = 841
                    _iPaperSize_Y = 594
                Case emPaperSizeDef.EM_PPS_A2Y
                    _iPaperSize_X = 594
                    _iPaperSize_Y = 420
                Case emPaperSizeDef.EM_PPS_A3Y
                    _iPaperSize_X = 420
                    _iPaperSize_Y = 297
                Case emPaperSizeDef.EM_PPS_A4Y
                    _iPaperSize_X = 297
                    _iPaperSize_Y = 210
                Case emPaperSizeDef.EM_PPS_A5Y
                    _iPaperSize_X = 210
                    _iPaperSize_Y = 148
                Case emPaperSizeDef.EM_PPS_A6Y
                    _iPaperSize_X = 148
                    _iPaperSize_Y = 105
                Case emPaperSizeDef.EM_PPS_A7Y
                    _iPaperSize_X = 105
                    _iPaperSize_Y = 74

                Case Else
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Subtracts the outer plus inner margin from both positions so that the grid corner, not the
    ''' mark origin, sits at the given point. Example: left 10, bottom 15 gives offsets 10 - 4 = 6
    ''' and 15 - 4 = 11.
    ''' </summary>
    Public Sub SetBottomLeft(dBtmPos As Double, dLeftPos As Double)
        Dim dHei As Double
        Dim dWid As Double

        dHei = dHeightOut + dHeightIn
        dWid = dWidthOut + dWidthIn
        _dTomboOffsetX = dLeftPos - dWid
        _dTomboOffsetY = dBtmPos - dHei
    End Sub

    ''' <summary>
    ''' The counts serve only as a guard: if either is 0, the old gap arrays stay. Their lengths are
    ''' never checked against the arrays. The arrays are kept by reference, so later changes by the
    ''' caller show up in the output.
    ''' </summary>
    Public Sub SetDobu(dDX_Arr() As Double, iMX_Cnt As Integer, dDY_Arr() As Double, iMY_Cnt As Integer)
        If iMX_Cnt * iMY_Cnt = 0 Then
            Exit Sub
        End If

        dDobuArrX = dDX_Arr
        dDobuArrY = dDY_Arr
    End Sub

    ''' <summary>
    ''' Returns one closed five-point polyline for a rectangle of lMarkWidth by lMarkHeight whose
    ''' base corner is (dBaseX, dBaseY). The fifth point repeats the first to close the outline.
    ''' </summary>
    Private Function MakeSensorMark(lMarkWidth As Integer, lMarkHeight As Integer, dBaseX As Double, dBaseY As Double) As String
        Dim sRet As String = ""
        Dim lMark_X As Integer
        Dim lMark_Y As Integer
        Dim cMarkValue As Char
        Dim sMks As String
        Dim lstPOINT As New List(Of T_POINT)
        Dim ptTmp As T_POINT

        ptTmp.x = dBaseX
        ptTmp.Y = dBaseY + lMarkHeight
        lstPOINT.Add(ptTmp)

        ptTmp.x = dBaseX
        ptTmp.Y = dBaseY
        lstPOINT.Add(ptTmp)

        ptTmp.x = dBaseX + lMarkWidth
        ptTmp.Y = dBaseY
        lstPOINT.Add(ptTmp)

        ptTmp.x = dBaseX + lMarkWidth
        ptTmp.Y = dBaseY + lMarkHeight
        lstPOINT.Add(ptTmp)

        ptTmp.x = lstPOINT(0).x
        ptTmp.Y = lstPOINT(0).Y
        lstPOINT.Add(ptTmp)

        ' Each block opens with this attribute line, then "PL C AC", one "x,y" line per vertex and
        ' "PLEND".
        sRet = "<AA CL=0,0,0,100>" & vbCrLf
        sRet = sRet & "PL C AC" & vbCrLf
        For lMark_Y = 0 To lstPOINT.Count - 1
            sRet = sRet & lstPOINT(lMark_Y).x & "," & lstPOINT(lMark_Y).Y & vbCrLf
        Next
        sRet = sRet & "PLEND" & vbCrLf

        MakeSensorMark = sRet
    End Function

    ''' <summary>
    ''' Emits one closed rectangle per cell, looping columns outer and rows inner, all under one
    ''' attribute line. A zero count on either axis yields only that attribute line.
    ''' </summary>
    Private Function MakeMenWaku() As String
        Dim sRet As String = ""
        Dim X_Cnt As Integer
        Dim Y_Cnt As Integer
        Dim C_Cnt As Integer
        Dim Z_Cnt As Integer
        Dim cMarkValue As Char
        Dim sMks As String
        Dim lstPOINT As New List(Of T_POINT)
        Dim ptTmp As T_POINT
        Dim iX As Double
        Dim iY As Double

        sRet = "<AA CL=0,0,0,100>" & vbCrLf
        For X_Cnt = 0 To _iX_Count - 1
            For Y_Cnt = 0 To _iY_Count - 1
                lstPOINT.Clear()
                ' A cell's corner is the origin plus margins plus the widths of the cells before
                ' it plus the gaps before it. Example: column 2, width 50, gaps [3,5] gives offset
                ' + 4 + 100 + 8. IIf evaluates both branches, so column 0 still calls mGetDobuSum
                ' with -1 and discards the whole-array sum.
                iX = _dTomboOffsetX + dWidthOut + dWidthIn + IIf(X_Cnt > 0, _dMenSize_X * X_Cnt + mGetDobuSum(dDobuArrX, X_Cnt - 1), 0)
                iY = _dTomboOffsetY + dHeightOut + dWidthIn + IIf(Y_Cnt > 0, _dMenSize_Y * Y_Cnt + mGetDobuSum(dDobuArrY, Y_Cnt - 1), 0)
                ptTmp.x = iX
                ptTmp.Y = iY
                lstPOINT.Add(ptTmp)

                ptTmp.x = iX
                ptTmp.Y = iY + _dMenSize_Y
                lstPOINT.Add(ptTmp)

                ptTmp.x = iX + _dMenSize_X
                ptTmp.Y = iY + _dMenSize_Y
                lstPOINT.Add(ptTmp)

                ptTmp.x = iX + _dMenSize_X
                ptTmp.Y = iY
                lstPOINT.Add(ptTmp)

                ptTmp.x = lstPOINT(0).x
                ptTmp.Y = lstPOINT(0).Y
                lstPOINT.Add(ptTmp)

                sRet = sRet & "PL C " & vbCrLf
                For C_Cnt = 0 To lstPOINT.Count - 1
                    sRet = sRet & lstPOINT(C_Cnt).x & "," & lstPOINT(C_Cnt).Y & vbCrLf
                Next
                sRet = sRet & "PLEND" & vbCrLf
            Next
        Next

        MakeMenWaku = sRet
    End Function

    ''' <summary>
    ''' Rebuilds lstTombo with sixteen corner segments, then two ticks per gap on each opposite
    ''' edge, then a centre segment when an axis has exactly two cells. The result is always True.
    ''' The total extent per axis is 2*(Out+In) + count*size + gap sum. Example: two columns of 50
    ''' with a gap of 6 put the right corner at offset + 114.
    ''' </summary>
    Private Function MakeTomboLine() As Boolean
        Dim ret As Boolean = True
        Dim szs As String = ""
        Dim tPoint As T_2POINT
        Dim X_Cnt As Integer
        Dim Y_Cnt As Integer
        Dim dBaseX As Double
        Dim dBaseY As Double
        Dim X_Dobu As Double
        Dim Y_Dobu As Double

        ' This sums every gap between columns (indices 0 to count - 2). With one column (or row)
        ' there is no gap, so the sum is 0.
        X_Dobu = IIf(_iX_Count > 1, mGetDobuSum(dDobuArrX, _iX_Count - 2), 0)
        Y_Dobu = IIf(_iY_Count > 1, mGetDobuSum(dDobuArrY, _iY_Count - 2), 0)

        lstTombo = New List(Of T_2POINT)

        '左上
        dBaseX = _dTomboOffsetX + 0
        dBaseY = _dTomboOffsetY + 0
        ' Each corner has two segments parallel to each axis. One pair lies on the grid edge lines
        ' (Out+In in) and one pair is shifted In outward (Out in). The other three corners mirror
        ' this with signs flipped.
        tPoint.x1 = dBaseX
        tPoint.y1 = dBaseY + dHeightOut + dHeightIn
        tPoint.x2 = dBaseX + dWidthOut
        tPoint.y2 = tPoint.y1
        lstTombo.Add(tPoint)

        tPoint.x1 = dBaseX
        tPoint.y1 = dBaseY + dHeightOut
        tPoint.x2 = dBaseX + dWidthOut + dWidthIn
        tPoint.y2 = tPoint.y1
        lstTombo.Add(tPoint)

        tPoint.x1 = dBaseX + dWidthOut
        tPoint.y1 = dBaseY + dHeightOut + dHeightIn
        tPoint.x2 = tPoint.x1
        tPoint.y2 = dBaseY
        lstTombo.Add(tPoint)

        tPoint.x1 = dBaseX + dWidthOut + dWidthIn
        tPoint.y1 = dBaseY + dHeightOut
        tPoint.x2 = tPoint.x1
        tPoint.y2 = dBaseY
        lstTombo.Add(tPoint)

        '右上
        dBaseX = _dTomboOffsetX + _dMenSize_X * _iX_Count + X_Dobu + dWidthOut * 2 + dWidthIn * 2
        dBaseY = _dTomboOffsetY + 0
        tPoint.x1 = dBaseX
        tPoint.y1 = dBaseY + dHeightOut + dHeightIn
        tPoint.x2 = dBaseX - dWidthOut
        tPoint.y2 = tPoint.y1
        lstTombo.Add(tPoint)

        tPoint.x1 = dBaseX
        tPoint.y1 = dBaseY + dHeightOut
        tPoint.x2 = dBaseX - dWidthOut - dWidthIn
        tPoint.y2 = tPoint.y1
        lstTombo.Add(tPoint)

        tPoint.x1 = dBaseX - dWidthOut
        tPoint.y1 = dBaseY + dHeightOut + dHeightIn
        tPoint.x2 = tPoint.x1
        tPoint.y2 = dBaseY
        lstTombo.Add(tPoint)

        tPoint.x1 = dBaseX - dWidthOut - dWidthIn
        tPoint.y1 = dBaseY + dHeightOut
        tPoint.x2 = tPoint.x1
        tPoint.y2 = dBaseY
        lstTombo.Add(tPoint)

        '左下
        dBaseX = _dTomboOffsetX + 0
        dBaseY = _dTomboOffsetY + _dMenSize_Y * _iY_Count + Y_Dobu + dHeightOut * 2 + dHeightIn * 2
        tPoint.x1 = dBaseX
        tPoint.y1 = dBaseY - dHeightOut - dHeightIn
        tPoint.x2 = dBaseX + dWidthOut
        tPoint.y2 = tPoint.y1
        lstTombo.Add(tPoint)

        tPoint.x1 = dBaseX
        tPoint.y1 = dBaseY - dHeightOut
        tPoint.x2 = dBaseX + dWidthOut + dWidthIn
        tPoint.y2 = tPoint.y1
        lstTombo.Add(tPoint)

        tPoint.x1 = dBaseX + dWidthOut
        tPoint.y1 = dBaseY - dHeightOut - dHeightIn
        tPoint.x2 = tPoint.x1
        tPoint.y2 = dBaseY
        lstTombo.Add(tPoint)

        tPoint.x1 = dBaseX + dWidthOut + dWidthIn
        tPoint.y1 = dBaseY - dHeightOut
        tPoint.x2 = tPoint.x1
        tPoint.y2 = dBaseY
        lstTombo.Add(tPoint)

        '右下
        dBaseX = _dTomboOffsetX + _dMenSize_X * _iX_Count + X_Dobu + dWidthOut * 2 + dWidthIn * 2
        dBaseY = _dTomboOffsetY + _dMenSize_Y * _iY_Count + Y_Dobu + dHeightOut * 2 + dHeightIn * 2
        tPoint.x1 = dBaseX
        tPoint.y1 = dBaseY - dHeightOut - dHeightIn
        tPoint.x2 = dBaseX - dWidthOut
        tPoint.y2 = tPoint.y1
        lstTombo.Add(tPoint)

        tPoint.x1 = dBaseX
        tPoint.y1 = dBaseY - dHeightOut
        tPoint.x2 = dBaseX - dWidthOut - dWidthIn
        tPoint.y2 = tPoint.y1
        lstTombo.Add(tPoint)

        tPoint.x1 = dBaseX - dWidthOut
        tPoint.y1 = dBaseY - dHeightOut - dHeightIn
        tPoint.x2 = tPoint.x1
        tPoint.y2 = dBaseY
        lstTombo.Add(tPoint)

        tPoint.x1 = dBaseX - dWidthOut - dWidthIn
        tPoint.y1 = dBaseY - dHeightOut
        tPoint.x2 = tPoint.x1
        tPoint.y2 = dBaseY
        lstTombo.Add(tPoint)

        If _iX_Count > 1 Then
            For X_Cnt = 0 To _iX_Count - 2
                'UP
                dBaseX = _dTomboOffsetX + dWidthOut + dWidthIn + _dMenSize_X * (X_Cnt + 1) + IIf(X_Cnt > 0, mGetDobuSum(dDobuArrX, X_Cnt - 1), 0)
                dBaseY = _dTomboOffsetY + 0

                tPoint.x1 = dBaseX
                tPoint.y1 = dBaseY
                tPoint.x2 = tPoint.x1
                tPoint.y2 = dBaseY + dHeightOut
                lstTombo.Add(tPoint)

                tPoint.x1 = dBaseX + dDobuArrX(X_Cnt)
                tPoint.y1 = dBaseY
                tPoint.x2 = tPoint.x1
                tPoint.y2 = dBaseY + dHeightOut
                lstTombo.Add(tPoint)

                'DOWN
                dBaseY = _dTomboOffsetY + dHeightOut + dHeightIn + _dMenSize_Y * _iY_Count + IIf(_iY_Count > 1, mGetDobuSum(dDobuArrY, _iY_Count - 2), 0) + dHeightIn

                tPoint.x1 = dBaseX
                tPoint.y1 = dBaseY
                tPoint.x2 = tPoint.x1
                tPoint.y2 = dBaseY + dHeightOut
                lstTombo.Add(tPoint)

                tPoint.x1 = dBaseX + dDobuArrX(X_Cnt)
                tPoint.y1 = dBaseY
                tPoint.x2 = tPoint.x1
                tPoint.y2 = dBaseY + dHeightOut
                lstTombo.Add(tPoint)
            Next

            ' With exactly two columns there is one gap, so a centre segment is placed in it,
            ' starting C_CenterLine_Length + 2 before the far tick row.
            If _iX_Count = 2 Then
                dBaseX = _dTomboOffsetX + dWidthOut + dWidthIn + _dMenSize_X
                dBaseY = _dTomboOffsetY + dHeightOut + dHeightIn + _dMenSize_Y * _iY_Count + IIf(_iY_Count > 1, mGetDobuSum(dDobuArrY, _iY_Count - 2), 0) + dHeightIn - C_CenterLine_Length - 2

                Call Dobu_CenterLine(lstTombo, dDobuArrX(0), dBaseX, dBaseY, True)
            End If
        End If

        If _iY_Count > 1 Then
            For Y_Cnt = 0 To _iY_Count - 2
                '左
                dBaseY = _dTomboOffsetY + dHeightOut + dHeightIn + _dMenSize_Y * (Y_Cnt + 1) + IIf(Y_Cnt > 0, mGetDobuSum(dDobuArrY, Y_Cnt - 1), 0)
                dBaseX = _dTomboOffsetX + 0

                tPoint.x1 = dBaseX
                tPoint.y1 = dBaseY
                tPoint.x2 = tPoint.x1 + dWidthOut
                tPoint.y2 = dBaseY
                lstTombo.Add(tPoint)

                tPoint.x1 = dBaseX
                tPoint.y1 = dBaseY + dDobuArrY(Y_Cnt)
                tPoint.x2 = tPoint.x1 + dWidthOut
                tPoint.y2 = dBaseY + dDobuArrY(Y_Cnt)
                lstTombo.Add(tPoint)

                '右
                dBaseX = _dTomboOffsetX + dWidthOut + dWidthIn + _dMenSize_X * _iX_Count + IIf(_iX_Count > 1, mGetDobuSum(dDobuArrX, _iX_Count - 2), 0) + dWidthIn

                tPoint.x1 = dBaseX
                tPoint.y1 = dBaseY
                tPoint.x2 = tPoint.x1 + dWidthOut
                tPoint.y2 = dBaseY
                lstTombo.Add(tPoint)

                tPoint.x1 = dBaseX
                tPoint.y1 = dBaseY + dDobuArrY(Y_Cnt)
                tPoint.x2 = tPoint.x1 + dWidthOut
                tPoint.y2 = dBaseY + dDobuArrY(Y_Cnt)
                lstTombo.Add(tPoint)
            Next

            ' Mirror of the two-column case for rows, passing False so that Dobu_CenterLine draws
            ' the horizontal variant.
            If _iY_Count = 2 Then
                dBaseX = _dTomboOffsetX + dWidthOut + dWidthIn + _dMenSize_X * _iX_Count + IIf(_iX_Count > 1, mGetDobuSum(dDobuArrX, _iX_Count - 2), 0) + dWidthIn - C_CenterLine_Length - 2
                dBaseY = _dTomboOffsetY + dHeightOut + dHeightIn + _dMenSize_Y

                Call Dobu_CenterLine(lstTombo, dDobuArrY(0), dBaseX, dBaseY, False)
            End If
        End If

        MakeTomboLine = ret
    End Function

    ''' <summary>
    ''' Adds nothing when the gap is 0 or negative. The offset into the gap is gf_Divide applied to
    ''' the gap after CInt, so fractional gaps are first rounded to a whole number. When the
    ''' CenterLineToTheEnd setting is "1", the segment's start moves back to the origin on that
    ''' axis, stretching it from the outer edge.
    ''' </summary>
    Private Sub Dobu_CenterLine(ByRef lstTombo As List(Of T_2POINT), dDobu As Double, dBaseX As Double, dBaseY As Double, bYoko As Boolean)
        Dim tPoint As T_2POINT

        If dDobu > 0 Then
            If bYoko Then
                tPoint.x1 = dBaseX + gf_Divide(CInt(dDobu), 2)
                tPoint.x2 = tPoint.x1
                tPoint.y1 = dBaseY
                tPoint.y2 = tPoint.y1 + C_CenterLine_Length
                If gf_Config_Get(ConfigKeys.CenterLineToTheEnd) = "1" Then
                    tPoint.y1 = _dTomboOffsetY
                End If
            Else
                tPoint.x1 = dBaseX
                tPoint.x2 = tPoint.x1 + C_CenterLine_Length
                If gf_Config_Get(ConfigKeys.CenterLineToTheEnd) = "1" Then
                    tPoint.x1 = _dTomboOffsetX
                End If
                tPoint.y1 = dBaseY + gf_Divide(CInt(dDobu), 2)
                tPoint.y2 = tPoint.y1
            End If
            lstTombo.Add(tPoint)
        End If
    End Sub

    ''' <summary>
    ''' Sums elements 0 through iMaxIdx inclusive. Any negative index sums the whole array. Example:
    ''' [3,5,7] with iMaxIdx 1 gives 8. An index past the upper bound throws.
    ''' </summary>
    Private Function mGetDobuSum(ByRef dDobuArr() As Double, Optional iMaxIdx As Integer = -1) As Double
        Dim iLoop As Integer
        Dim iUBound As Integer
        Dim dSum As Double

        If iMaxIdx < 0 Then
            iUBound = UBound(dDobuArr, 1)
        Else
            iUBound = iMaxIdx
        End If

        For iLoop = 0 To iUBound
            dSum = dSum + dDobuArr(iLoop)
        Next
        mGetDobuSum = dSum
    End Function

    ''' <summary>
    ''' Returns False without writing when both the argument and _sFileName are empty. Otherwise it
    ''' builds the whole text in memory, hands it to gf_TextFile_Save as a single list element, and
    ''' returns True only if that call does.
    ''' </summary>
    Public Function TomboSave(sFileName As String, iMarkWidth As Integer, iMarkHeight As Integer,
                              iMarkFromLeft As Double, iMarkFromBottom As Double) As Boolean
        Dim bRet As Boolean
        Dim sRet As String
        Dim sAdd As String
        Dim sLine As String
        Dim lstLine As New List(Of String)
        Dim tPoint As T_2POINT
        Dim iCnt As Integer
        Dim iX As Double
        Dim iY As Double

        bRet = False
        If sFileName = "" Then
            If _sFileName = "" Then
                GoTo EXIT_FUNCTION
            Else
                sFileName = _sFileName
            End If
        End If

        sRet = ""

        'Zheader
        sRet = sRet & "<HD PSIZE=" & _iPaperSize_X & "," & _iPaperSize_Y & ">" & vbCrLf
        sRet = sRet & "<LA W=" & _dLineWidth & ">" & vbCrLf

        If _bHasTombo Then
            ' The return value is ignored. The call matters because it refreshes lstTombo from the
            ' current fields just before the segments are written.
            Call MakeTomboLine()
            sAdd = ""
            For iCnt = 0 To lstTombo.Count - 1
                tPoint = lstTombo(iCnt)
                sAdd = sAdd & "L " & tPoint.x1 & "," & tPoint.y1 & " " & tPoint.x2 & "," & tPoint.y2 & vbCrLf
            Next
            sRet = sRet & sAdd
        End If

        If _bSensorMark Then
            '                          + 出力時オフセットX    + 門幅  + 門内側 +門内 + センサーマークの位置
            iX = _dTomboOffsetX + dWidthOut + dWidthIn + iMarkFromLeft

            '                          + 出力時オフセットY    + 門幅  + 門内側 +門内 + センサーマークの位置
            iY = _dTomboOffsetY + dHeightOut + dHeightIn + iMarkFromBottom

            '※ 左下から長さが必要
            sAdd = MakeSensorMark(iMarkWidth, iMarkHeight, iX, iY)
            sRet = sRet & sAdd
        End If

        If _bMenWaku Then
            sAdd = MakeMenWaku()
            sRet = sRet & sAdd
        End If

        lstLine.Add(sRet)
        ' The CharCode configuration value is passed straight through with the text.
        If gf_TextFile_Save(sFileName, lstLine, False, gf_Config_Get(ConfigKeys.CharCode), False) Then
            bRet = True
        End If

        ' Stored even when the write failed, so a later call with an empty name retries the same
        ' path.
        _sFileName = sFileName

EXIT_FUNCTION:
        TomboSave = bRet
    End Function
End Class
