' Edits one row of tblPattern in one of three modes set by the constructor. New mode has an empty
' ID and bUpdate False. Update mode has bUpdate True. Copy mode has an ID and bUpdate False; it
' loads a row but clears its key, so saving inserts a new row. Form_Init fills the combos, loads
' the row and keeps its original lID and lPrintSide in _lUpdateID and _lUpdatePrintSide.
' btnSave_Click uses those two fields to check uniqueness, delete the old row and repoint tblGenko
' rows in one transaction. The QR handlers keep each type, column combo and memo box consistent,
' and the file handler stores a chosen pattern file relative to the pattern folder.
Imports AsysExtendControl

Public Class frmMasterInputPattern
    ''' <summary>
    ''' Row ID given by the caller; empty means a new pattern, otherwise it is turned into the load
    ''' filter by GetIDToWhere.
    ''' </summary>
    Private _sID As String
    ''' <summary>
    ''' True only in update mode; False together with a non-empty _sID means copy mode.
    ''' </summary>
    Private _bUpdate As Boolean

    ''' <summary>
    ''' Original lID of the loaded row, held as text; it is left unset in new mode and cleared in
    ''' copy mode, so the save then treats any existing lID and print side pair as a clash.
    ''' </summary>
    Private _lUpdateID As String
    ''' <summary>
    ''' Original print side of the loaded row; together with _lUpdateID it selects the row to delete
    ''' and the tblGenko rows to repoint on save.
    ''' </summary>
    Private _lUpdatePrintSide As Long

    ''' <summary>
    ''' Only stores the mode; nothing is read from the database until the Load event runs Form_Init.
    ''' </summary>
    Public Sub New(sID As String, Optional bUpdate As Boolean = False)
        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()
        _sID = sID
        _bUpdate = bUpdate
    End Sub

    Private Sub frmMasterInput_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Copy mode is logged as new, since the mode text depends only on _bUpdate.
        clsLog.info("パターン入力画面　Load　ID:" & _sID & "　画面モード:" & IIf(_bUpdate, "更新", "新規"))
        Form_Init()
    End Sub
    ''' <summary>
    ''' Combos are filled before SetFormControl applies the loaded row, and the postal barcode
    ''' combos are filled after that first call, which is why the row is applied a second time near
    ''' the end.
    ''' </summary>
    Private Sub Form_Init()
        Dim table As clsDataTable
        Dim where As String
        Dim oNumChgItems As New Dictionary(Of String, String)
        'DTF利用不可
        If gf_Config_Get(ConfigKeys.NonDTF) = "1" Then
            btnEditPattern.Visible = False 'パターン編集非表示
        End If

        'フォームの初期値設定
        MyBase.SetFormControlInitValue()
        ComboBox_Set(cbPatternBunrui1, "tblBunrui1")
        ComboBox_Set(cbDaishi, "tblDaishi")
        'QR種類
        Dim cbCom As New AecComboBox
        ' The three QR type combos get the same list: a blank first entry meaning no QR code, then
        ' five types whose resource texts the QR handlers compare against.
        For i = 1 To 3
            Select Case i
                Case 1
                    cbCom = cbQR1
                Case 2
                    cbCom = cbQR2
                Case 3
                    cbCom = cbQR3
            End Select
            cbCom.Items.Clear()
            cbCom.Items.Add("")
            cbCom.Items.Add(My.Resources.Column_QRType_Contact)
            cbCom.Items.Add(My.Resources.Column_QRType_URL)
            cbCom.Items.Add(My.Resources.Column_QRType_Memo)
            cbCom.Items.Add(My.Resources.Column_QRType_LINE)
            cbCom.Items.Add(My.Resources.Column_QRType_vCard)
        Next
        ' Each QR column combo receives its own fresh dictionary from gf_QR_ColumnGet.
        cbQRColumn_Set(cbQR1Column)
        cbQRColumn_Set(cbQR2Column)
        cbQRColumn_Set(cbQR3Column)

        '出力変換設定
        oNumChgItems.Clear()
        ' The integer keys 0 to 3 are converted to the strings "0" to "3" for this Dictionary(Of
        ' String, String), so those strings are the combo's keys.
        oNumChgItems.Add(0, My.Resources.Column_Pattern_NumChg_Non)
        oNumChgItems.Add(1, My.Resources.Column_Pattern_NumChg_ZenKanji)
        oNumChgItems.Add(2, My.Resources.Column_Pattern_NumChg_ZenNum)
        oNumChgItems.Add(3, My.Resources.Column_Pattern_NumChg_ZenKanjiNotYubin)
        cbOutputConvert.SetValue_Dictionary(oNumChgItems)
        ' True in both update and copy mode; both start from the existing row.
        If _bUpdate Or _sID <> "" Then
            '更新表示の場合
            where = "lID <> 0"
            ' Only the update and copy paths fill the second classification combo here, with every
            ' row whose lID is not 0; new mode skips this call.
            ComboBox_Set(cbPatternBunrui2, "tblBunrui2", where)

            'パターン情報取得
            table = New clsDataTable("tblPattern")
            where = mdCommon.GetIDToWhere(_sID)
            ' Only row 0 of the result is read below.
            table.DBSelect(where, "")
            'フォームコントロールに設定
            SetFormControl(table.GetRow(0))
            ' The key is kept as the text of a Long, for example 12 becomes "12", so it can be
            ' compared with form values and concatenated into filters at save time.
            _lUpdateID = CLng(table.GetValue("lID", 0))
            _lUpdatePrintSide = table.GetValue("lPrintSide", 0)

            'QRコード色登録
            If table.GetValue("sQRColor1", 0) <> "" Then
                pbQR1.BackColor = System.Drawing.ColorTranslator.FromWin32(table.GetValue("sQRColor1", 0))
            End If
            If table.GetValue("sQRColor2", 0) <> "" Then
                pbQR2.BackColor = System.Drawing.ColorTranslator.FromWin32(table.GetValue("sQRColor2", 0))
            End If
            If table.GetValue("sQRColor3", 0) <> "" Then
                pbQR3.BackColor = System.Drawing.ColorTranslator.FromWin32(table.GetValue("sQRColor3", 0))
            End If

            ' In copy mode the key is forgotten and the ID box emptied after loading, so the save
            ' assigns a new ID and inserts instead of replacing.
            If Not _bUpdate And _sID <> "" Then
                'コピー画面の場合
                _lUpdateID = ""
                _lUpdatePrintSide = 0
                txtPatternID.Text = ""
            End If
        End If

        '郵便バーコードフォーム表示設定
        If bYubinBarCodeOption Then
            'QRブロックのサイズ変更
            Me.Height = 892

            'タイトルを表示
            lblYubin.Visible = True
            lblYubinColumn1.Visible = True
            lblYubinColumn2.Visible = True
            lblYubinColumn3.Visible = True
            lblYubinColumn4.Visible = True

            'コンボボックスを表示
            cbYubinColumn1.Visible = True
            cbYubinColumn2.Visible = True
            cbYubinColumn3.Visible = True
            cbYubinColumn4.Visible = True
            cbYubinColumn_Set(cbYubinColumn1)
            cbYubinColumn_Set(cbYubinColumn2)
            cbYubinColumn_Set(cbYubinColumn3)
            cbYubinColumn_Set(cbYubinColumn4)

            '仮置き
            cbYubinColumn1.SelectedIndex = 1
            cbYubinColumn2.SelectedIndex = 2
            cbYubinColumn3.SelectedIndex = 3
            cbYubinColumn4.SelectedIndex = 4

            ' The condition is the same as for the load above, so table is already set; applying
            ' the row again lets saved postal barcode columns replace the defaults just chosen.
            If _bUpdate Or _sID <> "" Then
                '更新表示の場合

                'フォームコントロールに設定
                SetFormControl(table.GetRow(0))
                ' SetFormControl has put the loaded ID back, so copy mode clears it a second time.
                If Not _bUpdate Then
                    'コピー画面の場合
                    txtPatternID.Text = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Steps run in this order: assign an ID if the box is empty, validate the form, normalise the
    ''' QR fields, check the lID and print side pair, validate the data, then delete, insert and
    ''' repoint inside one transaction. The transaction commits only if the last step run succeeded.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Both tables share this connection so the delete, insert and tblGenko update belong to
        ' the same transaction.
        Dim DBCon As New clsDBConnection
        Dim tblGenko As New clsDataTable("tblGenko", DBCon)
        Dim tblObj As New clsDataTable("tblPattern", DBCon)
        Dim values As Dictionary(Of String, String)
        Dim sNextPK As String = ""
        Dim sDataCheck As String = ""
        Dim sSet As String
        Dim sWhere As String
        ' Unlike _bUpdate, this is True only when tblGenko rows reference the old pattern and must
        ' be repointed to the new lID.
        Dim bUpdate As Boolean = False
        Dim bResult As Boolean

        'NEXT値を取得
        If txtPatternID.Text = "" Then
            ' IDs are counted separately per print side. For example, if the highest lID with
            ' lPrintSide=0 is 5 and rbOmote is checked, the box gets 6 and keeps it even if a
            ' later check stops the save.
            sNextPK = tblObj.DBGetMax("lID", "lPrintSide=" & IIf(rbOmote.Checked, 0, 1)) + 1
            txtPatternID.Text = sNextPK
        End If

        '入力チェック（フォーム）
        If ExistInputErrorAllControl(sDataCheck) = True Then
            'エラーメッセージを表示
            ShowMessage("E", My.Resources.Msg_E_Message, sDataCheck)

            Exit Sub
        End If

        'QR設定項目が選択されている場合の判定
        QRSetValue(cbQR1, cbQR1Column, txtQRMemo1)
        QRSetValue(cbQR2, cbQR2Column, txtQRMemo2)
        QRSetValue(cbQR3, cbQR3Column, txtQRMemo3)

        'フォームからDictionary(Of String, String)を取得
        values = GetFormControlValue()

        'QRコード色登録
        values.Add("sQRColor1", System.Drawing.ColorTranslator.ToWin32(pbQR1.BackColor))
        values.Add("sQRColor2", System.Drawing.ColorTranslator.ToWin32(pbQR2.BackColor))
        values.Add("sQRColor3", System.Drawing.ColorTranslator.ToWin32(pbQR3.BackColor))

        If bYubinBarCodeOption Then
            'DBに対応する項目で郵便バーコードのoptionでない項目を設定
            values.Add("sYubinColor", "0") 'sYubinColorは使用しないため、初期値を設定
        End If

        'パターンIDの判定
        If CDbl(Val(values("lID"))) <= 0 Then
            ShowMessage("E", My.Resources.Msg_E_ID_PatternFail, "")
            Exit Sub

        End If
        If True Then
            'パターンIDと印字面の組み合わせは一意とする
            bUpdate = False
            ' The lID and print side pair must be unique in tblPattern. An existing match is
            ' allowed only when it is the row being edited, which cannot hold in new or copy mode
            ' because _lUpdateID holds no ID there.
            sSet = "lID=" & values("lID") & " and " _
                & "lPrintSide=" & values("lPrintSide")
            If tblObj.DBSelectCount(sSet) > 0 Then
                If values("lID") = _lUpdateID And values("lPrintSide") = _lUpdatePrintSide Then
                    '更新個所、問題なし
                Else
                    ShowMessage("E", My.Resources.Msg_E_ID_AlreadyExist, "")
                    Exit Sub
                End If
            Else
                '問題なし、パターンの変更処理の場合、見直し必要有
                If _bUpdate Then
                    'チェックのため、更新判定
                    sSet = "lPatternID=" & _lUpdateID & " and " _
                      & "lPrintSide=" & _lUpdatePrintSide
                    If tblGenko.DBSelectCount(sSet) > 0 Then
                        '更新対象あり
                        'パターンID変更有無チェック
                        'パターン側を変更あり
                        If values("lPrintSide") <> _lUpdatePrintSide Then
                            ShowMessage("E", My.Resources.Msg_E_Pattern_PrintSideChangeFail, "")
                            Exit Sub
                        End If
                        bUpdate = True
                    End If
                End If
            End If
        End If

        'データチェック
        If values("lPrintSide") = "1" Then
            '裏面はDTF指定なし
            values("lDaishiID") = "0" '初期値
        End If
        ' Table-level validation comes after the form check; a non-empty result lists the problems
        ' and stops the save before any write.
        sDataCheck = gf_Data_Check(tblObj, values, mdControlCommon.ViewListType.Pattern)
        If sDataCheck <> "" Then
            ShowMessage("E", My.Resources.Msg_E_Message, sDataCheck)
            Exit Sub
        End If

        ' Prepares the values on tblObj before the transaction opens; DBInsert below is called
        ' without a values argument.
        tblObj.TableDataConv(values, False)

        DBCon.DBBeginTransaction()
        Me.Cursor = Cursors.WaitCursor
        '変更登録の場合、削除処理
        If _bUpdate Then
            ' Update mode removes the original row by its old key before inserting, so only the
            ' new row remains for that pattern; because both run in one transaction, a failed
            ' insert also undoes the delete.
            clsLog.info("パターン削除　開始 ID:" & _lUpdateID & " 刷面:" & _lUpdatePrintSide)
            bResult = tblObj.DBDelete("lID=" & _lUpdateID & " and " _
                        & "lPrintSide=" & _lUpdatePrintSide, True)
            clsLog.info("パターン削除　終了:" & bResult)
        End If

        clsLog.info("パターン登録　開始")
        bResult = tblObj.DBInsert(True)
        clsLog.info("パターン登録　終了:" & bResult)
        If bResult Then
            If bUpdate Then
                ' Repoints every tblGenko row of the old ID and side to the new ID; the side
                ' itself stays the same because a side change was refused earlier.
                sSet = "lPatternID=" & values("lID")
                sWhere = "lPatternID=" & _lUpdateID & " and " _
                        & "lPrintSide=" & _lUpdatePrintSide
                clsLog.info("名刺原稿データ　パターンID書き換え　開始　sSet:" & sSet & " sWhere:" & sWhere)
                bResult = tblGenko.DBUpdate(sSet, sWhere, True)
                clsLog.info("名刺原稿データ　パターンID書き換え　終了:" & bResult)
            End If
        End If
        '終端処理
        Me.Cursor = Cursors.Default

        ' Here bResult is the insert result, or the tblGenko update result when that step ran; a
        ' commit closes the form, while a rollback keeps it open for another attempt.
        If bResult Then
            clsLog.info("パターン登録　成功")
            DBCon.DBCommit()
            'メッセージを表示
            ShowMessage("I", My.Resources.Msg_I_Save_Success, "")

            'クローズ
            Me.Close()
        Else
            clsLog.info("パターン登録　失敗")
            DBCon.DBRollBack()
            'エラーメッセージを表示
            ShowMessage("E", My.Resources.Msg_E_Save_Fail, "")
        End If


    End Sub
    ''' <summary>
    ''' Clears the fields that the chosen QR type does not use. Contact and vCard keep neither
    ''' column nor memo, and LINE keeps both. URL and Memo keep the memo only when no column is
    ''' chosen, and a blank type clears both.
    ''' </summary>
    Private Sub QRSetValue(ByRef cbQR As AsysExtendControl.AecComboBox, ByRef cbQRColumn As AsysExtendControl.AecComboBox, ByRef txtQRMemo As AsysExtendControl.AecTextBox)
        If cbQR.Text <> "" Then
            If cbQR.Text = My.Resources.Column_QRType_Contact Then
                cbQRColumn.Text = ""
                txtQRMemo.Text = ""
            ElseIf cbQR.Text = My.Resources.Column_QRType_LINE Then
            ElseIf cbQR.Text = My.Resources.Column_QRType_vCard Then
                cbQRColumn.Text = ""
                txtQRMemo.Text = ""
            Else
                If cbQRColumn.Text <> "" Then
                    txtQRMemo.Text = ""
                End If
            End If
        Else
            cbQRColumn.Text = ""
            txtQRMemo.Text = ""
        End If
    End Sub
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        'クローズ
        Me.Close()
    End Sub
    Private Sub cbPatternBunrui1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbPatternBunrui1.SelectedIndexChanged
        'コンボボックス変更
        Call ComboBox_Bunrui1_Selected(cbPatternBunrui1, cbPatternBunrui2, Nothing, -1, False)
    End Sub

    ''' <summary>
    ''' Serves two buttons, told apart by the sender's Name: btnEditPattern opens the file named in
    ''' txtPatternFileName, and btnNewJTF opens frmAutoPatternSelect. Both require a first
    ''' classification and pass the print side as 0 when rbOmote is checked, otherwise 1.
    ''' </summary>
    Private Sub btnEditPattern_Click(sender As Object, e As EventArgs) Handles btnEditPattern.Click, btnNewJTF.Click
        Dim lBunrui1 As String = "" '分類１
        Dim lBunrui2 As String = "" '分類2
        Dim sPath As String = "" 'パターンパス

        '選択ボックスから選択項目を取得
        lBunrui1 = cbPatternBunrui1.GetSelectedItem_KVP_Key
        lBunrui2 = cbPatternBunrui2.GetSelectedItem_KVP_Key

        ' A key of "" or "0" means no real first classification; the second one may stay empty,
        ' and Val then gives 0.
        If lBunrui1 = "" Or lBunrui1 = "0" Then
            '分類１にデータが無い場合
            ShowMessage("E", My.Resources.Msg_E_Bunrui1_NotSelect, "")
            Exit Sub
        End If

        If DirectCast(sender, AecButton).Name = "btnEditPattern" Then
            ' With no file name set, nothing happens and no message is shown.
            If txtPatternFileName.Text <> "" Then
                'パスを取得
                sPath = txtPatternFileName.Text
                gf_Pattern_Edit(sPath, Val(lBunrui1), Val(lBunrui2), IIf(rbOmote.Checked, 0, 1))
            End If
        Else
            ' Shown modally and disposed by Using when it closes; its result is not read here.
            Using frmAuto = New frmAutoPatternSelect("", Val(lBunrui1), Val(lBunrui2), IIf(rbOmote.Checked, 0, 1))
                frmAuto.ShowDialog()
            End Using
        End If

    End Sub

    Private Sub btnNewDTF_Click(sender As Object, e As EventArgs) Handles btnNewDTF.Click

        Call DTFRun("")

    End Sub

    Private Sub btnRefPattern_Click(sender As Object, e As EventArgs) Handles btnRefPattern.Click

        ' The previous value lets the handler skip all later steps when the dialog leaves the box
        ' unchanged.
        Dim sFullPath As String = txtPatternFileName.Text
        Dim sFolder As String 'パス


        Dim sTrim As String
        Dim sPath As String

        Dim iVal As Integer
        Dim bRet As Boolean

        'フォルダ取得
        sFolder = gf_FileFolder_Get("BCPInstallPath", False) & "pattern\"
        'パターンパス
        Call GetInitFolderFromConfig(sFolder, "Pattern")

        ' The dialog writes the chosen path straight into txtPatternFileName.
        gf_Dialog_FileSelect(txtPatternFileName, 6, sFolder)

        If sFullPath = txtPatternFileName.Text Then
            'パスの変更がない場合
            Exit Sub
        End If
        sTrim = ""
        ' Backslashes are used from here on because the folder searches below look for "\".
        sPath = txtPatternFileName.Text.Replace(IO.Path.DirectorySeparatorChar, "\"c)
        If sPath <> "" Then
            'パターンのパスを取得
            sFolder = gf_FileFolder_Get("pattern\", False)
            ' If the pattern folder cannot be resolved, the box keeps the full path and no
            ' direction check runs.
            If sFolder <> "" Then
                ' The configured pattern folder is stripped from the path. For example, a folder
                ' of C:\app\pattern\ and a file C:\app\pattern\sub\card.ext give sub\card.ext and
                ' the name card.
                If sPath.IndexOf(sFolder) <> -1 Then
                    txtPatternFileName.Text = sPath.Replace(sFolder, "")
                    txtPatternName.Text = System.IO.Path.GetFileNameWithoutExtension(txtPatternFileName.Text)

                Else
                    ' As a fallback, the part after the first case-sensitive "pattern\" is kept,
                    ' so D:\x\pattern\card.ext gives card.ext; any other path is refused and the
                    ' box cleared.
                    If sPath.IndexOf("pattern\") <> -1 Then
                        txtPatternFileName.Text = sPath.Substring(sPath.IndexOf("pattern\") + "pattern\".Length)
                        txtPatternName.Text = System.IO.Path.GetFileNameWithoutExtension(txtPatternFileName.Text)
                    Else
                        txtPatternFileName.Text = ""
                        'エラーメッセージを表示
                        ShowMessage("E", My.Resources.Msg_E_PatternPath_Fail, "")
                        Exit Sub
                    End If
                End If
                'パターンの矢印を取得
                bRet = gf_PatternDirectionCheck(sPath, iVal, "", "")
                If bRet Then
                    If iVal = 1 Then
                        '横書き
                        rbYoko.Checked = True
                    Else
                        rbTate.Checked = True
                    End If
                End If
            End If
        End If


    End Sub

    'QR種類が変わった場合、以下を変更する
    'コンボボックスの選択
    '該当するテキストボックスの文字列をクリア
    Private Sub cbQR_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbQR3.SelectedIndexChanged, cbQR2.SelectedIndexChanged, cbQR1.SelectedIndexChanged
        ' One flag is used in two passes. First the column combo is enabled only for URL, Memo and
        ' LINE and its selection dropped otherwise. Then the memo box is disabled and emptied only
        ' for vCard, so a blank or Contact type disables the column but leaves the memo box
        ' enabled.
        Dim bFlg As Boolean
        Dim sSel As String

        Dim sComboName As String

        ' The QR row to update is found from the sender's Name, so a control name that is not
        ' listed below changes nothing.
        sComboName = DirectCast(sender, AecComboBox).Name

        sSel = ""
        '選択されたコンボボックスによって選択項目を取得
        Select Case sComboName
            Case "cbQR1"
                sSel = cbQR1.Text
            Case "cbQR2"
                sSel = cbQR2.Text
            Case "cbQR3"
                sSel = cbQR3.Text
        End Select

        '----------------------------
        '選択項目に対しコンボボックス選択
        '----------------------------
        bFlg = True
        Select Case sSel
            Case My.Resources.Column_QRType_URL, My.Resources.Column_QRType_Memo, My.Resources.Column_QRType_LINE
                'URL,メモ,LINE
            Case Else
                '上記以外
                bFlg = False
        End Select
        Select Case sComboName
            Case "cbQR1"
                cbQR1Column.Enabled = bFlg
                ' SelectedIndex -1 drops the selection, so a disabled column combo keeps no column
                ' choice.
                If bFlg = False Then cbQR1Column.SelectedIndex = -1
            Case "cbQR2"
                cbQR2Column.Enabled = bFlg
                If bFlg = False Then cbQR2Column.SelectedIndex = -1
            Case "cbQR3"
                cbQR3Column.Enabled = bFlg
                If bFlg = False Then cbQR3Column.SelectedIndex = -1
        End Select
        '----------------------------
        '選択項目に対しテキストボックスの有効・無効
        '----------------------------
        bFlg = True
        clsLog.Debug("sSel=" & sSel, Nothing)
        Select Case sSel
            Case My.Resources.Column_QRType_vCard

                bFlg = False
            Case Else

        End Select

        clsLog.Debug("sComboName=" & sComboName, Nothing)
        '選択項目に対しテキストボックスの有効・無効
        Select Case sComboName
            Case "cbQR1"
                txtQRMemo1.Enabled = bFlg
                If bFlg = False Then txtQRMemo1.Text = ""
            Case "cbQR2"
                txtQRMemo2.Enabled = bFlg
                If bFlg = False Then txtQRMemo2.Text = ""
            Case "cbQR3"
                txtQRMemo3.Enabled = bFlg
                If bFlg = False Then txtQRMemo3.Text = ""
        End Select

    End Sub

    ''' <summary>
    ''' Edits the clicked box's color through gf_Dialog_ColorSetting; whatever that call leaves in
    ''' oColor is written back, so the color read first stays if the call does not change it.
    ''' </summary>
    Private Sub pbQR_Click(sender As Object, e As EventArgs) Handles pbQR3.Click, pbQR2.Click, pbQR1.Click
        Dim oColor As New Color

        'selectメソッド
        Select Case (DirectCast(sender, PictureBox).Name)
            Case "pbQR1"
                oColor = pbQR1.BackColor
            Case "pbQR2"
                oColor = pbQR2.BackColor
            Case "pbQR3"
                oColor = pbQR3.BackColor
        End Select

        Call gf_Dialog_ColorSetting(oColor)

        Select Case (DirectCast(sender, PictureBox).Name)
            Case "pbQR1"
                pbQR1.BackColor = oColor
            Case "pbQR2"
                pbQR2.BackColor = oColor
            Case "pbQR3"
                pbQR3.BackColor = oColor
        End Select

    End Sub


    ''' <summary>
    ''' BeginUpdate and EndUpdate suspend redrawing while the list is replaced.
    ''' </summary>
    Private Sub cbQRColumn_Set(ByRef cbCombo As AecComboBox)
        Dim Items As New Dictionary(Of String, String)
        cbCombo.BeginUpdate()
        Items = gf_QR_ColumnGet()
        cbCombo.SetValue_Dictionary(Items)
        cbCombo.EndUpdate()

    End Sub
    ''' <summary>
    ''' Each key is a column name and each value its display text; the blank first entry lets a
    ''' combo mean no column. Keys must stay unique because Dictionary.Add throws on a duplicate.
    ''' </summary>
    Function gf_QR_ColumnGet() As Dictionary(Of String, String)
        Dim Items As New Dictionary(Of String, String)
        Items.Clear()
        Items.Add("", "")
        Items.Add("sSyainNo", My.Resources.Column_Name_SyainNo)
        Items.Add("sKaisyaNm", My.Resources.Column_Name_KaisyaNm)
        Items.Add("sSosikiNm", My.Resources.Column_Name_SoshikiNm)
        Items.Add("sBusyoNm1", My.Resources.Column_Name_BusyoNm1)
        Items.Add("sBusyoNm2", My.Resources.Column_Name_BusyoNm2)
        Items.Add("sBusyoNm3", My.Resources.Column_Name_BusyoNm3)
        Items.Add("sYakuNm1", My.Resources.Column_Name_YakuNm1)
        Items.Add("sYakuNm2", My.Resources.Column_Name_YakuNm2)
        Items.Add("sSikakuNm1", My.Resources.Column_Name_ShikakuNm1)
        Items.Add("sSikakuNm2", My.Resources.Column_Name_ShikakuNm2)
        Items.Add("sEmail", My.Resources.Column_Name_Email1)
        Items.Add("sEmail2", My.Resources.Column_Name_Email2)
        Items.Add("sEmail3", My.Resources.Column_Name_Email3)
        Items.Add("sURL", My.Resources.Column_Name_URL)
        Items.Add("sKeitai", My.Resources.Column_Name_Keitai1)
        Items.Add("sKeitai2", My.Resources.Column_Name_Keitai2)
        Items.Add("sKeitai3", My.Resources.Column_Name_Keitai3)
        Items.Add("sFree1", My.Resources.Column_Name_Free1)
        Items.Add("sFree2", My.Resources.Column_Name_Free2)
        Items.Add("sFree3", My.Resources.Column_Name_Free3)
        Items.Add("sFree4", My.Resources.Column_Name_Free4)
        Items.Add("sFree5", My.Resources.Column_Name_Free5)
        Items.Add("sFree6", My.Resources.Column_Name_Free6)
        Items.Add("sFree7", My.Resources.Column_Name_Free7)

        Items.Add("sFree8", My.Resources.Column_Name_Free8)

        Items.Add("sFree9", My.Resources.Column_Name_Free9)
        Items.Add("sFree10", My.Resources.Column_Name_Free10)

        Return Items

    End Function

    ''' <summary>
    ''' Same steps as cbQRColumn_Set, using the postal barcode column list.
    ''' </summary>
    Private Sub cbYubinColumn_Set(ByRef cbCombo As AecComboBox)
        Dim Items As New Dictionary(Of String, String)
        cbCombo.BeginUpdate()
        Items = gf_Yubin_ColumnGet()
        cbCombo.SetValue_Dictionary(Items)
        cbCombo.EndUpdate()
    End Sub
    ''' <summary>
    ''' Starts with a blank entry, then three blocks of ten columns, one per address set 1 to 3:
    ''' postal code, three address lines and six phone and fax fields. The company and contact
    ''' columns of gf_QR_ColumnGet follow without sSyainNo. Form_Init's default indexes 1 to 4 rely
    ''' on the order of the first block.
    ''' </summary>
    Function gf_Yubin_ColumnGet() As Dictionary(Of String, String)
        Dim Items As New Dictionary(Of String, String)
        Items.Clear()
        Items.Add("", "")
        Items.Add("sYubin1", My.Resources.Column_Name_Yubin1)
        Items.Add("sAddressA1", My.Resources.Column_Name_Address1_1)
        Items.Add("sAddressB1", My.Resources.Column_Name_Address1_2)
        Items.Add("sAddressC1", My.Resources.Column_Name_Address1_3)
        Items.Add("sTelA1", My.Resources.Column_Name_TELFAX1_1)
        Items.Add("sTelB1", My.Resources.Column_Name_TELFAX1_2)
        Items.Add("sFax1", My.Resources.Column_Name_TELFAX1_3)
        Items.Add("sTelFaxD1", My.Resources.Column_Name_TELFAX1_4)
        Items.Add("sTelFaxE1", My.Resources.Column_Name_TELFAX1_5)
        Items.Add("sTelFaxF1", My.Resources.Column_Name_TELFAX1_6)

        Items.Add("sYubin2", My.Resources.Column_Name_Yubin2)

        Items.Add("sAddressA2", My.Resources.Column_Name_Address2_1)
        Items.Add("sAddressB2", My.Resources.Column_Name_Address2_2)
        Items.Add("sAddressC2", My.Resources.Column_Name_Address2_3)
        Items.Add("sTelA2", My.Resources.Column_Name_TELFAX2_1)
        Items.Add("sTelB2", My.Resources.Column_Name_TELFAX2_2)
        Items.Add("sFax2", My.Resources.Column_Name_TELFAX2_3)
        Items.Add("sTelFaxD2", My.Resources.Column_Name_TELFAX2_4)
        Items.Add("sTelFaxE2", My.Resources.Column_Name_TELFAX2_5)
        Items.Add("sTelFaxF2", My.Resources.Column_Name_TELFAX2_6)

        Items.Add("sYubin3", My.Resources.Column_Name_Yubin3)
        Items.Add("sAddressA3", My.Resources.Column_Name_Address3_1)
        Items.Add("sAddressB3", My.Resources.Column_Name_Address3_2)
        Items.Add("sAddressC3", My.Resources.Column_Name_Address3_3)
        Items.Add("sTelA3", My.Resources.Column_Name_TELFAX3_1)
        Items.Add("sTelB3", My.Resources.Column_Name_TELFAX3_2)
        Items.Add("sFax3", My.Resources.Column_Name_TELFAX3_3)
        Items.Add("sTelFaxD3", My.Resources.Column_Name_TELFAX3_4)
        Items.Add("sTelFaxE3", My.Resources.Column_Name_TELFAX3_5)
        Items.Add("sTelFaxF3", My.Resources.Column_Name_TELFAX3_6)



        Items.Add("sKaisyaNm", My.Resources.Column_Name_KaisyaNm)
        Items.Add("sSosikiNm", My.Resources.Column_Name_SoshikiNm)
        Items.Add("sBusyoNm1", My.Resources.Column_Name_BusyoNm1)
        Items.Add("sBusyoNm2", My.Resources.Column_Name_BusyoNm2)
        Items.Add("sBusyoNm3", My.Resources.Column_Name_BusyoNm3)
        Items.Add("sYakuNm1", My.Resources.Column_Name_YakuNm1)
        Items.Add("sYakuNm2", My.Resources.Column_Name_YakuNm2)
        Items.Add("sSikakuNm1", My.Resources.Column_Name_ShikakuNm1)
        Items.Add("sSikakuNm2", My.Resources.Column_Name_ShikakuNm2)
        Items.Add("sEmail", My.Resources.Column_Name_Email1)
        Items.Add("sEmail2", My.Resources.Column_Name_Email2)
        Items.Add("sEmail3", My.Resources.Column_Name_Email3)
        Items.Add("sURL", My.Resources.Column_Name_URL)
        Items.Add("sKeitai", My.Resources.Column_Name_Keitai1)
        Items.Add("sKeitai2", My.Resources.Column_Name_Keitai2)
        Items.Add("sKeitai3", My.Resources.Column_Name_Keitai3)
        Items.Add("sFree1", My.Resources.Column_Name_Free1)
        Items.Add("sFree2", My.Resources.Column_Name_Free2)
        Items.Add("sFree3", My.Resources.Column_Name_Free3)
        Items.Add("sFree4", My.Resources.Column_Name_Free4)
        Items.Add("sFree5", My.Resources.Column_Name_Free5)
        Items.Add("sFree6", My.Resources.Column_Name_Free6)
        Items.Add("sFree7", My.Resources.Column_Name_Free7)

        Items.Add("sFree8", My.Resources.Column_Name_Free8)

        Items.Add("sFree9", My.Resources.Column_Name_Free9)
        Items.Add("sFree10", My.Resources.Column_Name_Free10)

        Return Items

    End Function

End Class
