' Turns the layout inputs of the imposition master form into the block object mcBlock and, when
' trim marks are on, into the tombo object attached to it. mImputCheck checks paper size, piece
' size and sensor-mark fields; it shows an error and focuses the field at the first failure.
' mSetBlockDisplayValue copies the text boxes into mcBlock, joins the gap boxes into comma lists,
' and creates or drops the tombo object to match rbTonboOn. lf_MakeMentsukeName gives a new record
' a name by asking the database for a free serial. SelectSizeChange and rbMark_CheckedChanged keep
' the size boxes and the sensor-mark inputs in step with the user's choices.
Partial Public Class frmMasterInputMentsuke
    Inherits AsysExtendControl.AefBase

#Region "Sub or Function"
    ''' <summary>
    ''' Splits the combo text on spaces and looks up the first token in dicSize, whose value must
    ''' hold "width,height"; for example, "A4" mapped to "210,297" gives width 210 and height 297.
    ''' If the first token is not a key, both boxes are left unchanged.
    ''' </summary>
    Private Sub SelectSizeChange(ByRef cbCombo As AsysExtendControl.AecComboBox, ByRef dicSize As Dictionary(Of String, String),
                                 ByRef txtWidth As AsysExtendControl.AecTextBox, ByRef txtHeight As AsysExtendControl.AecTextBox)

        Dim bufComboText() As String = cbCombo.Text.Split(" ")
        If dicSize.ContainsKey(bufComboText(0)) Then
            Dim bufSize() As String = dicSize.Item(bufComboText(0)).Split(",")
            If bufComboText.Count > 1 Then
                ' A second token equal to the Tate orientation label swaps the pair, so "A4" with
                ' that label would give width 297 and height 210.
                If bufComboText(1) = My.Resources.Column_Lotate_Tate Then
                    Dim sSwap As String = bufSize(0)
                    bufSize(0) = bufSize(1)
                    bufSize(1) = sSwap
                End If
            End If

            txtWidth.Text = bufSize(0)
            txtHeight.Text = bufSize(1)
        End If
    End Sub

    ''' <summary>
    ''' Copies the form into mcBlock; every part after the tombo check reads mcBlock._oTombo, so the
    ''' order of the steps matters.
    ''' </summary>
    Private Sub mSetBlockDisplayValue()

        With mcBlock
            ' A name is generated only for a new record; on update the stored name is kept, and
            ' the "70" checks below read it.
            If _bUpdate = False Then
                ._sName = lf_MakeMentsukeName()
            End If
            ' Offsets start at zero; the tombo offsets are filled in again at the end from the
            ' tombo object.
            ._dOffsetX = 0
            ._dOffsetY = 0
            ._dTomboOffsetX = 0
            ._dTomboOffsetY = 0

            '用紙サイズ
            ._iPaperSize_X = Val(txtPaperSizeWidth.Text)
            ._iPaperSize_Y = Val(txtPaperSizeHeight.Text)
            '単面のサイズ
            ._iTanmenSize_X = Val(txtPrintSizeWidth.Text)
            ._iTanmenSize_Y = Val(txtPrintSizeHeight.Text)

            ._iTanmen_XNum = Val(txtMenYoko.Text)
            ._iTanmen_YNum = Val(txtMenTate.Text)

            '印字開始基準点からのセンサーマーク位置とサイズ
            ._iMarkWidth = Val(txtMarkWidth.Text)
            ._iMarkHeight = Val(txtMarkHeight.Text)
            ._iMarkFromLeft = Val(txtMarkLeft.Text)
            ._iMarkFromBottom = Val(txtMarkBottom.Text)

            '単面印刷の場合のOffset
            '横の空きサイズ
            Dim sDobuX As String
            Dim i As Integer
            ' With N pieces across there are N-1 gaps, taken from boxes 1 to 6 and joined with
            ' commas. For example, XNum 3 gives "Yoko1,Yoko2". A count above 7 still yields only
            ' six entries, and a count of 1 or less gives an empty string.
            If ._iTanmen_XNum > 1 Then
                sDobuX = txtDobuYoko1.Text
                If ._iTanmen_XNum - 2 > 0 Then
                    sDobuX = sDobuX & "," & txtDobuYoko2.Text
                End If
                If ._iTanmen_XNum - 3 > 0 Then
                    sDobuX = sDobuX & "," & txtDobuYoko3.Text
                End If
                If ._iTanmen_XNum - 4 > 0 Then
                    sDobuX = sDobuX & "," & txtDobuYoko4.Text
                End If
                If ._iTanmen_XNum - 5 > 0 Then
                    sDobuX = sDobuX & "," & txtDobuYoko5.Text
                End If
                If ._iTanmen_XNum - 6 > 0 Then
                    sDobuX = sDobuX & "," & txtDobuYoko6.Text
                End If
                ' When the config flag is "1" and the name starts with "70", the list is rebuilt
                ' from box 1 alone, repeated XNum times: XNum 4 gives four copies, one more entry
                ' than the normal path.
                If gf_Config_Get(ConfigKeys.Rennotec_Add70Mentsuke) = "1" Then
                    If (._sName.Substring(0, 2) = "70") Then
                        '特殊印刷[70] 2024/07/08
                        '[70]は４行目が不足するため
                        '３行目スキップを４行目にも行う処理
                        sDobuX = txtDobuYoko1.Text
                        For i = 1 To ._iTanmen_XNum - 1
                            sDobuX = sDobuX & "," & txtDobuYoko1.Text
                        Next
                    End If
                End If
            Else
                sDobuX = ""
            End If

            '縦の空きサイズ
            Dim sDobuY As String
            ' The vertical gap list is built the same way from the Tate boxes and the YNum count,
            ' including the "70" override.
            If ._iTanmen_YNum > 1 Then
                sDobuY = txtDobuTate1.Text
                If ._iTanmen_YNum - 2 > 0 Then
                    sDobuY = sDobuY & "," & txtDobuTate2.Text
                End If
                If ._iTanmen_YNum - 3 > 0 Then
                    sDobuY = sDobuY & "," & txtDobuTate3.Text
                End If
                If ._iTanmen_YNum - 4 > 0 Then
                    sDobuY = sDobuY & "," & txtDobuTate4.Text
                End If
                If ._iTanmen_YNum - 5 > 0 Then
                    sDobuY = sDobuY & "," & txtDobuTate5.Text
                End If
                If ._iTanmen_YNum - 6 > 0 Then
                    sDobuY = sDobuY & "," & txtDobuTate6.Text
                End If

                If gf_Config_Get(ConfigKeys.Rennotec_Add70Mentsuke) = "1" Then
                    If (._sName.Substring(0, 2) = "70") Then
                        '特殊印刷[70] 2024/07/08
                        '[70]は４行目が不足するため
                        '３行目スキップを４行目にも行う処理
                        sDobuY = txtDobuTate1.Text
                        For i = 1 To ._iTanmen_YNum - 1
                            sDobuY = sDobuY & "," & txtDobuTate1.Text
                        Next
                    End If
                End If
            Else
                sDobuY = ""
            End If

            ._sDobuX = sDobuX
            ._sDobuY = sDobuY

            '単面印刷（トンボあり）の場合
            '単面印刷（トンボあり）の場合の設定
            If Me.rbTonboOn.Checked Then
                '使用する場合、トンボファイル名設定
                If ._sTomboFile = "" Then
                    ' The file name is derived from the block name only when none is set yet, so a
                    ' saved name survives edits; a block named "A01" would get "TMB_A01.UTF".
                    ._sTomboFile = "TMB_" & ._sName & ".UTF"  'トンボファイル用
                End If
                ' A new tombo object is created only when switching from off to on, so an existing
                ' one keeps its settings.
                If ._bTomboGen = False Then
                    ._oTombo = New clsMentsukeTombo()
                End If
                ._bTomboGen = True
            Else
                ' Turning trim marks off clears the file name and releases the tombo object, so
                ' later code must not touch _oTombo.
                ._sTomboFile = ""  'トンボファイル用
                If ._bTomboGen = True Then
                    ._oTombo = Nothing
                End If
                ._bTomboGen = False
            End If

            ._bHasMark = Me.rbMarkOn.Checked

            .SetBottomLeft(txtPrintStartBottom.Text, txtPrintStartLeft.Text)

            ' Without trim marks the method stops here, because everything below uses _oTombo.
            If ._bTomboGen = False Then
                Exit Sub
            End If

            '裏面印刷の設定
            If gf_Config_Get(ConfigKeys.UraPrintRotate) = "1" Then
                ' Back-side settings are read only when UraPrintRotate is "1"; the angle goes
                ' through Long.Parse, so the selected value must be numeric text.
                ._sMentsukeUra = cbUraMentsuke.SelectedItem.value
                ._lUraRotateAngle = Long.Parse(cbUraRotateAngle.SelectedItem.value)
            End If
        End With

        ' Dim (6) gives seven gap slots (0 to 6), one for each gap text box.
        Dim dDobuYoko(6) As Double
        Dim dDobuTate(6) As Double
        Dim bExt10 As Boolean = False
        If gf_Config_Get(ConfigKeys.Rennotec_Add70Mentsuke) = "1" Then
            '特殊印刷 2024/07/08　拡張
            'トンボも拡張する必要がある
            Dim sKey As String = Me.cbMentsuke.GetSelectedItem_KVP_Key
            ' This check uses the selected combo key, while the string checks above use the block
            ' name; with key "70" both arrays grow to ten slots.
            If sKey = "70" Then
                bExt10 = True
                ReDim dDobuYoko(9)
                ReDim dDobuTate(9)
                '特殊処理
                '印刷面計算配列も印刷画面計算配列の２倍にする（縦１、横２）なので
                '３等面付となっているため
            End If
        End If

        With mcBlock._oTombo
            ' The tombo name carries the current time, so it changes on every call.
            ._sName = "トンボファイル [" & Format(Now, "yyyy/MM/dd HH:mm:ss") & "]"
            ._dTomboOffsetX = 0
            ._dTomboOffsetY = 0

            ._iPaperSize_X = txtPaperSizeWidth.Text
            ._iPaperSize_Y = txtPaperSizeHeight.Text
            ._dMenSize_X = txtPrintSizeWidth.Text
            ._dMenSize_Y = txtPrintSizeHeight.Text

            ._iX_Count = Val(txtMenYoko.Text)
            ._iY_Count = Val(txtMenTate.Text)

            dDobuYoko(0) = Val(txtDobuYoko1.Text)
            dDobuYoko(1) = Val(txtDobuYoko2.Text)
            dDobuYoko(2) = Val(txtDobuYoko3.Text)
            dDobuYoko(3) = Val(txtDobuYoko4.Text)
            dDobuYoko(4) = Val(txtDobuYoko5.Text)
            dDobuYoko(5) = Val(txtDobuYoko6.Text)
            dDobuYoko(6) = Val(txtDobuYoko7.Text)

            dDobuTate(0) = Val(txtDobuTate1.Text)
            dDobuTate(1) = Val(txtDobuTate2.Text)
            dDobuTate(2) = Val(txtDobuTate3.Text)
            dDobuTate(3) = Val(txtDobuTate4.Text)
            dDobuTate(4) = Val(txtDobuTate5.Text)
            dDobuTate(5) = Val(txtDobuTate6.Text)
            dDobuTate(6) = Val(txtDobuTate7.Text)

            ' In the "70" case all ten slots get the value of gap box 1 for each axis, replacing
            ' the per-box values read above.
            If bExt10 Then
                '特殊印刷 2024/07/08
                'トンボの場合も追加で拡張する
                For iLoop As Integer = 0 To 9
                    dDobuYoko(iLoop) = Val(txtDobuYoko1.Text)
                    dDobuTate(iLoop) = Val(txtDobuTate1.Text)
                Next
            End If
            ' SetDobu receives the gap arrays together with the piece counts across and down.
            .SetDobu(dDobuYoko, ._iX_Count, dDobuTate, ._iY_Count)
            ._bMenWaku = False
            ._bHasTombo = True

            ._bSensorMark = Me.rbMarkOn.Checked
            .SetBottomLeft(txtPrintStartBottom.Text, txtPrintStartLeft.Text)

            '裏面印刷の場合の表折面の基点
            mcBlock._dTomboOffsetX = ._dTomboOffsetX + mcBlock.C_PRINT_OFFSET_X
            mcBlock._dTomboOffsetY = ._dTomboOffsetY + mcBlock.C_PRINT_OFFSET_Y

            ._dTomboOffsetX = 0
            ._dTomboOffsetY = 0
        End With
    End Sub

    '名札名＝種別＋シリアル番号
    Private Function lf_MakeMentsukeName() As String
        ' The name is the type key, then "Yoko" or "Tate", then a two-digit serial. The serial
        ' rises from 01 until the database count for that ID is zero, so "BTate01" already on file
        ' gives "BTate02".
        Dim sMentsukeName As String = ""
        Dim dtData As New clsDataTable("tblMentsuke", Nothing)
        Dim iSerial As Integer = 1
        Dim sWhere As String

        Dim sItemKey As String
        Dim sLotate As String = ""
        sItemKey = cbMentsuke.GetSelectedItem_KVP_Key
        ' Key "NON" is returned unchanged, with no serial and no database lookup.
        If sItemKey <> "NON" Then
            ' An orientation text matching neither label leaves that part empty, so the name
            ' becomes key plus serial.
            Select Case cbLotate.Text
                Case My.Resources.Column_Lotate_Yoko : sLotate = "Yoko"
                Case My.Resources.Column_Lotate_Tate : sLotate = "Tate"
            End Select


            Dim lCount As Long
            Do
                ' The condition is cleared at the start of each pass so it is rebuilt for the
                ' current candidate only.
                sWhere = ""
                sMentsukeName = sItemKey & sLotate & Format(iSerial, "00")
                mdSearchString.SearchString_Txt(sWhere, "sMentsukeID", "=", sMentsukeName, True, False)
                lCount = dtData.DBSelectCount(sWhere)
                ' The serial is incremented even after a free name is found, but the loop then
                ' ends, so sMentsukeName keeps the free value.
                iSerial += 1
            Loop Until lCount = 0
            sItemKey = sMentsukeName
        End If

        lf_MakeMentsukeName = sItemKey
    End Function
#End Region

#Region "Controll Sub"

    ''' <summary>
    ''' Returns False at the first failing field, after showing the message and focusing that field,
    ''' and returns True only if every check passes. Sizes pass through Val, so blank or non-numeric
    ''' text reads as 0 and fails the check for less than 1.
    ''' </summary>
    Private Function mImputCheck() As Boolean
        mImputCheck = False

        Dim iPaperSizeX As Integer = Val(Me.txtPaperSizeWidth.Text)
        Dim iPaperSizeY As Integer = Val(Me.txtPaperSizeHeight.Text)
        Dim iTanmenSizeX As Integer = Val(Me.txtPrintSizeWidth.Text)
        Dim iTanmenSizeY As Integer = Val(Me.txtPrintSizeHeight.Text)

        '用紙サイズ (名刺限界サイズ)
        If iPaperSizeX < 1 Then
            mdMessage.ShowMessage("E", My.Resources.Msg_E_PaperSize_Fail, "")
            Me.txtPaperSizeWidth.Focus()
            Exit Function
        End If
        If iPaperSizeY < 1 Then
            mdMessage.ShowMessage("E", My.Resources.Msg_E_PaperSize_Fail, "")
            Me.txtPaperSizeHeight.Focus()
            Exit Function
        End If

        '単面サイズ (名刺サイズ
        If iTanmenSizeX < 1 Then
            mdMessage.ShowMessage("E", My.Resources.Msg_E_CardSize_Fail, "")
            Me.txtPrintSizeWidth.Focus()
            Exit Function
        End If
        If iTanmenSizeY < 1 Then
            mdMessage.ShowMessage("E", My.Resources.Msg_E_CardSize_Fail, "")
            Me.txtPrintSizeHeight.Focus()
            Exit Function
        End If

        '単面サイズ (名刺サイズ
        Dim iPrintSizeX As Integer
        Dim iPrintSizeY As Integer
        iPrintSizeX = CInt(Val(txtPaperSizeWidth.Text))
        iPrintSizeY = CInt(Val(txtPaperSizeHeight.Text))

        Dim iXY_X As Integer
        Dim iXY_Y As Integer
        iXY_X = CInt(Val(txtMenYoko.Text))   '面付 横
        iXY_Y = CInt(Val(txtMenTate.Text))   '面付 縦


        ' Sensor-mark fields are checked only while the mark option is on. All four must be
        ' non-blank, but only width and height must be positive, so left and bottom may be zero or
        ' negative.
        If Me.rbMarkOn.Checked Then
            If Trim(txtMarkWidth.Text) = "" Then
                mdMessage.ShowMessage("E", My.Resources.Msg_E_SensorMark_Fail, "")
                Me.txtMarkWidth.Focus()
                Exit Function
            End If
            If Trim(txtMarkHeight.Text) = "" Then
                mdMessage.ShowMessage("E", My.Resources.Msg_E_SensorMark_Fail, "")
                Me.txtMarkHeight.Focus()

                Exit Function
            End If
            If Trim(txtMarkLeft.Text) = "" Then
                mdMessage.ShowMessage("E", My.Resources.Msg_E_SensorMark_Fail, "")
                Me.txtMarkLeft.Focus()

                Exit Function
            End If
            If Trim(txtMarkBottom.Text) = "" Then
                mdMessage.ShowMessage("E", My.Resources.Msg_E_SensorMark_Fail, "")
                Me.txtMarkBottom.Focus()
                Exit Function
            End If

            If Val(txtMarkWidth.Text) <= 0 Then
                mdMessage.ShowMessage("E", My.Resources.Msg_E_SensorMark_Fail, "")
                Me.txtMarkWidth.Focus()

                Exit Function
            End If

            If Val(txtMarkHeight.Text) <= 0 Then
                mdMessage.ShowMessage("E", My.Resources.Msg_E_SensorMark_Fail, "")
                Me.txtMarkHeight.Focus()
                Exit Function
            End If

        End If

        mImputCheck = True
    End Function
#End Region

    '▽▽▽▽▽▽▽▽▽▽▽▽▽▽▽▽▽▽▽▽▽▽▽▽▽▽ｖ 2023/06/22 センサーマークチェックボックスが変わったときの処理を追加
#Region "センサーマーク"
    ''' <summary>
    ''' Enables the template combo and the four mark inputs only while rbMarkOn is checked, matching
    ''' the fields that mImputCheck checks.
    ''' </summary>
    Private Sub rbMark_CheckedChanged(sender As Object, e As EventArgs) Handles rbMarkOn.CheckedChanged
        If Me.rbMarkOn.Checked Then
            Me.cbMarkTemplate.Enabled = True
            Me.txtMarkWidth.Enabled = True
            Me.txtMarkHeight.Enabled = True
            Me.txtMarkLeft.Enabled = True
            Me.txtMarkBottom.Enabled = True
        Else
            Me.cbMarkTemplate.Enabled = False
            Me.txtMarkWidth.Enabled = False
            Me.txtMarkHeight.Enabled = False
            Me.txtMarkLeft.Enabled = False
            Me.txtMarkBottom.Enabled = False
        End If
    End Sub
#End Region

End Class
