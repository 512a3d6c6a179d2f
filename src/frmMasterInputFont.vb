' Edits one font master record of the type passed in, either creating it or updating an existing
' one. The constructor loads two font list files, and Load reads installed fonts from both
' registry hives. These collections feed gs_GetFontPath whenever the Windows font changes, and
' again when a new entry is saved. Form_Init unpacks the stored record into the fields, and
' AddFontItem packs the fields back into a tFontTbl, so the gaiji string format and the style bit
' flags must match in both directions. Saving validates the ID, writes the record through
' SaveFontItem, copies an ftf file and closes the form.
Imports AsysExtendControl
Imports DTCTBL2.FontTbl

Public Class frmMasterInputFont
    Inherits AefBase

    Private Const C_ITALIC = "i"
    Private Const C_BOLD = "b"
    Private Const C_UNDERLINE = "u"
    ''' <summary>
    ''' Prefix written before each gaiji range bound on save and stripped again on load.
    ''' </summary>
    Private Const C_GaijiPref As String = "U+"

    Private _sID As String
    Private _sType As String
    Private _bUpdate As Boolean
    ''' <summary>
    ''' IDs already in use, checked by the duplicate test when a new entry is saved.
    ''' </summary>
    Private _lstID As List(Of String)

    'フォント格納用
    Private _lstFontList As New List(Of Dictionary(Of Integer, String))
    Private _lstFontFilePath As New List(Of Dictionary(Of Integer, String))
    ''' <summary>
    ''' The registry dictionaries stay empty until Load runs, so path lookups must not happen before
    ''' then.
    ''' </summary>
    Private _dicRegistLocalMachine As New Dictionary(Of String, String)
    Private _dicRegistCurrentUser As New Dictionary(Of String, String)
    '条件に一致するフォントのパスを取得
    Private _dicFontPath As New Dictionary(Of String, String)

    Public Sub New(ByVal sID As String, ByVal sType As String, ByVal bUpdate As Boolean, ByVal lstID As List(Of String))
        InitializeComponent()
        _sID = sID
        If _sID <> "" Then
            _sID = GetIDValue(_sID)
        End If

        _sType = sType
        _bUpdate = bUpdate
        _lstID = lstID

        'フォントリスト読み込み
        FontListRead(gf_FileFolder_Get("FontList.txt", False), _lstFontList)
        ' Both lists are read once per form instance and passed unchanged to every gs_GetFontPath
        ' call.
        FontListRead(gf_FileFolder_Get("FontFilePath.txt", False), _lstFontFilePath)
    End Sub

    Private Sub frmMasterInput_Load(sender As Object, e As EventArgs) Handles Me.Load
        clsLog.info("フォント入力画面　Load　ID:" & _sID & "　画面モード:" & IIf(_bUpdate, "更新", "新規"))

        'レジストリ情報を取得
        'ローカルマシン
        _dicRegistLocalMachine = gf_GetRegistryFontInfo(InstallMode.LocalMachine)
        'カレントユーザー
        _dicRegistCurrentUser = gf_GetRegistryFontInfo(InstallMode.CurrentUser)

        '画面項目初期設定
        Form_Init()
    End Sub

    ''' <summary>
    ''' 画面項目初期設定
    ''' </summary>
    Private Sub Form_Init()
        'コントロール初期値設定
        SetFormControlInitValue()

        lblMasterName.Text += "　" & _sType

        Dim ra As Integer

        'コンボボックス用データ取得
        Dim lstFontList() As String = Nothing
        Dim tb_Select As New tFontTbl
        Dim tbSaki_Select As New tFontTbl
        Dim iMasterNo As Integer

        ra = gf_Font_GetFontList(lstFontList)
        cbWindowsFont.Items.Clear()

        If ra > -1 Then
            For i As Integer = 0 To lstFontList.Length - 1
                ' Font names beginning with "@" are left out of the combo.
                If lstFontList(i).Substring(0, 1) <> "@" Then
                    cbWindowsFont.Items.Add(lstFontList(i))
                End If
            Next
        End If

        '更新モード時ならテーブル情報を画面に出力
        If _bUpdate = True Then
            ' In update mode the ID is fixed, so the next-number button is disabled.
            btnLastNo.Enabled = False

            iMasterNo = GetFontTypeNo(_sType)
            ra = ft2.GetFontItem(iMasterNo, _sID, tb_Select)

            Me.txtFontID.Text = tb_Select.lID
            Me.txtFontName.Text = tb_Select.sName

            'DBに登録されているフォント名をコンボボックスに設定し、
            '選択されているフォントを表示。
            cbWindowsFont.Text = tb_Select.sWinFont

            '出力設定PDFフォント名
            Me.txtPDFFontName.Text = tb_Select.sOutFont

            'フォントパス設定
            Me.txtFontPath.Text = tb_Select.sRsv

            '外字設定(外字ファイルパス、外字コード範囲)
            If tb_Select.sPitch <> "" Then
                ' The stored string has the form "path|U+from-U+to". For example,
                ' "gaiji.tte|U+E000-U+E0FF" gives the path "gaiji.tte", From "E000" and To "E0FF".
                Dim aGaiji() As String = tb_Select.sPitch.Split("|"c)

                Me.txtGaijiPath.Text = aGaiji(0)

                If aGaiji.Count > 1 Then
                    Dim aRange() As String = aGaiji(1).Split("-"c)

                    ' The range is shown only when it splits into exactly two parts; otherwise
                    ' only the path is filled.
                    If aRange.Count = 2 Then
                        Me.txtGaijiRangeFrom.Text = aRange(0).Replace(C_GaijiPref, "")
                        Me.txtGaijiRangeTo.Text = aRange(1).Replace(C_GaijiPref, "")
                    End If
                End If
            End If

            'チェックボックス設定(太字・下線・斜体)
            ps_CheckBox_IBUCheck(False, tb_Select.lRsv)
        Else
            Me.txtFontID.Text = _sID
            Me.txtFontID.ReadOnly = False
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        Dim bRes As Boolean = False
        Dim sErrColumn As String = ""
        ' Validation failures return early and leave the form open; only the save path closes it.
        If Me.ExistInputErrorAllControl(sErrColumn) Then
            ShowMessage("E", My.Resources.Msg_E_Message, sErrColumn)
            Exit Sub
        End If

        If Not IsNumeric(txtFontID.Text) Then
            ShowMessage("E", My.Resources.Msg_E_FontID_AlreadyExistOrUnabled, "")
            Exit Sub
        End If

        Dim iFontID As Integer
        iFontID = CInt(txtFontID.Text)
        ' Zero and negative IDs are rejected with the same message as duplicates.
        If iFontID < 1 Then
            ShowMessage("E", My.Resources.Msg_E_FontID_AlreadyExistOrUnabled, "")
            Exit Sub
        End If

        If _bUpdate = False Then
            ' The duplicate check compares text and number, and only for new entries, since the ID is
            ' read-only in update mode.
            If _lstID.Contains(txtFontID.Text) OrElse _lstID.Exists(Function(s) IsNumeric(s) AndAlso CDbl(s) = iFontID) Then
                ShowMessage("E", My.Resources.Msg_E_FontID_AlreadyExistOrUnabled, "")
                Exit Sub
            End If

            Dim sFontPath As String = ""
            Dim sOutFont As String = ""
            Dim iMasterNo As Integer
            iMasterNo = GetFontTypeNo(_sType)
            'フォントパス取得
            gs_GetFontPath(cbWindowsFont.Text, _lstFontList, _lstFontFilePath, _dicRegistLocalMachine, _dicRegistCurrentUser, sFontPath, sOutFont, iFontID, iMasterNo)

            ' For new entries the PDF name is recomputed with the entered ID and overwrites the
            ' field; the returned path is discarded here.
            Me.txtPDFFontName.Text = sOutFont
        End If

        '新規追加/更新
        clsLog.info("フォント登録　開始")
        bRes = FontSave()
        ' The copy runs whatever FontSave returned.
        Call gs_FileCopyFromParentMachine("ftf\", "NameCard_TT.ftf")
        clsLog.info("フォント登録　終了：" & bRes)
        If bRes Then
            clsLog.info("フォント登録　成功")
            ShowMessage("I", My.Resources.Msg_I_Save_Success, "")
        Else
            clsLog.info("フォント登録　失敗")
            ShowMessage("E", My.Resources.Msg_E_Save_Fail, "")
        End If

        ' The form closes on both success and failure once the save has been attempted.
        Me.Close()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Function GetFontTypeNo(ByVal sType As String) As Integer
        Dim iNo As Integer

        ' An unmatched type leaves iNo at its default, so it falls through as 0.
        Select Case sType
            Case My.Resources.Column_Font_Wabun
                iNo = 0
            Case My.Resources.Column_Font_Obun
                iNo = 1
            Case My.Resources.Column_Font_Number
                iNo = 2
        End Select

        Return iNo
    End Function

    Private Function FontSave() As Boolean
        Dim bRes As Boolean = False
        Dim iRet As Integer
        Dim iFontType As Integer

        iFontType = GetFontTypeNo(_sType)
        iRet = AddFontItem(iFontType, _bUpdate)

        ' Any nonzero result from SaveFontItem counts as success.
        If iRet = 0 Then
            '失敗
        Else
            bRes = True
        End If

        Return bRes
    End Function

    Public Function AddFontItem(ByVal iFontType As Integer, Optional ByVal bUpdate As Boolean = False) As Integer
        '登録
        Dim tb_Data As New tFontTbl

        Dim sGaijiRangeFrom As String = ""
        Dim sGaijiRangeTo As String = ""

        tb_Data.lID = CInt(txtFontID.Text)
        tb_Data.sName = txtFontName.Text
        tb_Data.sWinFont = cbWindowsFont.Text

        '出力設定PDFフォント名
        tb_Data.sOutFont = txtPDFFontName.Text

        '外字ファイルパス設定
        tb_Data.sPitch = txtGaijiPath.Text
        sGaijiRangeFrom = txtGaijiRangeFrom.Text
        sGaijiRangeTo = txtGaijiRangeTo.Text
        ' The range is appended only when the path and both bounds are non-empty. This matches the
        ' "path|U+from-U+to" layout that Form_Init parses.
        If sGaijiRangeFrom <> "" And sGaijiRangeTo <> "" And tb_Data.sPitch <> "" Then
            tb_Data.sPitch &= "|U+" & sGaijiRangeFrom & "-U+" & sGaijiRangeTo
        End If

        'フォントパス設定
        tb_Data.sRsv = txtFontPath.Text

        'ビット
        ps_CheckBox_IBUCheck(True, tb_Data.lRsv)

        Return SaveFontItem(tb_Data, iFontType, bUpdate)
    End Function

    ''' <summary>
    ''' フォント属性追加
    ''' </summary>
    Private Sub Font_Add() Handles chkUnderline.CheckedChanged, chkBold.CheckedChanged, chkItalic.CheckedChanged
        Dim sText As String = ""
        Dim sAttribute As String = ""

        ' Letters are concatenated in italic, bold, underline order. For example, italic plus bold
        ' gives " ib", with a leading space added below.
        If chkItalic.Checked Then sAttribute &= C_ITALIC
        If chkBold.Checked Then sAttribute &= C_BOLD
        If chkUnderline.Checked Then sAttribute &= C_UNDERLINE
        If sAttribute <> "" Then
            sAttribute = " " & sAttribute
        End If

        ' The same suffix is applied first to the font name and then to the combo text.
        For i As Integer = 1 To 2
            If i = 1 Then
                sText = txtFontName.Text
            ElseIf i = 2 Then
                sText = cbWindowsFont.Text
            End If

            If sText <> "" Then
                ' Any earlier suffix is stripped first, so toggling a box replaces the attribute
                ' text rather than stacking it.
                sText = gf_Remove_FontAttribute(sText)

                If i = 1 Then
                    txtFontName.Text = Trim(sText) & sAttribute
                ElseIf i = 2 Then
                    cbWindowsFont.Text = Trim(sText) & sAttribute
                End If

            End If
        Next

        'ウィンドウフォントの変更
        ls_changeWindowsFont()
    End Sub

    ''' <summary>
    ''' チェックボックス用
    ''' </summary>
    ''' <param name="bFlg"></param>
    ''' <param name="lRsv"></param>
    Private Sub ps_CheckBox_IBUCheck(ByVal bFlg As Boolean, ByRef lRsv As Long)

        Dim lValue As Integer = 0
        'チェック値は入れ替わる可能性ありのため可変で定義
        Dim lItalicVal As Integer = 1
        ' Italic, bold and underline occupy bits 1, 2 and 4, so a combination is their sum. For
        ' example, italic plus underline stores 5.
        Dim lBoldVal As Integer = 2
        Dim lUnderlineVal As Integer = 4

        Dim bItalic As Boolean = False
        Dim bBold As Boolean = False
        Dim bUnderline As Boolean = False

        If bFlg Then
            '保存時

            If chkItalic.Checked Then
                lValue = lValue Or lItalicVal
            End If

            If chkBold.Checked Then
                lValue = lValue Or lBoldVal
            End If

            If chkUnderline.Checked Then
                lValue = lValue Or lUnderlineVal
            End If

            lRsv = lValue

        Else
            '表示
            Select Case lRsv
                Case 1
                    bItalic = True
                Case 2
                    bBold = True
                Case 3
                    bItalic = True
                    bBold = True
                Case 4
                    bUnderline = True
                Case 5
                    bItalic = True
                    bUnderline = True
                Case 6
                    bBold = True
                    bUnderline = True
                Case 7
                    '全ON
                    bItalic = True
                    bBold = True
                    bUnderline = True
            End Select

            chkItalic.Checked = bItalic
            chkBold.Checked = bBold
            chkUnderline.Checked = bUnderline

        End If
    End Sub

    Private Sub btnLastNo_Click(sender As Object, e As EventArgs) Handles btnLastNo.Click
        Dim lRet As Long

        ' The maximum is fetched even in update mode, but it is only used for new entries.
        lRet = ft2.GetFontMaxNo(GetFontTypeNo(_sType))
        If _bUpdate = False Then
            If lRet = 0 Then
                Me.txtFontID.Text = "1"
            Else
                ' For example, a maximum of 12 fills in "13"; a maximum of 0 gives "1".
                Me.txtFontID.Text = lRet + 1
            End If
        End If
    End Sub

    Private Sub btnRefGaiji_Click(sender As Object, e As EventArgs) Handles btnRefGaiji.Click
        gf_Dialog_FileSelect(txtGaijiPath, 100, "")
    End Sub

    Private Sub cbWindowsFont_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbWindowsFont.SelectedIndexChanged
        ls_changeWindowsFont()
    End Sub

    Private Sub ls_changeWindowsFont()
        Dim sFontPath = ""
        Dim sOutFont = ""
        Dim iMasterNo As Integer

        '名称が空欄ならフォント名を設定
        If txtFontName.Text = "" Then
            ' An empty display name takes the Windows font name, including any attribute suffix it
            ' carries.
            txtFontName.Text = cbWindowsFont.Text
        End If

        iMasterNo = GetFontTypeNo(_sType)

        'フォントパス取得
        gs_GetFontPath(cbWindowsFont.Text, _lstFontList, _lstFontFilePath, _dicRegistLocalMachine, _dicRegistCurrentUser, sFontPath, sOutFont, CInt(Val(_sID)), iMasterNo)

        txtFontPath.Text = sFontPath
        txtPDFFontName.Text = sOutFont
    End Sub

End Class
