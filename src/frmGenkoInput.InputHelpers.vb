' Input helpers for the manuscript entry form. Three postal-code panels search the zip table for
' addresses starting with the typed code, list them, and copy a double-clicked candidate into the
' matching first address box. The organisation ID box remembers its value on focus and reloads the
' selection images on leaving only if the value changed. Ten character rows are mapped to their
' controls by number and folded into one string. A shared KeyPress handler blocks the pipe
' character, and the PBS button opens a modal form only when an EPOCH row exists for the current
' ID.
Imports System.IO
Imports AsysExtendControl

Partial Public Class frmGenkoInput
    Inherits AsysExtendControl.AefBase

#Region "郵便番号関連"
    ''' <summary>
    ''' 郵便番号住所候補 ボタンクリック
    ''' </summary>
    Private Sub btnZipCode_Click(sender As Object, e As EventArgs) Handles btnZipCode1.Click, btnZipCode2.Click, btnZipCode3.Click
        Dim lstZipCode As New ListBox
        Dim cbYuubin As New AecComboBox
        Dim sYuuBin As String
        Dim sAdd As String
        Dim aSearch As DataRow()

        ' The sender's name picks which of the three list and postal-code pairs the rest of the
        ' method works on.
        Select Case DirectCast(sender, AecButton).Name
            Case "btnZipCode1"
                lstZipCode = lstZipCode1
                cbYuubin = cbYubin1
            Case "btnZipCode2"
                lstZipCode = lstZipCode2
                cbYuubin = cbYubin2
            Case "btnZipCode3"
                lstZipCode = lstZipCode3
                cbYuubin = cbYubin3
        End Select

        sYuuBin = cbYuubin.Text
        ' Hyphens are removed so "123-45" and "12345" both search as 12345.
        sYuuBin = sYuuBin.Replace("-", "")
        ' An empty code returns before the list is cleared, so the list keeps its earlier
        ' candidates and its current visibility.
        If sYuuBin = "" Then Return

        lstZipCode.Items.Clear()
        ' The list is shown even when nothing matches, in which case it appears empty.
        lstZipCode.Visible = True
        ' The digits plus a trailing % form a LIKE filter on sZip7, so a partial code such as
        ' 12345 matches every row whose sZip7 starts with 12345.
        aSearch = _cZip.TableValue.Select("sZip7 like " & Add_SingleQuotes(sYuuBin & "%"))
        For Each dr As DataRow In aSearch
            ' Each candidate is the three address columns joined with no separator.
            sAdd = dr("sAdd1") & dr("sAdd2") & dr("sAdd3")
            lstZipCode.Items.Add(sAdd)
        Next
        ' Focus moves into the list, so the LostFocus handler hides it once the user leaves
        ' without choosing.
        lstZipCode.Focus()

    End Sub

    ''' <summary>
    ''' 郵便番号住所候補 ダブルクリック
    ''' </summary>
    Private Sub lstZipCode_DoubleClick(sender As Object, e As EventArgs) Handles lstZipCode1.DoubleClick, lstZipCode2.DoubleClick, lstZipCode3.DoubleClick
        Select Case DirectCast(sender, ListBox).Name
            Case "lstZipCode1"
                ' A double-click with no selected item does nothing and leaves the list visible.
                If lstZipCode1.SelectedItem IsNot Nothing Then
                    cbAddressA1.Text = lstZipCode1.SelectedItem.ToString
                    lstZipCode1.Visible = False
                End If
            Case "lstZipCode2"
                If lstZipCode2.SelectedItem IsNot Nothing Then
                    cbAddressA2.Text = lstZipCode2.SelectedItem.ToString
                    lstZipCode2.Visible = False
                End If
            Case "lstZipCode3"
                If lstZipCode3.SelectedItem IsNot Nothing Then
                    cbAddressA3.Text = lstZipCode3.SelectedItem.ToString
                    lstZipCode3.Visible = False
                End If
        End Select
    End Sub

    ''' <summary>
    ''' 郵便番号住所候補 フォーカスがなくなったとき
    ''' </summary>
    Private Sub lstZipCode_LostFocus(sender As Object, e As EventArgs) Handles lstZipCode1.LostFocus, lstZipCode2.LostFocus, lstZipCode3.LostFocus
        Select Case DirectCast(sender, ListBox).Name
            Case "lstZipCode1"
                ' Hiding on focus loss is what closes the candidate list when no choice is made.
                lstZipCode1.Visible = False
            Case "lstZipCode2"
                lstZipCode2.Visible = False
            Case "lstZipCode3"
                lstZipCode3.Visible = False
        End Select
    End Sub

#End Region

#Region "所属ID関連"
    ''' <summary>
    ''' 所属ID フォーカスを得たとき
    ''' </summary>
    Private Sub txtOrgaID_GotFocus(sender As Object, e As EventArgs) Handles txtOrgaID.GotFocus
        ' The snapshot taken here is what the LostFocus handler compares against. Both branches
        ' store the same value that the text box holds.
        If txtOrgaID.Text <> "" Then
            _sBeforeOrgaID = txtOrgaID.Text
        Else
            _sBeforeOrgaID = ""
        End If
    End Sub

    ''' <summary>
    ''' 所属ID フォーカスを離れたとき
    ''' </summary>
    Private Sub txtOrgaID_LostFocus(sender As Object, e As EventArgs) Handles txtOrgaID.LostFocus
        ' An empty ID never triggers a reload. Tabbing through the box without editing it also
        ' does nothing, because the text still equals the snapshot.
        If txtOrgaID.Text <> "" Then
            If txtOrgaID.Text <> _sBeforeOrgaID Then
                ' The first argument is 0 when rbOmote is checked and 1 otherwise. It is passed
                ' along with the new ID.
                Me.Form_Init_SentakuImage(CInt(IIf(rbOmote.Checked, 0, 1)), txtOrgaID.Text)
            End If
        End If
    End Sub

#End Region

#Region "外字"
    ''' <summary>
    ''' 外字用コントロール取得
    ''' </summary>
    Private Sub GetGaijiControl(ByVal iGaijiNo As Integer, ByRef cbGaiji As AecComboBox, ByRef udGaiji As NumericUpDown, ByRef pcGaiji As AecPictureBox, ByRef txtGaiji As AecTextBox)
        ' Numbers outside 1 to 10 match no case, so the ByRef arguments come back unchanged.
        Select Case iGaijiNo
            Case 1
                cbGaiji = cbGaiji1
                udGaiji = udGaijiCharNum1
                pcGaiji = pcGaiji1
                txtGaiji = txtGaijiStr1
            Case 2
                cbGaiji = cbGaiji2
                udGaiji = udGaijiCharNum2
                pcGaiji = pcGaiji2
                txtGaiji = txtGaijiStr2
            Case 3
                cbGaiji = cbGaiji3
                udGaiji = udGaijiCharNum3
                pcGaiji = pcGaiji3
                txtGaiji = txtGaijiStr3
            Case 4
                cbGaiji = cbGaiji4
                udGaiji = udGaijiCharNum4
                pcGaiji = pcGaiji4
                txtGaiji = txtGaijiStr4
            Case 5
                cbGaiji = cbGaiji5
                udGaiji = udGaijiCharNum5
                pcGaiji = pcGaiji5
                txtGaiji = txtGaijiStr5
            Case 6
                cbGaiji = cbGaiji6
                udGaiji = udGaijiCharNum6
                pcGaiji = pcGaiji6
                txtGaiji = txtGaijiStr6
            Case 7
                cbGaiji = cbGaiji7
                udGaiji = udGaijiCharNum7
                pcGaiji = pcGaiji7
                txtGaiji = txtGaijiStr7
            Case 8
                cbGaiji = cbGaiji8
                udGaiji = udGaijiCharNum8
                pcGaiji = pcGaiji8
                txtGaiji = txtGaijiStr8
            Case 9
                cbGaiji = cbGaiji9
                udGaiji = udGaijiCharNum9
                pcGaiji = pcGaiji9
                txtGaiji = txtGaijiStr9
            Case 10
                cbGaiji = cbGaiji10
                udGaiji = udGaijiCharNum10
                pcGaiji = pcGaiji10
                txtGaiji = txtGaijiStr10
        End Select
    End Sub

    ''' <summary>Form項目から「外字文字列」を作成</summary>
    ''' <returns>文字列</returns>
    Private Function pf_Gaiji_GetGaijiString() As String
        Dim sGaijiStr As String = ""
        Dim aGaijiCbo As AecComboBox = Nothing
        Dim aGaijiNum As NumericUpDown = Nothing
        Dim aGaijiImage As AecPictureBox = Nothing

        ' Rows are visited in order from 1 to 10, so row order decides the order of the pieces in
        ' the resulting string.
        For iGaijiCnt As Integer = 1 To 10
            ' The text box argument is passed as Nothing because only the combo, counter and
            ' picture are needed here.
            GetGaijiControl(iGaijiCnt, aGaijiCbo, aGaijiNum, aGaijiImage, Nothing)

            ' A row is included only when its combo has text and its picture has an image
            ' location. Rows missing either are skipped.
            If aGaijiCbo.Text <> "" And aGaijiImage.ImageLocation <> "" Then
                ' The combo's selected key, the counter value and the file name taken from the
                ' picture's tooltip are passed along with the string being built. For example, a
                ' tooltip of C:\img\abc.png contributes abc.
                SetGaijiString(sGaijiStr, aGaijiCbo.GetSelectedItem_KVP_Key, aGaijiNum.Value, IO.Path.GetFileNameWithoutExtension(aGaijiImage.ToolTipText))
            End If
        Next

        Return sGaijiStr
    End Function

    ''' <summary>
    ''' 外字選択コンボボックス情報選択
    ''' </summary>
    Private Sub cbGaiji_Set(ByRef cbCombo As AecComboBox)
        Dim dicGaiji As New Dictionary(Of String, String)

        ' BeginUpdate and EndUpdate bracket the refill so the combo does not redraw for each item
        ' added.
        cbCombo.BeginUpdate()

        ' The combo is filled from the dictionary that gf_GenkoGaiji_ColumnGet returns.
        dicGaiji = gf_GenkoGaiji_ColumnGet()
        cbCombo.SetValue_Dictionary(dicGaiji)

        cbCombo.EndUpdate()
    End Sub

#End Region

    ''' <summary>
    ''' コンボボックスキー押下時
    ''' </summary>
    Private Sub ComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles  _
        txtNameSei.KeyPress, txtNameMei.KeyPress,
        cbSosikiNm.KeyPress, cbBusyoNm1.KeyPress, cbBusyoNm2.KeyPress, cbBusyoNm3.KeyPress, cbYakuNm1.KeyPress, cbYakuNm2.KeyPress, cbSikakuNm1.KeyPress, cbSikakuNm2.KeyPress, cbComNm.KeyPress,
        txtRubiSei.KeyPress, txtRubiMei.KeyPress, txtRubiMono1.KeyPress, txtRubiMono2.KeyPress, txtRubiMono3.KeyPress, txtRubiMono4.KeyPress, txtRubiMono5.KeyPress, txtRubiMono6.KeyPress, txtRubiMono7.KeyPress, txtRubiMono8.KeyPress, txtRubiMono9.KeyPress, txtRubiMono10.KeyPress,
        txtBushoCode.KeyPress,
        cbAddressNm1.KeyPress, cbYubin1.KeyPress, cbAddressA1.KeyPress, cbAddressB1.KeyPress, cbAddressC1.KeyPress,
        cbAddressNm2.KeyPress, cbYubin2.KeyPress, cbAddressA2.KeyPress, cbAddressB2.KeyPress, cbAddressC2.KeyPress,
        cbAddressNm3.KeyPress, cbYubin3.KeyPress, cbAddressA3.KeyPress, cbAddressB3.KeyPress, cbAddressC3.KeyPress,
        cbTelA1.KeyPress, cbTelB1.KeyPress, cbTelFaxD1.KeyPress, cbFax1.KeyPress, cbTelFaxE1.KeyPress, cbTelFaxF1.KeyPress,
        cbTelA2.KeyPress, cbTelB2.KeyPress, cbTelFaxD2.KeyPress, cbFax2.KeyPress, cbTelFaxE2.KeyPress, cbTelFaxF2.KeyPress,
        cbTelA3.KeyPress, cbTelB3.KeyPress, cbTelFaxD3.KeyPress, cbFax3.KeyPress, cbTelFaxE3.KeyPress, cbTelFaxF3.KeyPress,
        cbURL.KeyPress, cbEmail1.KeyPress, cbEmail2.KeyPress, cbEmail3.KeyPress,
        txtBiko.KeyPress,
        cbKeitai1.KeyPress, cbKeitai2.KeyPress, cbKeitai3.KeyPress,
        cbFree1.KeyPress, cbFree2.KeyPress, cbFree3.KeyPress, cbFree4.KeyPress, cbFree5.KeyPress, cbFree6.KeyPress, cbFree7.KeyPress, cbFree8.KeyPress, cbFree9.KeyPress, cbFree10.KeyPress,
        cbVoiceMail.KeyPress, cbPasoID.KeyPress,
        txtSeisakuBiko.KeyPress,
        txtImage1.KeyPress, txtImage2.KeyPress, txtImage3.KeyPress, txtImage4.KeyPress, txtImage5.KeyPress, txtImage6.KeyPress, txtImage7.KeyPress, txtImage8.KeyPress, txtImage9.KeyPress, txtImage10.KeyPress

        '入力不可文字：　|
        If CStr(e.KeyChar) = "|" Then
            ' Marking the key handled stops | from being typed into any of the listed boxes. Every
            ' other key passes through unchanged.
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' PBS呼び出し
    ''' </summary>
    Private Sub btnPBS_Click(sender As Object, e As EventArgs) Handles btnPBS.Click
        Dim tblEPOCH As New clsDataTable("tblEPOCH", Nothing)

        ' An ID of 0 skips everything silently, with no query and no message.
        If (Me._lMoskmID) <> 0 Then
            Dim drPBS As DataRow

            'EPOCH取得
            tblEPOCH.DBSelect("lMoskmID=" & Me._lMoskmID, "", Nothing, 0, False)

            ' Only the first row returned by the lMoskmID query is checked. Its absence alone
            ' decides between the error message and the PBS form.
            drPBS = gf_DataRowTop_Get(tblEPOCH)

            If drPBS Is Nothing Then
                'PBS情報すらない場合はメッセージ後終了
                mdMessage.ShowMessage("E", My.Resources.Msg_E_PBSWebData_NotFound, "")

            Else
                'PBS画面（モーダル）表示
                Using frmPBS As New frmGenkoInput_Unicorn(Me._lMoskmID)
                    ' ShowDialog blocks until the PBS form closes, and the Using block then
                    ' disposes it.
                    frmPBS.ShowDialog()
                End Using
            End If
        End If
    End Sub

End Class
