''' <summary>
''' Edits a condition-branching pattern definition made of two condition column lists (side 1 and
''' side 2), groups of extra columns keyed by condition name, and a matrix that assigns a base
''' pattern to every pairing of a side-1 row and a side-2 column. The constructor loads the
''' definition into _cAutoPS and builds the column catalogue, and Load fills the base-pattern combo
''' box before both grids. Every add, delete or radio change mutates _cAutoPS and redraws dgvColumn
''' for the side whose radio button is checked. The matrix dgvAutoPS is resized only when SetAutoPS
''' runs, at load or from btnColumnSave, and saving serializes _cAutoPS plus the matrix into
''' tab-separated text.
''' </summary>
Public Class frmAutoPatternSelect

#Region "Const"
    ''' <summary>
    ''' Column indexes of dgvColumn: 0 is the check box used to pick rows and 1 holds the condition
    ''' column name; group member names start at index 2.
    ''' </summary>
    Enum emList
        Sel
        ColName
    End Enum
#End Region

#Region "Var"
    ''' <summary>
    ''' Path of the definition being edited; when empty, btnSave asks for a name and stores the
    ''' choice here.
    ''' </summary>
    Dim _sFileName As String
    Dim _iBunrui1ID, _iBunrui2ID As Integer
    Dim _iPrintSide As Integer
    ''' <summary>
    ''' Shared model of the definition; the handlers read and mutate its Condition, Group and
    ''' PatternDef members directly, and btnSave serializes it.
    ''' </summary>
    Dim _cAutoPS As clsAutoPS
    ''' <summary>
    ''' dicDB and dicColumn share the keys 1..N filled by Set_Column: dicDB maps a key to a database
    ''' field name, dicColumn maps it to a display name, and the key itself is the column number
    ''' written to the saved file.
    ''' </summary>
    Dim dicDB As Dictionary(Of Integer, String)
    Dim dicColumn As Dictionary(Of Integer, String)
#End Region

#Region "コンストラクタ"
    ''' <summary>
    ''' The definition is loaded here, but the grids are filled only on Load, after the designer
    ''' controls exist.
    ''' </summary>
    Public Sub New(ByVal sFileName As String, ByVal iBunrui1ID As Integer, ByVal iBunrui2ID As Integer, Optional ByVal iPrintSide As Integer = 0)
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _cAutoPS = New clsAutoPS(sFileName)
        _sFileName = sFileName
        _iBunrui1ID = iBunrui1ID
        _iBunrui2ID = iBunrui2ID
        _iPrintSide = iPrintSide
        dicDB = New Dictionary(Of Integer, String)
        dicColumn = New Dictionary(Of Integer, String)
        ' Must run before any save, since the name-to-number lookups in
        ' gf_APS_MakeConditionStringLine iterate these dictionaries.
        Set_Column()
    End Sub
#End Region

#Region "フォーム動作"
    Private Sub frmAutoPatternSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Form_Init()
    End Sub
    ''' <summary>
    ''' Order matters: cbBasePattern is filled before SetAutoPS, which copies the combo items into
    ''' every matrix cell. With an empty combo every cell would get an empty choice list, and no
    ''' PatternDef value would be restored.
    ''' </summary>
    Private Sub Form_Init()
        Me.lblFileName.Text = _sFileName
        'コンボボックスにパターン定義を表示
        Dim sSelect As String = "lBunrui1ID = " & _iBunrui1ID & " and sFileName like '%.lof' and lPrintSide=" & _iPrintSide
        mdControlCommon.ComboBox_Set(Me.cbBasePattern, "JTF", sSelect, Nothing, False)
        ' The side-1 list is shown first regardless of the radio buttons; later redraws follow
        ' rbCondition1 and rbCondition2.
        DisplayConditionColumn(_cAutoPS.Condition1, _cAutoPS.Group1)
        SetAutoPS()
    End Sub

    ''' <summary>
    ''' Keys come from a running counter, so the position of each pair is its column number in saved
    ''' files: sKaisyaNm gets 1, sEmail 18, sAddressNm1 33 and sPartsSentaku4 69. Inserting or
    ''' reordering an entry renumbers everything after it, and loops elsewhere assume the keys run
    ''' 1..Count without gaps.
    ''' </summary>
    Private Sub Set_Column()
        Dim iNO As Integer = 1
        dicDB.Add(iNO, "sKaisyaNm")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_KaisyaNm)
        iNO += 1
        dicDB.Add(iNO, "sSosikiNm")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_SoshikiNm)
        iNO += 1
        dicDB.Add(iNO, "sBusyoNm1")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_BusyoNm1)
        iNO += 1
        dicDB.Add(iNO, "sBusyoNm2")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_BusyoNm2)
        iNO += 1
        dicDB.Add(iNO, "sBusyoNm3")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_BusyoNm3)
        iNO += 1
        dicDB.Add(iNO, "sYakuNm1")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_YakuNm1)
        iNO += 1
        dicDB.Add(iNO, "sYakuNm2")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_YakuNm2)
        iNO += 1
        dicDB.Add(iNO, "sSikakuNm1")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_ShikakuNm1)
        iNO += 1
        dicDB.Add(iNO, "sSikakuNm2")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_ShikakuNm2)
        iNO += 1
        dicDB.Add(iNO, "sRubiSei")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_RubiSei)
        iNO += 1
        dicDB.Add(iNO, "sRubiMei")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_RubiMei)
        iNO += 1
        dicDB.Add(iNO, "sNameSei")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_NameSei)
        iNO += 1
        dicDB.Add(iNO, "sNameMei")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_NameMei)
        iNO += 1
        dicDB.Add(iNO, "sKeitai")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Keitai1)
        iNO += 1
        dicDB.Add(iNO, "sKeitai2")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Keitai2)
        iNO += 1
        dicDB.Add(iNO, "sKeitai3")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Keitai3)
        iNO += 1
        dicDB.Add(iNO, "sPasoID")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_PasoID)
        iNO += 1
        dicDB.Add(iNO, "sEmail")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Email1)
        iNO += 1
        dicDB.Add(iNO, "sEmail2")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Email2)
        iNO += 1
        dicDB.Add(iNO, "sEmail3")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Email3)
        iNO += 1
        dicDB.Add(iNO, "sBmail")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_VoiceMail)
        iNO += 1
        dicDB.Add(iNO, "sURL")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_URL)
        iNO += 1
        dicDB.Add(iNO, "sFree1")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Free1)
        iNO += 1
        dicDB.Add(iNO, "sFree2")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Free2)
        iNO += 1
        dicDB.Add(iNO, "sFree3")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Free3)
        iNO += 1
        dicDB.Add(iNO, "sFree4")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Free4)
        iNO += 1
        dicDB.Add(iNO, "sFree5")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Free5)
        iNO += 1
        dicDB.Add(iNO, "sFree6")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Free6)
        iNO += 1
        dicDB.Add(iNO, "sFree7")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Free7)
        iNO += 1
        dicDB.Add(iNO, "sFree8")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Free8)
        iNO += 1
        dicDB.Add(iNO, "sFree9")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Free9)
        iNO += 1
        dicDB.Add(iNO, "sFree10")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Free10)
        iNO += 1
        dicDB.Add(iNO, "sAddressNm1")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_AddressNm1)
        iNO += 1
        dicDB.Add(iNO, "sYubin1")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Yubin1)
        iNO += 1
        dicDB.Add(iNO, "sAddressA1")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Address1_1)
        iNO += 1
        dicDB.Add(iNO, "sAddressB1")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Address1_2)
        iNO += 1
        dicDB.Add(iNO, "sAddressC1")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Address1_3)
        iNO += 1
        dicDB.Add(iNO, "sTelA1")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_TELFAX1_1)
        iNO += 1
        dicDB.Add(iNO, "sTelB1")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_TELFAX1_2)
        iNO += 1
        dicDB.Add(iNO, "sFax1")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_TELFAX1_3)
        iNO += 1
        dicDB.Add(iNO, "sTelFaxD1")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_TELFAX1_4)
        iNO += 1
        dicDB.Add(iNO, "sTelFaxE1")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_TELFAX1_5)
        iNO += 1
        dicDB.Add(iNO, "sTelFaxF1")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_TELFAX1_6)
        iNO += 1

        ' Each of the three address blocks adds eleven entries in the same order, so block 2
        ' starts at key 44 and block 3 at key 55.
        dicDB.Add(iNO, "sAddressNm2")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_AddressNm2)
        iNO += 1
        dicDB.Add(iNO, "sYubin2")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Yubin2)
        iNO += 1
        dicDB.Add(iNO, "sAddressA2")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Address2_1)
        iNO += 1
        dicDB.Add(iNO, "sAddressB2")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Address2_2)
        iNO += 1
        dicDB.Add(iNO, "sAddressC2")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Address2_3)
        iNO += 1
        dicDB.Add(iNO, "sTelA2")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_TELFAX2_1)
        iNO += 1
        dicDB.Add(iNO, "sTelB2")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_TELFAX2_2)
        iNO += 1
        dicDB.Add(iNO, "sFax2")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_TELFAX2_3)
        iNO += 1
        dicDB.Add(iNO, "sTelFaxD2")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_TELFAX2_4)
        iNO += 1
        dicDB.Add(iNO, "sTelFaxE2")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_TELFAX2_5)
        iNO += 1
        dicDB.Add(iNO, "sTelFaxF2")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_TELFAX2_6)
        iNO += 1

        dicDB.Add(iNO, "sAddressNm3")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_AddressNm3)
        iNO += 1
        dicDB.Add(iNO, "sYubin3")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Yubin3)
        iNO += 1
        dicDB.Add(iNO, "sAddressA3")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Address3_1)
        iNO += 1
        dicDB.Add(iNO, "sAddressB3")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Address3_2)
        iNO += 1
        dicDB.Add(iNO, "sAddressC3")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_Address3_3)
        iNO += 1
        dicDB.Add(iNO, "sTelA3")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_TELFAX3_1)
        iNO += 1
        dicDB.Add(iNO, "sTelB3")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_TELFAX3_2)
        iNO += 1
        dicDB.Add(iNO, "sFax3")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_TELFAX3_3)
        iNO += 1
        dicDB.Add(iNO, "sTelFaxD3")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_TELFAX3_4)
        iNO += 1
        dicDB.Add(iNO, "sTelFaxE3")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_TELFAX3_5)
        iNO += 1
        dicDB.Add(iNO, "sTelFaxF3")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_TELFAX3_6)
        iNO += 1

        dicDB.Add(iNO, "sPartsSentaku1")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_SentakuImage1)
        iNO += 1
        dicDB.Add(iNO, "sPartsSentaku2")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_SentakuImage2)
        iNO += 1
        dicDB.Add(iNO, "sPartsSentaku3")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_SentakuImage3)
        iNO += 1
        dicDB.Add(iNO, "sPartsSentaku4")
        dicColumn.Add(iNO, My.Resources.Resources.Column_Name_SentakuImage4)
        iNO += 1
    End Sub

    ''' <summary>
    ''' Rebuilds dgvColumn from scratch for one side, with one row per condition name and that
    ''' condition's group members laid out to the right. The width comes from the largest group in
    ''' dcGroup, including groups whose key is not in lstCondition. For example, groups A→[x,y,z]
    ''' and B→[w] give iMaxCount 3 and ColumnCount 5: check box, name and three group columns, with
    ''' row B leaving its last two cells empty.
    ''' </summary>
    Private Sub DisplayConditionColumn(ByRef lstCondition As List(Of String), ByRef dcGroup As Dictionary(Of String, List(Of String)))
        Dim lstGroup As List(Of String)
        Dim iMaxCount As Integer = 0
        For Each sKey As String In dcGroup.Keys
            If iMaxCount < dcGroup.Item(sKey).Count Then
                iMaxCount = dcGroup.Item(sKey).Count
            End If
        Next
        ' Clearing the columns also drops the old check-box column, so it is re-added first.
        ' Raising ColumnCount afterwards appends plain text columns behind it, which keeps the
        ' check box at emList.Sel.
        Me.dgvColumn.Rows.Clear()
        Me.dgvColumn.Columns.Clear()
        With Me.dgvColumn
            .RowHeadersVisible = False
            .Columns.Add(New DataGridViewCheckBoxColumn())
        End With
        ' With no groups, only the check-box and name columns exist.
        If iMaxCount = 0 Then
            Me.dgvColumn.ColumnCount = 2
        Else
            Me.dgvColumn.ColumnCount = iMaxCount + 2
        End If
        Me.dgvColumn.RowCount = lstCondition.Count
        With Me.dgvColumn
            .Columns(0).HeaderText = My.Resources.Resources.Column_DGVHeader_Select
            .Columns(1).HeaderText = My.Resources.Resources.Column_DGVHeader_Column
            .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(0).Width = 50
            .Columns(1).Width = 200
        End With
        If Me.dgvColumn.ColumnCount > 2 Then
            For i As Integer = 2 To Me.dgvColumn.ColumnCount - 1
                Me.dgvColumn.Columns(i).HeaderText = My.Resources.Resources.Column_DGVHeader_GroupName
                Me.dgvColumn.Columns(i).Width = 200
            Next
        End If
        ' Groups are looked up by condition name, so a group is shown only if its key equals an
        ' entry of lstCondition exactly.
        For i As Integer = 0 To lstCondition.Count - 1
            Me.dgvColumn(emList.ColName, i).Value = lstCondition.Item(i)
            If dcGroup.ContainsKey(lstCondition.Item(i)) Then
                lstGroup = dcGroup.Item(lstCondition.Item(i))
                For k As Integer = 0 To lstGroup.Count - 1
                    Me.dgvColumn(k + 2, i).Value = lstGroup.Item(k)
                Next
            End If
        Next
        ' AllSelect(True) followed by AllSelect(False) leaves the grid as the unselect-all button
        ' does, so no row starts out checked after a redraw.
        Me.dgvColumn.NotSortable()
        Me.dgvColumn.AllSelect(True)
        Me.dgvColumn.AllSelect(False)
    End Sub

    ''' <summary>
    ''' Applies pending condition changes to the matrix: SetAutoPS resizes dgvAutoPS to the current
    ''' condition counts, and SetInitPattern(False) then fills only the cells that are still empty
    ''' with the base pattern.
    ''' </summary>
    Private Sub btnColumnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnColumnSave.Click
        SetAutoPS()
        SetInitPattern(False)
    End Sub
    ''' <summary>
    ''' Builds the matrix with side-1 conditions plus one as rows and side-2 conditions plus one as
    ''' columns, both numbered from 0 in the headers. Every cell is replaced by a combo box listing
    ''' the values of cbBasePattern's items. A cell takes the matching tab-separated field of
    ''' PatternDef row j when that name is in the list; otherwise it keeps its value from before the
    ''' rebuild. For example, PatternDef(1) = "P1&lt;tab&gt;P2" sets row 1, columns 0 and 1, to P1
    ''' and P2 even if the user had chosen something else.
    ''' </summary>
    Private Sub SetAutoPS()
        Dim lstCondition As List(Of String)
        Dim sPattern As String
        Dim asPattern() As String = Nothing
        Dim sSelectItem As String

        With Me.dgvAutoPS
            .RowCount = _cAutoPS.Condition1.Count + 1
            .ColumnCount = _cAutoPS.Condition2.Count + 1

            .RowHeadersWidth = 100
            ' The header spans two lines via CR LF: the top line marks condition 2 running across,
            ' the bottom line condition 1 running down.
            .TopLeftHeaderCell.Value = "　　→" & My.Resources.Resources.Column_DGVHeader_Condition & "2" + Chr(13) + Chr(10) + "↓" & My.Resources.Resources.Column_DGVHeader_Condition & "1"
            For iCol As Integer = 0 To .ColumnCount - 1
                .Columns(iCol).HeaderText = iCol
                .Columns(iCol).Width = 200
            Next
            For j As Integer = 0 To .RowCount - 1
                .Rows(j).HeaderCell.Value = CStr(j)
                sPattern = ""
                ' Rows beyond PatternDef keep sPattern empty, so only the preserved cell value
                ' applies. asPattern may still hold the previous row's fields, but it is not read
                ' while sPattern is empty.
                If j <= _cAutoPS.PatternDef.Count - 1 Then
                    sPattern = _cAutoPS.PatternDef.Item(j)
                    asPattern = sPattern.Split(CChar(Chr(9)))
                End If
                For i As Integer = 0 To .ColumnCount - 1
                    lstCondition = New List(Of String)
                    ' The choice list is rebuilt for each cell, so every combo cell gets its own
                    ' list instance.
                    For k As Integer = 0 To Me.cbBasePattern.Items.Count - 1
                        lstCondition.Add(CType(Me.cbBasePattern.Items.Item(k), KeyValuePair(Of String, String)).Value)
                    Next
                    ' Read before the cell object is replaced, because the new combo cell starts
                    ' without the old value.
                    sSelectItem = CStr(Me.dgvAutoPS(i, j).Value)
                    Me.dgvAutoPS(i, j) = DataGridView_SetComboBoxCell(DataGridViewComboBoxType.Other, lstCondition, Nothing)
                    If Not sSelectItem = "" Then Me.dgvAutoPS(i, j).Value = sSelectItem
                    If Not sPattern = "" Then
                        If i <= asPattern.Count - 1 Then
                            ' A PatternDef name missing from the current choice list is ignored,
                            ' and the cell keeps the value restored above.
                            If lstCondition.Contains(asPattern(i)) Then Me.dgvAutoPS(i, j).Value = asPattern(i)
                        End If
                    End If
                Next
            Next
        End With
        Me.dgvAutoPS.NotSortable()
    End Sub

    ''' <summary>
    ''' Appends every name already used anywhere to the caller's list: both condition lists, then
    ''' all members of both group dictionaries, keeping duplicates as found.
    ''' </summary>
    Private Sub GetSetColumn(ByRef lstColumn As List(Of String))
        For i As Integer = 0 To _cAutoPS.Condition1.Count - 1
            lstColumn.Add(_cAutoPS.Condition1.Item(i))
        Next
        For i As Integer = 0 To _cAutoPS.Condition2.Count - 1
            lstColumn.Add(_cAutoPS.Condition2.Item(i))
        Next
        Dim lstGroup As List(Of String)
        For Each sKey As String In _cAutoPS.Group1.Keys
            lstGroup = _cAutoPS.Group1.Item(sKey)
            For i As Integer = 0 To lstGroup.Count - 1
                lstColumn.Add(lstGroup.Item(i))
            Next
        Next
        For Each sKey As String In _cAutoPS.Group2.Keys
            lstGroup = _cAutoPS.Group2.Item(sKey)
            For i As Integer = 0 To lstGroup.Count - 1
                lstColumn.Add(lstGroup.Item(i))
            Next
        Next
    End Sub

    ''' <summary>
    ''' Shared by both add buttons; the sender's Name decides between adding conditions and adding
    ''' members to a group. In group mode exactly one dgvColumn row must be checked: none exits
    ''' silently, more than one shows an error, and the checked row's name becomes the group key.
    ''' </summary>
    Private Sub btnColumnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnColumnAdd.Click, btnGroupAdd.Click
        Dim frm As New frmAutoPatternSelectColumnSetting
        Dim lstColumn As New List(Of String)
        Dim lstSelData As List(Of String)
        Dim lstMatchName As New List(Of String)
        Dim iSelectCount As Integer = 0
        Dim sGroupName As String = ""
        If CType(sender, ZendaroExtendControl.AecButton).Name = "btnGroupAdd" Then
            sGroupName = ""
            For i As Integer = 0 To Me.dgvColumn.RowCount - 1
                If CBool(Me.dgvColumn(emList.Sel, i).Value) Then
                    sGroupName = Me.dgvColumn(emList.ColName, i).Value
                    iSelectCount += 1
                End If
            Next
            ' The name is also empty when the only checked row has no name in its name cell.
            If sGroupName = "" Then Exit Sub
            If iSelectCount > 1 Then
                Call ShowMessage("E", My.Resources.Resources.Msg_E_AutoSelect_AddGroupMultiSelect, "")
                Exit Sub
            End If
        End If
        ' The dialog receives the names already in use through _lstSelData and the full catalogue
        ' through _lstColumn in key order 1..Count. After OK, whatever _lstSelData then holds is
        ' treated as the names to add.
        GetSetColumn(lstColumn)

        For i As Integer = 0 To lstColumn.Count - 1
            frm._lstSelData.Add(lstColumn.Item(i))
        Next

        For i As Integer = 1 To dicColumn.Count
            frm._lstColumn.Add(dicColumn.Item(i))
        Next

        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Group mode appends to the existing member list of that condition on the checked
            ' side, or starts a new list. It then stores the list under the same key, and the
            ' indexer assignment adds the key when it is new.
            If Not sGroupName = "" Then
                If Me.rbCondition1.Checked Then
                    If _cAutoPS.Group1.ContainsKey(sGroupName) Then
                        lstMatchName = _cAutoPS.Group1.Item(sGroupName)
                    Else
                        lstMatchName = New List(Of String)
                    End If
                End If
                If Me.rbCondition2.Checked Then
                    If _cAutoPS.Group2.ContainsKey(sGroupName) Then
                        lstMatchName = _cAutoPS.Group2.Item(sGroupName)
                    Else
                        lstMatchName = New List(Of String)
                    End If
                End If
                lstSelData = frm._lstSelData
                For i As Integer = 0 To lstSelData.Count - 1
                    lstMatchName.Add(lstSelData.Item(i))
                Next
                If Me.rbCondition1.Checked Then
                    _cAutoPS.Group1.Item(sGroupName) = lstMatchName
                End If
                If Me.rbCondition2.Checked Then
                    _cAutoPS.Group2.Item(sGroupName) = lstMatchName
                End If
            Else
                ' Condition mode appends each returned name to the end of the checked side's list;
                ' this loop does not skip names already present.
                lstSelData = frm._lstSelData
                For i As Integer = 0 To lstSelData.Count - 1
                    If Me.rbCondition1.Checked Then
                        _cAutoPS.Condition1.Add(lstSelData.Item(i))
                    End If
                    If Me.rbCondition2.Checked Then
                        _cAutoPS.Condition2.Add(lstSelData.Item(i))
                    End If
                Next
            End If

            ' Only dgvColumn is redrawn; dgvAutoPS keeps its old size until btnColumnSave or a
            ' reload calls SetAutoPS.
            If Me.rbCondition1.Checked Then
                DisplayConditionColumn(_cAutoPS.Condition1, _cAutoPS.Group1)
            End If
            If Me.rbCondition2.Checked Then
                DisplayConditionColumn(_cAutoPS.Condition2, _cAutoPS.Group2)
            End If
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler. The null check covers calls made before the
    ''' constructor assigns _cAutoPS, such as while InitializeComponent applies designer values.
    ''' </summary>
    Private Sub rbCondition_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbCondition1.CheckedChanged, rbCondition2.CheckedChanged
        If Not IsNothing(_cAutoPS) Then
            If Me.rbCondition1.Checked Then
                DisplayConditionColumn(_cAutoPS.Condition1, _cAutoPS.Group1)
            End If
            If Me.rbCondition2.Checked Then
                DisplayConditionColumn(_cAutoPS.Condition2, _cAutoPS.Group2)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forces the base pattern into every matrix cell.
    ''' </summary>
    Private Sub btnPatternSetting_Click(sender As System.Object, e As System.EventArgs) Handles btnPatternSetting.Click
        SetInitPattern(True)
    End Sub

    ''' <summary>
    ''' With bUpdateAll True every cell ends up with cbBasePattern.Text; with False only empty cells
    ''' are filled and existing choices stay. A cell holding Nothing compares equal to "" in this
    ''' string comparison, so it counts as empty.
    ''' </summary>
    Private Sub SetInitPattern(bUpdateAll As Boolean)
        For iRow As Integer = 0 To Me.dgvAutoPS.RowCount - 1
            For iCol As Integer = 0 To Me.dgvAutoPS.ColumnCount - 1
                If Me.dgvAutoPS(iCol, iRow).Value <> "" Then
                    If bUpdateAll Then Me.dgvAutoPS(iCol, iRow).Value = Me.cbBasePattern.Text
                Else
                    Me.dgvAutoPS(iCol, iRow).Value = Me.cbBasePattern.Text
                End If
            Next
        Next
    End Sub
    Private Sub btnBack_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared by both delete buttons: btnDelete removes each checked name from the checked side's
    ''' condition list and its group, while btnGroupDel removes only the group. The grid is redrawn
    ''' only if at least one row was checked, and the matrix is not resized here.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click, btnGroupDel.Click
        Dim sdel As String
        Dim bDelCondition As Boolean = False
        Dim bExec As Boolean = False
        If CType(sender, ZendaroExtendControl.AecButton).Name = "btnDelete" Then bDelCondition = True
        For i As Integer = 0 To Me.dgvColumn.RowCount - 1
            If CBool(Me.dgvColumn(emList.Sel, i).Value) Then
                sdel = Me.dgvColumn(emList.ColName, i).Value
                If Me.rbCondition1.Checked Then
                    If bDelCondition Then
                        If _cAutoPS.Condition1.Contains(sdel) Then _cAutoPS.Condition1.Remove(sdel)
                    End If
                    ' Group keys are condition names, so deleting a condition also drops that
                    ' condition's group members.
                    If _cAutoPS.Group1.ContainsKey(sdel) Then _cAutoPS.Group1.Remove(sdel)
                End If
                If Me.rbCondition2.Checked Then
                    If bDelCondition Then
                        If _cAutoPS.Condition2.Contains(sdel) Then _cAutoPS.Condition2.Remove(sdel)
                    End If
                    If _cAutoPS.Group2.ContainsKey(sdel) Then _cAutoPS.Group2.Remove(sdel)
                End If
                bExec = True
            End If
        Next
        If bExec Then
            If Me.rbCondition1.Checked Then
                DisplayConditionColumn(_cAutoPS.Condition1, _cAutoPS.Group1)
            End If
            If Me.rbCondition2.Checked Then
                DisplayConditionColumn(_cAutoPS.Condition2, _cAutoPS.Group2)
            End If
        End If
    End Sub

    Private Sub btnAllSelect_Click(sender As System.Object, e As System.EventArgs) Handles btnAllSelect.Click
        Me.dgvColumn.AllSelect(True)
    End Sub
    Private Sub btnAllUnSelect_Click(sender As System.Object, e As System.EventArgs) Handles btnAllUnSelect.Click
        Me.dgvColumn.AllSelect(False)
    End Sub
    ''' <summary>
    ''' Writes the definition as lines of tab-separated text in this order: a header line, two empty
    ''' lines, the side-1 condition lines, a "Side_B" marker and three empty lines, the side-2
    ''' condition lines, then "PatternDef", an empty line and the matrix.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Dim lstWrite As New List(Of String)
        Dim sWrite As String, sSelect As String
        Dim iConditionCount1, iConditionCount2 As Integer
        sWrite = ""
        ' Header fields are a marker, "1", an empty field, today's date as yyyy/MM/dd and "STD",
        ' each followed by a tab, the last one included.
        sWrite += "FDF" + vbTab
        sWrite += "1" + vbTab
        sWrite += "" + vbTab
        sWrite += Format(Now(), "yyyy/MM/dd") & vbTab
        sWrite += "STD" + vbTab
        lstWrite.Add(sWrite)
        sWrite = ""
        lstWrite.Add(sWrite)
        sWrite = ""
        lstWrite.Add(sWrite)
        gf_APS_MakeConditionString(lstWrite, _cAutoPS.Condition1, _cAutoPS.Group1)
        sWrite = "Side_B"
        lstWrite.Add(sWrite)
        sWrite = ""
        lstWrite.Add(sWrite)
        sWrite = ""
        lstWrite.Add(sWrite)
        sWrite = ""
        lstWrite.Add(sWrite)
        gf_APS_MakeConditionString(lstWrite, _cAutoPS.Condition2, _cAutoPS.Group2)
        sWrite = "PatternDef"
        lstWrite.Add(sWrite)
        sWrite = ""
        lstWrite.Add(sWrite)
        iConditionCount1 = _cAutoPS.Condition1.Count
        iConditionCount2 = _cAutoPS.Condition2.Count
        ' Inclusive bounds give Count + 1 rows and columns, matching dgvAutoPS when it was built
        ' for the same counts. Cells outside the grid, as when conditions were added without
        ' pressing btnColumnSave, are written as the base pattern name, and so are empty cells.
        ' For example, two side-1 and one side-2 conditions give three lines of two tab-separated
        ' names.
        For iRow As Integer = 0 To iConditionCount1
            sWrite = ""
            For iCol As Integer = 0 To iConditionCount2
                If Not iCol = 0 Then
                    sWrite += Chr(9)
                End If
                sSelect = ""
                If Me.dgvAutoPS.RowCount - 1 < iRow Or Me.dgvAutoPS.ColumnCount - 1 < iCol Then
                    sSelect = Me.cbBasePattern.Text
                Else
                    sSelect = CStr(Me.dgvAutoPS(iCol, iRow).Value)
                    If sSelect = "" Then sSelect = Me.cbBasePattern.Text
                End If

                sWrite += sSelect
            Next
            lstWrite.Add(sWrite)
        Next

        'ファイル保存
        If _sFileName = "" Then
            ' When there is no file yet, the user picks one under the pattern folder with a .jtf
            ' extension, and the choice is kept in _sFileName.
            _sFileName = gf_Dialog_FileSave(".jtf", gf_FileFolder_Get("pattern\", False))
        End If
        ' If the name is still empty, nothing is written and the form stays open.
        If _sFileName <> "" Then
            ' The file is written with the character code from configuration, and the form closes
            ' only after this write.
            gf_TextFile_Save(_sFileName, lstWrite, False, gf_Config_Get(ConfigKeys.CharCode), False)

            Call ShowMessage("I", My.Resources.Resources.Msg_I_Save_Success, "")
            clsLog.info("条件分岐　保存成功　ファイル名：" + _sFileName)
            Me.Close()
        End If

    End Sub

    Private Sub gf_APS_MakeConditionString(ByRef lstWrite As List(Of String), ByRef lstCondition As List(Of String), ByRef dicGroup As Dictionary(Of String, List(Of String)))
        Dim sString As String
        Dim lstGroup As List(Of String)
        Dim iIndex As Integer = 1
        For i As Integer = 0 To lstCondition.Count - 1
            sString = gf_APS_MakeConditionStringLine(iIndex, lstCondition.Item(i))
            lstWrite.Add(sString)
            iIndex += 1
            If dicGroup.ContainsKey(lstCondition.Item(i)) Then
                lstGroup = dicGroup.Item(lstCondition.Item(i))
                For k As Integer = 0 To lstGroup.Count - 1
                    sString = gf_APS_MakeConditionStringLine(iIndex, lstGroup.Item(k), lstCondition.Item(i), k + 1)
                    lstWrite.Add(sString)
                    iIndex += 1
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds one tab-terminated condition line in field order: the running index, the catalogue
    ''' number and database field of sColName, fixed filler fields, the name itself, more filler,
    ''' the parent's catalogue number (0 for a condition) and the 1-based position inside the group
    ''' (0 for a condition). The number and field are written only when the name is found in
    ''' dicColumn.
    ''' </summary>
    Private Function gf_APS_MakeConditionStringLine(ByVal iNo As Integer, ByVal sColName As String, Optional ByVal sParentCol As String = "", Optional ByVal iGroupNo As Integer = 0) As String
        gf_APS_MakeConditionStringLine = ""
        gf_APS_MakeConditionStringLine += iNo & vbTab
        'カラムNO、項目名称
        Dim bRes As Boolean = False
        Dim sItemNo As String
        ' Linear search over keys 1..Count, where the first exact or CheckV3ColumnName match wins.
        ' For example, a name equal to Column_Name_Email1 yields "18<tab>sEmail<tab>".
        For i As Integer = 1 To dicColumn.Count
            bRes = False
            If dicColumn.Item(i) = sColName Then
                bRes = True
            Else
                '2022.03.12 ADD START 相手先のバージョンを考慮して 名称チェックをやめる
                bRes = CheckV3ColumnName(dicColumn.Item(i), sColName)
            End If
            If bRes Then
                gf_APS_MakeConditionStringLine += i & vbTab
                gf_APS_MakeConditionStringLine += dicDB.Item(i) & vbTab
                Exit For
            End If
        Next
        gf_APS_MakeConditionStringLine += "0" & vbTab
        gf_APS_MakeConditionStringLine += "0" & vbTab
        gf_APS_MakeConditionStringLine += "" & vbTab
        ' CheckV3ColumnName takes sColName ByRef, so after a match this writes the catalogue's
        ' display name rather than the string passed in.
        gf_APS_MakeConditionStringLine += sColName & vbTab
        gf_APS_MakeConditionStringLine += "0" & vbTab
        gf_APS_MakeConditionStringLine += "0" & vbTab
        gf_APS_MakeConditionStringLine += "0" & vbTab
        gf_APS_MakeConditionStringLine += "0" & vbTab
        gf_APS_MakeConditionStringLine += "" & vbTab
        sItemNo = "0"
        ' The parent is recorded by its catalogue number, not by its line index; a group under the
        ' sEmail condition writes 18.
        If Not sParentCol = "" Then
            For i As Integer = 1 To dicColumn.Count
                bRes = False
                If dicColumn.Item(i) = sParentCol Then
                    bRes = True
                Else
                    '2022.03.12 ADD START 相手先のバージョンを考慮して 名称チェックをやめる
                    bRes = CheckV3ColumnName(dicColumn.Item(i), sParentCol)
                End If
                If bRes Then
                    sItemNo = i
                    Exit For
                End If
            Next
        End If
        ' The last two fields also end with a tab, like every other field.
        gf_APS_MakeConditionStringLine += sItemNo & vbTab
        gf_APS_MakeConditionStringLine += iGroupNo & vbTab

    End Function

    ''' <summary>
    ''' Alternative name matching for one catalogue entry. For a fixed set of catalogue names it
    ''' accepts one specific alternate spelling each. For every other entry the two names are
    ''' compared after StrConv narrow conversion, with leading and trailing spaces trimmed from
    ''' sColName only. On a match it rewrites the caller's sColName to the catalogue name and
    ''' returns True; otherwise it returns False and leaves sColName untouched.
    ''' </summary>
    Private Function CheckV3ColumnName(ByVal sJTFColName As String, ByRef sColName As String) As Boolean
        CheckV3ColumnName = False
        ' Select Case compares sJTFColName against each resource string in turn. A listed entry
        ' that does not get its alternate spelling returns False without falling back to the
        ' narrow comparison.
        Select Case sJTFColName
            Case My.Resources.Resources.Column_Name_Email1
                If sColName = "E-Mail" Then
                    sColName = My.Resources.Resources.Column_Name_Email1
                    Return True
                End If
            Case My.Resources.Resources.Column_Name_Email2
                If sColName = "E-Mail２" Then
                    sColName = My.Resources.Resources.Column_Name_Email2
                    Return True
                End If
            Case My.Resources.Resources.Column_Name_Email3
                If sColName = "E-Mail３" Then
                    sColName = My.Resources.Resources.Column_Name_Email3
                    Return True
                End If
            Case My.Resources.Resources.Column_Name_Keitai1
                If sColName = "携帯電話１" Then
                    sColName = My.Resources.Resources.Column_Name_Keitai1
                    Return True
                End If
            Case My.Resources.Resources.Column_Name_Keitai2
                If sColName = "携帯電話２" Then
                    sColName = My.Resources.Resources.Column_Name_Keitai2
                    Return True
                End If
            Case My.Resources.Resources.Column_Name_Keitai3
                If sColName = "携帯電話３" Then
                    sColName = My.Resources.Resources.Column_Name_Keitai3
                    Return True
                End If
            Case My.Resources.Resources.Column_Name_VoiceMail
                If sColName = "ボイスMailNo" Then
                    sColName = My.Resources.Resources.Column_Name_VoiceMail
                    Return True
                End If
            Case My.Resources.Resources.Column_Name_AddressNm1
                If sColName = "名称１" Then
                    sColName = My.Resources.Resources.Column_Name_AddressNm1
                    Return True
                End If
            Case My.Resources.Resources.Column_Name_AddressNm2
                If sColName = "名称２" Then
                    sColName = My.Resources.Resources.Column_Name_AddressNm2
                    Return True
                End If
            Case My.Resources.Resources.Column_Name_AddressNm3
                If sColName = "名称３" Then
                    sColName = My.Resources.Resources.Column_Name_AddressNm3
                    Return True
                End If
            ' For example, a full-width form of an entry's display name narrows to the same text
            ' and therefore matches.
            Case Else
                '2022.07.04 ADD START V4ルール：半角文字列のみ対象とする
                If StrConv(sJTFColName, VbStrConv.Narrow) = StrConv(sColName, VbStrConv.Narrow).Trim Then
                    sColName = sJTFColName
                    Return True
                End If
                '2022.07.04 ADD END
        End Select
    End Function
#End Region

End Class
