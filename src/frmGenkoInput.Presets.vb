' Fills the form's combo boxes from the tblInyo table for one print side, handles the close and
' clear buttons, passes a held id to gf_Lock_Release when the form closes, and opens a
' file-selection dialog for one of ten image text boxes. Form_Init_Inyo builds one filter per
' combo box by pairing the print side with a field type taken from the project's resources. Both
' the close button, after confirmation, and the FormClosing event route through Form_Close. The
' ten reference buttons share one handler. That handler maps the clicked button's name to its text
' box and starts the dialog in an image folder.
Imports AsysExtendControl
Partial Public Class frmGenkoInput
    Inherits AsysExtendControl.AefBase

	''' <summary>
	''' 刷込情報制御全般
	''' </summary>
	''' <param name="iPrintSide">0:両面、1:表面、2:裏面</param>
	Private Sub Form_Init_Inyo(ByVal iPrintSide As Integer)
		' Every combo box uses this one table name. Only the sType part of each filter differs, so
		' all lists come from one table split by print side and field type.
		Const sTableName As String = "tblInyo"

        ' Each filter joins the print side as plain digits with the sType value wrapped by
        ' Add_SingleQuotes. For iPrintSide = 2, the filter reads lPrintSide=2 and sType= followed
        ' by the quoted resource value. Every call passes Nothing and True as its last two
        ' arguments. Adding a field means adding one more call of this shape with its own resource
        ' name.
        ComboBox_Set(cbComNm, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_KaisyaNm), Nothing, True)
        ComboBox_Set(cbSosikiNm, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_SoshikiNm), Nothing, True)
		ComboBox_Set(cbBusyoNm1, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_BusyoNm1), Nothing, True)
		ComboBox_Set(cbBusyoNm2, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_BusyoNm2), Nothing, True)
		ComboBox_Set(cbBusyoNm3, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_BusyoNm3), Nothing, True)
		ComboBox_Set(cbYakuNm1, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_YakuNm1), Nothing, True)
		ComboBox_Set(cbYakuNm2, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_YakuNm2), Nothing, True)
		ComboBox_Set(cbSikakuNm1, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_ShikakuNm1), Nothing, True)
		ComboBox_Set(cbSikakuNm2, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_ShikakuNm2), Nothing, True)
        ComboBox_Set(cbURL, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_URL), Nothing, True)
        ComboBox_Set(cbEmail1, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Email1), Nothing, True)
        ComboBox_Set(cbEmail2, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Email2), Nothing, True)
        ComboBox_Set(cbEmail3, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Email3), Nothing, True)
        ComboBox_Set(cbPasoID, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_PasoID), Nothing, True)
        ComboBox_Set(cbVoiceMail, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_VoiceMail), Nothing, True)
        ComboBox_Set(cbKeitai1, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Keitai1), Nothing, True)
        ComboBox_Set(cbKeitai2, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Keitai2), Nothing, True)
        ComboBox_Set(cbKeitai3, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Keitai3), Nothing, True)

		' This first block has eleven controls, each with suffix 1 and each paired with the
		' suffix-1 resource at the same position. The blocks with suffix 2 and 3 below repeat this
		' order exactly.
		ComboBox_Set(cbAddressNm1, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_AddressNm1), Nothing, True)
		ComboBox_Set(cbYubin1, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Yubin1), Nothing, True)
		ComboBox_Set(cbAddressA1, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Address1_1), Nothing, True)
		ComboBox_Set(cbAddressB1, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Address1_2), Nothing, True)
		ComboBox_Set(cbAddressC1, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Address1_3), Nothing, True)
		ComboBox_Set(cbTelA1, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_TELFAX1_1), Nothing, True)
		ComboBox_Set(cbTelB1, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_TELFAX1_2), Nothing, True)
        ' cbFax1 is paired with TELFAX1_3, the third of the six TELFAX1 resources. The resource
        ' name, not the control name, decides which rows this control lists.
        ComboBox_Set(cbFax1, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_TELFAX1_3), Nothing, True)
        ComboBox_Set(cbTelFaxD1, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_TELFAX1_4), Nothing, True)
		ComboBox_Set(cbTelFaxE1, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_TELFAX1_5), Nothing, True)
		ComboBox_Set(cbTelFaxF1, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_TELFAX1_6), Nothing, True)

		' This is the second block, with suffix 2; its controls and resources follow the same
		' order as the suffix-1 block.
		ComboBox_Set(cbAddressNm2, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_AddressNm2), Nothing, True)
		ComboBox_Set(cbYubin2, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Yubin2), Nothing, True)
		ComboBox_Set(cbAddressA2, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Address2_1), Nothing, True)
		ComboBox_Set(cbAddressB2, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Address2_2), Nothing, True)
		ComboBox_Set(cbAddressC2, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Address2_3), Nothing, True)
		ComboBox_Set(cbTelA2, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_TELFAX2_1), Nothing, True)
		ComboBox_Set(cbTelB2, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_TELFAX2_2), Nothing, True)
        ComboBox_Set(cbFax2, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_TELFAX2_3), Nothing, True)
        ComboBox_Set(cbTelFaxD2, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_TELFAX2_4), Nothing, True)
		ComboBox_Set(cbTelFaxE2, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_TELFAX2_5), Nothing, True)
		ComboBox_Set(cbTelFaxF2, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_TELFAX2_6), Nothing, True)

		' This is the third block, with suffix 3, in the same order as the blocks above.
		ComboBox_Set(cbAddressNm3, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_AddressNm3), Nothing, True)
		ComboBox_Set(cbYubin3, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Yubin3), Nothing, True)
		ComboBox_Set(cbAddressA3, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Address3_1), Nothing, True)
		ComboBox_Set(cbAddressB3, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Address3_2), Nothing, True)
		ComboBox_Set(cbAddressC3, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Address3_3), Nothing, True)
		ComboBox_Set(cbTelA3, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_TELFAX3_1), Nothing, True)
		ComboBox_Set(cbTelB3, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_TELFAX3_2), Nothing, True)
        ComboBox_Set(cbFax3, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_TELFAX3_3), Nothing, True)
        ComboBox_Set(cbTelFaxD3, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_TELFAX3_4), Nothing, True)
		ComboBox_Set(cbTelFaxE3, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_TELFAX3_5), Nothing, True)
		ComboBox_Set(cbTelFaxF3, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_TELFAX3_6), Nothing, True)

		'自由項目
		ComboBox_Set(cbFree1, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Free1), Nothing, True)
		' Free2 through Free10 continue the numbered pattern started by Free1. Each control is
		' paired with the resource of the same number.
		ComboBox_Set(cbFree2, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Free2), Nothing, True)
		ComboBox_Set(cbFree3, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Free3), Nothing, True)
		ComboBox_Set(cbFree4, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Free4), Nothing, True)
		ComboBox_Set(cbFree5, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Free5), Nothing, True)
		ComboBox_Set(cbFree6, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Free6), Nothing, True)
		ComboBox_Set(cbFree7, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Free7), Nothing, True)
		ComboBox_Set(cbFree8, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Free8), Nothing, True)
		ComboBox_Set(cbFree9, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Free9), Nothing, True)
		ComboBox_Set(cbFree10, sTableName, "lPrintSide=" & iPrintSide & " and sType=" & mdSearchString.Add_SingleQuotes(My.Resources.Column_Name_Free10), Nothing, True)
	End Sub

	''' <summary>
	''' Form_Close runs here and then again from the FormClosing handler that Me.Close raises. With
	''' a nonzero _lMoskmID, gf_Lock_Release receives the same id on both calls unless _lMoskmID
	''' changes in between.
	''' </summary>
	Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
		' Only an OK result closes the form. Any other result leaves it open, and Form_Close is
		' not called on this path.
		If ShowMessage("C", My.Resources.Msg_C_GenkoInput_Close, "") = Windows.Forms.DialogResult.OK Then
			Form_Close()
			Me.Close()
		End If
	End Sub

	''' <summary>
	''' This handler runs on every close path, including the window's own close box and Me.Close
	''' from btnClose_Click. So Form_Close is reached even when the confirmation in btnClose_Click
	''' is skipped. e.Cancel is never set here, so this handler never stops the close.
	''' </summary>
	Private Sub frmGenkoInput_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Form_Close()
	End Sub

	''' <summary>
	''' フォームが閉じられるとき
	''' </summary>
	Private Sub Form_Close()

		' A zero id is skipped, so gf_Lock_Release is only called with a nonzero value.
		If _lMoskmID <> 0 Then gf_Lock_Release(_lMoskmID)

	End Sub

	Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
		' Clearing goes straight to SetFormControlInitValue, with no confirmation step like the
		' close button's.
		SetFormControlInitValue()
	End Sub


	''' <summary>
	''' One handler serves all ten reference buttons. Button N writes its result into txtImageN.
	''' </summary>
	Private Sub btnFile_Click(sender As System.Object, e As System.EventArgs) Handles btnReference10.Click, btnReference9.Click, btnReference8.Click, btnReference7.Click, btnReference6.Click, btnReference5.Click, btnReference4.Click, btnReference3.Click, btnReference2.Click, btnReference1.Click
		' The initial txtImage1 is the fallback. A sender whose Name matches none of the cases
		' leaves the target at txtImage1.
		Dim TargetCtrl As AecTextBox = txtImage1
		Dim Folder As String

		' DirectCast requires sender to be an AecButton or a derived type; otherwise it throws
		' InvalidCastException. Matching uses the Name string, so renaming a button without
		' updating its Case string silently routes that button to txtImage1.
		Select Case DirectCast(sender, AsysExtendControl.AecButton).Name
			Case "btnReference1"
				TargetCtrl = txtImage1
			Case "btnReference2"
				TargetCtrl = txtImage2
			Case "btnReference3"
				TargetCtrl = txtImage3
			Case "btnReference4"
				TargetCtrl = txtImage4
			Case "btnReference5"
				TargetCtrl = txtImage5
			Case "btnReference6"
				TargetCtrl = txtImage6
			Case "btnReference7"
				TargetCtrl = txtImage7
			Case "btnReference8"
				TargetCtrl = txtImage8
			Case "btnReference9"
				TargetCtrl = txtImage9
			Case "btnReference10"
				TargetCtrl = txtImage10
		End Select

        ' The text "image\" is appended directly to the gf_FileFolder_Get result for the
        ' "BCPInstallPath" key. The returned path must therefore end in a separator; for example,
        ' C:\App\ becomes C:\App\image\.
        Folder = gf_FileFolder_Get("BCPInstallPath", False) & "image\"

        ' Folder goes to GetInitFolderFromConfig with the key "Image" before the dialog opens.
        ' Whatever Folder holds after that call is the start folder the dialog receives.
        GetInitFolderFromConfig(Folder, "Image")
		' The dialog receives the chosen text box, the literal 1 and the folder, so the result is
		' tied to the text box that matches the clicked button.
		gf_Dialog_FileSelect(TargetCtrl, 1, Folder)
	End Sub

End Class
