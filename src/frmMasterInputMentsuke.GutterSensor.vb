' Handles the sensor-mark and Dobu settings on the imposition master form, the back-side
' imposition controls, and the drawing of a sensor-mark bitmap. The four step buttons share one
' handler that moves all seven Tate or all seven Yoko boxes by one together. Choosing a mark
' template fills the mark size boxes and those fourteen boxes from a comma-separated entry in
' _dicSensorMark. The back-side controls appear only when the UraPrintRotate config value is "1".
' UraMen_LayoutChange needs cbMentsuke to have a selection and _cMentsuke to hold the saved row
' before it is called.
Imports System.Management
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Drawing.Drawing2D

Partial Public Class frmMasterInputMentsuke
    Inherits AsysExtendControl.AefBase

#Region "宣言"

#End Region

#Region "動作"


    ''' <summary>
    ''' 台紙寸法と面付け寸法
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>

    Private Sub btnDobuValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDobuYokoDown.Click, btnDobuYokoUp.Click, btnDobuTateDown.Click, btnDobuTateUp.Click
        ' One scratch value, reused for each box in turn.
        Dim iNakedo As Integer

        ' The button is chosen by its Name string, so renaming a button sends it to Case Else and
        ' the click does nothing. A sender that is not an AecButton throws InvalidCastException.
        Select Case DirectCast(sender, AsysExtendControl.AecButton).Name

            Case "btnDobuTateUp"


                ' Val reads the leading number and gives 0 for empty or non-numeric text. The
                ' Double result is rounded into the Integer, so "2.6" becomes 3 and one click
                ' shows 4.
                iNakedo = Val(txtDobuTate1.Text)
                ' The test comes before the increment, so a box at 100 still goes to 101. Each box
                ' is checked on its own, so boxes that started at different values keep their
                ' differences.
                If iNakedo <= 100 Then
                    iNakedo += 1
                    txtDobuTate1.Text = iNakedo
                End If
                iNakedo = Val(txtDobuTate2.Text)
                If iNakedo <= 100 Then
                    iNakedo += 1
                    txtDobuTate2.Text = iNakedo
                End If
                iNakedo = Val(txtDobuTate3.Text)
                If iNakedo <= 100 Then
                    iNakedo += 1
                    txtDobuTate3.Text = iNakedo
                End If
                iNakedo = Val(txtDobuTate4.Text)
                If iNakedo <= 100 Then
                    iNakedo += 1
                    txtDobuTate4.Text = iNakedo
                End If
                iNakedo = Val(txtDobuTate5.Text)
                If iNakedo <= 100 Then
                    iNakedo += 1
                    txtDobuTate5.Text = iNakedo
                End If
                iNakedo = Val(txtDobuTate6.Text)
                If iNakedo <= 100 Then
                    iNakedo += 1
                    txtDobuTate6.Text = iNakedo
                End If
                iNakedo = Val(txtDobuTate7.Text)
                If iNakedo <= 100 Then
                    iNakedo += 1
                    txtDobuTate7.Text = iNakedo
                End If

            ' The lower bound is 0. A box at 0, a negative value, or non-numeric text is left as
            ' it is, because Val gives 0 or less and the test fails.
            Case "btnDobuTateDown"

                iNakedo = Val(txtDobuTate1.Text)
                If iNakedo > 0 Then
                    iNakedo -= 1
                    txtDobuTate1.Text = iNakedo
                End If
                iNakedo = Val(txtDobuTate2.Text)
                If iNakedo > 0 Then
                    iNakedo -= 1
                    txtDobuTate2.Text = iNakedo
                End If
                iNakedo = Val(txtDobuTate3.Text)
                If iNakedo > 0 Then
                    iNakedo -= 1
                    txtDobuTate3.Text = iNakedo
                End If
                iNakedo = Val(txtDobuTate4.Text)
                If iNakedo > 0 Then
                    iNakedo -= 1
                    txtDobuTate4.Text = iNakedo
                End If
                iNakedo = Val(txtDobuTate5.Text)
                If iNakedo > 0 Then
                    iNakedo -= 1
                    txtDobuTate5.Text = iNakedo
                End If
                iNakedo = Val(txtDobuTate6.Text)
                If iNakedo > 0 Then
                    iNakedo -= 1
                    txtDobuTate6.Text = iNakedo
                End If
                iNakedo = Val(txtDobuTate7.Text)
                If iNakedo > 0 Then
                    iNakedo -= 1
                    txtDobuTate7.Text = iNakedo
                End If
            ' Same rule as btnDobuTateUp, applied to the seven Yoko boxes.
            Case "btnDobuYokoUp"
                iNakedo = Val(txtDobuYoko1.Text)
                If iNakedo <= 100 Then
                    iNakedo += 1
                    txtDobuYoko1.Text = iNakedo
                End If
                iNakedo = Val(txtDobuYoko2.Text)
                If iNakedo <= 100 Then
                    iNakedo += 1
                    txtDobuYoko2.Text = iNakedo
                End If
                iNakedo = Val(txtDobuYoko3.Text)
                If iNakedo <= 100 Then
                    iNakedo += 1
                    txtDobuYoko3.Text = iNakedo
                End If
                iNakedo = Val(txtDobuYoko4.Text)
                If iNakedo <= 100 Then
                    iNakedo += 1
                    txtDobuYoko4.Text = iNakedo
                End If
                iNakedo = Val(txtDobuYoko5.Text)
                If iNakedo <= 100 Then
                    iNakedo += 1
                    txtDobuYoko5.Text = iNakedo
                End If
                iNakedo = Val(txtDobuYoko6.Text)
                If iNakedo <= 100 Then
                    iNakedo += 1
                    txtDobuYoko6.Text = iNakedo
                End If
                iNakedo = Val(txtDobuYoko7.Text)
                If iNakedo <= 100 Then
                    iNakedo += 1
                    txtDobuYoko7.Text = iNakedo
                End If
            ' Same rule as btnDobuTateDown, applied to the seven Yoko boxes.
            Case "btnDobuYokoDown"
                iNakedo = Val(txtDobuYoko1.Text)
                If iNakedo > 0 Then
                    iNakedo -= 1
                    txtDobuYoko1.Text = iNakedo
                End If
                iNakedo = Val(txtDobuYoko2.Text)
                If iNakedo > 0 Then
                    iNakedo -= 1
                    txtDobuYoko2.Text = iNakedo
                End If
                iNakedo = Val(txtDobuYoko3.Text)
                If iNakedo > 0 Then
                    iNakedo -= 1
                    txtDobuYoko3.Text = iNakedo
                End If
                iNakedo = Val(txtDobuYoko4.Text)
                If iNakedo > 0 Then
                    iNakedo -= 1
                    txtDobuYoko4.Text = iNakedo
                End If
                iNakedo = Val(txtDobuYoko5.Text)
                If iNakedo > 0 Then
                    iNakedo -= 1
                    txtDobuYoko5.Text = iNakedo
                End If
                iNakedo = Val(txtDobuYoko6.Text)
                If iNakedo > 0 Then
                    iNakedo -= 1
                    txtDobuYoko6.Text = iNakedo
                End If
                iNakedo = Val(txtDobuYoko7.Text)
                If iNakedo > 0 Then
                    iNakedo -= 1
                    txtDobuYoko7.Text = iNakedo
                End If
            Case Else

        End Select


    End Sub

    ''' <summary>
    ''' センサマーク選択時にテキストボックスに内容を設定する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cbMarkTemplate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMarkTemplate.SelectedIndexChanged
        ' The shown text of the combo is the dictionary key, not the selected index.
        Dim sMark As String = cbMarkTemplate.Text
        Dim sSplitData() As String

        If sMark <> "" Then
            If _dicSensorMark.ContainsKey(sMark) Then
                ' The entry needs at least six comma fields: width, height, left, bottom, then the
                ' Tate and Yoko values. With "10,5,3,2" the four mark boxes are filled, then
                ' sSplitData(4) throws and the error is logged. The fourteen Tate and Yoko boxes
                ' keep their old values.
                sSplitData = _dicSensorMark(sMark).ToString.Split(","c)
                Try
                    '幅/高さ/横/下
                    txtMarkWidth.Text = sSplitData(0)
                    txtMarkHeight.Text = sSplitData(1)
                    txtMarkLeft.Text = sSplitData(2)
                    txtMarkBottom.Text = sSplitData(3)

                    ' An empty fifth field leaves the Tate boxes as they are instead of blanking
                    ' them.
                    If Not sSplitData(4) = "" Then
                        txtDobuTate1.Text = sSplitData(4)
                        txtDobuTate2.Text = sSplitData(4)
                        txtDobuTate3.Text = sSplitData(4)
                        txtDobuTate4.Text = sSplitData(4)
                        txtDobuTate5.Text = sSplitData(4)
                        txtDobuTate6.Text = sSplitData(4)
                        txtDobuTate7.Text = sSplitData(4)
                    End If
                    If Not sSplitData(5) = "" Then
                        txtDobuYoko1.Text = sSplitData(5)
                        txtDobuYoko2.Text = sSplitData(5)
                        txtDobuYoko3.Text = sSplitData(5)
                        txtDobuYoko4.Text = sSplitData(5)
                        txtDobuYoko5.Text = sSplitData(5)
                        txtDobuYoko6.Text = sSplitData(5)
                        txtDobuYoko7.Text = sSplitData(5)
                    End If

                Catch ex As Exception
                    ' The exception is only logged. Boxes already set before the failure stay set.
                    clsLog.Err(ex.Message, Nothing)
                    clsLog.Err("Err.Number：" & Err.Number, Nothing)
                End Try
            End If
        End If

    End Sub
#End Region

#Region "メソッド"
    ''' <summary>
    ''' 表裏対応のレイアウト
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UraMen_Layout()
        '表裏両面の組み付けそして回転角度
        '現状　　　なし：0
        '　　　　　表裏なし：1

        If gf_Config_Get(ConfigKeys.UraPrintRotate) <> "1" Then
            ' Any value other than "1", including an empty one, keeps the back-side controls
            ' hidden and the form at its designed height.
            Exit Sub
        End If
        gbUraMentsuke.Visible = True
        cbUraMentsuke.Visible = True 'マスター追加
        cbUraRotateAngle.Visible = True 'マスター追加
        ' Makes the form taller so the back-side group shows.
        Me.Height = 714

    End Sub

    Private Sub UraMen_LayoutChange()
        If gf_Config_Get(ConfigKeys.UraPrintRotate) <> "1" Then
            Exit Sub
        End If
        Dim iCount As Long
        Dim cMentsuke As New clsDataTable("MENTSUKE", Nothing)
        ' Picks imposition rows whose ID starts with the selected key, and that includes the key's
        ' own row. For key "A01" the filter is "sMentsukeID like 'A01%'". Single quotes are
        ' doubled, so O'K becomes O''K and stays inside the literal.
        Dim dt As DataTable = cMentsuke.DBSelect("sMentsukeID like '" & Replace(CStr(CType(cbMentsuke.SelectedItem, Object).key), "'", "''") & "%'", "", Nothing, 0, False)
        'コンボボックスにデータをセット
        cbUraMentsuke.DataSource = Nothing   '変更を反映するよう一旦クリア
        ' Items can only be cleared after the DataSource has been detached on the line above.
        cbUraMentsuke.Items.Clear()
        cbUraMentsuke.DisplayMember = "Key"
        cbUraMentsuke.ValueMember = "Value"
        iCount = -1
        Dim dic As New Dictionary(Of String, String)
        ' A placeholder entry with an empty value comes first, so no back-side imposition can be
        ' chosen.
        dic("------------------------------") = ""
        For iCount = 0 To dt.Rows.Count - 1
            ' The dictionary is keyed by name. Two rows with the same name leave one entry holding
            ' the later row's ID.
            dic(dt.Rows(iCount).Item("sMentsukeName")) = dt.Rows(iCount).Item("sMentsukeID")
        Next
        'コンボボックスにデータをセット
        cbUraMentsuke.DataSource = New BindingSource(dic, Nothing)

        '回転角度は、固定値なので、
        'コンボボックスにデータをセット
        cbUraRotateAngle.DataSource = Nothing   '変更を反映するよう一旦クリア
        cbUraRotateAngle.Items.Clear()
        cbUraRotateAngle.DisplayMember = "Key"
        cbUraRotateAngle.ValueMember = "Value"
        ' The angle list is fixed and does not come from the database.
        Dim dicRote As New Dictionary(Of String, Integer)
        dicRote("0°") = 0
        dicRote("90°") = 90
        dicRote("180°") = 180
        dicRote("270°") = 270
        'コンボボックスにデータをセット
        cbUraRotateAngle.DataSource = New BindingSource(dicRote, Nothing)

        Dim sUraMentsukeID As String = ""
        ' The saved back-side ID and angle are read from row 0 of _cMentsuke.
        sUraMentsukeID = _cMentsuke.GetValue("sUraMentsukeID", 0)
        Dim lUraRotateAngle As Long = 0
        lUraRotateAngle = Val(_cMentsuke.GetValue("lUraAngle", 0))
        ' An empty saved ID skips the search and leaves the selection the binding gives. A saved
        ' ID that is not in the list does the same.
        If sUraMentsukeID <> "" Then
            For iCount = 0 To cbUraMentsuke.Items.Count - 1
                ' Items are KeyValuePair entries, so .value is resolved late-bound and compared
                ' with the saved ID.
                If cbUraMentsuke.Items(iCount).value = sUraMentsukeID Then
                    cbUraMentsuke.SelectedIndex = iCount
                    Exit For
                End If
            Next
        End If
        ' A saved angle of 0, or text that Val reads as 0, skips the search. For 180 the loop
        ' finds the "180°" item and selects it.
        If lUraRotateAngle > 0 Then
            For iCount = 0 To cbUraRotateAngle.Items.Count - 1
                If cbUraRotateAngle.Items(iCount).value = lUraRotateAngle Then
                    cbUraRotateAngle.SelectedIndex = iCount
                    Exit For
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Draws a black sensor rectangle centred on a white margin and saves it as a TIFF. Sizes are
    ''' in millimetres and are turned into pixels with the given dpi.
    ''' </summary>
    Private Sub MakeSensorMarkImage(ByVal sSensorMarkName As String, ByVal iSensorHeight As Integer, ByVal iSensorWidth As Integer, ByVal dSensorHeightMargin As Double, ByVal dSensorWidthMargin As Double, ByVal xdpi As Integer, ByVal ydpi As Integer)

        ' Converts mm to pixels as mm × dpi / 25.4. Height 10 mm with a 2 mm margin at 300 dpi
        ' gives 14 × 300 / 25.4 = 165.35, rounded to 165.
        Dim height As Integer = (iSensorHeight + dSensorHeightMargin * 2) * ydpi / 25.4
        Dim width As Integer = (iSensorWidth + dSensorWidthMargin * 2) * xdpi / 25.4

        Dim iObjWidth As Integer = iSensorHeight * ydpi / 25.4
        Dim iObjHeight As Integer = iSensorWidth * xdpi / 25.4
        ' Centres the rectangle. Width 20 mm with a 1 mm margin at 300 dpi gives width 260 and
        ' iObjHeight 236, so iLeft is 12.
        Dim iLeft As Integer = (width - iObjHeight) / 2
        Dim iTop As Integer = (height - iObjWidth) / 2

        ' A width or height of zero or less makes the Bitmap constructor throw.
        Dim img As New Bitmap(width, height)
        ' Stores the dpi in the image, so the saved file prints at the millimetre size it was
        ' built from.
        img.SetResolution(xdpi, ydpi)

        Dim g As Graphics = Graphics.FromImage(img)

        ' VisibleClipBounds covers the whole new bitmap, so every pixel starts white.
        g.FillRectangle(Brushes.White, g.VisibleClipBounds)

        g.FillRectangle(Brushes.Black, iLeft, iTop, iObjHeight, iObjWidth)

        ' The Graphics is disposed before the save, so the drawing is finished when the file is
        ' written.
        g.Dispose()

        ' TIFF形式で保存する（JPEGでもBMPでも同じ方法で保存できる）
        Try
            ' Writes to the given path and replaces any existing file there. A failed save still
            ' runs the Finally block, and the exception goes to the caller.
            img.Save(sSensorMarkName, Imaging.ImageFormat.Tiff)
        Finally
            ' The bitmap holds a GDI+ handle, so it is released as soon as the save ends.
            img.Dispose()
        End Try

    End Sub

#End Region

End Class
