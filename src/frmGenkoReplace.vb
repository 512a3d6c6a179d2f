' Collects a replacement value for one column chosen in cbGenko and hands it back through public
' fields. Changing the selection shows the input control that suits the item's iType: plain text,
' date and time, a drop-down list, or a two-level category and pattern picker. Pressing replace
' first sets which of those controls are required, then validates the entry and builds
' _sReplaceStr. Only after that does it set _bOK to True and close, so a caller can read _sDBName,
' _sTableName and _sReplaceStr afterwards. _bOK stays False if the form closes any other way.
Imports ZendaroExtendControl

Public Class frmGenkoReplace
    ''' <summary>
    ''' Set to 0 for iType 7 and to 1 for iType 10 when the selection changes, then passed unchanged
    ''' to both category combo handlers when they fill cbPattern.
    ''' </summary>
    Private _iSide As Integer

    Public _sTableName As String
    Public _sDBName As String

    Public _sReplaceStr As String   '置換する文字列

    ''' <summary>
    ''' Result flag for the caller; the constructor sets it False and only the end of a successful
    ''' btnReplace_Click sets it True.
    ''' </summary>
    Public _bOK As Boolean

    Public Sub New()
        'この呼び出しはデザイナーで必要です。
        InitializeComponent()

        '初期設定
        _iSide = 0
        _bOK = False
    End Sub

    '----------------------------------------
    'ロード
    '----------------------------------------
    Private Sub frmGenkoReplace_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        clsLog.info("置換画面　Load")

        ' Fills cbGenko with the replaceable items; the click and selection handlers read each
        ' item back as a T_SEARCH.
        Form_Init()

    End Sub

    '----------------------------------------
    '初期設定
    '----------------------------------------
    Private Sub Form_Init()

        '置換項目コンボボックスを設定
        ComboBox_GenkoColumnSet(cbGenko, 10, False)

    End Sub

    '----------------------------------------
    '置換
    '----------------------------------------
    Private Sub btnReplace_Click(sender As Object, e As EventArgs) Handles btnReplace.Click

        ' Used only in the numeric and string branch, where its TableValue columns supply the
        ' column type for DBColumnTypeCheck.
        Dim dt As New clsDataTable("MSD", Nothing)

        Dim tSearch As T_SEARCH
        ' The selected T_SEARCH's iType picks both the required inputs and the branch that builds
        ' the replacement string.
        tSearch = cbGenko.SelectedItem
        _sDBName = tSearch.sDBName          '検索用カラム名
        _sTableName = tSearch.sTableName    '検索用テーブル名

        '入力必須設定
        InputNeedSetting(tSearch.iType, tSearch.sDBName)

        '更新項目入力チェック
        Dim strErrCtlName As String = ""
        ' Runs after InputNeedSetting so the required flags match the current item; strErrCtlName
        ' receives the failing control's name for the message.
        If ExistInputErrorAllControl(strErrCtlName) = True Then

            Call mdMessage.ShowMessage("E", My.Resources.Msg_E_Message, strErrCtlName)
            Return

        End If

        '顧客置換用の文字列設定
        Select Case tSearch.iType

            ' With "not printed" checked on dLastPrintDate the fixed value is used as is.
            ' Otherwise a missing or invalid date falls back to 1980-01-01 and a missing or
            ' invalid time to 00:00:00.000. For example, date 2020/05/01 with an empty time gives
            ' "2020/05/01 00:00:00.000".
            Case Is = 3
                Dim strNewDate As String = ""

                'チェックボックスONの場合
                '未出力日付を置換する
                '1980/01/01 00:00:00固定
                If tSearch.sDBName = "dLastPrintDate" And chkNotPrint.Checked = True Then

                    strNewDate = "1980-01-01 00:00:00.000"

                Else

                    'OKの場合
                    If txtDate.Text <> "" And IsDate(txtDate.Text) = True Then

                        strNewDate = txtDate.Text

                    Else
                        '日付が入力されていない場合
                        '未出力と同じ
                        strNewDate = "1980-01-01"

                    End If

                    '時間も追加
                    strNewDate = strNewDate & " "
                    If txtTime.Text <> "" And gf_String_CheckIsTime(txtTime.Text) = True Then

                        strNewDate = strNewDate & txtTime.Text

                    Else
                        strNewDate = strNewDate & "00:00:00.000"

                    End If

                End If

                _sReplaceStr = strNewDate

            Case Is = 1
                ' Stores the key of the selected key/value pair, not its displayed text.
                _sReplaceStr = cbDropDownList.GetSelectedItem_KVP_Key

            Case Is = 7, 10
                ' Both 7 and 10 take the key of the pattern reached through cbBunrui1 and
                ' cbBunrui2.
                _sReplaceStr = cbPattern.GetSelectedItem_KVP_Key

                '数値,文字列の場合
            Case Is = 4, 11, 12

                '空でも置換する
                If txtReplaceStr.Text = "" Then

                    '置換内容 が入力されていない場合
                    If mdMessage.ShowMessage("C", My.Resources.Msg_C_ReplaceText_Empty, "") = DialogResult.Cancel Then

                        ' Cancel keeps the form open; OK falls through and stores an empty string
                        ' as the replacement.
                        Return

                    End If

                Else

                    Dim sV As String
                    Dim iCheck As Integer

                    sV = txtReplaceStr.Text

                    'データタイプチェック
                    'dtテーブルからカラムデータ取得
                    Dim column As DataColumn
                    ' Looks for the column named by the selected DB name; if none matches, no type
                    ' check is done. A positive result is turned into message text by
                    ' GetDataErrorType.
                    For Each column In dt.TableValue.Columns
                        If column.ColumnName = tSearch.sDBName Then
                            iCheck = DBColumnTypeCheck(column, sV, "")
                            If iCheck > 0 Then

                                Call mdMessage.ShowMessage("E", My.Resources.Msg_E_Message, tSearch.sColName & "：　" & GetDataErrorType(iCheck))
                                Return

                            End If
                            Exit For
                        End If
                    Next


                    'パイプチェック
                    If sV.IndexOf("|") >= 0 Then
                        ' These pipe, percent and quote checks repeat the KeyPress filter because
                        ' pasted text does not pass through KeyPress.
                        Call mdMessage.ShowMessage("E", My.Resources.Msg_E_Message, "使用不可の文字（パイプ文字：|）が含まれています。")
                        Return

                    End If

                    '%チェック
                    If sV.IndexOf("%") >= 0 Then
                        Call mdMessage.ShowMessage("E", My.Resources.Msg_E_Message, "使用不可の文字（パーセント文字：%）が含まれています。")
                        Return

                    End If

                    'シングルコーテーションチェック
                    If sV.IndexOf("'") >= 0 Then
                        Call mdMessage.ShowMessage("E", My.Resources.Msg_E_Message, "使用不可の文字（シングルコーテーション：'）が含まれています。")
                        Return
                    End If

                End If

                ' Reached both for validated text and for an empty entry the user confirmed.
                _sReplaceStr = txtReplaceStr.Text

                'その他の場合
            Case Else

                '特に何もしない

        End Select


        ' Case Else, including iTypes 8 and 9, also reaches here and leaves _sReplaceStr at
        ' whatever it held before.
        _bOK = True
        Me.Close()

    End Sub

    '----------------------------------------
    '入力必須設定
    '----------------------------------------
    Private Sub InputNeedSetting(iType As Integer, sDBName As String)

        'まず全て必須条件クリア
        '入力禁則一旦クリア
        txtReplaceStr.Required_Input = AecTextBox.emRequiredInput.Non_Input_Prohibition
        txtDate.Required_Input = AecTextBox.emRequiredInput.Non_Input_Prohibition
        cbBunrui1.Required_Input = AecComboBox.emRequiredInput.Non_Input_Prohibition
        cbPattern.Required_Input = AecComboBox.emRequiredInput.Non_Input_Prohibition
        cbDropDownList.Required_Input = AecComboBox.emRequiredInput.Non_Input_Prohibition
        ' All five flags are reset first so a requirement from a previously selected item cannot
        ' linger. After that, only the controls for this iType are marked; per the section
        ' comments, Input_Prohibition is the value that makes a control required here.
        Select Case iType

            ' Only iType 11 makes the text required. For 4 and 12 an empty text is allowed and
            ' confirmed in btnReplace_Click instead.
            Case Is = 11

                '置換内容を必須にする
                txtReplaceStr.Required_Input = AecTextBox.emRequiredInput.Input_Prohibition

            Case Is = 3

                '未出力の場合は全て必須条件クリア
                If sDBName = "dLastPrintDate" Then
                Else
                    ' dLastPrintDate gets no required date so the "not printed" option can be used
                    ' with the date box empty.
                    txtDate.Required_Input = AecTextBox.emRequiredInput.Input_Prohibition
                End If

            Case Is = 1
                cbDropDownList.Required_Input = AecComboBox.emRequiredInput.Input_Prohibition

            Case Is = 7, 10
                ' Both the first category and the pattern are required for 7 and 10; cbBunrui2 is
                ' not flagged.
                cbBunrui1.Required_Input = AecComboBox.emRequiredInput.Input_Prohibition
                cbPattern.Required_Input = AecComboBox.emRequiredInput.Input_Prohibition

            Case Is = 8

            Case Is = 9

                '特に必須条件追加はなし
            Case Else

        End Select

    End Sub

    '----------------------------------------
    '戻る
    '----------------------------------------
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        ' Closes with _bOK still False, so the caller sees no replacement.
        Me.Close()

    End Sub

    '----------------------------------------
    '置換項目が変更されたとき
    '----------------------------------------
    Private Sub cbGenko_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbGenko.SelectedIndexChanged

        '全てクリア
        txtReplaceStr.Visible = False
        ' Everything is hidden and "not printed" unchecked first. If the box was checked, its
        ' CheckedChanged handler runs and enables txtDate and txtTime again.
        txtDate.Visible = False
        txtTime.Visible = False
        gbPattern.Visible = False
        cbDropDownList.Visible = False
        chkNotPrint.Visible = False
        chkNotPrint.Checked = False

        Dim tSearch As T_SEARCH
        tSearch = cbGenko.SelectedItem

        Select Case tSearch.iType

            Case Is = 4

                txtReplaceStr.Visible = True
                ' iTypes 4, 11 and 12 share the same text box and differ only in String_Type (0, 2
                ' and 1).
                txtReplaceStr.String_Type = 0

            Case Is = 11

                txtReplaceStr.Visible = True
                txtReplaceStr.String_Type = 2

            Case Is = 12

                txtReplaceStr.Visible = True
                txtReplaceStr.String_Type = 1

            Case Is = 3

                txtDate.Visible = True
                txtTime.Visible = True
                '未出力日付の場合のみチェックボックスを表示
                If tSearch.sDBName = "dLastPrintDate" Then
                    chkNotPrint.Visible = True
                End If

                ' Each non-text input is moved to txtReplaceStr's position so whichever control is
                ' shown sits in the same place.
                txtDate.Top = txtReplaceStr.Top
                txtTime.Top = txtReplaceStr.Top
                chkNotPrint.Top = txtReplaceStr.Top

            Case Is = 1
                cbDropDownList.Visible = True
                cbDropDownList.Top = txtReplaceStr.Top

                ' Cleared before filling from tSearch.sList so items from an earlier selection do
                ' not pile up.
                cbDropDownList.Items.Clear()

                ComboBox_Set(cbDropDownList, tSearch.sList, False)

            Case Is = 7

                gbPattern.Visible = True
                gbPattern.Top = txtReplaceStr.Top

                ' _iSide is set before cbBunrui1 is filled because its selection handler passes
                ' _iSide on.
                _iSide = 0

                ComboBox_Set(cbBunrui1, "tblBunrui1", "", Nothing, True)

            Case Is = 10

                gbPattern.Visible = True
                gbPattern.Top = txtReplaceStr.Top

                _iSide = 1

                ComboBox_Set(cbBunrui1, "tblBunrui1", "", Nothing, True)

            Case Is = 8

            Case Is = 9

            Case Else

        End Select

    End Sub

    '----------------------------------------
    'コンボボックス選択時(分類1)
    '----------------------------------------
    Private Sub cbOBunrui1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBunrui1.SelectedIndexChanged

        ' Hands both child combos and _iSide to a shared helper, so cbPattern follows the side
        ' chosen for iType 7 or 10.
        ComboBox_Bunrui1_Selected(cbBunrui1, cbBunrui2, cbPattern, _iSide, False)

    End Sub

    '-------------------------------------------------------------------------------
    'コントロールのイベント処理
    'コンボボックス選択時(分類2)
    '   引数    :   sender  --  イベントの発生したオブジェクト
    '-------------------------------------------------------------------------------
    Private Sub cbOBunrui2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBunrui2.SelectedIndexChanged

        ComboBox_Bunrui2_Selected(cbBunrui1, cbBunrui2, cbPattern, _iSide, False)

    End Sub

    ''' <summary>
    ''' Clicking the date box opens the calendar helper, which writes the chosen date into txtDate.
    ''' </summary>
    Private Sub txtDate_Click(sender As Object, e As EventArgs) Handles txtDate.Click

        '日付設定
        gs_Calender_DateSet(txtDate)

    End Sub

    Private Sub chkNotPrint_CheckedChanged(sender As Object, e As EventArgs) Handles chkNotPrint.CheckedChanged

        ' While checked, btnReplace_Click ignores the typed date and time, so the boxes are
        ' disabled to match.
        If chkNotPrint.Checked = True Then
            txtDate.Enabled = False
            txtTime.Enabled = False
        Else
            txtDate.Enabled = True
            txtTime.Enabled = True
        End If


    End Sub

    Private Sub txtReplaceStr_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtReplaceStr.KeyPress

        '入力された文字が使用不可の文字の場合はイベントをキャンセル
        If CStr(e.KeyChar) = "|" Or CStr(e.KeyChar) = "'" Or CStr(e.KeyChar) = "%" Then
            ' Marking the key handled drops it, keeping |, ' and % out of typed input.
            e.Handled = True
        End If

    End Sub

End Class
