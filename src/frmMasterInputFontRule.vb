''' <summary>
''' フォントルール設定画面（パターン・刷面単位）。ルールと項目ごとの行を一覧し、行の値は frmMasterInputFontRuleInput で
''' 入力する。追加・編集・削除のたびに tblFontRule とルールファイル（gf_FontRule_GetFileName、lf_LOF_FontRule が読む）を保存する。
''' </summary>
Public Class frmMasterInputFontRule : Inherits AsysExtendControl.AefBase

    ''' <summary>
    ''' ルールファイルの列：ルール番号,項目,バイト数,変形,変形率,文字間隔,和文・欧文・数字のサイズとベースライン
    ''' </summary>
    Private ReadOnly C_RULE_COLUMNS() As String = {"lRuleNo", "sColumn", "lByte", "sHenkei", "lHenkeiRate", "sCharSpace", "sWabunSize", "sWabunBaseLine", "sObunSize", "sObunBaseLine", "sNumSize", "sNumBaseLine"}

    ''' <summary>
    ''' The tblPattern row being edited. Its lID, lPrintSide and sFileName scope the list, fill
    ''' every saved row and name the rule file.
    ''' </summary>
    Private _rowPattern As DataRow
    Private _sWhere As String

    ''' <param name="rowPattern">対象パターン（tblPattern の行）</param>
    Public Sub New(ByVal rowPattern As DataRow)
        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        _rowPattern = rowPattern
        ' Limits the list, and the rows written to the file, to one pattern and side. For example,
        ' lID 5 with lPrintSide 1 gives "lPatternID=5 and lPrintSide=1".
        _sWhere = "lPatternID=" & rowPattern("lID") & " and lPrintSide=" & rowPattern("lPrintSide")
    End Sub

    Private Sub frmMasterInput_Load(sender As Object, e As EventArgs) Handles Me.Load
        clsLog.info("フォントルール入力画面　Load　" & _sWhere)
        lblMasterName.Text = _rowPattern("sData") & "（" & _rowPattern("sFileName") & "）"

        '項目名と表示名（一覧の項目・変形の表示にも使う）
        gs_FontRule_LofInfoInit()
        ' dicLof is filled by the call above. The entries are added as key/value pairs so that
        ' btnNew can read the selected key.
        For Each kvp As KeyValuePair(Of String, String) In dicLof
            ' 数字のキーは変形の種類
            If Not IsNumeric(kvp.Key) Then cbColumn.Items.Add(kvp)
        Next
        ' Ten entries, 0 to 9. The list index equals the rule number, so btnNew stores
        ' SelectedIndex directly as lRuleNo.
        For iRuleNo As Integer = 0 To 9
            cbRuleNo.Items.Add(GetColumnConvertName("lRuleNo", iRuleNo, 0))
        Next
        cbRuleNo.SelectedIndex = 0

        Call ListRefresh()
    End Sub

    Private Sub ListRefresh()
        Call gs_List_DisplayList(dgvList, C_TABLE_FONTRULE, ViewListType.FontRule, _sWhere, "lRuleNo,sColumn,lByte", ConfigKeys.MasterListCharSize, ConfigKeys.ListMaxMasterList, lblCount, Nothing, "", "", True)
    End Sub

    ''' <summary>
    ''' 選んだルール・項目の行を追加する
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Dim sErr As String = ""
        If ExistInputErrorAllControl(sErr) Then
            ShowMessage("E", My.Resources.Msg_E_Message, sErr)
            Exit Sub
        End If

        Dim cRule As New clsDataTable(C_TABLE_FONTRULE, Nothing)
        Dim dicValue As New Dictionary(Of String, String)
        ' The new row number is one above the current maximum, for example 12 becomes 13.
        dicValue("lRowNo") = cRule.DBGetMax("lRowNo", "") + 1
        dicValue("lRuleNo") = cbRuleNo.SelectedIndex
        dicValue("sColumn") = cbColumn.GetSelectedItem_KVP_Key
        Call ls_RuleInput(cRule, dicValue)
    End Sub

    ''' <summary>
    ''' チェックした最初の行を編集する
    ''' </summary>
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        Dim lstID As List(Of String) = dgvList.CheckedFirstRowGetColumn(-1)
        If lstID.Count = 0 Then
            ShowMessage("E", My.Resources.Msg_E_List_DataSelectFail, "")
            Exit Sub
        End If

        Dim cRule As New clsDataTable(C_TABLE_FONTRULE, Nothing)
        Dim dicValue As New Dictionary(Of String, String)
        ' Loads only the first checked row. Every column is copied so that its lRowNo, rule number
        ' and item carry through to the save.
        cRule.DBSelect(GetIDToWhere(lstID(0)), "", Nothing, 0, False)
        For Each sColumn As String In cRule.GetColumns
            dicValue(sColumn) = cRule.GetValue(sColumn, 0)
        Next
        Call ls_RuleInput(cRule, dicValue)
    End Sub

    ''' <summary>
    ''' 行の値を入力画面で入力し、行とルールファイルを保存する
    ''' </summary>
    Private Sub ls_RuleInput(ByVal cRule As clsDataTable, ByVal dicValue As Dictionary(Of String, String))
        Dim frm As New frmMasterInputFontRuleInput
        ' For a new row the value fields are not in the dictionary yet, so the input form starts
        ' from whatever gf_Dictionary_GetValue returns for them.
        frm._sByte = gf_Dictionary_GetValue(dicValue, "lByte")
        ' Val turns the stored text into a number, and empty text becomes 0.
        frm._iHenkei = Val(gf_Dictionary_GetValue(dicValue, "sHenkei"))
        frm._sHenkeiRate = Val(gf_Dictionary_GetValue(dicValue, "lHenkeiRate"))
        frm._sCharSpace = gf_Dictionary_GetValue(dicValue, "sCharSpace")
        frm._sWabunSize = gf_Dictionary_GetValue(dicValue, "sWabunSize")
        frm._sWabunBaseLine = gf_Dictionary_GetValue(dicValue, "sWabunBaseLine")
        frm._sObunSize = gf_Dictionary_GetValue(dicValue, "sObunSize")
        frm._sObunBaseLine = gf_Dictionary_GetValue(dicValue, "sObunBaseLine")
        frm._sNumSize = gf_Dictionary_GetValue(dicValue, "sNumSize")
        frm._sNumBaseLine = gf_Dictionary_GetValue(dicValue, "sNumBaseLine")
        frm.ShowDialog()
        frm.Dispose()
        ' A cancelled input form leaves both the table and the rule file untouched.
        If Not frm._bOK Then Exit Sub

        ' The pattern fields are always taken from _rowPattern, so the saved row matches _sWhere
        ' and appears in this list and file.
        dicValue("lPatternID") = _rowPattern("lID")
        dicValue("lPrintSide") = _rowPattern("lPrintSide")
        dicValue("sFileName") = _rowPattern("sFileName")
        dicValue("lByte") = frm._sByte
        dicValue("sHenkei") = frm._iHenkei
        dicValue("lHenkeiRate") = frm._sHenkeiRate
        dicValue("sCharSpace") = frm._sCharSpace
        dicValue("sWabunSize") = frm._sWabunSize
        dicValue("sWabunBaseLine") = frm._sWabunBaseLine
        dicValue("sObunSize") = frm._sObunSize
        dicValue("sObunBaseLine") = frm._sObunBaseLine
        dicValue("sNumSize") = frm._sNumSize
        dicValue("sNumBaseLine") = frm._sNumBaseLine
        cRule.TableDataConv(dicValue)

        clsLog.info("フォントルール登録　lRowNo:" & dicValue("lRowNo"))
        ' AndAlso rewrites the rule file only after DBInsert succeeds. Either failure gives the
        ' same error message.
        If cRule.DBInsert() AndAlso lf_RuleFile_Save() Then
            clsLog.info("フォントルール登録　成功")
            ShowMessage("I", My.Resources.Msg_I_Save_Success, "")
        Else
            clsLog.info("フォントルール登録　失敗")
            ShowMessage("E", My.Resources.Msg_E_Save_Fail, "")
        End If
        ' The list is reloaded whether the save succeeded or failed.
        Call ListRefresh()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim lstID As List(Of String) = dgvList.CheckedRowsGetColumn(-1)
        Dim cRule As New clsDataTable(C_TABLE_FONTRULE, Nothing)
        Dim bRet As Boolean = True

        If lstID.Count = 0 Then
            ShowMessage("E", My.Resources.Msg_E_List_DataSelectFail, "")
            Exit Sub
        End If
        If ShowMessage("C", My.Resources.Msg_C_Delete, "") <> DialogResult.OK Then Exit Sub

        clsLog.info("フォントルール削除　START")
        For Each sID As String In lstID
            ' After the first failed delete, the remaining IDs are skipped and the rule file is
            ' not rewritten.
            If bRet Then bRet = cRule.DBDelete(GetIDToWhere(sID), True)
        Next
        If bRet AndAlso lf_RuleFile_Save() Then
            clsLog.info("フォントルール削除　成功")
            ShowMessage("I", My.Resources.Msg_I_Delete_Success, "")
        Else
            clsLog.info("フォントルール削除　失敗")
            ShowMessage("E", My.Resources.Msg_E_Delete_Fail, "")
        End If
        Call ListRefresh()
    End Sub

    ''' <summary>
    ''' パターン・刷面の行をルールファイルに1行ずつ書く。行が無ければファイルを削除する（空のファイルは組版で読めない）。
    ''' </summary>
    Private Function lf_RuleFile_Save() As Boolean
        Dim cRule As New clsDataTable(C_TABLE_FONTRULE, Nothing)
        Dim lstRule As New List(Of String)
        ' The file name is derived from the pattern ID, the print side and the pattern's file
        ' name, so each pattern and side has its own file.
        Dim sFile As String = gf_FontRule_GetFileName(_rowPattern("lID"), _rowPattern("lPrintSide"), _rowPattern("sFileName"))

        ' Sorting by lRuleNo then lRowNo groups each rule's lines together, in the order the rows
        ' were added.
        cRule.DBSelect(_sWhere, "lRuleNo,lRowNo", Nothing, 0, False)
        For Each row As DataRow In cRule.GetAllRows
            ' Each line holds the columns in C_RULE_COLUMNS order, joined by commas. For example,
            ' a rule-1 row for sName starts "1,sName,".
            lstRule.Add(String.Join(",", Array.ConvertAll(C_RULE_COLUMNS, Function(sColumn) gf_DataRow_GetData(row, sColumn))))
        Next
        If lstRule.Count = 0 Then Return gf_File_Delete(sFile)

        ' The rule folder is created before writing, so the first save for a pattern does not
        ' depend on the folder already existing.
        gf_Folder_Create(gf_FileFolder_Get(C_FOLDER_RULE, False))
        ' The file is written in the character code set in configuration.
        Return gf_TextFile_Save(sFile, lstRule, False, gf_Config_Get(ConfigKeys.CharCode), False)
    End Function

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
