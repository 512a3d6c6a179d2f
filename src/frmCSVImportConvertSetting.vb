''' <summary>
''' Lets a caller choose up to four text conversions and their order, or a fixed initial value
''' instead, and hands the choice back through public fields. The caller fills the mode-code, order
''' and _sInit fields before showing the form. Form_Init turns them into a four-row grid (check box,
''' number, label, detail combo) and selects a radio button. The user can reorder rows with the
''' up/down buttons and preview a conversion of sample text through GetConvertValueFromDisplay and
''' ImportCSVConvert. btnSave validates the grid, writes codes and row positions back into the same
''' fields and sets _bOK before closing, so the caller should read them only after the form closes.
''' Rows are identified by their eConv label, not their position, because the position is what is
''' stored as the order.
''' </summary>
Public Class frmCSVImportConvertSetting

#Region "変数"
    ''' <summary>
    ''' Mode codes, where 0 means not selected. Form_Init and btnSave map 1–2 (1–4 for _lHanToZen)
    ''' to the detail combo labels; for example _lHanToZen = 3 shows
    ''' Column_CSVConvert_HanZen_HanToZen_NotKana.
    ''' </summary>
    Public _lBigToSmall As Long = 0
    Public _lHanToZen As Long = 0
    Public _lKanaToHira As Long = 0
    Public _lNumToKanji As Long = 0
    ''' <summary>
    ''' Zero-based grid row of each conversion. Form_Init writes each label at its row, so the four
    ''' values must be distinct and within 0–3. A duplicate would overwrite one label and leave
    ''' another row blank, and btnSave would then never see that conversion. The defaults place the
    ''' rows in declaration order.
    ''' </summary>
    Public _lBigToSmallOrder As Integer = 0
    Public _lHanToZenOrder As Integer = 1
    Public _lKanaToHiraOrder As Integer = 2
    Public _lNumToKanjiOrder As Integer = 3
    ''' <summary>
    ''' A non-empty value on load selects initial-value mode. btnSave clears it when conversion mode
    ''' is saved.
    ''' </summary>
    Public _sInit As String = ""
    ''' <summary>
    ''' Set only by a successful btnSave. Closing through btnClose or failing validation leaves it
    ''' at its initial value, which lets the caller tell a save from a cancel.
    ''' </summary>
    Public _bOK As String = False

    '一覧項目
    Enum emListCol 'add $026.S
        ''' <summary>
        ''' Column indices in creation order. eSel must stay 0 because the check box column is the
        ''' one added explicitly; the rest come from ColumnCount.
        ''' </summary>
        eSel
        eOrder
        eConv
        eConvDetail
    End Enum 'add $026.E
#End Region

    ''' <summary>
    ''' フォームロード
    ''' </summary>
    Private Sub frmCSVImportConvertSetting_Load(sender As Object, e As EventArgs) Handles Me.Load

        '各コントロールの初期化
        Form_Init()

    End Sub

    ''' <summary>
    ''' フォーム初期化処理
    ''' </summary>
    Private Sub Form_Init()
        With dgvConvert
            .RowHeadersVisible = False
            ' The check box column is added first and ColumnCount = 4 then pads with three plain
            ' columns, so only eSel holds check boxes.
            .Columns.Add(New DataGridViewCheckBoxColumn)
            .RowCount = 4
            .ColumnCount = 4
            .Columns(emListCol.eSel).HeaderText = My.Resources.Column_DGVHeader_Select
            .Columns(emListCol.eOrder).HeaderText = My.Resources.Column_DGVHeader_Order
            .Columns(emListCol.eConv).HeaderText = My.Resources.Column_DGVHeader_Value
            .Columns(emListCol.eConvDetail).HeaderText = My.Resources.Column_DGVHeader_Detail

            .Columns(emListCol.eSel).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(emListCol.eOrder).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(emListCol.eConv).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(emListCol.eConvDetail).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns(emListCol.eSel).Width = 50
            .Columns(emListCol.eOrder).Width = 100
            .Columns(emListCol.eConv).Width = 250
            .Columns(emListCol.eConvDetail).Width = 275

            'No
            For i As Integer = 0 To 3
                ' The No column shows row index + 1. btnUpDown_Click rewrites it after every move.
                dgvConvert.Item(emListCol.eOrder, i).Value = i + 1
            Next

            '変換項目
            dgvConvert.Item(emListCol.eConv, _lBigToSmallOrder).Value = My.Resources.Column_CSVConvert_BigSmall
            dgvConvert.Item(emListCol.eConv, _lHanToZenOrder).Value = My.Resources.Column_CSVConvert_HanZen
            dgvConvert.Item(emListCol.eConv, _lKanaToHiraOrder).Value = My.Resources.Column_CSVConvert_HiraKana
            dgvConvert.Item(emListCol.eConv, _lNumToKanjiOrder).Value = My.Resources.Column_CSVConvert_ZenNum

            '項目選択コンボボックスの設定
            dgvConvert.Item(emListCol.eConvDetail, _lBigToSmallOrder) = DataGridView_SetComboBoxCell(DataGridViewComboBoxType.ConvBigSmall, Nothing, Nothing)
            dgvConvert.Item(emListCol.eConvDetail, _lHanToZenOrder) = DataGridView_SetComboBoxCell(DataGridViewComboBoxType.ConvHanZen, Nothing, Nothing)
            dgvConvert.Item(emListCol.eConvDetail, _lKanaToHiraOrder) = DataGridView_SetComboBoxCell(DataGridViewComboBoxType.ConvHiraKana, Nothing, Nothing)
            dgvConvert.Item(emListCol.eConvDetail, _lNumToKanjiOrder) = DataGridView_SetComboBoxCell(DataGridViewComboBoxType.ConvNumKanji, Nothing, Nothing)

            ' Codes outside the listed cases leave the detail blank, yet the check box is still
            ' ticked for any nonzero code. For example, _lBigToSmall = 3 shows a ticked row with
            ' no detail, which btnSave would reject.
            Select Case _lBigToSmall
                Case 1
                    dgvConvert.Item(emListCol.eConvDetail, _lBigToSmallOrder).Value = My.Resources.Column_CSVConvert_BigSmall_BigToSmall
                Case 2
                    dgvConvert.Item(emListCol.eConvDetail, _lBigToSmallOrder).Value = My.Resources.Column_CSVConvert_BigSmall_SmallToBig
            End Select
            If _lBigToSmall <> 0 Then dgvConvert.Item(emListCol.eSel, _lBigToSmallOrder).Value = True
            Select Case _lHanToZen
                Case 1
                    dgvConvert.Item(emListCol.eConvDetail, _lHanToZenOrder).Value = My.Resources.Column_CSVConvert_HanZen_HanToZen
                Case 2
                    dgvConvert.Item(emListCol.eConvDetail, _lHanToZenOrder).Value = My.Resources.Column_CSVConvert_HanZen_ZenToHan
                Case 3
                    dgvConvert.Item(emListCol.eConvDetail, _lHanToZenOrder).Value = My.Resources.Column_CSVConvert_HanZen_HanToZen_NotKana
                Case 4
                    dgvConvert.Item(emListCol.eConvDetail, _lHanToZenOrder).Value = My.Resources.Column_CSVConvert_HanZen_ZenToHan_NotKana
            End Select
            If _lHanToZen <> 0 Then dgvConvert.Item(emListCol.eSel, _lHanToZenOrder).Value = True
            Select Case _lKanaToHira
                Case 1
                    dgvConvert.Item(emListCol.eConvDetail, _lKanaToHiraOrder).Value = My.Resources.Column_CSVConvert_HiraKana_HiraToKana
                Case 2
                    dgvConvert.Item(emListCol.eConvDetail, _lKanaToHiraOrder).Value = My.Resources.Column_CSVConvert_HiraKana_KanaToHira
            End Select
            If _lKanaToHira <> 0 Then dgvConvert.Item(emListCol.eSel, _lKanaToHiraOrder).Value = True
            Select Case _lNumToKanji
                Case 1
                    dgvConvert.Item(emListCol.eConvDetail, _lNumToKanjiOrder).Value = My.Resources.Column_CSVConvert_ZenNum_NumKanji
                Case 2
                    dgvConvert.Item(emListCol.eConvDetail, _lNumToKanjiOrder).Value = My.Resources.Column_CSVConvert_ZenNum_NumKanjiFigure
            End Select
            If _lNumToKanji <> 0 Then dgvConvert.Item(emListCol.eSel, _lNumToKanjiOrder).Value = True
        End With

        '初期値の設定
        txtInit.Text = _sInit
        ' An empty _sInit means conversion mode. Changing a radio button's Checked state raises
        ' CheckedChanged, which enables or disables the conversion controls.
        If _sInit = "" Then
            rbConvert.Checked = True
        Else
            rbInitValue.Checked = True
        End If

        '一覧の列を物理名でソート不可にする
        dgvConvert.NotSortable()

    End Sub

    ''' <summary>
    ''' 戻るボタンのクリックイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        ' Closes without touching _bOK or any setting field.
        Me.Close()

    End Sub

    ''' <summary>
    ''' 上下ボタンクリックイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnUpDown_Click(sender As Object, e As EventArgs) Handles btnDown.Click, btnUp.Click
        If CType(sender, AsysExtendControl.AecButton).Name = "btnDown" Then
            ' A moved row carries its old No value with it, so the loop renumbers all four rows to
            ' match their new positions. The stored order is the row index, not this number.
            dgvConvert.SelectedRowDown()
        Else
            dgvConvert.SelectedRowUp()
        End If
        For i As Integer = 0 To 3
            dgvConvert.Item(emListCol.eOrder, i).Value = i + 1
        Next
    End Sub

    ''' <summary>
    ''' サンプルボタンクリックイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSample_Click(sender As Object, e As EventArgs) Handles btnSample.Click
        ' Puts fixed sample text into the before-convert box so a conversion can be previewed.
        Me.txtBeforeConvert.Text = My.Resources.Column_CSVConvert_Sample
    End Sub

    ''' <summary>
    ''' 変換ボタンクリックイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnConvert_Click(sender As Object, e As EventArgs) Handles btnConvert.Click
        ' These locals receive the on-screen settings rather than the public fields, so previewing
        ' never changes what the caller gets back.
        Dim lBigToSmall As Long
        Dim lHanToZen As Long
        Dim lHiraToKana As Long
        Dim lNumToKanji As Long
        Dim lBigToSmallOrder As Integer
        Dim lHanToZenOrder As Integer
        Dim lHiraToKanaOrder As Integer
        Dim lNumToKanjiOrder As Integer
        Dim sInit As String = ""

        '設定を取得
        GetConvertValueFromDisplay(lBigToSmall, lHanToZen, lHiraToKana, lNumToKanji, lBigToSmallOrder, lHanToZenOrder, lHiraToKanaOrder, lNumToKanjiOrder, sInit)

        '変換
        Me.txtAfterCovert.Text = ImportCSVConvert(txtBeforeConvert.Text, lBigToSmall, lHanToZen, lHiraToKana, lNumToKanji, lBigToSmallOrder, lHanToZenOrder, lHiraToKanaOrder, lNumToKanjiOrder, sInit)

    End Sub

    ''' <summary>
    ''' 画面上のユーザ設定から設定値を取得
    ''' </summary>
    ''' <param name="lBigToSmall"></param>
    ''' <param name="lHanToZen"></param>
    ''' <param name="lHiraToKana"></param>
    ''' <param name="lNumToKanji"></param>
    ''' <param name="lBigToSmallOrder"></param>
    ''' <param name="lHanToZenOrder"></param>
    ''' <param name="lHiraToKanaOrder"></param>
    ''' <param name="lNumToKanjiOrder"></param>
    ''' <param name="sInit"></param>
    ''' <remarks></remarks>
    Private Sub GetConvertValueFromDisplay(ByRef lBigToSmall As Long, ByRef lHanToZen As Long, ByRef lHiraToKana As Long,
                                           ByRef lNumToKanji As Long, ByRef lBigToSmallOrder As Integer, ByRef lHanToZenOrder As Integer,
                                           ByRef lHiraToKanaOrder As Integer, ByRef lNumToKanjiOrder As Integer, ByRef sInit As String)

        ' Everything is reset first, so an unticked conversion returns code 0 and order 0, and
        ' conversion mode returns an empty sInit.
        lBigToSmall = 0
        lHanToZen = 0
        lHiraToKana = 0
        lNumToKanji = 0
        lBigToSmallOrder = 0
        lHanToZenOrder = 0
        lHiraToKanaOrder = 0
        lNumToKanjiOrder = 0
        sInit = ""

        ' Only one branch fills the outputs: conversion mode fills codes and orders, and
        ' initial-value mode fills only sInit.
        If rbConvert.Checked Then
            '変換
            For i As Integer = 0 To dgvConvert.Rows.Count - 1
                ' The row is matched by its eConv label, so its current position i becomes the
                ' order. A ticked row whose combo is still empty keeps code 0 but still records
                ' its order. Unlike btnSave, unticked rows do not get their position.
                If dgvConvert.Item(emListCol.eSel, i).Value = True Then
                    Select Case dgvConvert.Item(emListCol.eConv, i).Value
                        Case My.Resources.Column_CSVConvert_BigSmall
                            Select Case dgvConvert.Item(emListCol.eConvDetail, i).Value
                                Case My.Resources.Column_CSVConvert_BigSmall_BigToSmall
                                    lBigToSmall = 1
                                Case My.Resources.Column_CSVConvert_BigSmall_SmallToBig
                                    lBigToSmall = 2
                            End Select
                            lBigToSmallOrder = i
                        Case My.Resources.Column_CSVConvert_HanZen
                            Select Case dgvConvert.Item(emListCol.eConvDetail, i).Value
                                Case My.Resources.Column_CSVConvert_HanZen_HanToZen
                                    lHanToZen = 1
                                Case My.Resources.Column_CSVConvert_HanZen_ZenToHan
                                    lHanToZen = 2
                                Case My.Resources.Column_CSVConvert_HanZen_HanToZen_NotKana
                                    lHanToZen = 3
                                Case My.Resources.Column_CSVConvert_HanZen_ZenToHan_NotKana
                                    lHanToZen = 4
                            End Select
                            lHanToZenOrder = i
                        Case My.Resources.Column_CSVConvert_HiraKana
                            Select Case dgvConvert.Item(emListCol.eConvDetail, i).Value
                                Case My.Resources.Column_CSVConvert_HiraKana_HiraToKana
                                    lHiraToKana = 1
                                Case My.Resources.Column_CSVConvert_HiraKana_KanaToHira
                                    lHiraToKana = 2
                            End Select
                            lHiraToKanaOrder = i
                        Case My.Resources.Column_CSVConvert_ZenNum
                            Select Case dgvConvert.Item(emListCol.eConvDetail, i).Value
                                Case My.Resources.Column_CSVConvert_ZenNum_NumKanji
                                    lNumToKanji = 1
                                Case My.Resources.Column_CSVConvert_ZenNum_NumKanjiFigure
                                    lNumToKanji = 2
                            End Select
                            lNumToKanjiOrder = i
                    End Select
                End If
            Next
        Else
            If rbInitValue.Checked Then
                '初期値
                sInit = txtInit.Text
            End If
        End If

    End Sub

    ''' <summary>
    ''' 初期値ラジボタン、変換ラジオボタンチェンジイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rbInitValue_CheckedChanged(sender As Object, e As EventArgs) Handles rbInitValue.CheckedChanged, rbConvert.CheckedChanged
        ' The branch depends on which button raised the event, not on its Checked value. An event
        ' from rbInitValue disables the grid, preview and reorder controls; one from rbConvert
        ' enables them. txtInit is left enabled either way.
        If CType(sender, AsysExtendControl.AecRadioButton).Name = "rbInitValue" Then
            dgvConvert.Enabled = False
            txtBeforeConvert.Enabled = False
            txtAfterCovert.Enabled = False
            btnConvert.Enabled = False
            btnSample.Enabled = False
            btnUp.Enabled = False
            btnDown.Enabled = False
        Else
            dgvConvert.Enabled = True
            txtBeforeConvert.Enabled = True
            txtAfterCovert.Enabled = True
            btnConvert.Enabled = True
            btnSample.Enabled = True
            btnUp.Enabled = True
            btnDown.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' 保存ボタンのクリックイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Initial-value mode skips validation and leaves the mode codes and orders as they were.
        If rbConvert.Checked Then
            '変換設定
            Dim bSet As Boolean = False
            ' The first pass requires at least one ticked row with a detail chosen, and the second
            ' requires every ticked row to have one. For example, with rows 0 and 2 ticked and row
            ' 2 blank, the first pass gives True and the second False, so the error is shown. An
            ' unset combo value (Nothing) compares equal to "" here, so it counts as blank.
            For i As Integer = 0 To 3
                If dgvConvert.Item(emListCol.eSel, i).Value = True And dgvConvert.Item(emListCol.eConvDetail, i).Value <> "" Then
                    bSet = True
                End If
            Next

            If bSet Then
                For i As Integer = 0 To 3
                    If dgvConvert.Item(emListCol.eSel, i).Value = True And dgvConvert.Item(emListCol.eConvDetail, i).Value = "" Then
                        bSet = False
                    End If
                Next
            End If

            If bSet = False Then
                ' Leaving here keeps the form open with _bOK and all fields unchanged.
                ShowMessage("E", My.Resources.Msg_E_ConvertSetting_Fail, "")
                Exit Sub
            Else
                ' Clearing the initial value makes the next load open in conversion mode.
                _sInit = ""
                ' Every row stores its index as the order whether ticked or not, so the whole
                ' arrangement is kept, and unticked rows get code 0. A ticked row whose detail
                ' matches no label keeps its previous code.
                For i As Integer = 0 To 3
                    Select Case dgvConvert.Item(emListCol.eConv, i).Value
                        Case My.Resources.Column_CSVConvert_BigSmall
                            _lBigToSmallOrder = i
                            If dgvConvert.Item(emListCol.eSel, i).Value <> True Then
                                _lBigToSmall = 0
                            ElseIf dgvConvert.Item(emListCol.eConvDetail, i).Value = My.Resources.Column_CSVConvert_BigSmall_BigToSmall Then
                                _lBigToSmall = 1
                            ElseIf dgvConvert.Item(emListCol.eConvDetail, i).Value = My.Resources.Column_CSVConvert_BigSmall_SmallToBig Then
                                _lBigToSmall = 2
                            End If
                        Case My.Resources.Column_CSVConvert_HanZen
                            _lHanToZenOrder = i
                            If dgvConvert.Item(emListCol.eSel, i).Value <> True Then
                                _lHanToZen = 0
                            ElseIf dgvConvert.Item(emListCol.eConvDetail, i).Value = My.Resources.Column_CSVConvert_HanZen_HanToZen Then
                                _lHanToZen = 1
                            ElseIf dgvConvert.Item(emListCol.eConvDetail, i).Value = My.Resources.Column_CSVConvert_HanZen_ZenToHan Then
                                _lHanToZen = 2
                            ElseIf dgvConvert.Item(emListCol.eConvDetail, i).Value = My.Resources.Column_CSVConvert_HanZen_HanToZen_NotKana Then
                                _lHanToZen = 3
                            ElseIf dgvConvert.Item(emListCol.eConvDetail, i).Value = My.Resources.Column_CSVConvert_HanZen_ZenToHan_NotKana Then
                                _lHanToZen = 4
                            End If
                        Case My.Resources.Column_CSVConvert_HiraKana
                            _lKanaToHiraOrder = i
                            If dgvConvert.Item(emListCol.eSel, i).Value <> True Then
                                _lKanaToHira = 0
                            ElseIf dgvConvert.Item(emListCol.eConvDetail, i).Value = My.Resources.Column_CSVConvert_HiraKana_HiraToKana Then
                                _lKanaToHira = 1
                            ElseIf dgvConvert.Item(emListCol.eConvDetail, i).Value = My.Resources.Column_CSVConvert_HiraKana_KanaToHira Then
                                _lKanaToHira = 2
                            End If
                        Case My.Resources.Column_CSVConvert_ZenNum
                            _lNumToKanjiOrder = i
                            If dgvConvert.Item(emListCol.eSel, i).Value <> True Then
                                _lNumToKanji = 0
                            ElseIf dgvConvert.Item(emListCol.eConvDetail, i).Value = My.Resources.Column_CSVConvert_ZenNum_NumKanji Then
                                _lNumToKanji = 1
                            ElseIf dgvConvert.Item(emListCol.eConvDetail, i).Value = My.Resources.Column_CSVConvert_ZenNum_NumKanjiFigure Then
                                _lNumToKanji = 2
                            End If
                    End Select
                Next
            End If
        Else
            ' If the text is empty, _sInit becomes "" and the next Form_Init opens in conversion
            ' mode with the earlier codes still set.
            If rbInitValue.Checked Then
                '初期値
                _sInit = txtInit.Text
            End If
        End If
        ' Reached after a valid conversion save, after an initial-value save, and also when
        ' neither radio button is checked.
        _bOK = True
        Me.Close()

    End Sub

End Class
