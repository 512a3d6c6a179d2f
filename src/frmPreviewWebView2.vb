' Shows a print preview of one or both sides (front and back) of the records listed in _lstID, one
' record at a time. Preview_Proc reads the record, finds the pattern file for each side and writes
' intermediate text. It renders that through the DllAutoMain4 and gUtfFileToPdf routines into a
' PDF, then shows the PDF in a WebView2 control for that side. btnPrevNext_Click moves _iIndex
' through _lstID and calls Preview_Proc again. The first-preview flags decide whether a WebView2
' must be reloaded, because every pass writes to the same PDF path.
Imports System.IO
Imports AsysExtendControl
Imports Microsoft.Web.WebView2.Core

Public Class frmPreviewWebView2
    ''' <summary>
    ''' Starts True and is cleared after the first Preview_Proc run, so later runs reload the front
    ''' WebView2 instead of relying on the new Source alone.
    ''' </summary>
    Private _bFirstPreviewOmote As Boolean              'おもて面初回プレビューFlag
    ''' <summary>
    ''' Cleared only after a back side has rendered, so a record with no back side leaves the back
    ''' WebView2 still marked as not yet shown.
    ''' </summary>
    Private _bFirstPreviewUra As Boolean                'うら面初回プレビューFlag
    ''' <summary>
    ''' ZoomFactor given to both WebView2 controls on every successful render.
    ''' </summary>
    Private _dZoom As Double                            'ズーム

    Public Sub New(ByRef ParentForm As frmDummy, ByVal bCallerList As Boolean, ByVal bGenkoInput As Boolean)

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        If Me.DesignMode = True Then Exit Sub

        _bCallerList = bCallerList
        _bGenkoInput = bGenkoInput
        _lstID = New List(Of String)
        _iIndex = 0
        _bPrint = False

        ' The pattern table is loaded once here with an empty filter and reused by every
        ' Preview_Proc call to resolve pattern files.
        _cPatternData = New clsDataTable("tblPattern", Nothing)
        _cPatternData.DBSelect("", "", Nothing, 0, False)
        _bFirstPreviewOmote = True
        _bFirstPreviewUra = True

        'プレビュー倍率をiniファイルから取得
        _dZoom = 1.4
        ' The default of 1.4 stays unless the PreviewZoom config value is non-empty, in which case
        ' that string is converted to the Double.
        If gf_Config_Get(ConfigKeys.PreviewZoom) <> "" Then _dZoom = gf_Config_Get(ConfigKeys.PreviewZoom)

        fDummy = ParentForm
    End Sub
    '----------------------------------------------------------------------
    '　機能：おもてｳﾗへ切り替える
    '　引数：
    '　戻値：
    '----------------------------------------------------------------------
    Protected Overrides Sub btnPrevNext_Click(sender As Object, e As EventArgs)
        ' Next moves forward, Refresh re-renders the current record, and any other sender moves
        ' back. At either end of the list the handler exits without re-rendering, so the current
        ' preview stays on screen.
        If CType(sender, AecButton).Name = "btnNext" Then
            'ボタン名が"btnNext"のとき
            If _iIndex < _lstID.Count - 1 Then
                _iIndex += 1
            Else
                Exit Sub
            End If
        ElseIf CType(sender, AecButton).Name = "btnRefresh" Then
            '更新ボタン
        Else
            'ボタン名が"btnNext"以外のとき
            If (_iIndex > 0) Then
                _iIndex -= 1
            Else
                Exit Sub
            End If

        End If

        ' Reached only when the index moved or Refresh was pressed.
        Preview_Proc()

    End Sub
    '----------------------------------------------------------------------
    '　機能：プレビューを表示する（回転してた時補正する）
    '　引数：
    '　戻値：
    '----------------------------------------------------------------------
    Protected Overrides Sub Preview_Proc()
        '********************************************
        'プレビューLib対応版
        '********************************************
        Dim EpsFile As String
        Dim oMsk As New clsDataTable("MSD", Nothing)
        Dim lMoskmID As String
        Dim lret As Long

        'データ取得
        If _lstID.Count - 1 < _iIndex Then Exit Sub '該当データ無し
        ' The list entry is reduced to its numeric ID with Val. For example, an ID of 0 leaves
        ' txtDataNo blank below.
        lMoskmID = Val(GetIDValue(_lstID(_iIndex)))

        Dim i As Integer
        Dim rMsk As DataRow
        Dim rOrgMsk As DataRow
        Dim lPatternID As Long
        Dim sPatternFile As String
        Dim sPatternFolder As String
        Dim sUtfFolder As String
        Dim sWorkFolder As String
        Dim sDTFFileName As String
        Dim sUtfFileName As String
        Dim sUtfOmoteName As String
        Dim sUtfUraName As String
        Dim sPdfFileOmote As String
        Dim sPdfFileUra As String
        Dim fl1 As FileInfo
        Dim flg1 As Boolean, flg2 As Boolean
        Dim bResult(1) As Boolean

        Me.Cursor = Cursors.WaitCursor
        lblOmotePattern.Text = ""
        lblUraPattern.Text = ""

        '元データ取得 各表面データ取得
        rOrgMsk = Nothing

        If lMoskmID = 0 Then
            txtDataNo.Text = ""
        Else
            ' The number shown is taken before the _bGenkoInput override, so the box keeps the
            ' listed ID even when record 0 is the one rendered.
            txtDataNo.Text = lMoskmID
        End If

        If _bGenkoInput Then
            ' In manuscript-input mode the preview is always built from the row with ID 0,
            ' whatever record is listed.
            lMoskmID = 0
        End If

        clsLog.info("プレビューするデータ　lMoskmID：" & lMoskmID)

        oMsk.DBSelect("lMoskmID=" & lMoskmID, "", Nothing, 0, False)
        ' The first matching row drives both sides. gf_Data_Ryomen decides whether the back side
        ' is processed.
        rMsk = oMsk.GetRow(0)

        ' This is the upper bound of the side loop below: 0 renders only the front, 1 renders
        ' front then back.
        Dim nRyomen As Integer = 0
        If gf_Data_Ryomen(rMsk) Then
            nRyomen = 1
        End If

        sPatternFolder = gf_FileFolder_Get("pattern\", False)
        sUtfFolder = gf_FileFolder_Get("utf\", False)
        sWorkFolder = gf_FileFolder_Get("work\", False)
        gf_Folder_Create(sPatternFolder)
        gf_Folder_Create(sUtfFolder)
        gf_Folder_Create(sWorkFolder)
        sDTFFileName = gf_FileFolder_Get("NameCard_TT.ftf", False)
        ' The _Output form file is used in place of the default one whenever it exists.
        If File.Exists(gf_FileFolder_Get("NameCard_TT_Output.ftf", False)) Then
            sDTFFileName = gf_FileFolder_Get("NameCard_TT_Output.ftf", False)
        End If
        sUtfFileName = gf_FileFolder_Get("utf\", False) & "preview.utf"
        sUtfOmoteName = gf_FileFolder_Get("utf\", False) & "previewOmote.utf"
        sUtfUraName = gf_FileFolder_Get("utf\", False) & "previewUra.utf"

        sPdfFileOmote = gf_FileFolder_Get("work\", False) & "PreviewOmote.pdf"
        sPdfFileUra = gf_FileFolder_Get("work\", False) & "PreviewUra.pdf"

        'PDFファイルが前回の残りで存在するときは削除
        If File.Exists(sPdfFileOmote) Then
            ' Stale PDFs are removed first so that the existence and size checks after conversion
            ' reflect only this pass.
            gf_File_Delete(sPdfFileOmote)
        End If
        If File.Exists(sPdfFileUra) Then
            gf_File_Delete(sPdfFileUra)
        End If

        Dim lTmpPatternID As Long

        Dim lTmpPreviewID As Long

        For i = 0 To nRyomen
            ' The pattern column for side i is looked up by gf_Get_DBCol, so each side reads its
            ' own pattern ID.
            lPatternID = Val(gf_DataRow_GetData(rMsk, gf_Get_DBCol("lPatternID", i)))
            ' Reset on every side so a preview ID found for the front cannot carry over into the
            ' back.
            lTmpPreviewID = 0
            sPatternFile = gf_Pattern_FileGet_FromPatternID(lPatternID, i, rMsk, _cPatternData, rOrgMsk, True, lTmpPreviewID)
            'おばち用の場合、プレビュー変更
            If lTmpPreviewID <> 0 Then
                lTmpPatternID = lPatternID
                lPatternID = lTmpPreviewID
            End If

            If i = 0 Then
                ' Ampersands are doubled so the label shows them literally instead of treating
                ' them as mnemonic markers.
                lblOmotePattern.Text = sPatternFile.Replace("&", "&&")
            Else
                lblUraPattern.Text = sPatternFile.Replace("&", "&&")
            End If

            If gf_File_GetSize(sPatternFile) = 0 Then
                ShowMessage("E", "ファイルサイズが0KBのためプレビューできません。：" & sPatternFile, "")
                ' Blanking the name skips every later step for this side, while the label still
                ' shows which file was rejected.
                sPatternFile = ""
            End If

            If sPatternFile <> "" Then
                'パターンチェック
                gf_Pattern_ChangeCheck(sPatternFile, i, lPatternID, rMsk, False)
                If lTmpPreviewID <> 0 Then
                    lPatternID = lTmpPatternID
                End If

                gf_Pattern_QRCheck(sPatternFile, rMsk, rOrgMsk)

                '外字変換
                gf_EpsText_GaijiConvert(rMsk)

                '拡張PDF用データ生成
                If Not bPDFOption Then
                    gf_ExtPDF_Check(rMsk)
                End If

                '郵便バーコードをprnデータに含んでいる場合は郵便バーコードの文字列を取得
                If bYubinBarCodeOption Then
                    gf_Pattern_YubinBarCodeCheck(sPatternFile, rMsk, rOrgMsk)
                End If

                'プレビュー用中間テキストの取得
                If i = 0 Then
                    EpsFile = sWorkFolder & "OmoteEps.txt"
                Else
                    EpsFile = sWorkFolder & "UraEps.txt"
                End If

                If File.Exists(EpsFile) Then
                    ' The side's intermediate text file is removed before being written again, so
                    ' a failed write cannot leave the previous record's text behind.
                    gf_File_Delete(EpsFile)
                End If

                ' The row's ID column is set to 0 before the intermediate text is written from it.
                rMsk("lMoskmID") = 0

                'プレビュー用中間テキスト出力
                If gf_EpsText_DataOut(EpsFile, rMsk, "NON", i, sPatternFile, False) Then
                    'EPSファイルを参照してバッファに書き込み＆PDF作成
                    If gf_Config_Get(ConfigKeys.CharCode) = "Shift-JIS" Then
                        ' The Shift-JIS setting selects the _SJIS variants of the rendering calls,
                        ' both for this setup and for DllAutoMain4 below.
                        SetTableVersion_SJIS(2)
                        SetPrinterPreviewMode_SJIS(1)
                    Else
                        SetTableVersion(2)
                        SetPrinterPreviewMode(1)
                    End If

                    Try
                        Dim iDllAuto_Return As Integer
                        If gf_Config_Get(ConfigKeys.CharCode) = "Shift-JIS" Then
                            iDllAuto_Return = DllAutoMain4_SJIS(sPatternFile, EpsFile, "", 1, 0, gf_FileFolder_Get("BCPInstallPath", False), sDTFFileName)
                        Else
                            ' Only the non-Shift-JIS path sets the rendering folders explicitly
                            ' before DllAutoMain4. The error codes below are logged only on this
                            ' path too.
                            AutoSetFilePath(gf_FileFolder_Get("systemdef\", False), gf_FileFolder_Get("systemdef\", False), gf_FileFolder_Get("utf\", False), gf_FileFolder_Get("systemdef\", False), gf_FileFolder_Get("work\", False), gf_FileFolder_Get("systemdef\", False))
                            clsLog.info("DllAutoMain4 sLOFFile=" & sPatternFile)
                            clsLog.info("DllAutoMain4 sTextFile=" & EpsFile)
                            iDllAuto_Return = DllAutoMain4(sPatternFile, EpsFile, "", 1, 0, gf_FileFolder_Get("BCPInstallPath", False), sDTFFileName)
                            clsLog.info("iDllAuto_Return:" & iDllAuto_Return)
                            If iDllAuto_Return = -1 Then           'フォントテーブル（IFontTbl）のインスタンス生成に失敗 OR アイテムオブジェクト参照エラー
                                clsLog.Err("フォントテーブル（IFontTbl）のインスタンス生成に失敗 OR アイテムオブジェクト参照エラー", Nothing)
                            ElseIf iDllAuto_Return = -3 Then       'フォントテーブル（IFontTbl）CreateDispatchに失敗
                                clsLog.Err("フォントテーブル（IFontTbl）CreateDispatchに失敗", Nothing)
                            ElseIf iDllAuto_Return = -2 Then       'フォントテーブル（IFontTbl）の読込に失敗
                                clsLog.Err("フォントテーブル（IFontTbl）の読込に失敗", Nothing)
                            ElseIf iDllAuto_Return = -1110 Then    'LOFファイル、あるいは関連する外部定義ファイルが開けない
                                clsLog.Err("LOFファイル、あるいは関連する外部定義ファイルが開けない", Nothing)
                            ElseIf iDllAuto_Return = -1220 Then    'アイテムオブジェクト(block要素)参照エラー
                                clsLog.Err("アイテムオブジェクト(block要素)参照エラー", Nothing)
                            End If
                        End If

                        ' Any non-zero code from either DllAutoMain4 variant stops this side: the
                        ' code is shown and no PDF is built.
                        If iDllAuto_Return <> 0 Then '0以外はエラー
                            clsLog.info("プレビューに失敗　lMoskmID:" & lMoskmID)
                            ShowMessage("E", My.Resources.Msg_E_Preview, "Error:" & CStr(iDllAuto_Return))
                        Else
                            '================================
                            'PDF作成
                            '================================
                            Dim hDC As IntPtr
                            Dim sPdfFile As String
                            Dim web As Microsoft.Web.WebView2.WinForms.WebView2
                            Dim btnEdit As AecButton
                            Dim btnCheck As AecButton

                            ' This device context of the form is passed to gUtfFileToPdf.
                            hDC = getDC(Me)

                            ' Choosing the side's PDF path, WebView2 and buttons here lets the
                            ' rest of the block serve both sides.
                            If i = 0 Then
                                sPdfFile = sPdfFileOmote
                                web = wv2_omote
                                btnEdit = btnPatternEditOmote
                                btnCheck = btnCheckOmote
                            Else
                                sPdfFile = sPdfFileUra
                                web = wv2_ura
                                btnEdit = btnPatternEditUra
                                btnCheck = btnCheckUra
                            End If

                            'UTFファイル退避(PDF作成で文字が消されるため)
                            If File.Exists(sUtfFileName) Then
                                ' おもて ----------------------------------------------
                                If i = 0 Then
                                    ' The copy overwrites the side-specific file, so each side
                                    ' keeps the intermediate UTF from its own render.
                                    gf_File_Copy(sUtfFileName, sUtfOmoteName, True)   'utfファイル退避→おもて
                                    ' うら ----------------------------------------------
                                Else
                                    gf_File_Copy(sUtfFileName, sUtfUraName, True)     'utfファイル退避→うら
                                End If
                            End If

                            clsLog.info("プレビューPDF作成　gUtfFileToPdf START")
                            lret = gUtfFileToPdf(hDC, sPdfFile, sUtfFileName, sDTFFileName, gf_GetCharType_ForUTFToPDF())
                            clsLog.info("プレビューPDF作成　gUtfFileToPdf END lRet=" & lret)
                            ' These branches only log. Whether the preview is shown is decided
                            ' separately below, from lret and the PDF file itself.
                            If lret = 99 Then               'PDFLib非対応の画像形式エラー
                                clsLog.Err("画像オブジェクトに、PDFLib非対応の画像形式が渡された", Nothing)
                            ElseIf lret = -9999 Then        'PDFファイルオープンエラー
                                clsLog.Err("PDFファイルオープンエラー", Nothing)
                            ElseIf lret = -99 Then          'PDFオブジェクトの初期化失敗
                                clsLog.Err("PDFオブジェクトの初期化失敗", Nothing)
                            ElseIf lret = 1 Then            'UTFファイルが開けない UTFファイルオープンエラー OR メモリのバッファ不足
                                ' A return of 1 counts as an open or buffer error only when no PDF
                                ' exists. When a PDF exists, only an empty one is logged.
                                If Not File.Exists(sPdfFile) Then
                                    clsLog.Err("UTFファイルが開けない UTFファイルオープンエラー OR メモリのバッファ不足", Nothing)
                                Else
                                    fl1 = New FileInfo(sPdfFile)
                                    If fl1.Length = 0 Then
                                        clsLog.Err("UTFファイルが開けない UTFファイルが空 OR フォントパスに誤りがある", Nothing)
                                    End If
                                End If
                            End If

                            flg1 = True
                            flg2 = True
                            If Not File.Exists(sPdfFile) Then
                                flg1 = False
                            Else
                                fl1 = New FileInfo(sPdfFile)
                                If fl1.Length = 0 Then
                                    flg2 = False
                                End If
                            End If

                            ' All three conditions must hold. For example, lret = 1 with a 0-byte
                            ' PDF fails flg2, so the error message is shown and the side's
                            ' WebView2 is hidden.
                            If lret > 0 And flg1 = True And flg2 = True Then

                                bResult(i) = True
                                With web
                                    .Source = New Uri(sPdfFile)
                                    .ZoomFactor = _dZoom
                                    .Visible = True
                                    ' After the first preview the Source URI is the same file path
                                    ' as before, so Reload is called to make the control re-read
                                    ' the newly written PDF.
                                    If i = 0 And _bFirstPreviewOmote = False Then
                                        .Reload()
                                    End If
                                    If i = 1 And _bFirstPreviewUra = False Then
                                        .Reload()
                                    End If
                                End With


                                ' With NonDTF set to "1" the buttons keep their current
                                ' visibility. Otherwise both are shown.
                                If gf_Config_Get(ConfigKeys.NonDTF) = "1" Then

                                Else
                                    btnEdit.Visible = True
                                    btnCheck.Visible = True
                                End If

                                ' This check runs after the NonDTF one, so PrintLocalCopy set to
                                ' "1" hides both buttons whatever NonDTF says.
                                If gf_Config_Get(ConfigKeys.PrintLocalCopy) = "1" Then
                                    btnEdit.Visible = False
                                    btnCheck.Visible = False
                                End If
                            Else
                                ShowMessage("E", My.Resources.Msg_E_Preview, IIf(i = 0, "おもて面", "うら面"))
                                web.Visible = False
                            End If
                        End If 'If iDllAuto_Return <> 0 Then '0以外はエラー

                    Catch ex As Exception
                        ' An exception while rendering one side is logged and shown, and the loop
                        ' still goes on to the next side.
                        clsLog.Err(ex.Message & ":" & ex.ToString, Nothing)
                        ShowMessage("E", My.Resources.Msg_E_Message, ex.Message & ":" & ex.ToString)
                    End Try

                End If
            End If
        Next

        ' The back-side controls appear only when the record is two-sided and the back PDF was
        ' actually shown. Otherwise all of them are hidden, even if an earlier record showed them.
        If gf_Data_Ryomen(rMsk) And bResult(1) Then

            '両面時、うら面画面を表示
            wv2_ura.Visible = True
            lblUra.Visible = True
            lblUraPattern.Visible = True
            ' This repeats the button rules from the loop so the back side's controls agree with
            ' the config after the visibility reset.
            If gf_Config_Get(ConfigKeys.NonDTF) = "1" Then
                btnPatternEditUra.Visible = False
            Else
                btnPatternEditUra.Visible = True
            End If
            btnCheckUra.Visible = True
            If gf_Config_Get(ConfigKeys.PrintLocalCopy) = "1" Then
                btnPatternEditUra.Visible = False
                btnCheckUra.Visible = False
            End If

        Else
            '片面時、うら面画面は非表示とする
            wv2_ura.Visible = False
            lblUra.Visible = False
            lblUraPattern.Visible = False
            btnPatternEditUra.Visible = False
            btnCheckUra.Visible = False
        End If

        ' The front flag is cleared after any run, even one where the front failed.
        If _bFirstPreviewOmote Then
            _bFirstPreviewOmote = False
        End If
        If (nRyomen = 1) And bResult(1) Then
            If _bFirstPreviewUra Then
                _bFirstPreviewUra = False
            End If
        End If

        ' For example, with three IDs and _iIndex = 2, Next is disabled. With a single ID, both
        ' buttons are disabled.
        btnPrev.Enabled = True
        btnNext.Enabled = True
        If _iIndex = 0 Then
            btnPrev.Enabled = False
        End If
        If _iIndex = _lstID.Count - 1 Then
            btnNext.Enabled = False
        End If

        Me.Cursor = Cursors.Default
        Exit Sub
    End Sub
    ''' <summary>
    ''' Applies the same settings as the back handler once the front control's CoreWebView2 exists.
    ''' </summary>
    Private Sub wb_omote_CoreWebView2InitializationCompleted(sender As Object, e As CoreWebView2InitializationCompletedEventArgs) Handles wv2_omote.CoreWebView2InitializationCompleted
        With wv2_omote.CoreWebView2.Settings
            .AreDefaultContextMenusEnabled = False
            .AreDevToolsEnabled = False
            ' Applying Not to None (0) sets every flag bit, so every PDF toolbar item is hidden.
            ' Default context menus and developer tools are also turned off.
            .HiddenPdfToolbarItems = Not CoreWebView2PdfToolbarItems.None
        End With
    End Sub
    ''' <summary>
    ''' Applies the front handler's settings to the back control so both previews behave alike.
    ''' </summary>
    Private Sub wb_ura_CoreWebView2InitializationCompleted(sender As Object, e As CoreWebView2InitializationCompletedEventArgs) Handles wv2_ura.CoreWebView2InitializationCompleted
        With wv2_ura.CoreWebView2.Settings
            .AreDefaultContextMenusEnabled = False
            .AreDevToolsEnabled = False
            .HiddenPdfToolbarItems = Not CoreWebView2PdfToolbarItems.None
        End With
    End Sub

    Private Sub frmPreviewWebView2_Resize(sender As Object, e As EventArgs) Handles Me.Resize

    End Sub
End Class
