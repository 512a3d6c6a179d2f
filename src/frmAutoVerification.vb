' Exports PDF files to a chosen folder, one record at a time, for the records picked by one of two
' queries. Set_Query fills five shared query fields; it runs on load (after ls_DllInit) and again
' on each radio-button click. btnOutput checks the folder and then starts Preview, which runs the
' query and loads the pattern table once. Preview then calls Preview_Proc for each lMoskmID,
' updating a progress bar as it goes. Preview_Proc reloads the record and, for each side, writes
' EPS text, runs the character-code-specific DLL entry point, and converts preview.utf into an
' _Omote or _Ura PDF.
Imports System.IO
Public Class frmAutoVerification
    ''' <summary>
    ''' These query fields are shared state: Set_Query writes them and Preview passes them unchanged
    ''' to DBSelect, so the radio button clicked last decides which rows are exported.
    ''' </summary>
    Dim sSelect As String
    Dim sWhere As String
    Dim sGroupBy As String
    Dim sOrderBy As String
    Dim sView As String

    Private Sub frmAutoVerification_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call ls_DllInit()
        ' Query type 1 stays in effect until rbOption2 is clicked.
        Call Set_Query(1)

    End Sub

    Private Sub btnOutput_Click(sender As Object, e As EventArgs) Handles btnOutput.Click
        ' Preview_Proc builds every PDF path and per-record subfolder from txtFolder.Text, so an
        ' invalid folder is rejected before any work starts.
        If Not Directory.Exists(txtFolder.Text) Then
            MessageBox.Show("指定されたフォルダが見つかりません。")
            Exit Sub
        End If

        progBar.Visible = True
        lblProgress.Visible = True
        Call Preview()

    End Sub
    Private Sub Preview()
        Dim cMSData As clsDataTable
        Dim cPatternData As clsDataTable

        Dim sBCPPath As String
        Dim sFTF As String

        Dim sTempBCPPath As String
        Dim sTempDataPath As String
        Dim sTempWorkPath As String
        Dim sCharCode As String


        cMSData = New clsDataTable("MSD")
        ' The pattern table is loaded once and passed by reference to every Preview_Proc call.
        cPatternData = New clsDataTable("tblPattern")

        '詳細情報テンプレートファイルの取得
        sBCPPath = gf_Config_Get(ConfigKeys.BizCardInstallPath)
        sFTF = gf_Path_EndsWith(sBCPPath, "\") & "ftf\NameCard_TT.ftf"

        'テンポラリー出力
        sTempBCPPath = gf_Path_EndsWith(sBCPPath, "\") & "systemdef\"
        sTempDataPath = gf_Path_EndsWith(sBCPPath, "\") & "utf\"
        sTempWorkPath = gf_Path_EndsWith(sBCPPath, "\") & "work\"

        '文字コードに応じてDLLエントリポイントを設定する
        sCharCode = gf_Config_Get(ConfigKeys.CharCode)

        cMSData.DBSelect(sSelect, sWhere, sGroupBy, sOrderBy, sView)
        cPatternData.DBSelect("", "", Nothing, 0, False)

        ' AutoSetFilePath is given the systemdef, utf and work folders only when the character
        ' code is not Shift-JIS.
        If sCharCode = "Shift-JIS" Then
        Else
            AutoSetFilePath(sTempBCPPath, sTempBCPPath, sTempDataPath, sTempBCPPath, sTempWorkPath, sTempBCPPath)
        End If

        ' The bar's maximum is the row count, so with 25 rows the label runs from "0 / 25" to "25
        ' / 25".
        Dim iMax As Integer
        Dim iValue As Integer = 0
        With progBar
            .Minimum = iValue
            .Maximum = cMSData.TableValue.Rows.Count
            iMax = .Maximum
        End With
        lblProgress.Text = iValue & " / " & iMax

        ' The disabled form blocks a second click while DoEvents pumps messages; Finally
        ' re-enables it even if an exception escapes, though the completion message is then
        ' skipped.
        Me.Enabled = False

        Try
            For Each ADataRow As DataRow In cMSData.TableValue.Rows

                ' False is forwarded as bPatternNotExistMessage to the pattern-file lookup.
                Call Preview_Proc(ADataRow.Item("lMoskmID"), sCharCode, cPatternData, sBCPPath, sFTF, False)

                iValue += 1
                progBar.Value = iValue

                lblProgress.Text = iValue & " / " & iMax

                Application.DoEvents()
            Next
        Finally
            Me.Enabled = True
        End Try
        MessageBox.Show("完了しました。")
    End Sub
    ''' <summary>
    ''' Produces up to two PDFs for one record, named from sMoskmID, plus a subfolder holding copies
    ''' of the EPS text, pattern file and preview UTF file for each side.
    ''' </summary>
    Public Sub Preview_Proc(sMoskmID As String, sCharCode As String, ByRef cPatternData As clsDataTable, sBCPPath As String, sFTF As String, bPatternNotExistMessage As Boolean)
        Dim TmpRow As DataRow = Nothing
        Dim sTempEPSFile As String
        Dim sPatternFile As String
        Dim iRyomen As Integer
        Dim lPatternOmoteID As Long
        Dim cMSData As clsDataTable
        Dim sTempEPS As String
        Dim sTempDataPath As String
        Dim sTempUTFPath As String
        Dim sTempPatternPath As String
        Dim sTempPreviewUTF As String
        Dim sTempDataPath_Omote As String
        Dim sTempDataPath_Ura As String
        Dim lPatternIDFromID As Long
        Dim lPatternIDMaster As Long

        Dim lRet As Long
        Dim sFilePathFrom As String

        cMSData = New clsDataTable("MSD")

        ' Preview データの収集 -----------------------------------------
        TmpRow = Nothing
        clsLog.info("プレビューするデータ　lMoskmID：" + sMoskmID)
        ' Val followed by CLng makes the filter numeric, so "123" becomes lMoskmID=123 and
        ' non-numeric text becomes lMoskmID=0; GetRow(0) then takes the first match.
        cMSData.DBSelect("lMoskmID=" & CLng(Val(sMoskmID)), "", Nothing, 0, False)
        Dim MSDRow As DataRow = cMSData.GetRow(0)
        Dim iPages As Integer = 0

        ' iPages is 0 or 1, so the side loop runs once (side 0) or twice (sides 0 and 1).
        If gf_Data_Ryomen(MSDRow) Then
            iPages = 1
        End If


        '一時出力先
        sTempPatternPath = gf_FileFolder_Get("pattern\", False)
        sTempUTFPath = gf_FileFolder_Get("utf\", False)
        sTempEPS = gf_FileFolder_Get("work\", False)
        sTempDataPath = gf_FileFolder_Get("NameCard_TT.ftf", False)
        ' preview.utf in the utf folder is the file converted to PDF, and it is copied into the
        ' record's subfolder for each side.
        sTempPreviewUTF = gf_FileFolder_Get("utf\", False) & "preview.utf"
        ' Preview 保存先の設定 -----------------------------------------

        'PDF出力先 
        sFilePathFrom = gf_Path_EndsWith(txtFolder.Text, "\")

        'PDFファイル名設定
        sTempDataPath_Omote = sFilePathFrom & sMoskmID & "_Omote" & ".pdf"
        ' With an output folder "out" and ID 123, the files are out\123_Omote.pdf and
        ' out\123_Ura.pdf.
        sTempDataPath_Ura = sFilePathFrom & sMoskmID & "_Ura" & ".pdf"

        'PDFファイル削除
        If File.Exists(sTempDataPath_Omote) Then gf_File_Delete(sTempDataPath_Omote)
        If File.Exists(sTempDataPath_Ura) Then gf_File_Delete(sTempDataPath_Ura)

        '一時utfフォルダ作成


        If Not Directory.Exists(sFilePathFrom & sMoskmID) Then
            Directory.CreateDirectory(sFilePathFrom & sMoskmID)
        End If
        Dim sPreviewUTFOmote As String = sFilePathFrom & sMoskmID & "\" & "PreviewOmote.utf"
        Dim sPreviewUTFUra As String = sFilePathFrom & sMoskmID & "\" & "PreviewUra.utf"

        For iRyomen = 0 To iPages
            ' パターンIDの取得
            ' パターンマスター（PTM）テーブル のID

            lPatternOmoteID = Val(gf_DataRow_GetData(MSDRow, gf_Get_DBCol("lPatternID", iRyomen)))

            ' パターンファイルの取得

            lPatternIDFromID = 0
            ' lPatternIDFromID is reset on each pass so side 1 cannot inherit side 0's value; when
            ' it is nonzero, that ID is used for the change check and the master ID is restored
            ' afterwards.
            sPatternFile = gf_Pattern_FileGet_FromPatternID(lPatternOmoteID, iRyomen, MSDRow, cPatternData, TmpRow, bPatternNotExistMessage, lPatternIDFromID)
            If lPatternIDFromID <> 0 Then
                lPatternIDMaster = lPatternOmoteID
                lPatternOmoteID = lPatternIDFromID
            End If

            ' An empty pattern file path skips this side entirely, so no PDF is written for it.
            If sPatternFile <> "" Then

                '(2)  パターンファイルの改ざんチェック（使用可能パターンかチェック）
                gf_Pattern_ChangeCheck(sPatternFile, iRyomen, lPatternOmoteID, MSDRow, False)


                If lPatternIDFromID <> 0 Then
                    lPatternOmoteID = lPatternIDMaster
                End If

                '(3-2) QR情報登録設定
                gf_Pattern_QRCheck(sPatternFile, MSDRow, TmpRow)

                '(4)  外字チェック・変換
                gf_EpsText_GaijiConvert(MSDRow)

                '(5)　PDFの外字チェック・置き換え
                '(6)　環境設定確認し有りの場合、郵便番号、BarCode取得
                If bPDFOption = False Then
                    gf_ExtPDF_Check(MSDRow)
                End If

                If bYubinBarCodeOption = True Then
                    gf_Pattern_YubinBarCodeCheck(sPatternFile, MSDRow, TmpRow)
                End If
                ' ----------------------------------

                ' 一時ファイル削除

                If iRyomen = 0 Then
                    sTempEPSFile = sTempEPS & "OmoteEps.txt"
                Else
                    sTempEPSFile = sTempEPS & "UraEps.txt"
                End If
                If File.Exists(sTempEPSFile) Then gf_File_Delete(sTempEPSFile)

                ' 一時eps書き出し
                MSDRow("lMoskmID") = 0

                ' The copies, the DLL run and the PDF step happen only when EPS output returns
                ' True.
                If gf_EpsText_DataOut(sTempEPSFile, MSDRow, "NON", iRyomen, sPatternFile, False) Then


                    gf_File_Copy(sTempEPSFile, sFilePathFrom & sMoskmID & "\" & If(iRyomen = 0, "OmoteEps.txt", "UraEps.txt"), True)
                    gf_File_Copy(sPatternFile, sFilePathFrom & sMoskmID & "\" & Path.GetFileName(sPatternFile), True)
                    ' BCPEXE呼び出し

                    If sCharCode = "Shift-JIS" Then
                        ' Table version 2 and preview mode 1 are set through the same
                        ' character-code family as the DllAutoMain4 call below, before that call.
                        Call SetTableVersion_SJIS(2)
                        Call SetPrinterPreviewMode_SJIS(1)
                    Else
                        Call SetTableVersion(2)
                        Call SetPrinterPreviewMode(1)
                    End If

                    '-----------------------------------------------------------


                    Try
                        Dim ReturnCode As Integer

                        '文字コードに応じてDLLエントリポイントを呼び出し分ける
                        If sCharCode = "Shift-JIS" Then
                            ReturnCode = DllAutoMain4_SJIS(sPatternFile, sTempEPSFile, "", 1, 0, sBCPPath, sFTF)
                        Else
                            ReturnCode = DllAutoMain4(sPatternFile, sTempEPSFile, "", 1, 0, sBCPPath, sFTF)
                        End If

                        '戻り値チェック
                        If ReturnCode <> 0 Then

                            clsLog.info("プレビューに失敗　lMoskmID:" + sMoskmID)

                            ShowMessage("E", My.Resources.Msg_E_Preview, "Error:" & ReturnCode)

                        Else
                            '↓pdf作成メソッドをコール

                            Dim hdc As IntPtr = getDC(Me)

                            Dim filepath As String
                            If iRyomen = 0 Then
                                filepath = sTempDataPath_Omote
                            Else
                                filepath = sTempDataPath_Ura
                            End If

                            ' The copy is made only if preview.utf exists, but the conversion
                            ' below runs either way.
                            If File.Exists(sTempPreviewUTF) = True Then

                                If iRyomen = 0 Then
                                    gf_File_Copy(sTempPreviewUTF, sPreviewUTFOmote, True)

                                Else
                                    gf_File_Copy(sTempPreviewUTF, sPreviewUTFUra, True)

                                End If

                            End If

                            ' Converts sTempPreviewUTF into filepath, using the NameCard_TT.ftf
                            ' path and the device context obtained above.
                            lRet = gUtfFileToPdf(hdc, filepath, sTempPreviewUTF, sTempDataPath, gf_GetCharType_ForUTFToPDF())

                            '戻り値チェック
                            If lRet <= 0 Then
                                ' Only values above zero count as success. A failure is logged
                                ' and shown with the card ID.
                                clsLog.Err("PDF作成に失敗　lMoskmID:" + sMoskmID + " Error:" & lRet, Nothing)

                                ShowMessage("E", My.Resources.Msg_E_Preview, "lMoskmID:" & sMoskmID & " Error:" & lRet)
                            End If

                        End If
                    Catch ex As Exception
                        ' Any exception in the DLL or PDF step is logged without a message box,
                        ' and the loop moves on to the next side.
                        clsLog.Err(ex.Message + ":" + ex.ToString, Nothing)
                    End Try
                End If
            End If

        Next

    End Sub

    Private Sub btnReference_Click(sender As Object, e As EventArgs) Handles btnReference.Click
        Dim strPath As String

        ' The dialog opens at C:\ unless txtFolder already holds an existing folder; its result
        ' replaces the text box contents.
        strPath = "C:\"

        If txtFolder.Text <> "" And Directory.Exists(txtFolder.Text) = True Then
            strPath = txtFolder.Text
        End If

        txtFolder.Text = gf_Dialog_FolderSelect(strPath, False, False)

    End Sub

    Private Sub rbOption1_Click(sender As Object, e As EventArgs) Handles rbOption1.Click
        Call Set_Query(1)
    End Sub

    Private Sub rbOption2_Click(sender As Object, e As EventArgs) Handles rbOption2.Click
        Call Set_Query(2)
    End Sub

    ''' <summary>
    ''' Type 1 selects one record per pattern pair; any other value selects the newest 100 records.
    ''' Both set the same view columns.
    ''' </summary>
    Private Sub Set_Query(iType As Integer)
        'MSD、MSM取得
        If iType = 1 Then
            'MMSデータから最大組版でパターンIDリスト作成　表裏同じパターンは表面取得

            sSelect = "max(lMoskmID) as lMoskmID,lPatternID,ura_lPatternID,0 as lPrintSide,0 as lGenkoID"
            ' A row qualifies if its front pattern is a PTM row with lPrintSide=0, or if it has
            ' lPrintSide=1 and a back pattern that is a PTM row with lPrintSide=1.
            sWhere = "lPatternID in (select lID from PTM where lPrintSide=0) Or ( " & "lPrintSide=1 And " & "ura_lPatternID in (select lID from PTM where lPrintSide=1))"
            ' Grouping on the pattern pair with max(lMoskmID) means three records sharing patterns
            ' (5,7) produce a single row carrying the largest ID.
            sGroupBy = "lPatternID, ura_lPatternID"
            sOrderBy = "lPatternID, ura_lPatternID"
            sView = "lMoskmID,lPatternID,ura_lPatternID,lPrintSide,lGenkoID"
        Else
            'レイアウト画面で初期表示されたデータの上位100件のレイアウト
            sSelect = "top(100) lMoskmID,0 as lPatternID,0 as ura_lPatternID,0 as lPrintSide,0 as lGenkoID"
            sWhere = ""
            sGroupBy = ""
            sOrderBy = "lMoskmID desc"
            sView = "lMoskmID,lPatternID,ura_lPatternID,lPrintSide,lGenkoID"
        End If

    End Sub
End Class
