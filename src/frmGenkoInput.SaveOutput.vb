' Event handlers for a business-card manuscript entry form: they fill the external-character text
' boxes, react to the classification and ruby-type combos, and save, preview or output the
' manuscript. The save path runs from btnSave_Click to SaveProc, which calls SaveDisplayValue to
' load the current side's control values into _dicInputValue. It then flattens both sides into a
' two-dictionary list for validation and gf_MSD_REGIST. Preview and output first run the same save
' in preview mode, then open a preview form or frmOutput. _dicInputValue(0) and (1) hold the front
' and back values, and both the save and preview paths read them.
Imports System.Drawing.Imaging
Imports DGVPrinterHelper
Imports ClosedXML.Excel

Imports BizCardPro.clsCommon
Imports BizCardPro.clsLogger
Imports BizCardPro.mdCommon
Imports BizCardPro.mdControlCommon
Imports BizCardPro.mdMaskCommon
Imports BizCardPro.mdMessage
Imports BizCardPro.mdType
Imports ZendaroExtendControl


Partial Public Class frmGenkoInput
  Inherits AefBase

#Region "外字Comboboxの変更時処理"
  Private Sub cbGaiji_SelectedIndexChanged(sender As Object, e As EventArgs) _
  Handles _
    cbGaiji1.SelectedIndexChanged, cbGaiji2.SelectedIndexChanged, cbGaiji3.SelectedIndexChanged, cbGaiji4.SelectedIndexChanged, cbGaiji5.SelectedIndexChanged,
    cbGaiji6.SelectedIndexChanged, cbGaiji7.SelectedIndexChanged, cbGaiji8.SelectedIndexChanged, cbGaiji9.SelectedIndexChanged, cbGaiji10.SelectedIndexChanged

    Dim iNo As Integer
    Dim cbGaiji As New AecComboBox
    Dim numGaiji As NumericUpDown = Nothing
    Dim picGaiji As AecPictureBox = Nothing
    Dim txtGaiji As New AecTextBox
    Dim sControlName As String

    ' The combo number comes from its name. For example, "cbGaiji10" becomes "10" and Val gives
    ' 10, which selects the matching set of controls through GetGaijiControl.
    sControlName = CType(sender, AecComboBox).Name
    sControlName = sControlName.Replace("cbGaiji", "")
    iNo = Val(sControlName)
    Call GetGaijiControl(iNo, cbGaiji, numGaiji, picGaiji, txtGaiji)

    ' The column name chosen in the combo decides which form field's current text is copied into
    ' this set's text box. Any unlisted choice, including no selection, clears the box.
    Select Case cbGaiji.Text
      Case My.Resources.Column_Name_KaisyaNm
        txtGaiji.Text = cbComNm.Text
      Case My.Resources.Column_Name_SoshikiNm
        txtGaiji.Text = cbSosikiNm.Text
      Case My.Resources.Column_Name_BusyoNm1
        txtGaiji.Text = cbBusyoNm1.Text
      Case My.Resources.Column_Name_BusyoNm2
        txtGaiji.Text = cbBusyoNm2.Text
      Case My.Resources.Column_Name_BusyoNm3
        txtGaiji.Text = cbBusyoNm3.Text
      Case My.Resources.Column_Name_YakuNm1
        txtGaiji.Text = cbYakuNm1.Text
      Case My.Resources.Column_Name_YakuNm2
        txtGaiji.Text = cbYakuNm2.Text
      Case My.Resources.Column_Name_ShikakuNm1
        txtGaiji.Text = cbSikakuNm1.Text
      Case My.Resources.Column_Name_ShikakuNm2
        txtGaiji.Text = cbSikakuNm2.Text
      Case My.Resources.Column_Name_NameSei
        txtGaiji.Text = txtNameSei.Text
      Case My.Resources.Column_Name_NameMei
        txtGaiji.Text = txtNameMei.Text
      Case My.Resources.Column_Name_AddressNm1
        txtGaiji.Text = cbAddressNm1.Text
      Case My.Resources.Column_Name_Address1_1
        txtGaiji.Text = cbAddressA1.Text
      Case My.Resources.Column_Name_Address1_2
        txtGaiji.Text = cbAddressB1.Text
      Case My.Resources.Column_Name_Address1_3
        txtGaiji.Text = cbAddressC1.Text
      Case My.Resources.Column_Name_AddressNm2
        txtGaiji.Text = cbAddressNm2.Text
      Case My.Resources.Column_Name_Address2_1
        txtGaiji.Text = cbAddressA2.Text
      Case My.Resources.Column_Name_Address2_2
        txtGaiji.Text = cbAddressB2.Text
      Case My.Resources.Column_Name_Address2_3
        txtGaiji.Text = cbAddressC2.Text
      Case My.Resources.Column_Name_AddressNm3
        txtGaiji.Text = cbAddressNm3.Text
      Case My.Resources.Column_Name_Address3_1
        txtGaiji.Text = cbAddressA3.Text
      Case My.Resources.Column_Name_Address3_2
        txtGaiji.Text = cbAddressB3.Text
      Case My.Resources.Column_Name_Address3_3
        txtGaiji.Text = cbAddressC3.Text
      Case My.Resources.Column_Name_Free1
        txtGaiji.Text = cbFree1.Text
      Case My.Resources.Column_Name_Free2
        txtGaiji.Text = cbFree2.Text
      Case My.Resources.Column_Name_Free3
        txtGaiji.Text = cbFree3.Text
      Case My.Resources.Column_Name_Free4
        txtGaiji.Text = cbFree4.Text
      Case My.Resources.Column_Name_Free5
        txtGaiji.Text = cbFree5.Text
      Case My.Resources.Column_Name_Free6
        txtGaiji.Text = cbFree6.Text
      Case My.Resources.Column_Name_Free7
        txtGaiji.Text = cbFree7.Text
      Case My.Resources.Column_Name_Free8
        txtGaiji.Text = cbFree8.Text
      Case My.Resources.Column_Name_Free9
        txtGaiji.Text = cbFree9.Text
      Case My.Resources.Column_Name_Free10
        txtGaiji.Text = cbFree10.Text
      Case Else
        txtGaiji.Text = ""
    End Select
  End Sub
#End Region

#Region "分類1 SelectedIndexChanged"
  Private Sub cbBunrui1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBunrui1.SelectedIndexChanged
    ' The side argument is 0 when rbOmote is checked and 1 otherwise. The same mapping is used
    ' throughout this form.
    Call ComboBox_Bunrui1_Selected(cbBunrui1, cbBunrui2, cbPattern, IIf(rbOmote.Checked, 0, 1), False)
  End Sub
#End Region

#Region "分類2 SelectedIndexChanged"
  Private Sub cbBunrui2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBunrui2.SelectedIndexChanged
    Call ComboBox_Bunrui2_Selected(cbBunrui1, cbBunrui2, cbPattern, IIf(rbOmote.Checked, 0, 1), False)
  End Sub
#End Region

#Region "受注日/発送日 Click"
  Private Sub txtDate_Click(sender As Object, e As EventArgs) Handles txtOrderDate.Click, txtHasoDate.Click
    Select Case CType(sender, AecTextBox).Name
      Case "txtOrderDate"
        Call gs_Calender_DateSet(txtOrderDate)
      Case "txtHasoDate"
        Call gs_Calender_DateSet(txtHasoDate)
    End Select
  End Sub
#End Region

#Region "デザインボタンクリック"
  Private Sub btnDTFEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click

    Dim dt As New clsDataTable("tblPattern", Nothing)
    Dim sWhere As String
    Dim sFilePath As String
    Dim sBunrui1 As String
    Dim sBunrui2 As String

    sBunrui1 = cbBunrui1.GetSelectedItem_KVP_Key()
    sBunrui2 = cbBunrui2.GetSelectedItem_KVP_Key()

    ' The check runs before any lookup, because a key of "" or "0" means no first classification
    ' was picked.
    If sBunrui1 = "" Or sBunrui1 = "0" Then
      Call ShowMessage("E", My.Resources.Msg_E_Bunrui1_NotSelect, "")
      Exit Sub
    End If

    ' Without a chosen pattern nothing is opened. Otherwise the pattern row is matched on both its
    ' ID and print side, and the first row's sFileName goes to the editor with both classification
    ' keys converted by Val.
    If cbPattern.Text <> "" Then
      sWhere = "lID=" & cbPattern.GetSelectedItem_KVP_Key & " and lPrintSide=" & IIf(rbOmote.Checked, "0", "1")
      Call dt.DBSelect(sWhere, "", Nothing, 0, False)
      sFilePath = dt.GetValue("sFileName", 0)

      Call gf_Pattern_Edit(sFilePath, Val(sBunrui1), Val(sBunrui2), IIf(rbOmote.Checked, 0, 1))
    End If
  End Sub
#End Region

#Region "ルビタイプ変更"
  Private Sub cbRubiType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbRubiType.SelectedIndexChanged
    ' Both panels are hidden and the width box is disabled first, so each ruby type re-enables
    ' only what it uses. An unmatched type leaves all three off.
    pnRubiNormal.Visible = False
    pnRubiMono.Visible = False
    txtRubiWidth.Enabled = False

    Select Case cbRubiType.Text
      Case My.Resources.Column_RubiType_Normal
        pnRubiNormal.Visible = True
      Case My.Resources.Column_RubiType_Mono
        pnRubiMono.Visible = True
        ' The mono panel is moved to the normal panel's position so it takes that panel's place on
        ' screen.
        pnRubiMono.Top = pnRubiNormal.Top
      Case My.Resources.Column_RubiType_Center
        pnRubiNormal.Visible = True
        ' Only the Center and EachCenter types enable the width, which pf_Rubi_GetRubiString
        ' passes into the format prefix.
        txtRubiWidth.Enabled = True
      Case My.Resources.Column_RubiType_EachCenter
        pnRubiNormal.Visible = True
        txtRubiWidth.Enabled = True
      Case My.Resources.Column_RubiType_EachTop
        pnRubiNormal.Visible = True
    End Select
  End Sub
#End Region

#Region "保存ボタンクリック"
  Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click, tsmiSaveOtherData.Click

    Dim bSaveNew As Boolean
    Dim sMsg As String = ""

    If Me.ExistInputErrorAllControl(sMsg) = True Then
      '必須入力チェック
      Call mdMessage.ShowMessage("E", My.Resources.Msg_E_Message, sMsg)
      Exit Sub
    End If

    '*** 新規登録
    bSaveNew = False
    ' Only the button counts as a plain save. The menu item leaves bSaveNew False and goes through
    ' the reset block below.
    If TypeOf sender Is AecButton Then bSaveNew = True

    If bSaveNew = False Then
      '新規保存の場合に限り
      txtDataNo.Text = ""
      If _dicInputValue(0).ContainsKey("dLastPrintDate") Then _dicInputValue(0).Item("dLastPrintDate") = "1980-01-01"

      '発注書発行 0:特に何もしない
      If mdCommon.gf_Config_Get(ConfigKeys.Norrarix_OrderSheet) = "1" Then
        ' The order-sheet flag is reset only when the Norrarix_OrderSheet setting is "1" and side
        ' 0 already has the key.
        If _dicInputValue(0).ContainsKey("iOrderSheetPrint") Then _dicInputValue(0).Item("iOrderSheetPrint") = 0
      End If
    End If

    clsLog.info("保存処理 START")

    Me.Cursor = Cursors.WaitCursor
    ' Non-preview mode makes SaveProc show its own messages and write the new ID into txtDataNo.
    ' On failure the cursor is restored before leaving.
    If SaveProc(False) = False Then
      clsLog.info("保存失敗")
      Me.Cursor = Cursors.Default
      Exit Sub
    End If

    _bSave = True

    Me.Cursor = Cursors.Default
    clsLog.info("保存処理 E N D")

    '新規登録だった場合
    If bSaveNew = True Then _cControlEnable.CheckControlEnable(True)

    ' Input colors are refreshed from the layout of the current pattern on the side currently
    ' selected.
    Call Form_Init_InputColumnChangeColor(gf_GetLof_fromPatternCombo(cbPattern, IIf(rbOmote.Checked, 0, 1)), IIf(rbOmote.Checked, 0, 1))
  End Sub
#End Region

#Region "保存処理"
  Private Sub SaveDisplayValue(iSide As Integer)

    Dim dicInput As Dictionary(Of String, String)
    Dim sKey As String

    ' Every control value is written into the given side's dictionary, followed by the surname
    ' ruby, given-name ruby and external-character strings built from the current controls.
    dicInput = Me.GetFormControlValue

    '原稿入力値を保持
    For Each sKey In dicInput.Keys
      Call gf_Dictionary_Add(_dicInputValue(iSide), sKey, dicInput.Item(sKey))
    Next

    '原稿印刷用のルビ情報
    Call gf_Dictionary_Add(_dicInputValue(iSide), "sRubiSei", pf_Rubi_GetRubiString(True)) '姓
    Call gf_Dictionary_Add(_dicInputValue(iSide), "sRubiMei", pf_Rubi_GetRubiString(False)) '名

    Call gf_Dictionary_Add(_dicInputValue(iSide), "sGenkoGaiji", pf_Gaiji_GetGaijiString())

    '表裏の共通項目を設定
    Dim dt As New clsDataTable("tblMoskm", Nothing)
    Dim iSideB As Integer
    iSideB = 0
    ' iSideB is the opposite side: 1 for side 0, and 0 for any other value.
    If iSide = 0 Then iSideB = 1

    Dim lstColumn As List(Of String)
    lstColumn = dt.GetColumns()

    ' Each tblMoskm column present on this side is copied to the other side. Dictionary's Item
    ' setter adds missing keys, so shared fields end up equal on both sides.
    For iColCnt As Integer = 0 To lstColumn.Count - 1
      If _dicInputValue(iSide).ContainsKey(lstColumn(iColCnt)) Then
        _dicInputValue(iSideB).Item(lstColumn(iColCnt)) = _dicInputValue(iSide).Item(lstColumn(iColCnt))
      End If
    Next
  End Sub

  Private Function pf_Rubi_GetRubiString(Optional bRubiSei As Boolean = True) As String

    Dim lstMono As New List(Of String)
    Dim sRubi As String

    ' The ten mono boxes map to character positions 0 to 9 across surname and given name together.
    lstMono.Add(txtRubiMono1.Text)
    lstMono.Add(txtRubiMono2.Text)
    lstMono.Add(txtRubiMono3.Text)
    lstMono.Add(txtRubiMono4.Text)
    lstMono.Add(txtRubiMono5.Text)
    lstMono.Add(txtRubiMono6.Text)
    lstMono.Add(txtRubiMono7.Text)
    lstMono.Add(txtRubiMono8.Text)
    lstMono.Add(txtRubiMono9.Text)
    lstMono.Add(txtRubiMono10.Text)

    Dim sName As String
    Dim sName_Sei As String
    Dim sName_Mei As String
    Dim sRubiWidth As String

    sName = ""
    sRubiWidth = txtRubiWidth.Text
    If bRubiSei = True Then
      '原稿印刷用の姓のルビ情報を取得
      sName = txtRubiSei.Text
      sName_Sei = txtNameSei.Text
      sName_Mei = txtNameMei.Text
    Else
      '原稿印刷用の名のルビ情報を取得
      sName = txtRubiMei.Text
      sName_Sei = txtNameSei.Text
      sName_Mei = txtNameMei.Text
    End If

    ' Normal returns the raw ruby text, Mono builds per-character ruby, and the remaining types
    ' prefix the format string, with width, to the raw text.
    Select Case cbRubiType.Text
      Case My.Resources.Column_RubiType_Normal
        sRubi = sName
      Case My.Resources.Column_RubiType_Mono

        Dim lNameStart As Integer
        Dim lNameEnd As Integer
        ' Lengths are counted in text elements, so a surrogate pair or combining sequence uses one
        ' box. For example, with a 2-element surname and 2-element given name, the surname uses
        ' boxes 0–1 and the given name boxes 2–3.
        If bRubiSei = True Then
          lNameStart = 0 '姓の始まりは常に0
          Dim siSei As New System.Globalization.StringInfo(sName_Sei)
          lNameEnd = siSei.LengthInTextElements - 1
        Else
          Dim siSei As New System.Globalization.StringInfo(sName_Sei)
          Dim siMei As New System.Globalization.StringInfo(sName_Mei)
          lNameStart = siSei.LengthInTextElements
          lNameEnd = siSei.LengthInTextElements + siMei.LengthInTextElements - 1
        End If

        ' The end is capped at index 9 to stay inside the ten boxes. If the surname has 10 or more
        ' elements, the given name's start is past 9, so the loop doesn't run and only the prefix
        ' is returned.
        If lNameEnd >= 10 Then lNameEnd = 9

        sRubi = ""
        For i As Integer = lNameStart To lNameEnd
          ' Entries are joined with commas. An entry that itself contains a comma is wrapped in
          ' pipes, so "a,b" becomes "|a,b|".
          If i <> lNameStart Then sRubi = sRubi & ","
          '”,”ルビがあった場合
          If lstMono.Item(i).Contains(",") Then
            sRubi = sRubi & "|" & lstMono.Item(i) & "|"
          Else
            sRubi = sRubi & lstMono.Item(i)
          End If
        Next
        sRubi = lf_Rubi_GetFormatString(cbRubiType.Text, "") & sRubi

      Case Else
        '他の場合は幅を指定した書式
        sRubi = lf_Rubi_GetFormatString(cbRubiType.Text, sRubiWidth) & sName
    End Select

    Return sRubi
  End Function

  Private Function SaveProc(ByVal bPreview As Boolean) As Boolean

    SaveProc = False

    '原稿・金額一覧へ登録する処理
    'gf_MSD_REGISTに渡すデータの生成

    Dim lstAllData As List(Of Dictionary(Of Integer, String))
    Dim dicData As Dictionary(Of Integer, String)
    Dim dicDBCol As Dictionary(Of Integer, String)

    lstAllData = New List(Of Dictionary(Of Integer, String))
    dicData = New Dictionary(Of Integer, String)
    dicDBCol = New Dictionary(Of Integer, String)

    ' The side currently shown, 1 when rbUra is checked, is captured before both dictionaries are
    ' read.
    Call SaveDisplayValue(IIf(rbUra.Checked, 1, 0))

    Dim lMoskmID As Long
    Dim iSide As Integer

    iSide = 0
    ' lPrintSide is 1 only when rbRyomen is checked and is stored on side 0.
    If rbRyomen.Checked Then iSide = 1
    If _dicInputValue(0) IsNot Nothing Then
      Call gf_Dictionary_Add(_dicInputValue(0), "lPrintSide", iSide)
      '最終発行日は常に初期化
      If gf_Config_Get(ConfigKeys.LastPrintDateClear) = "1" Then
        Call gf_Dictionary_Add(_dicInputValue(0), "dLastPrintDate", "1980-01-01")
      End If
    End If

    For i1 As Integer = 0 To 1
      If _dicInputValue(i1).ContainsKey("lMoskmNum") Then
        ' A missing-value or zero lMoskmNum on either side is forced to "1".
        If _dicInputValue(i1).Item("lMoskmNum") = "0" Or _dicInputValue(i1).Item("lMoskmNum") = "" Then
          _dicInputValue(i1).Item("lMoskmNum") = "1"
        End If
      End If
    Next

    Dim iCol As Integer
    iCol = 0
    ' Both sides are flattened under one running index, side 0 first. With 3 keys on side 0 and 2
    ' on side 1, indices 0–4 are used. dicData gets the column name from gf_Get_DBCol for each key
    ' and side, and dicDBCol gets the value at the same index.
    For i2 As Integer = 0 To 1
      For Each sKey As String In _dicInputValue(i2).Keys
        dicData.Add(iCol, gf_Get_DBCol(sKey, i2))
        dicDBCol.Add(iCol, _dicInputValue(i2).Item(sKey))
        iCol = iCol + 1
      Next
    Next

    lstAllData.Add(dicData)
    lstAllData.Add(dicDBCol)

    Dim lstMsg As New List(Of String)
    ' A True result means validation produced messages in lstMsg. They are shown and the function
    ' returns False.
    If gf_Import_CheckSaveDataValue("", lstAllData, lstMsg, False, False, True) = True Then

      Call mdMessage.ShowMessage(My.Resources.Msg_E_Message, lstMsg)
      Exit Function
    End If

    ' lMoskmID is shown in txtDataNo only on a non-preview save. In preview mode both success and
    ' failure stay silent apart from the log.
    If gf_MSD_REGIST(lstAllData, lMoskmID, bPreview, False, False, True) = True Then
      clsLog.info("保存処理　成功")
      SaveProc = True
      If bPreview = False Then
        Call ShowMessage("I", My.Resources.Msg_I_Save_Success, "")
        txtDataNo.Text = lMoskmID
      End If

    Else
      clsLog.info("保存処理　失敗")
      If bPreview = False Then
        Call ShowMessage("E", My.Resources.Msg_E_Save_Fail, "")
      End If
    End If
  End Function

  Private Sub btnPreviewOutput_Click(sender As Object, e As EventArgs) Handles btnPreview.Click, btnOutput.Click

    ' Any sender not named btnPreview is treated as the output button.
    If CType(sender, AecButton).Name = "btnPreview" Then
      Call PreviewOutputProc(0)
    Else
      Call PreviewOutputProc(1)
    End If
    ' The pattern handler is rerun after the preview or output to refresh the pattern-dependent
    ' state.
    Call cbPattern_SelectedIndexChanged(sender, e)
  End Sub

  Private Sub PreviewOutputProc(ByVal iType As Integer)

    Dim sDataNo As String
    Dim lstDataNo As New List(Of String)
    Dim sMsg As String
    sMsg = ""
    If Me.ExistInputErrorAllControl(sMsg) = True Then
      '必須入力チェック
      Call mdMessage.ShowMessage("E", My.Resources.Msg_E_Message, sMsg)
      Exit Sub
    End If

    'まず登録処理を行う

    If SaveProc(True) = False Then Exit Sub
    ' After a preview-mode save, the process stops if no pattern file is found for ID 0.
    If gf_Pattern_FileGet_FromMoskmID(0, -1) = "" Then Exit Sub
    sDataNo = txtDataNo.Text

    '登録処理が正常に実行された場合（sDataNoが入力されている場合）
    '印刷プレビューを表示

    If sDataNo = "" Then sDataNo = "0"
    If iType = 0 Then

      lstDataNo.Add(sDataNo)

      Dim frmPreview As frmPreviewBase
      ' The JPG preview takes precedence over WebView2 when both settings are "1". Acrobat is used
      ' when neither is set.
      If gf_Config_Get(ConfigKeys.PreviewPDFToJPG) = "1" Then
        frmPreview = New frmPreviewJPG(fDummy, False, True)
      ElseIf gf_Config_Get(ConfigKeys.PreviewWebView2) = "1" Then
        frmPreview = New frmPreviewWebView2(fDummy, False, True)
      Else
        frmPreview = New frmPreviewAcrobat(fDummy, False, True)
      End If

      frmPreview._lstID = lstDataNo
      frmPreview._iIndex = 0
      frmPreview.Owner = Me
      ' The preview opens modeless with this form as owner, holding the single data number at
      ' index 0.
      frmPreview.Show()

    Else
      '帳票出力
      Dim dtPrint As New clsDataTable("MSD", Nothing)
      ' The print table is the MSD selection with lMoskmID=0. frmOutput is shown modally and its
      ' Print result is kept in _bPrint before Using disposes it.
      Call dtPrint.DBSelect("lMoskmID=0", "", Nothing, 0, False)

      Using f As New frmOutput(fDummy, dtPrint, "", False, sDataNo)
        f.ShowDialog()
        _bPrint = f.Print
      End Using
    End If
  End Sub

  Public Sub PreviewProc2(ByRef fPreview As Form)
    ' The given form is closed before a fresh preview is opened from the current input.
    fPreview.Close()
    Call PreviewOutputProc(0)
  End Sub
#End Region

#Region "マスタメニュー"
  Private Sub マスタ設定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles マスタ設定ToolStripMenuItem.Click

    ' The master list opens modally and is disposed explicitly once closed.
    Dim frm As New frmMasterList
    frm.ShowDialog()
    frm.Dispose()
  End Sub
#End Region
End Class
