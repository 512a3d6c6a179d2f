' Builds an on-screen PDF preview of one record from a list of IDs, one face at a time. The
' constructor stores the caller flags, starts with an empty ID list at index 0 and loads the
' pattern table once. Preview_Proc uses _iIndex to pick the current ID and read its row. For each
' face it resolves a pattern file, writes an EPS text file, converts it through the DllAutoMain4
' routines into a UTF file, and turns that into a PDF with gUtfFileToPdf for an AxAcroPDF control.
' Callers must fill _lstID and set _iIndex before calling Preview_Proc.
Imports System.IO
Public Class frmPreviewAcrobat
    Inherits frmPreviewBase

    ''' <summary>
    ''' In designer mode the constructor returns right after InitializeComponent, so none of the
    ''' runtime state below is set there.
    ''' </summary>
    Public Sub New(ByRef ParentForm As frmDummy, ByVal bCallerList As Boolean, ByVal bGenkoInput As Boolean)
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        If Me.DesignMode Then
            Exit Sub
        End If

        ' _bGenkoInput later forces the lookup ID to 0 in Preview_Proc, while the data number box
        ' still shows the real number.
        _bCallerList = bCallerList
        _bGenkoInput = bGenkoInput

        ' Preview_Proc does nothing until at least one ID has been added, because index 0 is past
        ' the end of an empty list.
        _lstID = New List(Of String)
        _iIndex = 0

        _bPrint = False

        ' Loaded once with no condition and reused by every Preview_Proc call when each face's
        ' pattern file is resolved.
        _cPatternData = New clsDataTable("tblPattern", Nothing)
        Call _cPatternData.DBSelect("", "", Nothing, 0, False)

        fDummy = ParentForm

    End Sub

    ''' <summary>
    ''' Runs the whole preview for the ID at _iIndex and ends by setting the Prev/Next buttons to
    ''' match that index.
    ''' </summary>
    Protected Overrides Sub Preview_Proc()
        Dim sEpsFile As String      'EPS
        Dim iPati As Integer        '表裏
        Dim lPatternID As Long      'パターンID
        Dim ID As String            '名刺番号
        Dim cMSD As New clsDataTable("MSD", Nothing)
        Dim ret As Long
        Dim sFilePath, sPatternFolder As String
        Dim sUtfFolder As String

        ' Guard for an index past the end: with Count 0 and index 0, -1 < 0 exits before the
        ' cursor is changed.
        If _lstID.Count - 1 < _iIndex Then
            Exit Sub
        End If
        ID = Val(mdCommon.GetIDValue(_lstID.Item(_iIndex)))

        Me.Cursor = Cursors.WaitCursor

        Me.lblOmotePattern.Text = ""
        Me.lblUraPattern.Text = ""

        Dim dtMrec As DataRow = Nothing
        ' A value of 0 leaves the data number box blank rather than showing "0".
        If ID = 0 Then
            txtDataNo.Text = ""
        Else
            txtDataNo.Text = ID
        End If
        If _bGenkoInput Then
            ID = 0
        End If

        Call clsLog.info("プレビューするデータ　lMoskmID：" & ID)
        Call cMSD.DBSelect("lMoskmID=" & ID, "", Nothing, 0, False)
        Dim dtMSD As DataRow = cMSD.GetRow(0)

        Dim iLoop As Integer = 0
        ' iLoop is the upper bound of the face loop: 0 runs only the front (おもて面), 1 also runs the
        ' back (うら面). A one-sided row hides every back-side control.
        If gf_Data_Ryomen(dtMSD) Then
            iLoop = 1
        Else
            apUra.Visible = False
            lblUra.Visible = False
            btnPatternEditUra.Visible = False
            btnCheckUra.Visible = False
        End If

        'フォルダ作成
        sPatternFolder = gf_FileFolder_Get("pattern\", False)
        sUtfFolder = gf_FileFolder_Get("utf\", False)
        Dim sWorkFolder As String = gf_FileFolder_Get("work\", False)
        ' The folders are created before any pattern, UTF or EPS file is written into them.
        Call gf_Folder_Create(sPatternFolder)
        Call gf_Folder_Create(sUtfFolder)
        Call gf_Folder_Create(sWorkFolder)

        'フォントテーブル
        Dim fnt As String = gf_FileFolder_Get("NameCard_TT.ftf", False)
        ' The output font table is used when it exists; otherwise the default table is used.
        If System.IO.File.Exists(gf_FileFolder_Get("NameCard_TT_Output.ftf", False)) = True Then
            fnt = gf_FileFolder_Get("NameCard_TT_Output.ftf", False)
        End If

        'utfファイルのパスを取得
        Dim sUtf As String = gf_FileFolder_Get("utf\", False) & "preview.utf"
        Dim sUtfOmote As String = gf_FileFolder_Get("utf\", False) & "previewOmote.utf"
        Dim sUtfUra As String = gf_FileFolder_Get("utf\", False) & "previewUra.utf"

        'PDFファイルの出力先パス
        Dim sOmotePDFPath As String = gf_FileFolder_Get("work\", False) & "PreviewOmote.pdf"
        Dim sUraPDFPath As String = gf_FileFolder_Get("work\", False) & "PreviewUra.pdf"

        'PDF作成前に削除する（残っていると印刷の判定がおかしくなる可能性がある
        If System.IO.File.Exists(sOmotePDFPath) Then
            gf_File_Delete(sOmotePDFPath)
        End If
        If System.IO.File.Exists(sUraPDFPath) Then
            gf_File_Delete(sUraPDFPath)
        End If

        '表面と裏面をループする
        For iPati = 0 To iLoop
            ' The pattern ID column name depends on the face index through gf_Get_DBCol.
            lPatternID = Val(gf_DataRow_GetData(dtMSD, gf_Get_DBCol("lPatternID", iPati)))
            Dim lPatternID_Dummy As Long = 0    'ant通知からの再表面対応
            Dim lPatternID_Org As Long
            sFilePath = gf_Pattern_FileGet_FromPatternID(lPatternID, iPati, dtMSD, _cPatternData, dtMrec, True, lPatternID_Dummy)
            ' The substituted ID is used only for the gf_Pattern_ChangeCheck call and is restored
            ' right after it.
            If lPatternID_Dummy <> 0 Then
                'ant通知から取得できた場合はその周辺等が変更できていないので、表示用に元を入れておく
                lPatternID_Org = lPatternID
                lPatternID = lPatternID_Dummy
            End If
            '名称設定
            If iPati = 0 Then
                ' Ampersands are doubled so the Label shows them literally instead of treating
                ' them as mnemonic markers.
                Me.lblOmotePattern.Text = sFilePath.Replace("&", "&&")
            Else
                Me.lblUraPattern.Text = sFilePath.Replace("&", "&&")
            End If
            'パターンファイルサイズが0の場合はエラーとする
            If gf_File_GetSize(sFilePath) = 0 Then
                Call ShowMessage("E", "ファイルサイズが0KBのためプレビューできません。：" & sFilePath, "")
                sFilePath = ""
            End If

            If sFilePath <> "" Then
                'UTF変換
                Call gf_Pattern_ChangeCheck(sFilePath, iPati, lPatternID, dtMSD, False)
                If lPatternID_Dummy <> 0 Then
                    lPatternID = lPatternID_Org
                End If

                'QRコード生成判定
                Call gf_Pattern_QRCheck(sFilePath, dtMSD, dtMrec)

                '外字パターン再書込
                Call gf_EpsText_GaijiConvert(dtMSD)

                'ＰＤＦ拡張特色用のＥＰＳを書き換える
                If bPDFOption = False Then
                    Call gf_ExtPDF_Check(dtMSD)
                End If
                '郵便バーコード生成印字判定
                If bYubinBarCodeOption = True Then
                    Call gf_Pattern_YubinBarCodeCheck(sFilePath, dtMSD, dtMrec)
                End If

                '作成したLOFのEPSファイル
                If iPati = 0 Then
                    ' Each face has its own EPS text file, which is deleted first so
                    ' gf_EpsText_DataOut writes a fresh one.
                    sEpsFile = sWorkFolder & "OmoteEps.txt"
                Else
                    sEpsFile = sWorkFolder & "UraEps.txt"
                End If
                If System.IO.File.Exists(sEpsFile) Then
                    Call gf_File_Delete(sEpsFile)
                End If

                ' This changes the in-memory row, so a later face in the same run also sees 0.
                dtMSD("lMoskmID") = 0
                If gf_EpsText_DataOut(sEpsFile, dtMSD, "NON", iPati, sFilePath, False) = True Then

                    ' The CharCode setting picks the _SJIS routine family here and again for the
                    ' conversion call; both branches set table version 2 and preview mode 1.
                    If gf_Config_Get(ConfigKeys.CharCode) = "Shift-JIS" Then
                        Call SetTableVersion_SJIS(2)
                        Call SetPrinterPreviewMode_SJIS(1)
                    Else
                        Call SetTableVersion(2)
                        Call SetPrinterPreviewMode(1)
                    End If

                    'EPS→PDF変換
                    Try
                        Dim code As Integer
                        If gf_Config_Get(ConfigKeys.CharCode) = "Shift-JIS" Then
                            ' The Shift-JIS branch neither calls AutoSetFilePath nor logs specific
                            ' return codes. In both branches only code 0 counts as success.
                            code = DllAutoMain4_SJIS(sFilePath, sEpsFile, "", 1, 0, gf_FileFolder_Get("BCPInstallPath", False), fnt)
                        Else
                            'lOFファイル変換
                            Call AutoSetFilePath(gf_FileFolder_Get("systemdef\", False), gf_FileFolder_Get("systemdef\", False), gf_FileFolder_Get("utf\", False), gf_FileFolder_Get("systemdef\", False), gf_FileFolder_Get("work\", False), gf_FileFolder_Get("systemdef\", False))
                            clsLog.info("DllAutoMain4 sLOFFile=" & sFilePath)
                            clsLog.info("DllAutoMain4 sTextFile=" & sEpsFile)
                            code = DllAutoMain4(sFilePath, sEpsFile, "", 1, 0, gf_FileFolder_Get("BCPInstallPath", False), fnt)
                            clsLog.info("iDllAuto_Return:" & code)
                            If code = -1 Then
                                Call clsLog.Err("フォントテーブル（IFontTbl）のインスタンス生成に失敗 OR アイテムオブジェクト参照エラー", Nothing)
                            ElseIf code = -3 Then
                                Call clsLog.Err("フォントテーブル（IFontTbl）CreateDispatchに失敗", Nothing)
                            ElseIf code = -2 Then
                                Call clsLog.Err("フォントテーブル（IFontTbl）の読込に失敗", Nothing)
                            ElseIf code = -1110 Then
                                Call clsLog.Err("LOFファイル、あるいは関連する外部定義ファイルが開けない", Nothing)
                            ElseIf code = -1220 Then
                                Call clsLog.Err("アイテムオブジェクト(block要素)参照エラー", Nothing)
                            End If
                        End If

                        '成功
                        If code = 0 Then
                            'UTFファイルをPDFにかく
                            Dim sPdfPath As String
                            ' The device context of this form is passed to gUtfFileToPdf.
                            Dim hDc As IntPtr = getDC(Me)

                            Dim apPrv As AxAcroPDFLib.AxAcroPDF
                            Dim lblPTN As Label
                            Dim btnPDF As AsysExtendControl.AecButton

                            ' The face's PDF path, viewer, label and button are chosen once, so
                            ' the code below works for either face.
                            If iPati = 0 Then
                                sPdfPath = sOmotePDFPath
                                apPrv = apOmote
                                lblPTN = lblOmote
                                btnPDF = btnPatternEditOmote
                            Else
                                sPdfPath = sUraPDFPath
                                apPrv = apUra
                                lblPTN = lblUra
                                btnPDF = btnPatternEditUra
                            End If

                            ' The UTF file is copied to its per-face name, overwriting any older
                            ' copy, before it is turned into a PDF.
                            If System.IO.File.Exists(sUtf) = True Then
                                If iPati = 0 Then
                                    Call gf_File_Copy(sUtf, sUtfOmote, True)
                                Else
                                    Call gf_File_Copy(sUtf, sUtfUra, True)
                                End If

                            End If

                            clsLog.info("プレビューPDF作成　gUtfFileToPdf START")
                            ret = gUtfFileToPdf(hDc, sPdfPath, sUtf, fnt, gf_GetCharType_ForUTFToPDF)

                            clsLog.info("プレビューPDF作成　gUtfFileToPdf END lRet=" & ret)
                            ' These checks only log: 99, -9999 and -99 are known failures, and 1
                            ' is logged when the PDF is missing or empty. The display decision
                            ' comes later.
                            If ret = 99 Then
                                Call clsLog.Err("画像オブジェクトに、PDFLib非対応の画像形式が渡された", Nothing)
                            ElseIf ret = -9999 Then
                                Call clsLog.Err("PDFファイルオープンエラー", Nothing)
                            ElseIf ret = -99 Then
                                Call clsLog.Err("PDFオブジェクトの初期化失敗", Nothing)
                            ElseIf ret = 1 Then
                                If System.IO.File.Exists(sPdfPath) = False Then
                                    Call clsLog.Err("UTFファイルが開けない UTFファイルオープンエラー", Nothing)
                                Else
                                    '入力した名刺データが存在せず、UTFデータがマスターのみに基づく場合
                                    Dim objFile As System.IO.FileInfo = New System.IO.FileInfo(sPdfPath)
                                    If objFile.Length = 0 Then
                                        Call clsLog.Err("UTFファイルが開けない UTFファイルが空 OR フォントパスに誤りがある OR メモリのバッファ不足", Nothing)
                                    End If
                                End If
                            End If

                            Dim blnFileExists As Boolean = True
                            Dim blnFileSize As Boolean = True

                            'ファイル存在 Chk
                            If Not System.IO.File.Exists(sPdfPath) Then
                                blnFileExists = False
                            Else
                                Dim objFile As System.IO.FileInfo = New System.IO.FileInfo(sPdfPath)
                                '入力した名刺データが存在せず、UTFデータがマスターのみに基づく場合
                                If objFile.Length = 0 Then
                                    blnFileSize = False
                                End If
                            End If

                            ' Success needs a positive return and a non-empty PDF: for example,
                            ' ret 1 with a 0-byte file goes to the error branch and hides the
                            ' viewer.
                            If ret > 0 And blnFileExists And blnFileSize Then
                                '成功 PDF作成成功
                                'プレビューPDFに表示
                                With apPrv
                                    .setShowToolbar(False)
                                    .setShowScrollbars(False)

                                    ' Zoom is applied only when configured; a non-numeric value
                                    ' makes CInt throw, which is reported by the Catch below.
                                    If gf_Config_Get(ConfigKeys.PreviewZoom) <> "" Then
                                        .setZoom(CInt(gf_Config_Get(ConfigKeys.PreviewZoom)))
                                    End If

                                    .LoadFile(sPdfPath)   'パスを表示
                                    .Visible = True

                                End With

                                lblPTN.Visible = True

                                ' A NonDTF value of "1" leaves the button as it is; otherwise it
                                ' is shown, and a PrintLocalCopy value of "1" then hides it again.
                                If gf_Config_Get(ConfigKeys.NonDTF) = "1" Then
                                Else
                                    btnPDF.Visible = True
                                End If

                                'リスト発注の場合は、印刷ボタンを消す(前画面でも消しているが、エラー時に復活するため）
                                If gf_Config_Get(ConfigKeys.PrintLocalCopy) = "1" Then
                                    btnPDF.Visible = False
                                End If

                            Else
                                ' The message names the failed face.
                                Call ShowMessage("E", My.Resources.Msg_E_Preview, IIf(iPati = 0, "おもて面", "うら面"))
                                apPrv.Visible = False
                            End If

                        Else
                            'プレビュー作成失敗
                            Call clsLog.info("プレビューに失敗　lMoskmID:" & ID)
                            ' Any non-zero conversion code is shown to the user.
                            Call ShowMessage("E", My.Resources.Msg_E_Preview, "Error:" & CStr(code))
                        End If

                    Catch ex As Exception
                        'エラー処理
                        Call clsLog.Err(ex.Message & ":" & ex.ToString, Nothing)
                        Call ShowMessage("E", My.Resources.Msg_E_Message, ex.Message & ":" & ex.ToString)
                    End Try
                End If
            End If
        Next iPati

        ' Prev is disabled at the first index and Next at the last; with a single ID both are
        ' disabled.
        btnPrev.Enabled = True
        btnNext.Enabled = True
        If _iIndex = 0 Then btnPrev.Enabled = False
        If _iIndex = _lstID.Count - 1 Then btnNext.Enabled = False

        Me.Cursor = Cursors.Default

    End Sub

End Class
