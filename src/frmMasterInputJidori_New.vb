' Edits one name-spacing pattern in a 16-row grid, with one row for each combination of 1 to 4
' surname (姓) characters and 1 to 4 given-name (名) characters; the even columns from 2 hold the
' gap values between adjacent characters. On load, Form_Init lays out the grid labels and colours.
' Jidori_Init then picks the pattern: an existing one from mdJidori.arJidoriPtnList in update
' mode, or a fresh one with a new ID. SetDDownList turns the gap cells into combo boxes or text
' cells for the pattern's type, JidoriDisplay fills them, and the type radio buttons rebuild them
' the same way. Saving checks numeric input, builds a pattern from the grid, replaces or appends
' it in the shared list and writes the whole list to NamePtrn.dat.
Imports AsysExtendControl

Public Class frmMasterInputJidori_New
    Inherits AefBase
    ''' <summary>
    ''' Pattern ID passed by the caller and normalised by GetIDValue; in update mode it is compared
    ''' with each pattern's _iID to find the one to edit.
    ''' </summary>
    Private _sID As String
    ''' <summary>
    ''' True edits an existing pattern and False creates one; it decides which pattern Jidori_Init
    ''' loads and whether JidoriPatternSave removes the old entry before adding.
    ''' </summary>
    Private _bUpdate As Boolean

    ''' <summary>
    ''' Pattern type codes; JidoriPatternSave and rbJidoriType_Click write the literals 0, 1 and 2,
    ''' so these values must stay in step with them.
    ''' </summary>
    Private Const C_JidoriType_Char As Integer = 0
    Private Const C_JidoriType_Percent As Integer = 1
    Private Const C_JidoriType_Size As Integer = 2
    Private Const C_SEI_MAX As Integer = 4
    Private Const C_MEI_MAX As Integer = 4

    ''' <summary>
    ''' Bounds shown in lblSetting; btnSave_Click checks the literals 0 and 700, which match these.
    ''' </summary>
    Private Const C_InputNumber_MIN As Integer = 0
    Private Const C_InputNumber_MAX As Integer = 700

    Private miIdxTblArr(C_SEI_MAX, C_MEI_MAX) As Integer       '姓名⇔列、行選択インデックス変換テーブル

    Public Sub New(ByVal sID As String, Optional ByVal bUpdate As Boolean = False)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _sID = sID
        ' An empty ID is kept as it is and not passed to GetIDValue.
        If _sID <> "" Then
            _sID = mdCommon.GetIDValue(_sID)
        End If
        _bUpdate = bUpdate

    End Sub

    ''' <summary>
    ''' Form_Init must run first, because it creates the 16x16 grid that Jidori_Init then converts
    ''' and fills.
    ''' </summary>
    Private Sub frmMasterInput_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        clsLog.info("字取り入力画面　Load　ID:" & _sID & "　画面モード:" & IIf(_bUpdate, "更新", "新規"))
        Form_Init()
        Jidori_Init()
    End Sub

    ''' <summary>
    ''' Builds a fixed 16x16 grid: column 0 labels each row, odd columns 1..15 show 姓/名 character
    ''' markers, and even columns 2..14 are the gap cells between adjacent markers.
    ''' </summary>
    Private Sub Form_Init()
        SetFormControlInitValue()

        With Me.dgvJidori
            .Rows.Clear()
            .Columns.Clear()

            .RowHeadersVisible = False
            .ColumnHeadersVisible = False

            .ColumnCount = 16
            .RowCount = 16

            .Columns(0).Width = 100

            ' Column 0 holds the row label; the other columns alternate between widths 60 and 30
            ' according to gf_Divide_Mod(i, 2).
            For i As Integer = 1 To Me.dgvJidori.ColumnCount - 1
                If mdCommon.gf_Divide_Mod(i, 2) = 0 Then
                    .Columns(i).Width = 60
                Else
                    .Columns(i).Width = 30
                End If
            Next

            ' The row index is 4 * (姓 count - 1) + (名 count - 1); the 姓1 and 姓3 bands get a
            ' WhiteSmoke label so the four-row groups alternate.
            Me.dgvJidori.Item(0, 0).Value = "姓１　名１"
            Me.dgvJidori.Item(0, 1).Value = "姓１　名２"
            Me.dgvJidori.Item(0, 2).Value = "姓１　名３"
            Me.dgvJidori.Item(0, 3).Value = "姓１　名４"
            Me.dgvJidori.Item(0, 0).Style.BackColor = Color.WhiteSmoke
            Me.dgvJidori.Item(0, 1).Style.BackColor = Color.WhiteSmoke
            Me.dgvJidori.Item(0, 2).Style.BackColor = Color.WhiteSmoke
            Me.dgvJidori.Item(0, 3).Style.BackColor = Color.WhiteSmoke

            Me.dgvJidori.Item(0, 4).Value = "姓２　名１"
            Me.dgvJidori.Item(0, 5).Value = "姓２　名２"
            Me.dgvJidori.Item(0, 6).Value = "姓２　名３"
            Me.dgvJidori.Item(0, 7).Value = "姓２　名４"

            Me.dgvJidori.Item(0, 8).Value = "姓３　名１"
            Me.dgvJidori.Item(0, 9).Value = "姓３　名２"
            Me.dgvJidori.Item(0, 10).Value = "姓３　名３"
            Me.dgvJidori.Item(0, 11).Value = "姓３　名４"
            Me.dgvJidori.Item(0, 8).Style.BackColor = Color.WhiteSmoke
            Me.dgvJidori.Item(0, 9).Style.BackColor = Color.WhiteSmoke
            Me.dgvJidori.Item(0, 10).Style.BackColor = Color.WhiteSmoke
            Me.dgvJidori.Item(0, 11).Style.BackColor = Color.WhiteSmoke

            Me.dgvJidori.Item(0, 12).Value = "姓４　名１"
            Me.dgvJidori.Item(0, 13).Value = "姓４　名２"
            Me.dgvJidori.Item(0, 14).Value = "姓４　名３"
            Me.dgvJidori.Item(0, 15).Value = "姓４　名４"

            ' For each row the markers go in odd columns: iSei 姓 markers from column 1, then iMei
            ' 名 markers, so the gaps sit in the even columns between them. Example: iSei=2, iMei=1
            ' puts 姓 at 1 and 3 and 名 at 5, leaving gaps in columns 2 and 4.
            Dim iRow As Integer = 0
            Dim iCol As Integer
            For iSei As Integer = 1 To 4
                For iMei As Integer = 1 To 4
                    iCol = 1
                    For i As Integer = 1 To iSei
                        Me.dgvJidori.Item(iCol, iRow).Value = "姓"
                        Me.dgvJidori.Item(iCol, iRow).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        Me.dgvJidori.Item(iCol, iRow).Style.BackColor = Color.LightCyan
                        iCol += 2
                    Next
                    For i As Integer = 1 To iMei
                        Me.dgvJidori.Item(iCol, iRow).Value = "名"
                        Me.dgvJidori.Item(iCol, iRow).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        Me.dgvJidori.Item(iCol, iRow).Style.BackColor = Color.LightPink
                        iCol += 2
                    Next
                    ' After the last marker iCol points two columns past it; stepping back one
                    ' makes the first unused column gray. For iSei=2, iMei=1, iCol ends at 7,
                    ' becomes 6, and columns 6..15 are grayed.
                    iCol -= 1
                    For i As Integer = iCol To Me.dgvJidori.ColumnCount - 1
                        Me.dgvJidori.Item(i, iRow).Style.BackColor = Color.LightGray
                    Next
                    iRow += 1
                Next
            Next
            Me.lblSetting.Text = "%指定（1%～700%）" & vbCrLf &
                                 C_InputNumber_MIN & "～" & C_InputNumber_MAX & "の間で指定してください。" & vbCrLf & vbCrLf &
                                 "mm指定（0.1mm～70mm）" & vbCrLf &
                                 C_InputNumber_MIN & "～" & C_InputNumber_MAX & "の間で指定してください（10 = 1mm）"

        End With
    End Sub

    ''' <summary>
    ''' Checks the input, saves, then closes the form whether the save succeeded or not.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        Dim sErrMsg As String = ""
        ' ExistInputErrorAllControl fills sErrMsg when a control fails its check; nothing is saved
        ' in that case.
        If ExistInputErrorAllControl(sErrMsg) Then
            ShowMessage("E", My.Resources.Msg_E_Message, sErrMsg)
            Exit Sub
        Else
            ' The numeric checks apply only to % and mm modes; character-mode values come from the
            ' space-code lists and are not checked here.
            If Me.rbPercent.Checked Or Me.rbSize.Checked Then
                Dim iRowTo As Integer
                Dim iRowDG As Integer
                Dim iColDG As Integer
                Dim sData As String
                For iSei As Integer = 1 To 4
                    For iMei As Integer = 1 To 4
                        ' iRowTo is the last gap index (iSei + iMei - 2) and iRowDG is the grid
                        ' row, using the same mapping as Form_Init; gap k lives in column 2k + 2.
                        ' Example: iSei=3, iMei=2 gives row 9 and gaps in columns 2, 4, 6 and 8.
                        iRowTo = iMei + iSei - 1 - 1
                        iRowDG = 4 * (iSei - 1) + iMei - 1
                        For iCol As Integer = 0 To iRowTo
                            iColDG = iCol * 2 + 2
                            sData = Me.dgvJidori.Item(iColDG, iRowDG).Value
                            ' Empty cells pass both checks because Val("") is 0; JidoriPatternSave
                            ' stores them as "0".
                            If Not IsNumeric(sData) And sData <> "" Then
                                ShowMessage("E", My.Resources.Msg_E_Message, "数値以外の文字は指定出来ません。")
                                Exit Sub
                            End If
                            ' The literals 0 and 700 are the same bounds as C_InputNumber_MIN and
                            ' C_InputNumber_MAX shown in the message.
                            If Val(sData) < 0 Or Val(sData) > 700 Then
                                ShowMessage("E", My.Resources.Msg_E_Message, "値の範囲が不正です。" & C_InputNumber_MIN & "～" & C_InputNumber_MAX & "の間で指定してください。")
                                Exit Sub
                            End If
                        Next
                    Next
                Next
                '姓、名、姓＋名
                sData = Me.txtJidoriSei.Text
                ' The three default-margin boxes get the same non-numeric and 0..700 checks as the
                ' grid cells.
                If Not IsNumeric(sData) And sData <> "" Then
                    ShowMessage("E", My.Resources.Msg_E_Message, "数値以外の文字は指定出来ません。")
                    Exit Sub
                End If
                If Val(sData) < 0 Or Val(sData) > 700 Then
                    ShowMessage("E", My.Resources.Msg_E_Message, "値の範囲が不正です。" & C_InputNumber_MIN & "～" & C_InputNumber_MAX & "の間で指定してください。")
                    Exit Sub
                End If
                sData = Me.txtJidoriMei.Text
                If Not IsNumeric(sData) And sData <> "" Then
                    ShowMessage("E", My.Resources.Msg_E_Message, "数値以外の文字は指定出来ません。")
                    Exit Sub
                End If
                If Val(sData) < 0 Or Val(sData) > 700 Then
                    ShowMessage("E", My.Resources.Msg_E_Message, "値の範囲が不正です。" & C_InputNumber_MIN & "～" & C_InputNumber_MAX & "の間で指定してください。")
                    Exit Sub
                End If
                sData = Me.txtJidoriSeiAndMei.Text
                If Not IsNumeric(sData) And sData <> "" Then
                    ShowMessage("E", My.Resources.Msg_E_Message, "数値以外の文字は指定出来ません。")
                    Exit Sub
                End If
                If Val(sData) < 0 Or Val(sData) > 700 Then
                    ShowMessage("E", My.Resources.Msg_E_Message, "値の範囲が不正です。" & C_InputNumber_MIN & "～" & C_InputNumber_MAX & "の間で指定してください。")
                    Exit Sub
                End If
            End If
        End If

        clsLog.info("字取保存　開始")
        ' JidoriPatternSave updates the shared list and writes the file; its result only decides
        ' which message is shown.
        Dim bResult As Boolean = JidoriPatternSave()

        ' This copy call runs after the save whether or not the save succeeded.
        mdFile.gs_FileCopyFromParentMachine("systemdef\", "NamePtrn.dat")

        clsLog.info("字取保存　終了：" & bResult)

        If bResult Then
            clsLog.info("字取保存　成功")
            ShowMessage("I", My.Resources.Msg_I_Save_Success, "")
        Else
            clsLog.info("字取保存　失敗")
            ShowMessage("E", My.Resources.Msg_E_Save_Fail, "")
        End If

        ' The form closes after either message, including after a failed save.
        Me.Close()

    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub Jidori_Init()
        Dim moPattern As clsJidoriPtn = Nothing
        ' rbChar is checked as a default before SetDDownList applies the pattern's own type.
        Me.rbChar.Checked = True

        If _bUpdate Then
            ' Only the first pattern whose _iID equals _sID is used.
            For i As Integer = 0 To mdJidori.arJidoriPtnList.Count - 1
                If mdJidori.arJidoriPtnList(i)._iID = _sID Then
                    moPattern = mdJidori.arJidoriPtnList(i)
                    Exit For
                End If
            Next
        Else
            moPattern = New clsJidoriPtn
            ' A new pattern gets its ID from gf_Jidori_GetMaxNewID over the current list; its
            ' other fields keep whatever clsJidoriPtn sets.
            moPattern._iID = mdJidori.gf_Jidori_GetMaxNewID(mdJidori.arJidoriPtnList)
        End If
        ' SetDDownList must run before JidoriDisplay. It creates cells of the right kind and
        ' resets every gap and default margin to "0" or to the first list entry, and JidoriDisplay
        ' then overwrites these with the pattern's values.
        SetDDownList(moPattern._iJidoriType)
        JidoriDisplay(moPattern)
    End Sub

    ''' <summary>
    ''' Rebuilds every gap cell for the given type: combo boxes of space codes for character mode,
    ''' plain text cells for % and mm. It also switches the default-margin controls to match.
    ''' </summary>
    Private Sub SetDDownList(ByVal iType As Integer)
        Dim sSpaceCodes As New List(Of String)
        Dim iSelect As Integer
        sSpaceCodes = gf_Jidori_GetSpaceValueTable()

        Dim iRow As Integer = 0
        For iSei As Integer = 1 To 4
            For iMei As Integer = 1 To 4
                ' A row with iSei and iMei markers has iSei + iMei - 1 gaps, at columns 2, 4, ...,
                ' 2 * (iSei + iMei - 1).
                For iCol As Integer = 1 To iSei + iMei - 1
                    If iType = C_JidoriType_Char Then
                        ' The old selection is read before the cell is replaced. Staying in
                        ' character mode keeps each chosen code, while a previous text cell, an
                        ' unmatched value or index 0 gives "0".
                        iSelect = DataGridViewComboBoxCell_GetSelectedIndex(Me.dgvJidori, iCol * 2, iRow)
                        Me.dgvJidori(iCol * 2, iRow) = DataGridView_SetComboBoxCell(DataGridViewComboBoxType.Other, sSpaceCodes, Nothing)
                        If iSelect <> -1 And iSelect <> 0 Then
                            DataGridViewComboBoxCell_SetValueFromSelectedIndex(Me.dgvJidori, iCol * 2, iRow, iSelect)
                        Else
                            Me.dgvJidori(iCol * 2, iRow).Value = "0"
                        End If
                    ElseIf iType = C_JidoriType_Percent Or iType = C_JidoriType_Size Then
                        Dim c As New DataGridViewTextBoxCell
                        Me.dgvJidori(iCol * 2, iRow) = c
                        Me.dgvJidori(iCol * 2, iRow).Value = "0"
                    End If
                    ' With iCol = iSei, column iCol * 2 is the gap between the last 姓 and the
                    ' first 名, and it is highlighted yellow; for example, iSei=2 highlights column
                    ' 4.
                    If iCol = iSei Then
                        Me.dgvJidori(iCol * 2, iRow).Style.BackColor = Color.LightYellow
                    End If
                Next
                iRow += 1
            Next
        Next

        ' Character mode shows three combo boxes for the default margins, filled from the same
        ' space-code table and set to its first entry. % and mm modes show text boxes reset to
        ' "0", so switching type drops the previous defaults.
        If iType = C_JidoriType_Char Then
            Me.rbChar.Checked = True
            Me.cbJidoriSei.Visible = True
            Me.cbJidoriMei.Visible = True
            Me.cbJidoriSeiAndMei.Visible = True
            Me.txtJidoriSei.Visible = False
            Me.txtJidoriMei.Visible = False
            Me.txtJidoriSeiAndMei.Visible = False
            Me.cbJidoriSei.Items.Clear()
            Me.cbJidoriSeiAndMei.Items.Clear()
            Me.cbJidoriMei.Items.Clear()
            For i As Integer = 0 To sSpaceCodes.Count - 1
                Me.cbJidoriSei.Items.Add(sSpaceCodes(i))
                Me.cbJidoriSeiAndMei.Items.Add(sSpaceCodes(i))
                Me.cbJidoriMei.Items.Add(sSpaceCodes(i))
            Next
            Me.cbJidoriSei.SelectedIndex = 0
            Me.cbJidoriSeiAndMei.SelectedIndex = 0
            Me.cbJidoriMei.SelectedIndex = 0
        ElseIf iType = C_JidoriType_Percent Then
            Me.rbPercent.Checked = True
            Me.cbJidoriSei.Visible = False
            Me.cbJidoriMei.Visible = False
            Me.cbJidoriSeiAndMei.Visible = False
            Me.txtJidoriSei.Visible = True
            Me.txtJidoriMei.Visible = True
            Me.txtJidoriSeiAndMei.Visible = True
            Me.txtJidoriSei.Text = "0"
            Me.txtJidoriMei.Text = "0"
            Me.txtJidoriSeiAndMei.Text = "0"
        ElseIf iType = C_JidoriType_Size Then
            Me.rbSize.Checked = True
            Me.cbJidoriSei.Visible = False
            Me.cbJidoriMei.Visible = False
            Me.cbJidoriSeiAndMei.Visible = False
            Me.txtJidoriSei.Visible = True
            Me.txtJidoriMei.Visible = True
            Me.txtJidoriSeiAndMei.Visible = True
            Me.txtJidoriSei.Text = "0"
            Me.txtJidoriMei.Text = "0"
            Me.txtJidoriSeiAndMei.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Returns the position of the cell's current value among its combo items, or -1 when the cell
    ''' is not a combo box or the value is not in the list.
    ''' </summary>
    Public Function DataGridViewComboBoxCell_GetSelectedIndex(ByRef dgv As AecDataGridView, ByVal iCol As Integer, ByVal iRow As Integer) As Integer
        Dim iIndex As Integer = -1
        Dim cell As DataGridViewComboBoxCell
        Dim sValue As String = dgv(iCol, iRow).Value
        If TypeOf dgv(iCol, iRow) Is DataGridViewComboBoxCell Then
            cell = DirectCast(dgv(iCol, iRow), DataGridViewComboBoxCell)
            For i As Integer = 0 To cell.Items.Count - 1
                If cell.Items(i) = sValue Then
                    iIndex = i
                    Exit For
                End If
            Next
        End If
        Return iIndex
    End Function

    ''' <summary>
    ''' Sets the cell to the item at iIndex when the cell is a combo box and iIndex is below the
    ''' item count; otherwise the cell is left unchanged. SetDDownList passes only indexes other
    ''' than -1 and 0.
    ''' </summary>
    Public Sub DataGridViewComboBoxCell_SetValueFromSelectedIndex(ByRef dgv As AecDataGridView, ByVal iCol As Integer, ByVal iRow As Integer, ByVal iIndex As Integer)
        If TypeOf dgv(iCol, iRow) Is DataGridViewComboBoxCell Then
            Dim cell As DataGridViewComboBoxCell = DirectCast(dgv(iCol, iRow), DataGridViewComboBoxCell)
            If cell.Items.Count > iIndex Then
                Dim sValue As String = cell.Items(iIndex)
                dgv(iCol, iRow).Value = sValue
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies a pattern into the form: the ID (shown read-only), the name, each entry's gap values
    ''' into its grid row, and the three default margins into the controls for the pattern's type.
    ''' </summary>
    Private Sub JidoriDisplay(ByVal moPattern As clsJidoriPtn)
        Dim sSpaceCodes As New List(Of String)
        sSpaceCodes = mdJidori.gf_Jidori_GetSpaceValueTable()

        Me.txtJidoriID.Text = moPattern._iID
        Me.txtJidoriID.Enabled = False
        Me.txtJidoriName.Text = moPattern._sName

        ' Each entry carries its own 姓/名 counts, so rows are found with the same mapping the save
        ' uses; entries whose counts give a negative row are skipped.
        For i As Integer = 0 To moPattern.Count - 1
            Dim iSei As Integer = moPattern(i)._iSei
            Dim iMei As Integer = moPattern(i)._iMei
            Dim iRowTo As Integer = iSei + iMei - 1 - 1
            Dim iRowDG As Integer = 4 * (iSei - 1) + iMei - 1
            Dim iCol As Integer
            Dim sData As String
            If iRowDG >= 0 Then
                iCol = 2
                ' Here iRow counts gap positions, not grid rows: value k of the entry goes to
                ' column 2k + 2 of row iRowDG.
                For iRow As Integer = 0 To iRowTo
                    sData = moPattern(i)(iRow)
                    If moPattern._iJidoriType = C_JidoriType_Char Then
                        ' In character mode a value not found in the space-code table is not
                        ' written, so the cell keeps the "0" set by SetDDownList.
                        If sSpaceCodes.Contains(sData) Then
                            Me.dgvJidori.Item(iCol, iRowDG).Value = sData
                        End If
                    Else
                        Me.dgvJidori.Item(iCol, iRowDG).Value = sData
                    End If
                    iCol += 2
                Next
            End If
        Next

        ' Only one of the two control sets is visible for a given type, so the defaults go either
        ' to the combo boxes or to the text boxes.
        If moPattern._iJidoriType = C_JidoriType_Char Then
            Me.cbJidoriSei.Text = moPattern._sDefMgnSei
            Me.cbJidoriSeiAndMei.Text = moPattern._sDefMgnSeiMei
            Me.cbJidoriMei.Text = moPattern._sDefMgnMei
        ElseIf moPattern._iJidoriType = C_JidoriType_Percent Then
            Me.txtJidoriSei.Text = moPattern._sDefMgnSei
            Me.txtJidoriSeiAndMei.Text = moPattern._sDefMgnSeiMei
            Me.txtJidoriMei.Text = moPattern._sDefMgnMei
        ElseIf moPattern._iJidoriType = C_JidoriType_Size Then
            Me.txtJidoriSei.Text = moPattern._sDefMgnSei
            Me.txtJidoriSeiAndMei.Text = moPattern._sDefMgnSeiMei
            Me.txtJidoriMei.Text = moPattern._sDefMgnMei
        End If

    End Sub

    ''' <summary>
    ''' Builds a fresh pattern from the form instead of editing the loaded one, puts it into
    ''' mdJidori.arJidoriPtnList and writes the whole list. Returns True only if gf_Jidori_Save
    ''' succeeds.
    ''' </summary>
    Private Function JidoriPatternSave() As Boolean
        Dim moPattern As New clsJidoriPtn
        Dim sDefMgnSei As String = ""
        Dim sDefMgnMei As String = ""
        Dim sDefMgnSeiMei As String = ""
        ' Val turns the read-only ID text into a number.
        moPattern._iID = Val(Me.txtJidoriID.Text)        '字取りパターンID
        moPattern._sName = Me.txtJidoriName.Text            '字取りパターン名
        ' The type stays 0 (character) unless the % or mm radio button is checked; the codes match
        ' C_JidoriType_*.
        moPattern._iJidoriType = 0
        If Me.rbPercent.Checked Then
            moPattern._iJidoriType = 1
        ElseIf Me.rbSize.Checked Then
            moPattern._iJidoriType = 2
        End If

        Dim iMei, iSei, iCnt, iCol, iRow As Integer
        Dim asData() As String
        Dim sData As String
        For iSei = 1 To 4
            For iMei = 1 To 4
                ' iCnt is the last gap index, so asData holds iSei + iMei - 1 values; for example,
                ' iSei=1, iMei=1 gives one value, taken from column 2 of row 0.
                iCnt = iMei + iSei - 1 - 1
                iRow = 4 * (iSei - 1) + iMei - 1
                ReDim asData(iCnt)
                For iCol = 0 To iCnt
                    sData = Me.dgvJidori.Item(iCol * 2 + 2, iRow).Value
                    ' Blank cells are stored as "0" so every entry has a value at each gap.
                    If sData = "" Then
                        sData = "0"
                    End If
                    asData(iCol) = sData
                Next
                moPattern.UpdateItem(iSei, iMei, asData)
            Next
        Next

        If moPattern._iJidoriType = C_JidoriType_Char Then
            sDefMgnSei = Me.cbJidoriSei.Text
            sDefMgnSeiMei = Me.cbJidoriSeiAndMei.Text
            sDefMgnMei = Me.cbJidoriMei.Text
        ElseIf moPattern._iJidoriType = C_JidoriType_Percent _
            Or moPattern._iJidoriType = C_JidoriType_Size Then
            sDefMgnSei = Me.txtJidoriSei.Text
            sDefMgnSeiMei = Me.txtJidoriSeiAndMei.Text
            sDefMgnMei = Me.txtJidoriMei.Text
        End If
        ' Blank default margins are stored as "0" in the same way.
        If sDefMgnSei = "" Then
            sDefMgnSei = "0"
        End If
        moPattern._sDefMgnSei = sDefMgnSei

        If sDefMgnSeiMei = "" Then
            sDefMgnSeiMei = "0"
        End If
        moPattern._sDefMgnSeiMei = sDefMgnSeiMei

        If sDefMgnMei = "" Then
            sDefMgnMei = "0"
        End If
        moPattern._sDefMgnMei = sDefMgnMei

        Dim bWork As Boolean = False

        ' In update mode the first pattern with the same ID is removed, and the rebuilt one is
        ' appended, so the edited pattern moves to the end of the list. Exit For stops the loop
        ' right after the removal shifts the indexes.
        If _bUpdate Then
            For i As Integer = 0 To mdJidori.arJidoriPtnList.Count - 1
                Dim moDelPtn As clsJidoriPtn
                moDelPtn = mdJidori.arJidoriPtnList(i)
                If moDelPtn._iID = moPattern._iID Then
                    mdJidori.arJidoriPtnList.Remove(moDelPtn)
                    Exit For
                End If
            Next
        End If
        mdJidori.arJidoriPtnList.Add(moPattern)

        ' The shared list has already been changed at this point, so a failed write still leaves
        ' the list in memory updated.
        If Not mdJidori.gf_Jidori_Save(mdJidori.arJidoriPtnList, mdCommon.gf_FileFolder_Get("NamePtrn.dat", True)) Then
        Else
            bWork = True
        End If

        Return bWork

    End Function

    ''' <summary>
    ''' Runs after the clicked button is checked, so the type is read from the radio buttons and all
    ''' cells are rebuilt through SetDDownList.
    ''' </summary>
    Private Sub rbJidoriType_Click(sender As Object, e As EventArgs) Handles rbChar.Click, rbPercent.Click, rbSize.Click
        Dim iType As Integer = 0
        If Me.rbPercent.Checked Then
            iType = 1
        ElseIf Me.rbSize.Checked Then
            iType = 2
        End If
        SetDDownList(iType)
    End Sub

    Private Sub dgvJidori_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgvJidori.CellBeginEdit
        Dim dgv As AecDataGridView = DirectCast(sender, AecDataGridView)
        ' Editing is cancelled in column 0 and every odd column, leaving only the even gap columns
        ' 2..14 editable. Gray cells beyond a row's gaps can still be edited, but
        ' JidoriPatternSave does not read them.
        If e.ColumnIndex = 0 Or e.ColumnIndex = 1 Or e.ColumnIndex = 3 Or e.ColumnIndex = 5 Or
           e.ColumnIndex = 7 Or e.ColumnIndex = 9 Or e.ColumnIndex = 11 Or e.ColumnIndex = 13 Or
           e.ColumnIndex = 15 Then
            e.Cancel = True
        End If
    End Sub
End Class
