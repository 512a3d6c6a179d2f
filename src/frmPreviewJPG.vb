' Builds a front and, when the record has two sides, back card preview for the ID at _iIndex in
' _lstID, and shows the resulting images in pic_omote and pic_ura. The constructor loads the
' pattern table once into _cPatternData, and Preview_Proc reuses it on every preview. For each
' side, Preview_Proc resolves a layout file and runs the pattern, QR and character checks on the
' record row. It then writes a per-side text data file and runs the layout engine, which leaves
' its output in utf\preview.utf. That output is turned into a PDF and then a JPG in work\, loaded
' into the picture box, and finally the two boxes are sized to each other.
Imports AsysExtendControl

Public Class frmPreviewJPG
    Inherits BizCardPro.frmPreviewBase

    ''' <summary>
    ''' ParentForm is stored in fDummy. The two flags decide later behaviour: bGenkoInput makes
    ''' Preview_Proc query the row whose lMoskmID is 0 instead of the listed ID.
    ''' </summary>
    Public Sub New(ByRef ParentForm As frmDummy, ByVal bCallerList As Boolean, ByVal bGenkoInput As Boolean)
        InitializeComponent()
        ' In the designer no field is set and no database call is made, so design-time rendering
        ' does not touch the data layer.
        If Me.DesignMode Then Exit Sub

        _bCallerList = bCallerList
        _bGenkoInput = bGenkoInput
        _lstID = New List(Of String)
        _iIndex = 0
        _bPrint = False
        ' The pattern table is selected once here with an empty filter and passed into every
        ' layout lookup in Preview_Proc, so it must be loaded before the first preview.
        _cPatternData = New clsDataTable("tblPattern", Nothing)
        _cPatternData.DBSelect("", "", Nothing, 0, False)
        fDummy = ParentForm
    End Sub

    ''' <summary>
    ''' ファイル名は変えているがファイルそのものはTIFFでもJPEGでもPNGでも
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub Preview_Proc()
        Dim lBuff As Long
        Dim iLoop As Integer
        Dim sLOFFile As String    'レイアウトファイル名
        Dim msdh As clsDataTable = New clsDataTable("MSD", Nothing)
        Dim rowMSD As DataRow
        Dim rowPattern As DataRow
        Dim lMoskmIDForDLL As Long
        Dim sBaseMoskmID As String
        Dim sInDir As String
        Dim sUtfDir As String
        Dim sWorkDir As String
        Dim sOutFileOmote As String
        Dim sOutFileUra As String
        Dim sTextFile As String
        Dim EpsTextFile As String
        Dim sCorpFile As String
        Dim iDllAuto_Return As Integer
        Dim iJobsthcdFromMoskm As Integer
        Dim lJobsthcdFromMoskm As Long
        Dim iRet As Long
        Dim sFilePath As String
        Dim sOutFilePdfOmote As String
        Dim sOutFilePdfUra As String
        Dim sOutFileJPGOmote As String
        Dim sOutFileJPGUra As String
        Dim iRetJPGOmote As Boolean
        Dim iRetJPGUra As Boolean
        Dim hDC As IntPtr
        Dim lblTarget As Label
        Dim btnTarget As AecButton
        ' Collects the lWayOfWrite value of each side that reaches the data-output step, in loop
        ' order (front first). The resize logic at the end relies on its count and order.
        Dim bParent_Wk As List(Of String) = New List(Of String)
        Dim bResizeOmote As Boolean 'おもてのリサイズ用フラグ
        Dim bResizeUra As Boolean   'うらのリサイズ用フラグ

        ' Guards the index against _lstID. With an empty list, Count - 1 is -1, so any index exits
        ' here before the cursor changes.
        If _lstID.Count - 1 >= _iIndex Then
            ' Val keeps only the leading numeric part of the ID value, so a value with no leading
            ' digits gives 0, which the display below shows as an empty box.
            sBaseMoskmID = Val(GetIDValue(_lstID.Item(_iIndex)))
        Else
            '履歴から開いた時に発生するエラーを回避する
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        lblOmotePattern.Text = ""
        lblUraPattern.Text = ""
        iRetJPGOmote = False
        iRetJPGUra = False
        rowPattern = Nothing

        'データなしの場合の表示対応
        If sBaseMoskmID = 0 Then
            txtDataNo.Text = ""
        Else
            txtDataNo.Text = sBaseMoskmID
        End If

        ' This runs after txtDataNo is filled, so the box still shows the listed ID while the
        ' query below fetches the row with lMoskmID 0.
        If _bGenkoInput = True Then
            sBaseMoskmID = 0
        End If

        clsLog.info("プレビューするデータ　lMoskmID：" & sBaseMoskmID)

        'データの取得
        msdh.DBSelect("lMoskmID=" & sBaseMoskmID, "", Nothing, 0, False)

        'データは一行のみ
        rowMSD = msdh.GetRow(0)

        '両面があるか確認
        iJobsthcdFromMoskm = 0
        ' A two-sided record sets the loop bound to 1, so the side loop runs twice. Otherwise the
        ' bound stays 0, only the front is built, and the back controls are hidden.
        If gf_Data_Ryomen(rowMSD) = True Then
            iJobsthcdFromMoskm = 1 '両面有
        Else
            pic_ura.Visible = False
            lblUra.Visible = False
            btnPatternEditUra.Visible = False
            btnCheckUra.Visible = False
        End If

        'フォルダが存在しない場合に作成する必要のあるもの
        sInDir = gf_FileFolder_Get("pattern\", False)
        ' The utf and work folders receive the engine output, PDFs, JPGs and text files below, so
        ' they are created before any of those paths is written.
        sUtfDir = gf_FileFolder_Get("utf\", False)
        sWorkDir = gf_FileFolder_Get("work\", False)

        gf_Folder_Create(sInDir)
        gf_Folder_Create(sUtfDir)
        gf_Folder_Create(sWorkDir)

        sCorpFile = gf_FileFolder_Get("NameCard_TT.ftf", False) 'corp_FileName
        ' An existing NameCard_TT_Output.ftf takes precedence over NameCard_TT.ftf as the file
        ' passed to the engine and to the PDF conversion.
        If System.IO.File.Exists(gf_FileFolder_Get("NameCard_TT_Output.ftf", False)) = True Then sCorpFile = gf_FileFolder_Get("NameCard_TT_Output.ftf", False)
        ' A single fixed file that every engine run reads back. Each side's copy is saved under
        ' its own name before the next side overwrites it.
        sTextFile = gf_FileFolder_Get("utf\", False) & "preview.utf"
        sOutFileOmote = gf_FileFolder_Get("utf\", False) & "PreviewOmote.utf"
        sOutFileUra = gf_FileFolder_Get("utf\", False) & "PreviewUra.utf"
        sOutFilePdfOmote = gf_FileFolder_Get("work\", False) & "PreviewOmote.pdf"
        sOutFilePdfUra = gf_FileFolder_Get("work\", False) & "PreviewUra.pdf"
        sOutFileJPGOmote = gf_FileFolder_Get("work\", False) & "PreviewOmote.jpg"
        sOutFileJPGUra = gf_FileFolder_Get("work\", False) & "PreviewUra.jpg"

        ' The PDF and JPG are deleted together so that SleepUntilPreviewExist later waits for a
        ' newly made JPG rather than finding one left from the previous record.
        If System.IO.File.Exists(sOutFilePdfOmote) = True Then
            '削除
            gf_File_Delete(sOutFilePdfOmote)
            gf_File_Delete(sOutFileJPGOmote)
        End If
        If System.IO.File.Exists(sOutFilePdfUra) = True Then
            gf_File_Delete(sOutFilePdfUra)
            gf_File_Delete(sOutFileJPGUra)
        End If

        For iLoop = 0 To iJobsthcdFromMoskm
            ' gf_Get_DBCol picks the pattern-ID column for the current side from iLoop (0 for the
            ' front, 1 for the back).
            lMoskmIDForDLL = CLng(Val(gf_DataRow_GetData(rowMSD, gf_Get_DBCol("lPatternID", iLoop))))
            lBuff = 0
            sLOFFile = gf_Pattern_FileGet_FromPatternID(lMoskmIDForDLL, iLoop, rowMSD, _cPatternData, rowPattern, True, lBuff)
            If lBuff <> 0 Then
                lJobsthcdFromMoskm = lMoskmIDForDLL
                lMoskmIDForDLL = lBuff
            End If

            If iLoop = 0 Then
                ' Doubling & makes the label show a literal ampersand instead of treating it as a
                ' mnemonic marker.
                lblOmotePattern.Text = sLOFFile.Replace("&", "&&")
            Else
                lblUraPattern.Text = sLOFFile.Replace("&", "&&")
            End If

            'レイアウトファイルのファイルサイズが0kbの場合は警告を表示する
            If gf_File_GetSize(sLOFFile) = 0 Then
                ShowMessage("E", "ファイルサイズが0KBのためプレビューできません。：" & sLOFFile, "")
                ' Clearing the name skips every remaining step for this side, so no image is
                ' produced and the picture box keeps its previous visibility.
                sLOFFile = ""
            End If

            If sLOFFile <> "" Then
                'パターンデータ差し込み
                gf_Pattern_ChangeCheck(sLOFFile, iLoop, lMoskmIDForDLL, rowMSD, False)
                If lBuff <> 0 Then
                    lMoskmIDForDLL = lJobsthcdFromMoskm
                End If

                gf_Pattern_QRCheck(sLOFFile, rowMSD, rowPattern)

                '外字変換
                gf_EpsText_GaijiConvert(rowMSD)

                'PDFオプション無しならば
                If Not bPDFOption = True Then
                    Call gf_ExtPDF_Check(rowMSD)
                End If

                '郵便バーコード有り
                If bYubinBarCodeOption = True Then
                    'パターンに郵便バーコード有無チェックする
                    gf_Pattern_YubinBarCodeCheck(sLOFFile, rowMSD, rowPattern)
                End If

                If iLoop = 0 Then
                    ' Each side gets its own data file, deleted first, so the back run never reads
                    ' text left from the front.
                    EpsTextFile = sWorkDir & "OmoteEps.txt"
                Else
                    EpsTextFile = sWorkDir & "UraEps.txt"
                End If

                If System.IO.File.Exists(EpsTextFile) Then
                    gf_File_Delete(EpsTextFile)
                End If

                'モスクールID がゼロの時シート選択が表示しないよう修正
                rowMSD.Item("lMoskmID") = 0

                ' The value is added before gf_EpsText_DataOut, so a side whose data output then
                ' fails still counts toward the resize logic.
                bParent_Wk.Add(gf_DataRow_GetData(rowPattern, "lWayOfWrite"))

                Dim bExpectedHorizontalWriteResult As Boolean

                bExpectedHorizontalWriteResult = gf_EpsText_DataOut(EpsTextFile, rowMSD, "NON", iLoop, sLOFFile, False)

                If bExpectedHorizontalWriteResult = False Then
                    ' A failed data write skips the engine and the image steps for this side only.
                    ' The other side is still processed.
                    Continue For
                End If

                ' The Shift-JIS setting selects the _SJIS entry points. Table version 2 and
                ' preview mode 1 are set before each side's engine call.
                If gf_Config_Get(ConfigKeys.CharCode) = "Shift-JIS" Then
                    SetTableVersion_SJIS(2)
                    SetPrinterPreviewMode_SJIS(1)
                Else
                    SetTableVersion(2)
                    SetPrinterPreviewMode(1)
                End If

                Try
                    If gf_Config_Get(ConfigKeys.CharCode) = "Shift-JIS" Then
                        iDllAuto_Return = DllAutoMain4_SJIS(sLOFFile, EpsTextFile, "", 1, 0, gf_FileFolder_Get("BCPInstallPath", False), sCorpFile)
                    Else
                        ' Only the non-Shift-JIS path sets the engine's folder paths before the
                        ' call.
                        Call AutoSetFilePath(gf_FileFolder_Get("systemdef\", False), gf_FileFolder_Get("systemdef\", False), gf_FileFolder_Get("utf\", False), gf_FileFolder_Get("systemdef\", False), gf_FileFolder_Get("work\", False), gf_FileFolder_Get("systemdef\", False))
                        clsLog.info("DllAutoMain4 sLOFFile=" & sLOFFile)
                        clsLog.info("DllAutoMain4 sTextFile=" & EpsTextFile)
                        iDllAuto_Return = DllAutoMain4(sLOFFile, EpsTextFile, "", 1, 0, gf_FileFolder_Get("BCPInstallPath", False), sCorpFile)
                        clsLog.info("iDllAuto_Return:" & iDllAuto_Return)
                        ' These codes are only logged here. Any nonzero return, listed or not,
                        ' leads to the error message below.
                        If iDllAuto_Return = -1 Then
                            clsLog.Err("フォントテーブル（IFontTbl）のインスタンス生成に失敗 OR アイテムオブジェクト参照エラー", Nothing)
                        ElseIf iDllAuto_Return = -3 Then
                            clsLog.Err("フォントテーブル（IFontTbl）CreateDispatchに失敗", Nothing)
                        ElseIf iDllAuto_Return = -2 Then
                            clsLog.Err("フォントテーブル（IFontTbl）の読込に失敗", Nothing)
                        ElseIf iDllAuto_Return = -1110 Then
                            clsLog.Err("LOFファイル、あるいは関連する外部定義ファイルが開けない", Nothing)
                        ElseIf iDllAuto_Return = -1220 Then
                            clsLog.Err("アイテムオブジェクト(block要素)参照エラー", Nothing)
                        End If
                    End If

                    If iDllAuto_Return <> 0 Then
                        clsLog.info("プレビューに失敗　lMoskmID:" & sBaseMoskmID)

                        'エラーメッセージ
                        ShowMessage("E", My.Resources.Msg_E_Preview, "Error:" & iDllAuto_Return)
                    Else
                        hDC = getDC(Me)
                        If iLoop = 0 Then
                            sFilePath = sOutFilePdfOmote
                            lblTarget = lblOmote
                            btnTarget = btnPatternEditOmote
                        Else
                            sFilePath = sOutFilePdfUra
                            lblTarget = lblUra
                            btnTarget = btnPatternEditUra
                        End If

                        ' preview.utf is copied to PreviewOmote.utf or PreviewUra.utf, so the
                        ' front output survives the back run.
                        If System.IO.File.Exists(sTextFile) = True Then
                            If iLoop = 0 Then
                                gf_File_Copy(sTextFile, sOutFileOmote, True)
                            Else
                                gf_File_Copy(sTextFile, sOutFileUra, True)
                            End If
                        End If

                        'UtfをPDFに変換
                        Dim bOK As Boolean = False

                        ' Only a positive return can mark success, and only if the PDF exists and
                        ' is not empty. For example, a return of 1 with a 0-byte PDF is logged by
                        ' the Case 1 branch, leaves bOK False and shows the failure message.
                        iRet = gUtfFileToPdf(hDC.ToInt32(), sFilePath, sTextFile, sCorpFile, gf_GetCharType_ForUTFToPDF())
                        Select Case iRet
                            Case 99
                                '画像オブジェクトに、PDFLib非対応の画像形式が渡された
                                clsLog.Err("画像オブジェクトに、PDFLib非対応の画像形式が渡された", Nothing)
                            Case -9999
                                'PDFファイルオープンエラー
                                clsLog.Err("PDFファイルオープンエラー", Nothing)
                            Case -99
                                'PDFオブジェクトの初期化失敗
                                clsLog.Err("PDFオブジェクトの初期化失敗", Nothing)
                            Case 1
                                '次のいずれか
                                'UTFファイルが開けない UTFファイルオープンエラー OR メモリのバッファ不足
                                'UTFファイルが開けない UTFファイルが空 OR フォントパスに誤りがある
                                If System.IO.File.Exists(sFilePath) = False Then
                                    clsLog.Err("UTFファイルが開けない UTFファイルオープンエラー OR メモリのバッファ不足", Nothing)
                                Else
                                    Dim FI_FILE As New System.IO.FileInfo(sFilePath)
                                    If FI_FILE.Length = 0 Then
                                        clsLog.Err("UTFファイルが開けない UTFファイルが空 OR フォントパスに誤りがある", Nothing)
                                    End If
                                End If
                        End Select
                        If iRet > 0 Then
                            If System.IO.File.Exists(sFilePath) = True Then
                                Dim FI_JPG As New System.IO.FileInfo(sFilePath)

                                If FI_JPG.Length <> 0 Then
                                    bOK = True
                                End If
                            End If
                        End If
                        If bOK = True Then

                            Try
                                ' A False result leaves Preview_Proc entirely, skipping the
                                ' remaining side, image loading, resizing and the
                                ' navigation-button update. The exception thrown below is caught
                                ' by the outer Catch, which shows a message and lets the loop go
                                ' on.
                                If gf_PDFToJPG(sFilePath) = False Then
                                    Me.Cursor = Cursors.Default
                                    Exit Sub
                                End If
                            Catch ex As Exception
                                clsLog.Err(ex.Message & ":" & ex.ToString, Nothing)
                                Throw New Exception("JPG変換エラー。")
                            End Try

                            ' The edit button is shown unless NonDTF is "1". PrintLocalCopy "1"
                            ' hides it again regardless of NonDTF.
                            lblTarget.Visible = True
                            '非DTF仕様
                            If gf_Config_Get(ConfigKeys.NonDTF) = "1" Then
                            Else
                                btnTarget.Visible = True
                            End If
                            'ローカルコピー時ボタン非表示にする対応
                            If gf_Config_Get(ConfigKeys.PrintLocalCopy) = "1" Then
                                btnTarget.Visible = False
                            End If

                            ' These flags are the only signal the image-loading code below uses to
                            ' decide whether a JPG should be waited for.
                            If iLoop = 0 Then   'おもて面
                                iRetJPGOmote = True
                            Else                'うら面
                                iRetJPGUra = True
                            End If
                        Else
                            'PDF生成に失敗した場合
                            ShowMessage("E", My.Resources.Msg_E_Preview, CStr(IIf(iLoop = 0, "おもて面", "うら面")))

                            ' On failure, the side's picture box is hidden so no stale image from
                            ' an earlier record stays visible.
                            If iLoop = 0 Then   'おもて面
                                pic_omote.Visible = False
                            Else                'うら面
                                pic_ura.Visible = False
                            End If
                        End If
                    End If
                Catch ex As Exception
                    clsLog.Err(ex.Message & ":" & ex.ToString, Nothing)
                    ShowMessage("E", My.Resources.Msg_E_Message, ex.Message & ":" & ex.ToString)
                End Try
            End If
        Next

        ' Starts False and stays False when no back JPG is loaded, so the block below then does
        ' not count the back as sized.
        bResizeUra = False

        'リサイズ
        'おもて面
        If iRetJPGOmote = True Then
            ' Waits for the JPG to appear, then reads it through a read-only FileStream. The
            ' ResizePictureBox result records whether the box could be sized from this image.
            Call SleepUntilPreviewExist(sOutFileJPGOmote)
            If System.IO.File.Exists(sOutFileJPGOmote) Then
                bResizeOmote = ResizePictureBox(pic_omote, sOutFileJPGOmote)
                With pic_omote
                    Dim fs As New System.IO.FileStream(sOutFileJPGOmote, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                    .Image = System.Drawing.Image.FromStream(fs)
                    fs.Close()
                    .Visible = True
                End With
            End If
        End If

        'うら面
        If iRetJPGUra = True Then
            ' The back image is loaded only for two-sided records, even when iRetJPGUra is set.
            If iJobsthcdFromMoskm = 1 Then
                Call SleepUntilPreviewExist(sOutFileJPGUra)
                If System.IO.File.Exists(sOutFileJPGUra) Then
                    bResizeUra = ResizePictureBox(pic_ura, sOutFileJPGUra)
                    With pic_ura
                        Dim fs As New System.IO.FileStream(sOutFileJPGUra, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                        .Image = System.Drawing.Image.FromStream(fs)
                        fs.Close()
                        .Visible = True
                    End With
                End If
            End If

        End If

        ' With both sides collected, a side that could not be sized is sized from the other one.
        ' When neither could be sized, each is sized from its own lWayOfWrite with factor 1.65.
        ' When both were sized, nothing changes.
        If iJobsthcdFromMoskm = 1 And bParent_Wk.Count > 1 Then
            If bResizeOmote = False And bResizeUra = True Then
                clsLog.Debug("裏をベースに表のサイズを変更する", Nothing)
                Call ResizePictureBox(bParent_Wk, pic_ura, pic_omote)
            ElseIf bResizeOmote = True And bResizeUra = False Then
                clsLog.Debug("表をベースに裏のサイズを変更する", Nothing)
                Call ResizePictureBox(bParent_Wk, pic_omote, pic_ura)
            ElseIf bResizeOmote = False And bResizeUra = False Then
                ResizePictureBox(CInt(bParent_Wk(0)), 1.65, pic_omote)
                ResizePictureBox(CInt(bParent_Wk(1)), 1.65, pic_ura)
            End If
        ElseIf iJobsthcdFromMoskm = 0 Then
            ' For a one-sided record, the front falls back to sizing from its lWayOfWrite only
            ' when the image-based sizing did not succeed and a value was collected.
            If bResizeOmote = False And bParent_Wk.Count > 0 Then
                ResizePictureBox(CInt(bParent_Wk(0)), 1.65, pic_omote)
            End If
        End If

        ' Both buttons are enabled and then limited by position. At index 0 Previous is off, at
        ' the last index Next is off, and a one-item list disables both.
        btnPrev.Enabled = True
        btnNext.Enabled = True
        If _iIndex = 0 Then btnPrev.Enabled = False
        If _iIndex = _lstID.Count - 1 Then btnNext.Enabled = False

        Me.Cursor = Cursors.Default
    End Sub
End Class
