' Sets up and saves the imposition ("Mentsuke") entry form. Mentsuke_Init fills the combo boxes
' from the form's dictionaries and loads the block list from MenPtrn.dat. It then either starts a
' new block with default mark values, or, when _sID matches a stored block, restores the name,
' pattern and table rows and locks the identifying controls. cbMentsuke_SelectedIndexChanged
' rebuilds the count checklist and its defaults; for updates it replays the stored lOutput flags.
' MentsukeSave writes tblMentsuke rows, replaces the block in the list, saves and copies
' MenPtrn.dat, and can write a sensor-mark template. The handlers share mcBlock, cMentsukeList,
' _cMentsuke, _bUpdate and _sID, and Mentsuke_Init must run first because it creates
' cMentsukeList.
Partial Public Class frmMasterInputMentsuke
    Inherits AsysExtendControl.AefBase

    '変数定義


    Public Sub Mentsuke_Init()
        ' Stays empty unless _sID is set, and an empty value sends the code down the new-block
        ' branch below even if FindBlock returned something.
        Dim sValue As String = ""

        'cMentsukeList作成
        cMentsukeList = New clsMentsukeList

        'カスタムキーの作成
        cbMentsuke.SetValue_Dictionary(_dicMentsuke)

        '回転コンボの作成
        cbLotate.Items.Add(My.Resources.Column_Lotate_Yoko) 'ここの値を変えた場合データベース移行も必要
        cbLotate.Items.Add(My.Resources.Column_Lotate_Tate)

        '名刺サイズコンボの作成
        cbTanmenSize.Items.Clear()

        ' The _C_CONST_QRseal key is added once as-is. Every other key adds two entries, from
        ' lf_Get_PaperType with the flag False and then True.
        For Each Key As String In _dicTanmenSize.Keys
            If Key = _C_CONST_QRseal Then
                Me.cbTanmenSize.Items.Add(_C_CONST_QRseal)
                Continue For
            End If

            Me.cbTanmenSize.Items.Add(lf_Get_PaperType(Key, False, 0))
            Me.cbTanmenSize.Items.Add(lf_Get_PaperType(Key, True, 0))
        Next

        '原紙サイズコンボの作成
        cbPaperSize.Items.Clear()

        ' As with the card sizes, each paper key gives two entries, one for each value of the
        ' lf_Get_PaperType flag.
        For Each Key As String In _dicPaperSize.Keys
            Me.cbPaperSize.Items.Add(lf_Get_PaperType(Key, False, 0))
            Me.cbPaperSize.Items.Add(lf_Get_PaperType(Key, True, 0))
        Next

        'センサーマークテンプレコンボの作成
        cbMarkTemplate.Items.Clear()

        For Each Key As String In Me._dicSensorMark.Keys
            cbMarkTemplate.Items.Add(Key)
        Next

        'ファイル読込
        If cMentsukeList.FileLoad(gf_FileFolder_Get("MenPtrn.dat", False)) = False Then
            ' If the pattern file cannot be loaded, initialisation stops with the combos filled
            ' but mcBlock unset, no display values and no preview.
            Exit Sub
        End If

        '版を検索
        If _sID <> "" Then                                      '検索条件を作成
            sValue = GetIDValue(_sID)
        End If
        ' False is used here for a plain lookup; MentsukeSave passes True to remove a block before
        ' adding its replacement.
        mcBlock = cMentsukeList.FindBlock(sValue, False)

        ' A new block starts at the "10面" pattern with a 6 x 6 sensor mark placed 93 from the left
        ' and 269 from the bottom.
        If mcBlock Is Nothing Or sValue = "" Then
            mcBlock = New clsMentsukeBlock

            cbMentsuke.Text = "10面"
            With mcBlock
                ._iMarkWidth = 6
                ._iMarkHeight = 6
                ._iMarkFromLeft = 93
                ._iMarkFromBottom = 269
            End With
        Else
            ' The first row's sData holds the display name. Only the text before " (" is shown,
            ' which strips the count suffix MentsukeSave appends, e.g. "Card ( 1/10)" gives
            ' "Card".
            Dim sTaisyo As String = _cMentsuke.GetValue("sData", 0)
            Dim s1 As String
            s1 = sTaisyo.IndexOf(" (")
            If s1 > 0 Then
                txtMentsukeName.Text = sTaisyo.Substring(0, s1)
            Else
                txtMentsukeName.Text = sTaisyo
            End If

            Dim sWhere As String = ""
            sValue = _cMentsuke.GetValue("sMentsukeID", 0)
            ' The pattern key is taken from the first two characters of the ID, and from three
            ' characters if no two-character key exists. The ID therefore needs at least two
            ' characters, or three when the short key is missing.
            If Me._dicMentsuke.ContainsKey(sValue.Substring(0, 2)) Then
                Me.cbMentsuke.Text = Me._dicMentsuke(sValue.Substring(0, 2))
            Else
                If Me._dicMentsuke.ContainsKey(sValue.Substring(0, 3)) Then
                    Me.cbMentsuke.Text = Me._dicMentsuke(sValue.Substring(0, 3))
                End If
            End If

            ' Reloads _cMentsuke sorted by lMaxCnt, so row order matches the checklist order that
            ' cbMentsuke_SelectedIndexChanged relies on when it replays lOutput.
            SearchString_Txt(sWhere, "sMentsukeID", "=", sValue, True, False)
            _cMentsuke.DBSelect(sWhere, "lMaxCnt", Nothing, 0, False)
            ' When editing an existing pattern, its type, rotation and name are locked, because
            ' the stored rows and block are keyed by them.
            cbMentsuke.Enabled = False
            Me.cbLotate.Enabled = False
            Me.txtMentsukeName.Enabled = False
        End If

        'センサーマークのアクティブ処理
        If rbMarkOn.Checked = True Then
            ' The four mark position and size boxes are editable only while rbMarkOn is checked.
            txtMarkHeight.Enabled = True
            txtMarkWidth.Enabled = True
            txtMarkLeft.Enabled = True
            txtMarkBottom.Enabled = True
        Else
            txtMarkHeight.Enabled = False
            txtMarkWidth.Enabled = False
            txtMarkLeft.Enabled = False
            txtMarkBottom.Enabled = False
        End If

        '印刷画面の初期表示_度のテキストボックスの非表示
        Select Case mcBlock._iTanmen_XNum
            ' For N panels across, boxes N through 7 are hidden, leaving N-1 gap boxes. For
            ' example, 3 across keeps txtDobuYoko1 and 2 visible. Counts outside 1 to 7 hide
            ' nothing.
            Case 1
                txtDobuYoko1.Visible = False
                txtDobuYoko2.Visible = False
                txtDobuYoko3.Visible = False
                txtDobuYoko4.Visible = False
                txtDobuYoko5.Visible = False
                txtDobuYoko6.Visible = False
                txtDobuYoko7.Visible = False
            Case 2
                txtDobuYoko2.Visible = False
                txtDobuYoko3.Visible = False
                txtDobuYoko4.Visible = False
                txtDobuYoko5.Visible = False
                txtDobuYoko6.Visible = False
                txtDobuYoko7.Visible = False
            Case 3
                txtDobuYoko3.Visible = False
                txtDobuYoko4.Visible = False
                txtDobuYoko5.Visible = False
                txtDobuYoko6.Visible = False
                txtDobuYoko7.Visible = False
            Case 4
                txtDobuYoko4.Visible = False
                txtDobuYoko5.Visible = False
                txtDobuYoko6.Visible = False
                txtDobuYoko7.Visible = False
            Case 5
                txtDobuYoko5.Visible = False
                txtDobuYoko6.Visible = False
                txtDobuYoko7.Visible = False
            Case 6
                txtDobuYoko6.Visible = False
                txtDobuYoko7.Visible = False
            Case 7
                txtDobuYoko7.Visible = False
        End Select

        Select Case mcBlock._iTanmen_YNum
            ' The same rule applies down the sheet: N rows leave txtDobuTate1 to N-1 visible.
            Case 1
                txtDobuTate1.Visible = False
                txtDobuTate2.Visible = False
                txtDobuTate3.Visible = False
                txtDobuTate4.Visible = False
                txtDobuTate5.Visible = False
                txtDobuTate6.Visible = False
                txtDobuTate7.Visible = False
            Case 2
                txtDobuTate2.Visible = False
                txtDobuTate3.Visible = False
                txtDobuTate4.Visible = False
                txtDobuTate5.Visible = False
                txtDobuTate6.Visible = False
                txtDobuTate7.Visible = False
            Case 3
                txtDobuTate3.Visible = False
                txtDobuTate4.Visible = False
                txtDobuTate5.Visible = False
                txtDobuTate6.Visible = False
                txtDobuTate7.Visible = False
            Case 4
                txtDobuTate4.Visible = False
                txtDobuTate5.Visible = False
                txtDobuTate6.Visible = False
                txtDobuTate7.Visible = False
            Case 5
                txtDobuTate5.Visible = False
                txtDobuTate6.Visible = False
                txtDobuTate7.Visible = False
            Case 6
                txtDobuTate6.Visible = False
                txtDobuTate7.Visible = False
            Case 7
                txtDobuTate7.Visible = False
        End Select

        'エディットボックスに値をセット
        If mSetDisplayBlockValue() = False Then
            ' If the block values cannot be shown, the preview and back-side layout steps are
            ' skipped.
            Exit Sub
        End If

        'イメージボックスへの描画処理
        Call PreviewMentsuke() 'PreviewMentsuke処理

        '裏面レイアウトの初期設定
        Call UraMen_Layout()
        '裏面レイアウトの設定
        Call UraMen_LayoutChange()

    End Sub


    ''' <summary>
    ''' Runs for both the pattern and the rotation combo, because both change the
    ''' orientation-dependent defaults and the checklist.
    ''' </summary>
    Private Sub cbMentsuke_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbMentsuke.SelectedIndexChanged, cbLotate.SelectedIndexChanged

        Dim iMaxCnt As Integer = 0
        Dim sMentsukeValue As String = cbMentsuke.GetSelectedItem_KVP_Key

        ' The selected key must exist in _dicMentsukeMax, or the lookup throws.
        iMaxCnt = _dicMentsukeMax(sMentsukeValue)

        'チェックリストボックス項目追加
        Dim bIsTate As Boolean = False
        If cbLotate.Text = My.Resources.Column_Lotate_Tate Then
            bIsTate = True
        End If

        clstBox.Items.Clear()
        ' Keeps each i from 1 to iMaxCnt for which gf_Divide_Mod(iMaxCnt, i) returns 0. Each is
        ' labelled by pf_GetMentsukeNumString, e.g. i = 2 of 10 gives " 2/10".
        For i As Integer = 1 To iMaxCnt
            If gf_Divide_Mod(iMaxCnt, i) = 0 Then
                clstBox.Items.Add(pf_GetMentsukeNumString(i, iMaxCnt))
            End If
        Next

        ' With this option on, a 70 pattern collapses to the single item " 1/70". MentsukeSave
        ' matches this by inserting only one row for 70.
        If gf_Config_Get(ConfigKeys.Rennotec_Add70Mentsuke) = "1" Then
            If iMaxCnt = CInt("70") Then
                clstBox.Items.Clear()
                clstBox.Items.Add(pf_GetMentsukeNumString(1, iMaxCnt))
            End If
        End If

        'フラグに応じて表示を変える(フラグ==false)
        If _bUpdate = False Then
            ' A new entry starts with every count checked, so each will be output.
            For iCnt As Integer = 0 To clstBox.Items.Count - 1
                clstBox.SetItemChecked(iCnt, True)
            Next

            '表示するコンポーネントを設定
            If sMentsukeValue = "NON" Then
                cbLotate.Enabled = False
                Me.btnPreviewMentsuke.Enabled = False
                clstBox.Enabled = False
                cbTanmenSize.Enabled = True
            ElseIf sMentsukeValue = "70" Then
                cbLotate.Enabled = False
                Me.btnPreviewMentsuke.Enabled = True
                clstBox.Enabled = False
                cbTanmenSize.Enabled = False
            Else
                cbLotate.Enabled = True
                Me.btnPreviewMentsuke.Enabled = True
                clstBox.Enabled = True
                cbTanmenSize.Enabled = True
            End If

            'ここから原紙コンボと名刺コンボへの設定
            Dim sPaperSize As String
            ' More than 10 panels defaults to A3 and otherwise A4. The 70 case is then forced back
            ' to A4 with horizontal orientation.
            If iMaxCnt > 10 Then
                sPaperSize = "A3"
            Else
                sPaperSize = "A4"
            End If

            '70面Specialケース
            If iMaxCnt = 70 Then
                sPaperSize = "A4"
                bIsTate = False
            End If

            ' The paper combo takes the orientation flag as is, while the card combo takes it
            ' inverted.
            Me.cbPaperSize.Text = lf_Get_PaperType(sPaperSize, IIf(bIsTate = True, True, False), iMaxCnt)
            Me.cbTanmenSize.Text = lf_Get_PaperType("名刺", IIf(bIsTate = True, False, True), 0)

            '70面Specialケース
            If iMaxCnt = 70 Then
                ' Overrides the card size just set, so 70 always shows the QR seal entry.
                Me.cbTanmenSize.Text = _C_CONST_QRseal
            End If
        Else
            '既存のチェック情報を適用
            Dim i As Integer = 0
            Dim onClick As Boolean
            ' Rows are matched to checklist items by position; rows past the last item are
            ' ignored, and an lOutput of "0" unchecks the item.
            For Each cRow As DataRow In _cMentsuke.GetAllRows()
                onClick = True
                If cRow.Item("lOutput") = "0" Then
                    onClick = False
                End If
                If i <= clstBox.Items.Count - 1 Then
                    clstBox.SetItemChecked(i, onClick)
                End If

                i += 1
            Next
        End If

        'フォームに胴数の情報を設定
        If cbMentsuke.SelectedItem Is Nothing = False Then
            ' Panel-gap setup only runs once a pattern is actually selected.
            Me.Form_Init_Dobu(cbMentsuke.GetSelectedItem_KVP_Key, bIsTate)
        End If

        '裏面レイアウトの設定
        Call UraMen_LayoutChange()

    End Sub

    ''' <summary>
    ''' Returns True only once the pattern file has saved; a save failure returns False and skips
    ''' the copy and the mark template.
    ''' </summary>
    Public Function MentsukeSave() As Boolean
        Dim bReturn As Boolean
        Dim cMentsuke As New clsDataTable("tblMentsuke", Nothing)
        Dim cRow As DataRow
        Dim lID As Long
        Dim iMaxCount As Integer
        Dim iCnt As Integer
        Dim sMentsukeID As String
        Dim sMentsukeName As String
        Dim sWhere As String

        bReturn = False

        ' Copies the edit boxes into mcBlock first, so the later uses of _sName and the mark
        ' fields see the user's edits.
        Call mSetBlockDisplayValue()                'mcBlock値設定


        If _bUpdate = True Then

            ' On update the existing block is removed by ID before the edited block is added again
            ' further down.
            sMentsukeID = GetIDValue(_sID)                 'IDを取得

            If cMentsukeList.FindBlock(sMentsukeID, False) IsNot Nothing Then
                cMentsukeList.FindBlock(sMentsukeID, True)            'cMentsukeListのデータ削除
            End If

            iCnt = 0
            ' Rows are read ordered by lMaxCnt so that row iCnt lines up with checklist item iCnt.
            ' This requires no more rows than items.
            cMentsuke.DBSelect(_sID, "lMaxCnt", Nothing, 0, False)
            For Each cRow In cMentsuke.GetAllRows
                If clstBox.GetItemChecked(iCnt) = True Then
                    cRow.Item("lOutput") = 1
                Else
                    cRow.Item("lOutput") = 0
                End If

                iCnt += 1

                ' Back-side fields are written only when UraPrintRotate is "1". An empty back
                ' pattern forces the angle to 0.
                If gf_Config_Get(ConfigKeys.UraPrintRotate) = "1" Then
                    cRow.Item("sUraMentsukeID") = Me.cbUraMentsuke.SelectedItem.value
                    If cRow.Item("sUraMentsukeID") = "" Then
                        cRow.Item("lUraAngle") = "0"
                    Else
                        cRow.Item("lUraAngle") = Me.cbUraRotateAngle.SelectedItem.value
                    End If

                End If
            Next
            ' The second DBUpdate argument follows the same UraPrintRotate setting as the
            ' back-side fields.
            If gf_Config_Get(ConfigKeys.UraPrintRotate) = "1" Then
                cMentsuke.DBUpdate(True, True)
            Else
                cMentsuke.DBUpdate(True, False)
            End If
        Else
            iMaxCount = _dicMentsukeMax(cbMentsuke.GetSelectedItem_KVP_Key)             '最大版数を取得

            iCnt = 0
            ' New lIDs continue from the current maximum with no gaps, because iCnt only counts
            ' inserted rows. For example, max 40 with four counts gives 41 to 44.
            lID = cMentsuke.DBGetMax("lID", "")                     'lIDの最大数を取得
            sMentsukeID = mcBlock._sName                        '版名を取得

            If cMentsukeList.FindBlock(sMentsukeID, False) IsNot Nothing Then
                cMentsukeList.FindBlock(sMentsukeID, True)            'cMentsukeListのデータ削除
            End If

            If gf_Config_Get(ConfigKeys.Rennotec_Add70Mentsuke) = "1" Then
                ' Matches the single " 1/70" checklist item, so only one row, with lMaxCnt 1, is
                ' created.
                If iMaxCount = 70 Then iMaxCount = 1
            End If

            For i As Integer = 1 To iMaxCount                   'Max版数分レコード追加
                If gf_Divide_Mod(iMaxCount, i) = 0 Then
                    cRow = cMentsuke.TableValue.NewRow
                    cRow.Item("lID") = lID + iCnt + 1
                    cRow.Item("sMentsukeID") = mcBlock._sName
                    sMentsukeName = txtMentsukeName.Text
                    ' The suffix is added only for multi-count patterns, e.g. "Card" with i = 5 of
                    ' 10 becomes "Card ( 5/10)". Mentsuke_Init strips it again at " (".
                    If iMaxCount <> 1 Then sMentsukeName = sMentsukeName & " (" & pf_GetMentsukeNumString(i, iMaxCount) & ")"
                    cRow.Item("sData") = sMentsukeName
                    cRow.Item("lMaxCnt") = i

                    If clstBox Is Nothing Then
                        cRow.Item("lOutput") = 1
                    Else
                        If clstBox.GetItemChecked(iCnt) = True Then
                            cRow.Item("lOutput") = 1
                        Else
                            cRow.Item("lOutput") = 0
                        End If
                    End If

                    cMentsuke.TableValue.Rows.Add(cRow)

                    If gf_Config_Get(ConfigKeys.UraPrintRotate) = "1" Then
                        cRow.Item("sUraMentsukeID") = Me.cbUraMentsuke.SelectedItem.value
                        If cRow.Item("sUraMentsukeID") = "" Then
                            cRow.Item("lUraAngle") = "0"
                        Else
                            cRow.Item("lUraAngle") = Me.cbUraRotateAngle.SelectedItem.value
                        End If

                    End If

                    iCnt += 1
                End If
            Next

            ' All new rows are inserted in one call after the loop.
            cMentsuke.DBInsert(True)
        End If


        ' "NON" is stored as two fixed single-panel blocks with no mark, "NONYOKO" at 91 x 55 and
        ' "NONTATE" at 55 x 91, instead of mcBlock itself.
        If mcBlock._sName = "NON" Then
            Dim mcBlock_Yoko As New clsMentsukeBlock
            Dim mcBlock_Tate As New clsMentsukeBlock

            With mcBlock_Yoko
                ._sName = mcBlock._sName & "YOKO"
                ._dTomboOffsetX = 0
                ._dTomboOffsetY = 0
                ._iPaperSize_X = 91
                ._iPaperSize_Y = 55
                ._iTanmenSize_X = ._iPaperSize_X
                ._iTanmenSize_Y = ._iPaperSize_Y
                ._iTanmen_XNum = 1
                ._iTanmen_YNum = 1
                ._iMarkWidth = 0
                ._iMarkHeight = 0
                ._iMarkFromLeft = 0
                ._iMarkFromBottom = 0
            End With

            With mcBlock_Tate
                ._sName = mcBlock._sName & "TATE"
                ._dTomboOffsetX = 0
                ._dTomboOffsetY = 0
                ._iPaperSize_X = 55
                ._iPaperSize_Y = 91
                ._iTanmenSize_X = ._iPaperSize_X
                ._iTanmenSize_Y = ._iPaperSize_Y
                ._iTanmen_XNum = 1
                ._iTanmen_YNum = 1
                ._iMarkWidth = 0
                ._iMarkHeight = 0
                ._iMarkFromLeft = 0
                ._iMarkFromBottom = 0
            End With

            cMentsukeList.Add_Block(mcBlock_Yoko)
            cMentsukeList.Add_Block(mcBlock_Tate)

        Else
            cMentsukeList.Add_Block(mcBlock)
        End If


        ' The list, with the old block removed and the new one added, is written back to
        ' MenPtrn.dat.
        If cMentsukeList.FileSave(gf_FileFolder_Get("MenPtrn.dat", True)) = False Then
            Exit Function
        End If

        ' Runs only after a successful save.
        Call gs_FileCopyFromParentMachine("systemdef\", "MenPtrn.dat")

        '20220321 センサーマークテンプレート生成
        If gf_Config_Get(ConfigKeys.SensorMarkImage) = "1" Then
            ' The template is systemdef\<block name>.tif. It is regenerated from the mark size and
            ' the configured margins and dpi when the block has a mark; otherwise any existing
            ' file is deleted.
            Dim _SensorMarkTemplateFilePath As String = gf_FileFolder_Get("systemdef\", True) & mcBlock._sName & ".tif"
            If mcBlock._bHasMark = True Then
                MakeSensorMarkImage(_SensorMarkTemplateFilePath, mcBlock._iMarkHeight, mcBlock._iMarkWidth, gf_Config_Get(ConfigKeys.SensorMarkImageMarginHeight), gf_Config_Get(ConfigKeys.SensorMarkImageMarginWidth), gf_Config_Get(ConfigKeys.SensorMarkImageXdpi), gf_Config_Get(ConfigKeys.SensorMarkImageYdpi))
            Else
                If System.IO.File.Exists(_SensorMarkTemplateFilePath) Then
                    gf_File_Delete(_SensorMarkTemplateFilePath)
                End If
            End If
        End If

        bReturn = True

        Return bReturn

    End Function

    ''' <summary>
    ''' Pads one-digit values with a leading space so labels line up: (5, 10) gives " 5/10" and (10,
    ''' 10) gives "10/10". Values of three or more digits get no padding.
    ''' </summary>
    Private Function pf_GetMentsukeNumString(iBunshi As Integer, iBunbo As Integer) As String

        Dim sReturn As String = ""

        If iBunshi.ToString.Length = 1 Then sReturn &= " "
        sReturn &= iBunshi.ToString
        sReturn &= "/"
        If iBunbo.ToString.Length = 1 Then sReturn &= " "
        sReturn &= iBunbo.ToString

        Return sReturn

    End Function

End Class
