' Form partial that arranges and fills the block layout inputs. Form_Init_Dobu takes an imposition
' code and a bTate flag, writes the Yoko and Tate counts into txtMenYoko and txtMenTate, and shows
' only as many txtDobuYoko and txtDobuTate boxes and up/down buttons as that grid uses.
' mSetDisplayBlockValue copies the values held in Me.mcBlock into the size, count, Dobu, start
' position, tombo and mark controls. The two combo handlers pass their selection to the shared
' SelectSizeChange routine, each with its own dictionary and target width and height boxes.
' Visibility and values are set separately, so a caller that needs both runs both methods.
Partial Public Class frmMasterInputMentsuke
    Inherits AsysExtendControl.AefBase

    ''' <summary>
    ''' 　フォーム初期設定　面付処理
    ''' </summary>
    Private Sub Form_Init_Dobu(sMentsukeNum As String, bTate As Boolean)
        '全表示
        btnDobuTateUp.Visible = True
        btnDobuTateDown.Visible = True
        btnDobuYokoUp.Visible = True
        btnDobuYokoDown.Visible = True
        ' In most Cases the number of visible Dobu boxes on an axis is that axis's count minus
        ' one, from box 1 upward. For example, "12" with bTate gives Yoko 4 and Tate 3, which
        ' shows txtDobuYoko1 to 3 and txtDobuTate1 to 2. Every box from 1 to 7 gets an explicit
        ' True or False in each Case, so nothing from an earlier call stays visible.
        Select Case sMentsukeNum
            ' A one-by-one grid needs no Dobu value on either axis, so every Dobu box and all four
            ' buttons are hidden.
            Case "NON", "ONE"
                txtMenYoko.Text = "1"
                txtMenTate.Text = "1"
                txtDobuYoko1.Visible = False
                txtDobuTate1.Visible = False
                txtDobuYoko2.Visible = False
                txtDobuTate2.Visible = False
                txtDobuYoko3.Visible = False
                txtDobuTate3.Visible = False
                txtDobuYoko4.Visible = False
                txtDobuTate4.Visible = False
                txtDobuYoko5.Visible = False
                txtDobuTate5.Visible = False
                txtDobuYoko6.Visible = False
                txtDobuTate6.Visible = False
                txtDobuYoko7.Visible = False
                txtDobuTate7.Visible = False
                btnDobuTateUp.Visible = False
                btnDobuTateDown.Visible = False
                btnDobuYokoUp.Visible = False
                btnDobuYokoDown.Visible = False
            Case "02"
                ' bTate decides which axis gets 2. The axis left at 1 has no Dobu box, and its
                ' up/down button pair is hidden as well.
                If bTate Then
                    txtMenYoko.Text = "1"
                    txtMenTate.Text = "2"
                    txtDobuYoko1.Visible = False
                    txtDobuTate1.Visible = True
                    btnDobuYokoUp.Visible = False
                    btnDobuYokoDown.Visible = False
                Else
                    txtMenYoko.Text = "2"
                    txtMenTate.Text = "1"
                    txtDobuYoko1.Visible = True
                    txtDobuTate1.Visible = False
                    btnDobuTateUp.Visible = False
                    btnDobuTateDown.Visible = False
                End If
                txtDobuYoko2.Visible = False
                txtDobuTate2.Visible = False
                txtDobuYoko3.Visible = False
                txtDobuTate3.Visible = False
                txtDobuYoko4.Visible = False
                txtDobuTate4.Visible = False
                txtDobuYoko5.Visible = False
                txtDobuTate5.Visible = False
                txtDobuYoko6.Visible = False
                txtDobuTate6.Visible = False
                txtDobuYoko7.Visible = False
                txtDobuTate7.Visible = False
            ' Both counts are 2, so bTate changes nothing here and exactly one box per axis is
            ' shown.
            Case "04"
                txtMenYoko.Text = "2"
                txtMenTate.Text = "2"
                txtDobuYoko1.Visible = True
                txtDobuTate1.Visible = True
                txtDobuYoko2.Visible = False
                txtDobuTate2.Visible = False
                txtDobuYoko3.Visible = False
                txtDobuTate3.Visible = False
                txtDobuYoko4.Visible = False
                txtDobuTate4.Visible = False
                txtDobuYoko5.Visible = False
                txtDobuTate5.Visible = False
                txtDobuYoko6.Visible = False
                txtDobuTate6.Visible = False
                txtDobuYoko7.Visible = False
                txtDobuTate7.Visible = False
            ' Six as 3 by 2: with bTate the 3 goes to Yoko, which gains txtDobuYoko2. Otherwise
            ' the 3 goes to Tate, which gains txtDobuTate2.
            Case "6A"
                txtDobuYoko1.Visible = True
                txtDobuTate1.Visible = True
                If bTate Then
                    txtMenYoko.Text = "3"
                    txtMenTate.Text = "2"
                    txtDobuYoko2.Visible = True
                    txtDobuTate2.Visible = False
                Else
                    txtMenYoko.Text = "2"
                    txtMenTate.Text = "3"
                    txtDobuYoko2.Visible = False
                    txtDobuTate2.Visible = True
                End If
                txtDobuYoko3.Visible = False
                txtDobuTate3.Visible = False
                txtDobuYoko4.Visible = False
                txtDobuTate4.Visible = False
                txtDobuYoko5.Visible = False
                txtDobuTate5.Visible = False
                txtDobuYoko6.Visible = False
                txtDobuTate6.Visible = False
                txtDobuYoko7.Visible = False
                txtDobuTate7.Visible = False
            ' Eight as 4 by 2: the axis given 4 shows three boxes and the other shows one.
            Case "8A"
                txtDobuYoko1.Visible = True
                txtDobuTate1.Visible = True
                If bTate Then
                    txtMenYoko.Text = "4"
                    txtMenTate.Text = "2"
                    txtDobuYoko2.Visible = True
                    txtDobuTate2.Visible = False
                    txtDobuYoko3.Visible = True
                    txtDobuTate3.Visible = False
                Else
                    txtMenYoko.Text = "2"
                    txtMenTate.Text = "4"
                    txtDobuYoko2.Visible = False
                    txtDobuTate2.Visible = True
                    txtDobuYoko3.Visible = False
                    txtDobuTate3.Visible = True
                End If
                txtDobuYoko4.Visible = False
                txtDobuTate4.Visible = False
                txtDobuYoko5.Visible = False
                txtDobuTate5.Visible = False
                txtDobuYoko6.Visible = False
                txtDobuTate6.Visible = False
                txtDobuYoko7.Visible = False
                txtDobuTate7.Visible = False
            ' Ten as 5 by 2: the axis given 5 shows boxes 1 to 4 and the other shows only box 1.
            Case "A4"
                txtDobuYoko1.Visible = True
                txtDobuTate1.Visible = True
                If bTate Then
                    txtMenYoko.Text = "5"
                    txtMenTate.Text = "2"
                    txtDobuYoko2.Visible = True
                    txtDobuTate2.Visible = False
                    txtDobuYoko3.Visible = True
                    txtDobuTate3.Visible = False
                    txtDobuYoko4.Visible = True
                    txtDobuTate4.Visible = False
                Else
                    txtMenYoko.Text = "2"
                    txtMenTate.Text = "5"
                    txtDobuYoko2.Visible = False
                    txtDobuTate2.Visible = True
                    txtDobuYoko3.Visible = False
                    txtDobuTate3.Visible = True
                    txtDobuYoko4.Visible = False
                    txtDobuTate4.Visible = True
                End If
                txtDobuYoko5.Visible = False
                txtDobuTate5.Visible = False
                txtDobuYoko6.Visible = False
                txtDobuTate6.Visible = False
                txtDobuYoko7.Visible = False
                txtDobuTate7.Visible = False
            ' Twelve as 4 by 3: box 2 is visible on both axes in either orientation, so only box 3
            ' depends on bTate.
            Case "12"
                txtDobuYoko1.Visible = True
                txtDobuTate1.Visible = True
                txtDobuYoko2.Visible = True
                txtDobuTate2.Visible = True
                If bTate Then
                    txtMenYoko.Text = "4"
                    txtMenTate.Text = "3"
                    txtDobuYoko3.Visible = True
                    txtDobuTate3.Visible = False
                Else
                    txtMenYoko.Text = "3"
                    txtMenTate.Text = "4"
                    txtDobuYoko3.Visible = False
                    txtDobuTate3.Visible = True
                End If
                txtDobuYoko4.Visible = False
                txtDobuTate4.Visible = False
                txtDobuYoko5.Visible = False
                txtDobuTate5.Visible = False
                txtDobuYoko6.Visible = False
                txtDobuTate6.Visible = False
                txtDobuYoko7.Visible = False
                txtDobuTate7.Visible = False
            ' Fifteen as 5 by 3: boxes 1 and 2 are shared, and boxes 3 and 4 belong to whichever
            ' axis is given 5.
            Case "15"
                txtDobuYoko1.Visible = True
                txtDobuTate1.Visible = True
                txtDobuYoko2.Visible = True
                txtDobuTate2.Visible = True
                If bTate Then
                    txtMenYoko.Text = "5"
                    txtMenTate.Text = "3"
                    txtDobuYoko3.Visible = True
                    txtDobuTate3.Visible = False
                    txtDobuYoko4.Visible = True
                    txtDobuTate4.Visible = False
                Else
                    txtMenYoko.Text = "3"
                    txtMenTate.Text = "5"
                    txtDobuYoko3.Visible = False
                    txtDobuTate3.Visible = True
                    txtDobuYoko4.Visible = False
                    txtDobuTate4.Visible = True
                End If
                txtDobuYoko5.Visible = False
                txtDobuTate5.Visible = False
                txtDobuYoko6.Visible = False
                txtDobuTate6.Visible = False
                txtDobuYoko7.Visible = False
                txtDobuTate7.Visible = False
            ' Square 4 by 4, so bTate has no effect and boxes 1 to 3 are shown on both axes.
            Case "16"
                txtMenYoko.Text = "4"
                txtMenTate.Text = "4"
                txtDobuYoko1.Visible = True
                txtDobuTate1.Visible = True
                txtDobuYoko2.Visible = True
                txtDobuTate2.Visible = True
                txtDobuYoko3.Visible = True
                txtDobuTate3.Visible = True
                txtDobuYoko4.Visible = False
                txtDobuTate4.Visible = False
                txtDobuYoko5.Visible = False
                txtDobuTate5.Visible = False
                txtDobuYoko6.Visible = False
                txtDobuTate6.Visible = False
                txtDobuYoko7.Visible = False
                txtDobuTate7.Visible = False
            ' Twenty as 5 by 4: boxes 1 to 3 are shared, and box 4 appears only on the axis given
            ' 5.
            Case "20"
                txtDobuYoko1.Visible = True
                txtDobuTate1.Visible = True
                txtDobuYoko2.Visible = True
                txtDobuTate2.Visible = True
                txtDobuYoko3.Visible = True
                txtDobuTate3.Visible = True
                If bTate Then
                    txtMenYoko.Text = "5"
                    txtMenTate.Text = "4"
                    txtDobuYoko4.Visible = True
                    txtDobuTate4.Visible = False
                Else
                    txtMenYoko.Text = "4"
                    txtMenTate.Text = "5"
                    txtDobuYoko4.Visible = False
                    txtDobuTate4.Visible = True
                End If
                txtDobuYoko5.Visible = False
                txtDobuTate5.Visible = False
                txtDobuYoko6.Visible = False
                txtDobuTate6.Visible = False
                txtDobuYoko7.Visible = False
                txtDobuTate7.Visible = False
            ' Twenty-one as 7 by 3: the axis given 7 uses boxes 1 to 6. Box 7 is not shown on
            ' either axis in either orientation.
            Case "21"
                txtDobuYoko1.Visible = True
                txtDobuTate1.Visible = True
                txtDobuYoko2.Visible = True
                txtDobuTate2.Visible = True
                If bTate Then
                    txtMenYoko.Text = "7"
                    txtMenTate.Text = "3"
                    txtDobuYoko3.Visible = True
                    txtDobuTate3.Visible = False
                    txtDobuYoko4.Visible = True
                    txtDobuTate4.Visible = False
                    txtDobuYoko5.Visible = True
                    txtDobuTate5.Visible = False
                    txtDobuYoko6.Visible = True
                    txtDobuTate6.Visible = False
                Else
                    txtMenYoko.Text = "3"
                    txtMenTate.Text = "7"
                    txtDobuYoko3.Visible = False
                    txtDobuTate3.Visible = True
                    txtDobuYoko4.Visible = False
                    txtDobuTate4.Visible = True
                    txtDobuYoko5.Visible = False
                    txtDobuTate5.Visible = True
                    txtDobuYoko6.Visible = False
                    txtDobuTate6.Visible = True
                End If
                txtDobuYoko7.Visible = False
                txtDobuTate7.Visible = False
            ' Seventy as 10 by 7. Unlike the other Cases, only the first Dobu box on each axis is
            ' visible here, whichever way bTate points.
            Case "70"
                txtDobuYoko1.Visible = True
                txtDobuTate1.Visible = True
                If bTate Then
                    txtMenYoko.Text = "10"
                    txtMenTate.Text = "7"
                Else
                    txtMenYoko.Text = "7"
                    txtMenTate.Text = "10"
                End If
                txtDobuYoko2.Visible = False
                txtDobuTate2.Visible = False
                txtDobuYoko3.Visible = False
                txtDobuTate3.Visible = False
                txtDobuYoko4.Visible = False
                txtDobuTate4.Visible = False
                txtDobuYoko5.Visible = False
                txtDobuTate5.Visible = False
                txtDobuYoko6.Visible = False
                txtDobuTate6.Visible = False
                txtDobuYoko7.Visible = False
                txtDobuTate7.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' 　面付ブロック情報を画面に表示
    ''' </summary>
    Private Function mSetDisplayBlockValue() As Boolean
        ' bResult is only set to True at the end. An exception outside the two Try blocks, for
        ' example a Nothing mcBlock, leaves the function without a return value.
        Dim bResult As Boolean = False
        Dim mcw As clsMentsukeBlock = Me.mcBlock
        ' The orientation text is chosen from the Tanmen size alone. Equal X and Y falls to the
        ' Tate text, so a square Tanmen such as 100 by 100 shows Tate.
        If mcw._iTanmenSize_X > mcw._iTanmenSize_Y Then
            Me.cbLotate.Text = My.Resources.Column_Lotate_Yoko
        Else
            Me.cbLotate.Text = My.Resources.Column_Lotate_Tate
        End If
        ' Numeric fields are assigned straight to Text, which depends on implicit conversion to
        ' string.
        Me.txtPaperSizeWidth.Text = mcw._iPaperSize_X
        Me.txtPaperSizeHeight.Text = mcw._iPaperSize_Y
        Me.txtPrintSizeWidth.Text = mcw._iTanmenSize_X
        Me.txtPrintSizeHeight.Text = mcw._iTanmenSize_Y

        Me.txtMenYoko.Text = mcw._iTanmen_XNum
        Me.txtMenTate.Text = mcw._iTanmen_YNum
        Dim iCount As Integer
        Try
            ' When _sDobuX is empty the Yoko Dobu boxes are not touched, so they keep whatever
            ' text they already had.
            If mcw._sDobuX <> "" Then
                ' The comma-separated list fills boxes in order, up to seven. With "3,3" only
                ' boxes 1 and 2 change, boxes 3 to 7 keep their old text, and any values after the
                ' seventh are ignored.
                Dim ArrayData = Split(mcw._sDobuX, ",")
                iCount = ArrayData.Count
                If iCount >= 1 Then Me.txtDobuYoko1.Text = ArrayData(0)
                If iCount >= 2 Then Me.txtDobuYoko2.Text = ArrayData(1)
                If iCount >= 3 Then Me.txtDobuYoko3.Text = ArrayData(2)
                If iCount >= 4 Then Me.txtDobuYoko4.Text = ArrayData(3)
                If iCount >= 5 Then Me.txtDobuYoko5.Text = ArrayData(4)
                If iCount >= 6 Then Me.txtDobuYoko6.Text = ArrayData(5)
                If iCount >= 7 Then Me.txtDobuYoko7.Text = ArrayData(6)
            End If
        Catch ex As Exception
            clsLog.Err(ex.Message)
            clsLog.Err("Err.Number：" & Err.Number)
        End Try

        ' The Tate list uses its own Try block, so a problem loading the Yoko values cannot stop
        ' the Tate values, and the reverse.
        Try
            ' Same rules as the Yoko list: an empty string leaves the boxes unchanged, and up to
            ' seven values are written from box 1 upward.
            If mcw._sDobuY <> "" Then
                Dim ArrayData = Split(mcw._sDobuY, ",")
                iCount = ArrayData.Count
                If iCount >= 1 Then Me.txtDobuTate1.Text = ArrayData(0)
                If iCount >= 2 Then Me.txtDobuTate2.Text = ArrayData(1)
                If iCount >= 3 Then Me.txtDobuTate3.Text = ArrayData(2)
                If iCount >= 4 Then Me.txtDobuTate4.Text = ArrayData(3)
                If iCount >= 5 Then Me.txtDobuTate5.Text = ArrayData(4)
                If iCount >= 6 Then Me.txtDobuTate6.Text = ArrayData(5)
                If iCount >= 7 Then Me.txtDobuTate7.Text = ArrayData(6)
            End If
        Catch ex As Exception
            clsLog.Err(ex.Message)
            clsLog.Err("Err.Number：" & Err.Number)
        End Try

        ' Both start values begin at zero and are displayed after GetBottomLeft returns. Whatever
        ' that call leaves in them is what the two start boxes show.
        Dim dStartFromBottom As Double = 0  ' 1-5 下から開始
        Dim dStartFromLeft As Double = 0    ' 1-5 左から開始
        mcw.GetBottomLeft(dStartFromBottom, dStartFromLeft)

        Me.txtPrintStartBottom.Text = dStartFromBottom
        Me.txtPrintStartLeft.Text = dStartFromLeft

        ' Tombo is shown as on whenever any file name is stored. Only an empty string selects the
        ' off button.
        If mcw._sTomboFile = "" Then
            Me.rbTonboOff.Checked = True
        Else
            Me.rbTonboOn.Checked = True
        End If

        ' Each radio pair is set by checking one of its two buttons. Because each branch sets a
        ' different member of the pair, the result relies on the buttons being grouped so that the
        ' other one clears.
        If mcw._bHasMark = True Then
            Me.rbMarkOn.Checked = True
        Else
            Me.rbMarkOff.Checked = True
        End If
        ' The mark size and position are copied whichever mark radio was checked, so they are
        ' filled even when marks are off.
        Me.txtMarkWidth.Text = mcw._iMarkWidth                 'EAN横幅
        Me.txtMarkHeight.Text = mcw._iMarkHeight               'EAN縦幅 
        Me.txtMarkLeft.Text = mcw._iMarkFromLeft               'EAN左位置
        Me.txtMarkBottom.Text = mcw._iMarkFromBottom           'EAN上下位置
        ' Only the local alias is cleared. Me.mcBlock still holds the same block afterwards.
        mcw = Nothing
        bResult = True

        Return bResult
    End Function

    ''' <summary>
    ''' Selecting a Tanmen size passes the Tanmen dictionary and the print size width and height
    ''' boxes to the shared SelectSizeChange routine.
    ''' </summary>
    Private Sub cbTanmenSize_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbTanmenSize.SelectedIndexChanged

        Me.SelectSizeChange(cbTanmenSize, _dicTanmenSize, txtPrintSizeWidth, txtPrintSizeHeight)

    End Sub

    ''' <summary>
    ''' Same pattern as the Tanmen handler, using the paper size dictionary and the paper width and
    ''' height boxes.
    ''' </summary>
    Private Sub cbPaperSize_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbPaperSize.SelectedIndexChanged

        Me.SelectSizeChange(cbPaperSize, _dicPaperSize, txtPaperSizeWidth, txtPaperSizeHeight)

    End Sub
End Class
