' Turns the search form's controls into a filter string and a sort string, and handles the control
' events that shape what those builders read. MakeSearchStr is the central path: it walks the
' classification combos, two date ranges, three list selections, five free-text columns and an
' optional flag, adding each non-empty condition to one accumulating string, then builds an
' ordered sort list. The event handlers keep related controls in step: value lists follow their
' column choice, checkboxes enable or disable inputs, and match buttons mirror their hidden
' checkboxes. Both outputs are ByRef and are reset at the start, so callers need not clear them.
Imports AsysExtendControl

Partial Public Class frmSearch_Normal
    Inherits AefBase

    ''' <summary>
    ''' Search文字列の生成
    ''' </summary>
    ''' <param name="sSearchStr"></param>
    Private Sub MakeSearchStr(ByRef sSearchStr As String, ByRef sSortStr As String)
        ' Reused by every loop below for the column chosen in the current combo; a column whose
        ' sDBName is empty means no column was chosen, and that row is skipped.
        Dim dtColumn As T_SEARCH = Nothing
        sSearchStr = ""

        Dim sSelectValue = ""

        ' The two calls use the same logic on two sets of combos and columns; each appends up to
        ' three conditions.
        MakeSearchStr_BunruiPattern(cbBunrui1O.Text, "sBunrui1Name", chkMatch01.Checked, cbBunrui2O.Text, "sBunrui2Name", chkMatch02.Checked, cbPatternO.Text, "sPatternName", chkMatch03.Checked, sSearchStr)
        MakeSearchStr_BunruiPattern(cbBunrui1U.Text, "ura_sBunrui1Name", chkMatch04.Checked, cbBunrui2U.Text, "ura_sBunrui2Name", chkMatch05.Checked, cbPatternU.Text, "ura_sPatternName", chkMatch06.Checked, sSearchStr)

        Dim sDateFrom = ""
        Dim sDateTo = ""
        Dim sTimeFrom = ""
        Dim sTimeTo = ""
        Dim bNotOutput As Boolean = False
        ' Each pass loads one date row's controls into the shared locals, so both rows go through
        ' the same logic.
        For ii = 1 To 2
            Select Case ii
                Case 1
                    dtColumn = cbDate1.SelectedItem
                    sDateFrom = txtDateFrom1.Text
                    sDateTo = txtDateTo1.Text
                    sTimeFrom = txtTimeFrom1.Text
                    sTimeTo = txtTimeTo1.Text
                    bNotOutput = chkNotOutput1.Checked
                Case 2
                    dtColumn = cbDate2.SelectedItem
                    sDateFrom = txtDateFrom2.Text
                    sDateTo = txtDateTo2.Text
                    sTimeFrom = txtTimeFrom2.Text
                    sTimeTo = txtTimeTo2.Text
                    bNotOutput = chkNotOutput2.Checked
            End Select
            If dtColumn.sDBName <> "" Then
                ' The not-output choice takes precedence over typed dates: it passes an empty
                ' start and a fixed upper bound of 1980-01-01 00:00:00.000 to
                ' SearchString_DateTime.
                If bNotOutput = True Then
                    SearchString_CombineAnd(sSearchStr)
                    SearchString_DateTime(sSearchStr, "", "", "1980-01-01", "00:00:00.000", dtColumn.sDBName, False, False)
                Else
                    ' A date range is added when at least one end is filled; an empty end is still
                    ' passed to SearchString_DateTime.
                    If sDateFrom <> "" Or sDateTo <> "" Then
                        SearchString_CombineAnd(sSearchStr)
                        ' With the Search_DateTime setting at "1", typed times gain seconds so
                        ' that both bounds are inclusive: "10:30" to "10:30" becomes 10:30:00 to
                        ' 10:30:59. An empty side falls back to the start or end of the day, and
                        ' with the setting off the whole day is always used.
                        If gf_Config_Get(ConfigKeys.Search_DateTime) = "1" Then
                            If sTimeFrom = "" Then
                                sTimeFrom = "00:00:00"
                            Else
                                sTimeFrom &= ":00"
                            End If
                            If sTimeTo = "" Then
                                sTimeTo = "23:59:59"
                            Else
                                sTimeTo &= ":59"
                            End If
                        Else
                            sTimeFrom = "00:00:00"
                            sTimeTo = "23:59:59"
                        End If
                        SearchString_DateTime(sSearchStr, sDateFrom, sTimeFrom, sDateTo, sTimeTo, dtColumn.sDBName, False, False)
                    End If
                End If
            End If
        Next

        ' Points at whichever value combo belongs to the current row, so its selected key-value
        ' pair can be read.
        Dim cbSelectValue As AecComboBox = New AecComboBox
        For ii = 1 To 3
            Select Case ii
                Case 1
                    dtColumn = cbSelect1.SelectedItem
                    sSelectValue = cbSelectValue1.Text
                    cbSelectValue = cbSelectValue1
                Case 2
                    dtColumn = cbSelect2.SelectedItem
                    sSelectValue = cbSelectValue2.Text
                    cbSelectValue = cbSelectValue2
                Case 3
                    dtColumn = cbSelect3.SelectedItem
                    sSelectValue = cbSelectValue3.Text
                    cbSelectValue = cbSelectValue3
            End Select
            If dtColumn.sDBName <> "" Then
                ' The combo's text only gates the condition. The stored key of the selected pair
                ' is what gets matched with "=", so the shown label never reaches the filter.
                If sSelectValue <> "" Then
                    Dim kv = CType(cbSelectValue.SelectedItem, KeyValuePair(Of String, String))
                    sSelectValue = kv.Key
                    SearchString_CombineAnd(sSearchStr)
                    SearchString_Txt(sSearchStr, dtColumn.sDBName, "=", sSelectValue, True, False)
                End If
            End If
        Next

        Dim bLikePerfectMatch As Boolean
        Dim bNot As Boolean
        Dim bEmptyData As Boolean
        Dim sOperator As String
        For ii = 1 To 5
            ' Reset on every pass. bLikePerfectMatch True selects the like-based operators, and a
            ' checked match box clears it to give an exact "=" or "!=".
            bLikePerfectMatch = True
            bEmptyData = False
            Select Case ii
                Case 1
                    dtColumn = cbColumn1.SelectedItem
                    sSelectValue = txtColumn1.Text
                    If chkMatch07.Checked = True Then bLikePerfectMatch = False
                    bEmptyData = chkEmptyData1.Checked
                    bNot = chkNot1.Checked
                Case 2
                    dtColumn = cbColumn2.SelectedItem
                    sSelectValue = txtColumn2.Text
                    If chkMatch08.Checked = True Then bLikePerfectMatch = False
                    bEmptyData = chkEmptyData2.Checked
                    bNot = chkNot2.Checked
                Case 3
                    dtColumn = cbColumn3.SelectedItem
                    sSelectValue = txtColumn3.Text
                    If chkMatch09.Checked = True Then bLikePerfectMatch = False
                    bEmptyData = chkEmptyData3.Checked
                    bNot = chkNot3.Checked
                Case 4
                    dtColumn = cbColumn4.SelectedItem
                    sSelectValue = txtColumn4.Text
                    If chkMatch10.Checked = True Then bLikePerfectMatch = False
                    bEmptyData = chkEmptyData4.Checked
                    bNot = chkNot4.Checked
                Case 5
                    dtColumn = cbColumn5.SelectedItem
                    sSelectValue = txtColumn5.Text
                    If chkMatch11.Checked = True Then bLikePerfectMatch = False
                    bEmptyData = chkEmptyData5.Checked
                    bNot = chkNot5.Checked
            End Select
            ' Empty-data mode ignores the typed text, since its textbox is disabled by
            ' chkEmptyData_CheckedChanged, and builds a condition through SearchString_TxtEmpty
            ' instead. bNot still applies to it.
            If dtColumn.sDBName <> "" Then
                If bEmptyData = True Then
                    SearchString_CombineAnd(sSearchStr)
                    SearchString_TxtEmpty(sSearchStr, dtColumn.sDBName, bNot)
                Else
                    If sSelectValue <> "" Then
                        SearchString_CombineAnd(sSearchStr)
                        ' Operator table: not plus partial gives "Not like", not plus exact gives
                        ' "!=", partial alone gives "like", and exact alone gives "=".
                        If bNot = True Then
                            sOperator = IIf(bLikePerfectMatch = True, "Not like", "!=")
                        Else
                            sOperator = IIf(bLikePerfectMatch = True, "like", "=")
                        End If
                        SearchString_Txt(sSearchStr, dtColumn.sDBName, sOperator, sSelectValue, True, False)
                    End If
                End If
            End If
        Next
        ' The GaijiExist condition is appended as literal text, not through SearchString_Txt. It
        ' applies only when the feature is switched on in config and the box is checked.
        If gf_Config_Get(ConfigKeys.SearchGaijiExist) = "1" Then
            If chkGaijiExist.Checked = True Then
                SearchString_CombineAnd(sSearchStr)
                sSearchStr &= "GaijiExist <> ''"
            End If
        End If

        '--- SortStr
        sSortStr = ""
        ' Records columns already used, so a column picked in more than one sort combo is ordered
        ' only by its first choice. For example, A descending, then B, then A again gives "A
        ' desc,B".
        Dim lstSortColumn As List(Of String) = New List(Of String)
        For ii = 1 To 3
            Dim bDescend As Boolean = False
            Select Case ii
                Case 1
                    dtColumn = cbSort1.SelectedItem
                    If rbSortDescend1.Checked = True Then bDescend = True
                Case 2
                    dtColumn = cbSort2.SelectedItem
                    If rbSortDescend2.Checked = True Then bDescend = True
                Case 3
                    dtColumn = cbSort3.SelectedItem
                    If rbSortDescend3.Checked = True Then bDescend = True
            End Select
            If dtColumn.sDBName <> "" Then
                If lstSortColumn.Contains(dtColumn.sDBName) = False Then
                    lstSortColumn.Add(dtColumn.sDBName)
                    ' A comma is added only between entries, so the string never starts with a
                    ' separator.
                    If sSortStr <> "" Then
                        sSortStr &= ","
                    End If
                    sSortStr &= dtColumn.sDBName
                    If bDescend = True Then
                        sSortStr &= " desc"
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Each non-empty value adds one condition. Here a checked match box means exact "=", otherwise
    ''' "like", and each column name is supplied by the caller.
    ''' </summary>
    Private Sub MakeSearchStr_BunruiPattern(sBunrui1 As String, sDBCol_Bunrui1 As String, bPerfectMatchBunrui1 As Boolean _
                                , sBunrui2 As String, sDBCol_Bunrui2 As String, bPerfectMatchBunrui2 As Boolean _
                                , sPattern As String, sDBCol_Pattern As String, bPerfectMatchPattern As Boolean _
                                , ByRef sSearchStr As String)
        If sBunrui1 <> "" Then
            SearchString_CombineAnd(sSearchStr)
            SearchString_Txt(sSearchStr, sDBCol_Bunrui1, IIf(bPerfectMatchBunrui1 = True, "=", "like"), sBunrui1, True, False)
        End If

        If sBunrui2 <> "" Then
            SearchString_CombineAnd(sSearchStr)
            SearchString_Txt(sSearchStr, sDBCol_Bunrui2, IIf(bPerfectMatchBunrui2 = True, "=", "like"), sBunrui2, True, False)
        End If

        If sPattern <> "" Then
            SearchString_CombineAnd(sSearchStr)
            SearchString_Txt(sSearchStr, sDBCol_Pattern, IIf(bPerfectMatchPattern = True, "=", "like"), sPattern, True, False)
        End If
    End Sub
    ''' <summary>
    ''' Saves the current control values under a key that includes _sDisplayID, so each display
    ''' keeps its own saved search in Search.xml.
    ''' </summary>
    Private Sub SaveSearchStringToXML()
        Dim dic As Dictionary(Of String, String) = New Dictionary(Of String, String)
        dic = GetFormControlValue()
        clsXML.WriteXML("Search.xml", "Search", "GenkoSearch_Normal" & _sDisplayID, dic)
    End Sub


    Private Sub cbBunrui1O_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBunrui1O.SelectedIndexChanged
        ' The fourth argument selects the set: 0 for the O combos and 1 for the U combos, as in
        ' the other three handlers.
        ComboBox_Bunrui1_Selected(cbBunrui1O, cbBunrui2O, cbPatternO, 0, True)
    End Sub

    Private Sub cbBunrui2O_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBunrui2O.SelectedIndexChanged

        ComboBox_Bunrui2_Selected(cbBunrui1O, cbBunrui2O, cbPatternO, 0, True)

    End Sub

    Private Sub cbBunrui1U_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBunrui1U.SelectedIndexChanged

        ComboBox_Bunrui1_Selected(cbBunrui1U, cbBunrui2U, cbPatternU, 1, True)

    End Sub

    Private Sub cbBunrui2U_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBunrui2U.SelectedIndexChanged

        ComboBox_Bunrui2_Selected(cbBunrui1U, cbBunrui2U, cbPatternU, 1, True)

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub cbSelect_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSelect1.SelectedIndexChanged, cbSelect2.SelectedIndexChanged, cbSelect3.SelectedIndexChanged
        ' Shared by the three column combos. The sender's Name decides which value combo is
        ' refilled.
        Dim cmb As AecComboBox = sender

        Dim dt As T_SEARCH = cmb.SelectedItem
        ' Replacing labels is considered only when at least one of the three HaisoType config
        ' entries is non-empty.
        If gf_Config_Get(ConfigKeys.GenkoList_HaisoType_Type0).Length > 0 Or gf_Config_Get(ConfigKeys.GenkoList_HaisoType_Type1).Length > 0 _
        Or gf_Config_Get(ConfigKeys.GenkoList_HaisoType_Type2).Length > 0 Then
            '--- 優先してiniにカスタマイズされた文字列を設定
            If dt.sList = "0:通常|1:至急|2:特急" Then
                ' Each label starts from the resource string and is overridden only by a non-empty
                ' config value. If only Type1 is set to "X", the list becomes
                ' "0:<resource0>|1:X|2:<resource2>" with the same keys 0 to 2.
                Dim s0 As String = My.Resources.Column_HaisoType_Type0
                Dim s1 As String = My.Resources.Column_HaisoType_Type1
                Dim s2 As String = My.Resources.Column_HaisoType_Type2
                If gf_Config_Get(ConfigKeys.GenkoList_HaisoType_Type0).Length > 0 Then
                    s0 = gf_Config_Get(ConfigKeys.GenkoList_HaisoType_Type0)
                End If
                If gf_Config_Get(ConfigKeys.GenkoList_HaisoType_Type1).Length > 0 Then
                    s1 = gf_Config_Get(ConfigKeys.GenkoList_HaisoType_Type1)
                End If
                If gf_Config_Get(ConfigKeys.GenkoList_HaisoType_Type2).Length > 0 Then
                    s2 = gf_Config_Get(ConfigKeys.GenkoList_HaisoType_Type2)
                End If
                dt.sList = "0:" & s0 & "|1:" & s1 & "|2:" & s2
            End If
        End If
        ' The value combo is cleared before ComboBox_Set runs, so options from the previously
        ' chosen column do not remain.
        Select Case cmb.Name
            Case "cbSelect1"
                cbSelectValue1.Items.Clear()
                ComboBox_Set(cbSelectValue1, dt.sList, True)
            Case "cbSelect2"
                cbSelectValue2.Items.Clear()
                ComboBox_Set(cbSelectValue2, dt.sList, True)
            Case "cbSelect3"
                cbSelectValue3.Items.Clear()
                ComboBox_Set(cbSelectValue3, dt.sList, True)
        End Select
    End Sub

    Private Sub cbDate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbDate1.SelectedIndexChanged, cbDate2.SelectedIndexChanged
        ' Maps the date combo to its own not-output checkbox.
        Dim cmb As AecComboBox = sender
        Dim chk As AecCheckBox = Nothing

        Dim dt As T_SEARCH = cmb.SelectedItem
        Select Case cmb.Name
            Case "cbDate1"
                chk = chkNotOutput1
            Case "cbDate2"
                chk = chkNotOutput2
        End Select

        ' Only column type 2 offers the not-output option, and never on the PrintHistory display.
        ' Types 0 and 3 hide it and also uncheck it, so a hidden box cannot keep the date
        ' condition in not-output mode. Other types leave the checkbox as it is.
        Select Case dt.iType
            Case 2
                If _sDisplayID <> "PrintHistory" Then
                    chk.Visible = True
                End If
            Case 0, 3
                chk.Visible = False
                chk.Checked = False
        End Select
    End Sub

    ''' <summary>
    ''' Disables the row's four date and time boxes while not-output is checked, matching
    ''' MakeSearchStr, which ignores them in that case.
    ''' </summary>
    Private Sub chkNotOutput_CheckedChanged(sender As Object, e As EventArgs) Handles chkNotOutput1.CheckedChanged, chkNotOutput2.CheckedChanged
        Dim chk As AecCheckBox = sender
        Select Case chk.Name
            Case "chkNotOutput1"
                If chk.Checked = True Then
                    txtDateFrom1.Enabled = False
                    txtDateTo1.Enabled = False
                    txtTimeFrom1.Enabled = False
                    txtTimeTo1.Enabled = False

                Else
                    txtDateFrom1.Enabled = True
                    txtDateTo1.Enabled = True
                    txtTimeFrom1.Enabled = True
                    txtTimeTo1.Enabled = True
                End If
            Case "chkNotOutput2"
                If chk.Checked = True Then
                    txtDateFrom2.Enabled = False
                    txtDateTo2.Enabled = False
                    txtTimeFrom2.Enabled = False
                    txtTimeTo2.Enabled = False

                Else
                    txtDateFrom2.Enabled = True
                    txtDateTo2.Enabled = True
                    txtTimeFrom2.Enabled = True
                    txtTimeTo2.Enabled = True
                End If
        End Select
    End Sub

    Private Sub btnAllClear_Click(sender As Object, e As EventArgs) Handles btnAllClear.Click
        SetFormControlInitValue()
    End Sub

    ''' <summary>
    ''' One handler serves all eleven match buttons. Each button is paired by name with a checkbox,
    ''' and that checkbox is what MakeSearchStr reads as the match mode.
    ''' </summary>
    Private Sub btnMatch_Click(sender As Object, e As EventArgs) Handles btnMatch01.Click, btnMatch02.Click, btnMatch03.Click _
                                   , btnMatch04.Click, btnMatch05.Click, btnMatch06.Click, btnMatch07.Click, btnMatch08.Click _
                                   , btnMatch09.Click, btnMatch10.Click, btnMatch11.Click
        Dim iType As Integer = 0
        Dim btn As AecButton = sender
        Dim chk As AecCheckBox = Nothing
        Select Case btn.Name
            Case "btnMatch01"
                chk = chkMatch01
            Case "btnMatch02"
                chk = chkMatch02
            Case "btnMatch03"
                chk = chkMatch03
            Case "btnMatch04"
                chk = chkMatch04
            Case "btnMatch05"
                chk = chkMatch05
            Case "btnMatch06"
                chk = chkMatch06
            Case "btnMatch07"
                chk = chkMatch07
            Case "btnMatch08"
                chk = chkMatch08
            Case "btnMatch09"
                chk = chkMatch09
            Case "btnMatch10"
                chk = chkMatch10
            Case "btnMatch11"
                chk = chkMatch11
        End Select
        ' If no checkbox was mapped, the exception is swallowed and the dialog opens in mode 0.
        Try
            iType = IIf(chk.Checked = True, 1, 0)
        Catch ex As Exception
        End Try
        ' The dialog is modal, so _iType is read only after it closes and before the form is
        ' disposed.
        Dim frm As New frmMatch(iType)
        frm.ShowDialog()
        iType = frm._iType
        frm.Dispose()
        ' The button text and the checkbox are both updated from the returned mode, so the two
        ' stay in agreement: 0 means partial and unchecked, and any other value means exact and
        ' checked.
        Set_MatchButtonName(iType, btn)
        If iType = 0 Then
            chk.Checked = False
        Else
            chk.Checked = True
        End If
    End Sub

    Private Sub Set_MatchButtonName(iType As Integer, ByRef btn As AecButton)
        ' Only 0 shows "部分"; any other value shows "完全".
        If iType = 0 Then
            btn.Text = "部分"
        Else
            btn.Text = "完全"
        End If
    End Sub

    Private Sub chkEmptyData_CheckedChanged(sender As Object, e As EventArgs) Handles chkEmptyData1.CheckedChanged, chkEmptyData2.CheckedChanged, chkEmptyData3.CheckedChanged, chkEmptyData4.CheckedChanged, chkEmptyData5.CheckedChanged
        Dim txt As AecTextBox = Nothing
        Dim chk As AecCheckBox = sender
        Select Case chk.Name
            Case "chkEmptyData1"
                txt = txtColumn1
            Case "chkEmptyData2"
                txt = txtColumn2
            Case "chkEmptyData3"
                txt = txtColumn3
            Case "chkEmptyData4"
                txt = txtColumn4
            Case "chkEmptyData5"
                txt = txtColumn5
        End Select

        ' When empty-data is checked, the paired text box is disabled because MakeSearchStr uses
        ' only the empty-data condition for that row.
        If chk.Checked = True Then
            txt.Enabled = False
        Else
            txt.Enabled = True
        End If
    End Sub
End Class
