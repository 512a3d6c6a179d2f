' Side-specific inputs of the manuscript input form are filled and restyled each time the edited
' print side changes. The per-side values in _dicInputValue feed the select-image folder, the rubi
' fields and the ten gaiji slots. The background colours of the input boxes show which columns the
' chosen layout (lof) file actually prints. The Bunrui1 combo selection supplies the gaiji font
' ID, both when slots are loaded and when a gaiji is picked by double-click. When the side radio
' buttons change, the outgoing side is saved before Form_Init reloads the form for the new side.
Imports log4net

Partial Public Class frmGenkoInput
    Inherits ZendaroExtendControl.AefBase

    '分類1情報

#Region " セレクト画像 の初期化 "

    ''' <summary>
    ''' セレクト画像のコンボをセットする
    ''' </summary>
    Private Sub Form_Init_SentakuImage(ByVal iPrintSide As Integer, Optional ByVal sOrgaID As String = "")
        Dim stFiles As List(Of String)
        Dim stFolderPath As String
        Dim stExtension As String = ""

        ' The folder is built as image\ plus an optional organisation folder plus sentaku\. For
        ' example, sOrgaID "A01" gives image\A01\sentaku\. An explicit argument takes precedence
        ' over the value stored for the side.
        stFolderPath = gf_FileFolder_Get("image\", False)
        If sOrgaID <> "" Then
            stFolderPath += sOrgaID + "\"
        Else
            ' This is the fallback to the sOrgaID stored for this side. If it is missing or empty,
            ' no organisation folder is added and the shared sentaku folder is read.
            If _dicInputValue(iPrintSide) IsNot Nothing Then
                If _dicInputValue(iPrintSide).ContainsKey("sOrgaID") Then
                    If _dicInputValue(iPrintSide)("sOrgaID") <> "" Then
                        stFolderPath += _dicInputValue(iPrintSide)("sOrgaID") + "\"
                    End If
                End If
            End If
        End If
        stFolderPath += "sentaku\"

        ' Extensions are passed as one semicolon-separated string. PDF files are listed only when
        ' bPDFOption is True.
        stExtension += ".tif"
        stExtension += ";.bmp"
        stExtension += ";.jpg"
        stExtension += ";.png"
        If bPDFOption = True Then
            stExtension += ";.pdf"
        End If

        stFiles = gf_File_GetFolderAllFile(stFolderPath, stExtension, False, False, False, Nothing)

        cbSelectImage1.Items.Clear()
        cbSelectImage2.Items.Clear()
        cbSelectImage3.Items.Clear()
        cbSelectImage4.Items.Clear()
        ' The leading blank entry lets each combo be set to no image. All four combos then receive
        ' the same file list.
        cbSelectImage1.Items.Add("")
        cbSelectImage2.Items.Add("")
        cbSelectImage3.Items.Add("")
        cbSelectImage4.Items.Add("")
        For i As Integer = 0 To stFiles.Count - 1
            cbSelectImage1.Items.Add(stFiles(i))
            cbSelectImage2.Items.Add(stFiles(i))
            cbSelectImage3.Items.Add(stFiles(i))
            cbSelectImage4.Items.Add(stFiles(i))
        Next
    End Sub

#End Region

    ''' <summary>
    ''' 1%で印字される部分の色を分ける
    ''' </summary>
    ''' <param name="sLofFile"></param>
    ''' <param name="iPrintSide"></param>
    Private Sub Form_Init_InputColumnChangeColor(ByVal sLofFile As String, ByVal iPrintSide As Integer)
        ' Columns not printed by the layout stay LightGray, and columns the layout uses become
        ' White.
        Dim cBackColor As Color = Color.LightGray
        Dim cTargetBackColor As Color = Color.White
        Dim cTblGenko As New clsDataTable("tblGenko", Nothing)
        Dim cTblAddress As New clsDataTable("tblAddress", Nothing)
        Dim cTblPartsFile As New clsDataTable("tblPartsFile", Nothing)
        Dim stAllColumns As New List(Of String)
        Dim stReadText As New List(Of String)
        Dim stUseColumns As New List(Of String)

        If sLofFile = "" Then
            Exit Sub
        End If

        'コントロールに設定されているカラム名のDictionaryを作成する
        'Key：前処理で変換したカラム名　Value：色
        stAllColumns.AddRange(cTblGenko.GetColumns)
        ' Every column of the three tables starts out gray. The ContainsKey check skips names
        ' shared between tables, because Dictionary.Add would throw on a duplicate key.
        stAllColumns.AddRange(cTblAddress.GetColumns)
        stAllColumns.AddRange(cTblPartsFile.GetColumns)
        Dim dicColorSet As New Dictionary(Of String, Color)
        For i As Integer = 0 To stAllColumns.Count - 1
            If dicColorSet.ContainsKey(stAllColumns(i)) = False Then dicColorSet.Add(stAllColumns(i), cBackColor)
        Next

        '入力項目を元にDictionaryを更新する
        '①lofファイルを特定する
        gs_FontRule_LofInfoInit()
        ' The name is resolved under the pattern folder and then replaced by whatever path
        ' gf_Pattern_CheckJTF returns for this side, so the file read may differ from the one
        ' passed in.
        sLofFile = gf_FileFolder_Get("pattern\", False) & sLofFile
        sLofFile = gf_Pattern_CheckJTF(sLofFile, iPrintSide, Nothing, False)
        '②lofについてる入力項目を把握する
        If gf_TextFile_Open(sLofFile, stReadText, gf_Config_Get(ConfigKeys.CharCode)) = False Then
            Exit Sub
        End If
        '必要なテキストボックス分だけ「Key：カラム名　Value：色」とする
        stUseColumns = gf_Lof_UseColumnGet(stReadText)
        ' Columns named in the layout are mapped to DB column names. Only names already in the
        ' dictionary turn White, and unknown names are ignored.
        stUseColumns = gf_Lof_UseDBColumnGet(stUseColumns)
        stUseColumns.Add("lPatternID")   'ソート項目に lPatternID が使われるため無条件追加
        For i As Integer = 0 To stUseColumns.Count - 1
            If dicColorSet.ContainsKey(stUseColumns(i)) Then dicColorSet(stUseColumns(i)) = cTargetBackColor
        Next

        '印字対象項目の背景色を変更する
        Dim ctlA() As Control = GetAllControls(Me)
        For i As Integer = 0 To ctlA.Length - 1
            For Each key As String In dicColorSet.Keys
                If TypeOf ctlA(i) Is ZendaroExtendControl.AecTextBox Then
                    If CType(ctlA(i), ZendaroExtendControl.AecTextBox).DBColumn.ToUpper = key.ToUpper Then
                        ctlA(i).BackColor = dicColorSet(key)
                    End If
                ElseIf TypeOf ctlA(i) Is ZendaroExtendControl.AecComboBox Then
                    If CType(ctlA(i), ZendaroExtendControl.AecComboBox).DBColumn.ToUpper = key.ToUpper Then
                        ctlA(i).BackColor = dicColorSet(key)
                    End If
                End If
            Next
        Next
    End Sub

#Region " カナルビ・漢字ルビ・表示サイズ "

    ''' <summary>
    ''' カナルビ・漢字ルビ・表示サイズの初期化
    ''' </summary>
    Private Sub Form_Init_Rubi()
        Dim stRubiType As String
        Dim stRubiSei As String = ""
        Dim stRubiMei As String = ""

        Dim stRubiWidth As String = ""

        ' gf_Rubi_TypeCheck returns the rubi type and fills the split family rubi, given rubi and
        ' width through its last three arguments. An empty type leaves the text boxes untouched.
        stRubiType = gf_Rubi_TypeCheck(txtRubiSei.Text, txtRubiMei.Text, stRubiSei, stRubiMei, stRubiWidth)
        If stRubiType <> "" Then
            txtRubiSei.Text = stRubiSei
            txtRubiMei.Text = stRubiMei
            If stRubiType = My.Resources.Column_RubiType_Mono Then
                ' For mono rubi with an empty family part, the family rubi is padded with one
                ' comma fewer than the family-name length. For example, a three-character family
                ' name gives ",,", which is three empty per-character slots ahead of the
                ' given-name rubi.
                If txtRubiSei.Text = "" And txtRubiMei.Text <> "" Then
                    '姓ルビにカンマ区切りで値が入ってない場合
                    If txtNameSei.Text <> "" Then
                        For i As Integer = 1 To txtNameSei.Text.Length - 1
                            txtRubiSei.Text += ","
                        Next
                    End If
                End If

                Dim stSeiMei As String
                stSeiMei = txtRubiSei.Text
                If txtRubiMei.Text <> "" Then
                    ' This joins the family and given rubi with a comma, so the combined string
                    ' has one comma-separated entry per character across both names.
                    If stSeiMei <> "" Then stSeiMei += ","
                    stSeiMei += txtRubiMei.Text
                End If

                Dim stA() As String
                ' The result is read at indexes 0 to 9, so gf_MonoRubi_CommaCheck must return at
                ' least ten elements.
                stA = gf_MonoRubi_CommaCheck(stSeiMei)
                txtRubiMono1.Text = stA(0)
                txtRubiMono2.Text = stA(1)
                txtRubiMono3.Text = stA(2)
                txtRubiMono4.Text = stA(3)
                txtRubiMono5.Text = stA(4)
                txtRubiMono6.Text = stA(5)
                txtRubiMono7.Text = stA(6)
                txtRubiMono8.Text = stA(7)
                txtRubiMono9.Text = stA(8)
                txtRubiMono10.Text = stA(9)

                ' Commas are removed only after the per-character split, so the family and given
                ' boxes hold plain rubi text.
                txtRubiSei.Text = txtRubiSei.Text.Replace(",", "")
                txtRubiMei.Text = txtRubiMei.Text.Replace(",", "")
            End If
        End If

        ' A width is written only when the check produced one, so an existing width is otherwise
        ' kept.
        If stRubiWidth <> "" Then
            txtRubiWidth.Text = stRubiWidth
        End If

        ' The combo never shows an empty type; it falls back to the Normal type.
        If stRubiType = "" Then
            stRubiType = My.Resources.Column_RubiType_Normal
        End If
        cbRubiType.Text = stRubiType
    End Sub

#End Region

#Region " 外字 の初期化 "

    ''' <summary>
    ''' 【初期化】外字
    ''' </summary>
    ''' <param name="iPrintSide">表面/裏面（0,1）</param>
    Private Sub Form_Init_Gaiji(ByVal iPrintSide As Integer)
        Dim stGenkoGaiji As String
        Dim stFontName As String = ""
        Dim stFontPoint As String = ""
        Dim stFileName As String = ""
        Dim cbCombo As ZendaroExtendControl.AecComboBox = Nothing
        Dim udFontPoint As NumericUpDown = Nothing
        Dim pcPicture As ZendaroExtendControl.AecPictureBox = Nothing

        '１～１０個目の外字項目をクリア
        For i As Integer = 1 To 10
            GetGaijiControl(i, cbCombo, udFontPoint, pcPicture, Nothing)
            cbCombo.Text = ""
            udFontPoint.Value = 1
            pcPicture.ImageLocation = ""
            pcPicture.ToolTipText = ""
        Next

        '初期化（非表示項目）
        If _dicInputValue(iPrintSide) Is Nothing Then Exit Sub
        If _dicInputValue(iPrintSide).ContainsKey("sGenkoGaiji") = False Then Exit Sub

        '各項目の値を取得
        stGenkoGaiji = _dicInputValue(iPrintSide)("sGenkoGaiji")
        '個数を取得して配列に格納
        Dim dicGenkoGaiji() As String
        ' Each '|'-separated entry in sGenkoGaiji fills one slot in order, starting at slot 1.
        dicGenkoGaiji = stGenkoGaiji.Split("|"c)
        '分類1を取得
        Dim stBunrui1ID As String
        Dim iFontID As Integer = 0
        stBunrui1ID = cbBunrui1.GetSelectedItem_KVP_Key

        ' The font ID comes from lGaijiFontID of the selected Bunrui1 row; if several rows match,
        ' the last one wins. With no selection or a zero ID, the slots stay cleared.
        If stBunrui1ID <> "" Then
            Dim dr() As DataRow = _cBunrui1.TableValue.Select("lID = " + stBunrui1ID)
            '外字用フォントID取得
            For Each row As DataRow In dr
                iFontID = CInt(row("lGaijiFontID"))
            Next row
        End If
        If iFontID <> 0 Then
            For i As Integer = 1 To dicGenkoGaiji.Count
                '項目取得
                GetGaijiControl(i, cbCombo, udFontPoint, pcPicture, Nothing)
                '外字項目分ぐるぐる回す
                GetGaijiValue(dicGenkoGaiji(i - 1), stFontName, stFontPoint, stFileName)
                '外字をcboにセット
                For j As Integer = 0 To cbCombo.Items.Count - 1
                    Dim kvp As KeyValuePair(Of String, String) = CType(cbCombo.Items(j), KeyValuePair(Of String, String))
                    If kvp.Key = stFontName Then
                        cbCombo.SelectedIndex = j
                        Exit For
                    End If
                Next
                If stFontPoint <> "" Then
                    'FontPointCode --> FontPoint
                    udFontPoint.Value = CDec(Val(stFontPoint))
                End If
                If stFileName <> "" Then
                    '画像を設定
                    pcPicture.ImageLocation = gf_Gaiji_GetFilePath(iFontID, stFileName)
                    pcPicture.ToolTipText = stFileName
                End If
            Next i
        End If
    End Sub

    ''' <summary>
    ''' pcGaijiのダブルクリックイベント
    ''' </summary>
    ''' <param name="sender">pcGaiji1～pcGaiji10</param>
    ''' <param name="e"></param>
    Private Sub pcGaiji_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles _
        pcGaiji1.DoubleClick,
        pcGaiji2.DoubleClick,
        pcGaiji3.DoubleClick,
        pcGaiji4.DoubleClick,
        pcGaiji5.DoubleClick,
        pcGaiji6.DoubleClick,
        pcGaiji7.DoubleClick,
        pcGaiji8.DoubleClick,
        pcGaiji9.DoubleClick,
        pcGaiji10.DoubleClick

        Dim stDBValue As String = ""

        ' The slot number comes from the control name, e.g. pcGaiji7 gives 7. Names outside 1 to
        ' 10 are ignored.
        Dim stPos As String = CType(sender, ZendaroExtendControl.AecPictureBox).Name
        stPos = stPos.Replace("pcGaiji", "")
        Dim iPos As Integer = CInt(Val(stPos))

        If iPos < 1 Or iPos > 10 Then Exit Sub

        Dim cbGaiji As ZendaroExtendControl.AecComboBox = Nothing
        Dim udGaiji As ZendaroExtendControl.AecNumericUpDown = Nothing
        Dim pcGaiji As ZendaroExtendControl.AecPictureBox = Nothing
        Dim txbGaiji As ZendaroExtendControl.AecTextBox = Nothing
        Dim stFontPoint As String = ""

        GetGaijiControl(iPos, cbGaiji, udGaiji, pcGaiji, txbGaiji)

        ' The up-down value doubles as a 1-based character position in the slot's text box.
        stFontPoint = udGaiji.Value

        ' Double-clicking toggles the slot: a set image is cleared, and an empty slot opens the
        ' gaiji list.
        If pcGaiji.ImageLocation <> "" Then
            '外字が選択されている場合は、選択状態を解除
            pcGaiji.ImageLocation = ""
            pcGaiji.ToolTipText = ""
        Else
            Dim stBunrui1ID As String
            stBunrui1ID = cbBunrui1.GetSelectedItem_KVP_Key

            If stBunrui1ID <> "" And stBunrui1ID <> "0" Then
                Dim tblBunrui1 As New clsDataTable("tblBunrui1", Nothing)
                Dim iFontID As Integer
                ' The Bunrui1 row is read fresh from the database here, and the font ID is taken
                ' from its first row rather than from _cBunrui1.
                tblBunrui1.DBSelect("lID = " & CLng(Val(stBunrui1ID)), "", Nothing, 0, False)

                iFontID = CInt(tblBunrui1.GetValue("lGaijiFontID", 0))

                If txbGaiji.Text <> "" And stFontPoint <> "" Then
                    ' StringInfo counts text elements, so surrogate pairs and combining sequences
                    ' count as one character. For example, position 2 in "ABC" preselects "B". A
                    ' position past the end leaves the preselection empty.
                    Dim si As New Globalization.StringInfo(txbGaiji.Text)
                    If CInt(stFontPoint) <= si.LengthInTextElements Then
                        stDBValue = si.SubstringByTextElements(CInt(stFontPoint) - 1, 1)
                    End If
                End If

                Dim frm As New frmGaijiList(iFontID, stDBValue)
                frm.ShowDialog()
                ' The picture and tooltip change only when the list was confirmed, and the dialog
                ' is disposed either way.
                If frm._bOK Then
                    pcGaiji.ImageLocation = gf_Gaiji_GetFilePath(iFontID, frm._sConvFontCode)
                    pcGaiji.ToolTipText = frm._sConvFontCode
                End If
                frm.Dispose()

            Else
                ShowMessage("E", My.Resources.Msg_E_Bunrui1_NotSelect, "")
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' This handles only rbOmote, but checking rbUra unchecks rbOmote, so either choice raises it.
    ''' </summary>
    Private Sub EditSide_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbOmote.CheckedChanged
        Me.Cursor = Cursors.WaitCursor

        _bLoadFirst = True
        Dim iPrintSide As Integer = 0
        If rbUra.Checked Then
            iPrintSide = 1
        End If

        'フォームロード完了後に編集刷面が変わった場合は、刷面間のデータ保存処理を行う
        If _bFormLoadFinish Then
            ' The previous side is the opposite of the new one. If rbOmote is now checked, back
            ' (1) was being edited. Saving waits until the form has finished loading, so the first
            ' load saves nothing.
            Dim iBeforeSide As Integer = 0
            If rbOmote.Checked Then
                iBeforeSide = 1
            End If
            SaveDisplayValue(iBeforeSide)

        End If

        clsLog.info("編集画面 Load 刷面：" & iPrintSide)
        Form_Init(iPrintSide)

        'ラジオボタンの文字色とか設定
        RadioButton_ColorSet()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Choosing double-sided unchecks rbKatamen, so this single handler covers both choices.
    ''' </summary>
    Private Sub PrintSide_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbKatamen.CheckedChanged
        ' Single-sided printing forces the front side and locks the side group, which also fires
        ' EditSide_CheckedChanged when the front side was not already selected.
        If rbKatamen.Checked Then
            rbOmote.Checked = True
            gbPrintSide.Enabled = False
        End If

        If rbRyomen.Checked Then
            gbPrintSide.Enabled = True
        End If

        'ラジオボタンの文字色とか設定
        RadioButton_ColorSet()

    End Sub

    Private Sub RadioButton_ColorSet()
        Dim iFontSize As Integer = 9
        Dim iFontSize_Bold As Integer = 11
        Dim BackColor As Color = Color.Black
        Dim BackColor_Bold As Color = Color.Red

        ' Both buttons are reset to 9-point regular black text, and then the checked one is shown
        ' in 11-point bold red.
        rbOmote.Font = New Font(rbOmote.Font.Name, iFontSize, FontStyle.Regular)
        rbUra.Font = New Font(rbUra.Font.Name, iFontSize, FontStyle.Regular)
        rbOmote.ForeColor = BackColor
        rbUra.ForeColor = BackColor


        If rbOmote.Checked Then
            rbOmote.Font = New Font(rbOmote.Font.Name, iFontSize_Bold, FontStyle.Bold)
            rbOmote.ForeColor = BackColor_Bold
        End If

        If rbUra.Checked Then
            rbUra.Font = New Font(rbUra.Font.Name, iFontSize_Bold, FontStyle.Bold)
            rbUra.ForeColor = BackColor_Bold
        End If

    End Sub

End Class
