' Prints or exports the PDFs produced by the output form and checks the selected rows before
' output. lf_PDFPrint is the entry point. It either sends each PDF straight to Acrobat through
' PDFPrint_AcrobatWithNoDialog, or builds one combined PDF and prints it with retries through
' PDFPrint_Acrobat or PDFPrint_AcrobatReader, depending on configuration. The radio buttons and
' check boxes on the form decide the duplex, combining and export behaviour. gf_Check_OutputData
' validates the print and pattern tables before output, and it may set bKatamenRyomenKonzai or
' switch rbOmote on the way.
Imports System.IO
Imports System.Threading
Imports Microsoft.Win32
Imports iTextSharp.text.pdf

Partial Public Class frmOutput
    Inherits ZendaroExtendControl.AefBase

#Region "宣言"
#End Region

#Region "PDF印刷"
    ''' <summary>
    ''' Returns True when printing or exporting finished without a reported error. It returns False
    ''' when lstPDF is empty or when every print attempt failed. Error messages are shown to the
    ''' user here, not returned.
    ''' </summary>
    Private Function lf_PDFPrint(ByRef lstPDF As List(Of String),
                                 ByRef lstPDFPrintNum As List(Of Integer),
                                 sMentsukeID As String,
                                 bLastPrint As Boolean,
                                 bKatamenRyomenKonzai As Boolean,
                                 iMentsukeBunshi As Integer,
                                 bSurimenPrint As Boolean,
                                 bWithNoAcrobatPrintDialog As Boolean,
                                 lstLEPrint As List(Of tLEPrint),
                                 sSelPrinter As String) As Boolean

        Dim bRtn As Boolean
        Dim sErrorMsg As String = ""
        Dim sApp As String = gf_Config_Get(ConfigKeys.AcrobatReaderPrint)

        Dim bCombine As Boolean

        Dim bRyomenHyoriDouji As Boolean = False
        Dim bTate As Boolean = False

        ' Duplex printing is requested only when both rbRyomen and chkHyouriDouji are checked.
        If rbRyomen.Checked And chkHyouriDouji.Checked Then
            bRyomenHyoriDouji = True
        End If
        If sMentsukeID <> "" Then
            ' IndexOf > 0 means "Tate" must appear after the first character, so an ID that starts
            ' with "Tate" leaves bTate False.
            If sMentsukeID.IndexOf("Tate") > 0 Then
                bTate = True
            End If
        End If

        bRtn = True

        If lstPDF.Count = 0 Then
            bRtn = False
            Exit Function
        End If

        ' The no-dialog path handles every file itself and skips combining, export and Explorer
        ' opening entirely. Its result becomes this function's return value directly.
        If bWithNoAcrobatPrintDialog Then
            '印刷ダイアログウィンドウなし
            lf_PDFPrint = PDFPrint_AcrobatWithNoDialog(lstPDF, lstPDFPrintNum, bRyomenHyoriDouji, bTate, sErrorMsg, lstLEPrint, sSelPrinter)
            If sErrorMsg <> "" Then
                ShowMessage("E", My.Resources.Msg_E_Message, sErrorMsg)
            End If
            Exit Function
        End If

        Dim sOutputPDF As String = ""

        ' The mixed flag only matters for two-sided output, so it is cleared for any other radio
        ' choice before it reaches the combine routines.
        If rbRyomen.Checked = False Then
            bKatamenRyomenKonzai = False
        End If

        bCombine = True
        ' A combined file is built only when printing is on and chkNotOutputPrintNumPDF is off.
        ' Otherwise sOutputPDF stays empty.
        If chkNotOutputPrintNumPDF.Checked Or chkPDFPrint.Checked = False Then
            bCombine = False
        End If

        If bCombine Then
            ' With NotMakePageNumPDF = "1" and iMentsukeBunshi other than 1, every entry of the
            ' caller's list is overwritten with 1 before combining. Because the list is passed
            ' ByRef, the caller sees the change.
            If gf_Config_Get(ConfigKeys.NotMakePageNumPDF) = "1" And iMentsukeBunshi <> 1 Then
                '印刷部数を1固定に
                For i As Integer = 0 To lstPDFPrintNum.Count - 1
                    lstPDFPrintNum(i) = 1
                Next
            End If
        End If

        If bCombine Then
            ' The combined file lives in work\combine\ and takes the name of the first input file.
            ' For example, a first input of C:\x\A001.pdf gives work\combine\A001.pdf.
            sOutputPDF = gf_FileFolder_Get("work\", False) & "combine\"
            sOutputPDF = sOutputPDF & Path.GetFileName(lstPDF.Item(0))
            If Directory.Exists(gf_FileFolder_Get("work\", False) & "combine\") = False Then
                gf_Folder_Create(gf_FileFolder_Get("work\", False) & "combine\")
            End If
            PDFCombine(sOutputPDF, lstPDF, lstPDFPrintNum, bKatamenRyomenKonzai)
        Else
            '同じページ枚数をくっつける
            If chkBusuAuto.Checked Or (rbRyomen.Checked And bKatamenRyomenKonzai) Then
                ' Without a combined file, files are still merged by page count when automatic
                ' copy calculation is on or when two-sided output has mixed sides.
                PDFCombinePageNum(lstPDF, lstPDFPrintNum, bKatamenRyomenKonzai, bSurimenPrint)
            End If
        End If

        ' When not printing, the generated PDFs are handed to PDFCopyExportFolder instead.
        If chkPDFPrint.Checked = False Then
            '非印刷時のPDF戻し
            PDFCopyExportFolder(lstPDF)
        End If

        If chkPDFPrint.Checked Then
            'PDF印刷
            If System.IO.File.Exists(sOutputPDF) = True Then
                ' Defaults are 5 attempts with 1 second between them. A configured 0 is raised to
                ' 1 so that at least one attempt is made.
                Dim iPrintFail_RetryCount As Integer = 5
                Dim iPrintFail_SleepTime As Integer = 1
                If gf_Config_Get(ConfigKeys.PrintFail_RetryCount) <> "" Then
                    iPrintFail_RetryCount = gf_Config_Get(ConfigKeys.PrintFail_RetryCount)
                    If iPrintFail_RetryCount = 0 Then
                        iPrintFail_RetryCount = 1
                    End If
                End If
                If gf_Config_Get(ConfigKeys.PrintFail_SleepTime) <> "" Then
                    iPrintFail_SleepTime = gf_Config_Get(ConfigKeys.PrintFail_SleepTime)
                    If iPrintFail_SleepTime = 0 Then
                        iPrintFail_SleepTime = 1
                    End If
                End If
                ' Example: RetryCount "3" and SleepTime "2" give up to three attempts, each
                ' failure followed by a 2000 ms pause. The first success clears sErrorMsg and
                ' stops the loop, so only the last failure's message survives.
                For i As Integer = 1 To iPrintFail_RetryCount
                    ' AcrobatReaderPrint = "1" selects the embedded Reader control, and any other
                    ' value selects Acrobat automation.
                    If sApp = "1" Then
                        'Adobe Acrobat Reader
                        If PDFPrint_AcrobatReader(sOutputPDF, sErrorMsg) Then
                            sErrorMsg = ""
                            Exit For
                        End If
                        System.Threading.Thread.Sleep(iPrintFail_SleepTime * 1000)
                    Else
                        If PDFPrint_Acrobat(sOutputPDF, bRyomenHyoriDouji, bTate, sErrorMsg) Then
                            sErrorMsg = ""
                            Exit For
                        End If
                        System.Threading.Thread.Sleep(iPrintFail_SleepTime * 1000)
                    End If
                Next
                If sErrorMsg <> "" Then
                    ShowMessage("E", My.Resources.Msg_E_Message, sErrorMsg)
                    bRtn = False
                End If
            End If
        Else
            '印刷時以外にエクスプローラーが開くか（パスなしは印刷と同時に開く）
            If bLastPrint Then
                If gf_Config_Get(ConfigKeys.PDFOutputExplorerOpen) = "1" Then
                    Dim sFolder As String
                    ' The configured output folder gets a trailing backslash. If it does not
                    ' exist, the work folder is opened instead.
                    If gf_Config_Get(ConfigKeys.PDFOutputFolder) = "" Then
                        sFolder = gf_FileFolder_Get("work\", False)
                    Else
                        sFolder = gf_Path_EndsWith(gf_Config_Get(ConfigKeys.PDFOutputFolder), "\")
                        If System.IO.Directory.Exists(sFolder) = False Then
                            sFolder = gf_FileFolder_Get("work\", False)
                        End If
                    End If
                    ProcessStart("Explorer.exe", sFolder, False, False, False)
                End If
            End If
        End If

        lf_PDFPrint = bRtn
    End Function

    ''' <summary>
    ''' Opens the combined PDF through Acrobat automation and prints it with the Acrobat JavaScript
    ''' print parameters. Any exception is turned into False with sErrorMsg set.
    ''' </summary>
    Private Function PDFPrint_Acrobat(sOutputPDF As String, bRyomenHyoriDouji As Boolean, bTate As Boolean, ByRef sErrorMsg As String) As Boolean
        'アクロバットでPDF印刷
        Dim bRtn As Boolean
        bRtn = True
        Try
            Dim AcroPDDoc As Acrobat.CAcroPDDoc
            Dim nRet As Integer

            AcroPDDoc = CreateObject("AcroExch.PDDoc")
            nRet = AcroPDDoc.Open(sOutputPDF)

            ' Acrobat's Open returns -1 (COM True) on success, so any other value is treated as an
            ' open failure.
            If nRet <> -1 Then
                Throw New Exception("出力用結合PDFファイル　オープンエラー")
            End If

            Dim xPrintDoc As Object
            Dim xPrintParams As Object
            xPrintDoc = AcroPDDoc.GetJSObject
            xPrintParams = xPrintDoc.getPrintParams()
            xPrintParams.pageSubset = xPrintParams.constants.subsets.all
            ' Exactly one copy is requested here, unlike the no-dialog path, which uses a copy
            ' count for each file.
            xPrintParams.NumCopies = 1
            xPrintParams.pageHandling = xPrintParams.constants.handling.none
            xPrintParams.bitmapDPI = 1200
            ' The short edge flip is used when bTate is set and the long edge flip otherwise.
            ' Simplex is used whenever duplex was not requested.
            If bRyomenHyoriDouji Then
                If bTate Then
                    xPrintParams.DuplexType = xPrintParams.constants.duplexTypes.DuplexFlipShortEdge
                Else
                    xPrintParams.DuplexType = xPrintParams.constants.duplexTypes.DuplexFlipLongEdge
                End If
            Else
                xPrintParams.DuplexType = xPrintParams.constants.duplexTypes.simplex
            End If
            ' A background thread runs PDFWindowForeground while the blocking print call is in
            ' progress. It is aborted as soon as print returns.
            Dim thChecker As Thread = New Thread(New ThreadStart(AddressOf PDFWindowForeground))
            thChecker.IsBackground = True
            thChecker.Start()
            'データ出力部分
            xPrintDoc.print(xPrintParams)
            thChecker.Abort()
            xPrintDoc = Nothing
            AcroPDDoc = Nothing
            ' Reached only after a successful print, so PDFBackGroundProcessEnd is not called when
            ' an exception occurs.
            PDFBackGroundProcessEnd()
        Catch ex As Exception
            sErrorMsg = ex.ToString & " " & ex.Message
            clsLog.Debug(sErrorMsg, Nothing)
            bRtn = False
        End Try

        PDFPrint_Acrobat = bRtn
    End Function

    ''' <summary>
    ''' Prints through the Reader control on fDummy, which always shows the print dialog. Registry
    ''' defaults from configuration are written first.
    ''' </summary>
    Private Function PDFPrint_AcrobatReader(sOutputPDF As String, ByRef sErrorMsg As String) As Boolean
        'アクロバットでPDF印刷
        Dim bRtn As Boolean
        bRtn = True
        Try
            fDummy.AcrobatPrint.Dock = DockStyle.Fill
            fDummy.AcrobatPrint.Visible = False
            fDummy.AcrobatPrint.src = sOutputPDF
            Dim RegistryDefaultSetNum As String
            RegistryDefaultSetNum = gf_Config_Get(ConfigKeys.AcrobatReaderRegistryDefaultSetNum)
            Dim RegistryPath As String
            RegistryPath = gf_Config_Get(ConfigKeys.AcrobatReaderRegistry)
            Dim RegistryDefaultSetColumn As String
            Dim RegistryDefaultSetValue As String
            Dim iNum As Integer
            ' CInt sits outside the inner Try. A non-numeric count therefore fails the whole call
            ' through the outer Catch, while registry write errors are only logged.
            iNum = CInt(RegistryDefaultSetNum)
            Try
                Dim rKey As RegistryKey
                'ベース設定として予備情報を入れる
                rKey = Registry.CurrentUser.OpenSubKey(RegistryPath, True)
                ' The values are written under HKEY_CURRENT_USER at the configured path, using key
                ' names and values numbered 1..iNum. Example: with a count of 2, keys
                ' ...Column1/...Value1 and ...Column2/...Value2 are read. Numeric strings are
                ' stored as integers (DWORD) and everything else as strings.
                For cnt As Integer = 1 To iNum
                    RegistryDefaultSetColumn = gf_Config_Get(ConfigKeys.AcrobatReaderRegistryDefaultSetColumn & cnt)
                    RegistryDefaultSetValue = gf_Config_Get(ConfigKeys.AcrobatReaderRegistryDefaultSetValue & cnt)
                    If IsNumeric(RegistryDefaultSetValue) Then
                        rKey.SetValue(RegistryDefaultSetColumn, CInt(RegistryDefaultSetValue))
                    Else
                        rKey.SetValue(RegistryDefaultSetColumn, RegistryDefaultSetValue)
                    End If

                Next
                rKey.Close()
            Catch ex As Exception
                'エラー処理
                clsLog.Debug(ex.Message, Nothing)
            End Try
            ' Printing goes ahead even when the registry step failed.
            fDummy.AcrobatPrint.printWithDialog()

        Catch ex As Exception
            sErrorMsg = ex.ToString & " " & ex.Message
            clsLog.Debug(sErrorMsg, Nothing)
            bRtn = False
        End Try

        PDFPrint_AcrobatReader = bRtn
    End Function

    ''' <summary>
    ''' Prints every PDF in list order without combining, using the matching entries of lstPDFNum
    ''' for copies and lstLEPrint for LE data. Both lists must be at least as long as lstPDF. The
    ''' first failure stops the loop, and later files are not printed.
    ''' </summary>
    Private Function PDFPrint_AcrobatWithNoDialog(ByRef lstPDF As List(Of String),
                                                  ByRef lstPDFNum As List(Of Integer),
                                                  bRyomenHyoriDouji As Boolean,
                                                  bTate As Boolean,
                                                  ByRef sErrorMsg As String,
                                                  ByRef lstLEPrint As List(Of tLEPrint),
                                                  sSelPrinter As String) As Boolean
        'アクロバットでPDF印刷
        Dim bRtn As Boolean
        bRtn = True
        Dim AcroPDDoc As Acrobat.AcroPDDoc = Nothing
        Try
            Dim nRet As Integer
            ' The original duplex request is kept so that the per-file page check below can turn
            ' duplex off for one file without affecting the next.
            Dim bRyomenHyoriDoujiOrg As Boolean = bRyomenHyoriDouji

            'Office2016対応
            For i As Integer = 0 To lstPDF.Count - 1
                'LE印刷
                Dim frmL As frmPrintMsg
                Dim LEPrint As tLEPrint
                ' With bLE_Option on, a confirmation dialog is shown for each file before it
                ' prints. Its entry is then copied, marked bPrintOut = True and stored back, since
                ' the list element is replaced as a whole.
                If bLE_Option Then
                    frmL = New frmPrintMsg
                    frmL.gtLEPrint = lstLEPrint(i)
                    frmL.ShowDialog(Me)
                    frmL.Dispose()

                    ' Cancel leaves the Try block with bRtn still True. Files already printed stay
                    ' marked as printed in lstLEPrint, and the remaining files are skipped.
                    If frmL.bCancel Then
                        'キャンセルされた場合

                        Exit Try
                    End If
                    ' iLE_PrintSleep is passed to Thread.Sleep, so it is in milliseconds.
                    System.Threading.Thread.Sleep(iLE_PrintSleep)
                    LEPrint = New tLEPrint
                    LEPrint = lstLEPrint.Item(i)
                    LEPrint.bPrintOut = True
                    lstLEPrint.Item(i) = LEPrint
                End If

                AcroPDDoc = New Acrobat.AcroPDDoc
                nRet = AcroPDDoc.Open(lstPDF.Item(i))

                If nRet <> -1 Then
                    Throw New Exception("PDFファイル　オープンエラー")
                End If

                ' The page count is checked with iTextSharp only when WithNoAcrobatPrintDialog =
                ' "1". Otherwise the duplex request is used unchanged for every file.
                If gf_Config_Get(ConfigKeys.WithNoAcrobatPrintDialog) = "1" Then
                    Dim reader As PdfReader
                    reader = New PdfReader(lstPDF(i))

                    If bRyomenHyoriDoujiOrg Then
                        bRyomenHyoriDouji = True
                        ' A one-page file cannot be duplexed, so it prints simplex. The flag is
                        ' set again from the requested setting for each file in this loop.
                        If reader.NumberOfPages = 1 Then
                            bRyomenHyoriDouji = False
                        End If
                    End If
                    reader.Close()
                End If

                Dim xPrintDoc As Object
                Dim xPrintParams As Object
                xPrintDoc = AcroPDDoc.GetJSObject
                xPrintParams = xPrintDoc.getPrintParams()
                xPrintParams.pageSubset = xPrintParams.constants.subsets.all
                ' Copies come from lstPDFNum for each file. The Silent interaction level keeps
                ' Acrobat from showing its print dialog.
                xPrintParams.NumCopies = lstPDFNum.Item(i)
                xPrintParams.pageHandling = xPrintParams.constants.handling.none
                xPrintParams.bitmapDPI = 1200
                xPrintParams.Interactive = xPrintParams.Constants.interactionLevel.Silent
                If bRyomenHyoriDouji Then
                    If bTate Then
                        xPrintParams.DuplexType = xPrintParams.constants.duplexTypes.DuplexFlipShortEdge
                    Else
                        xPrintParams.DuplexType = xPrintParams.constants.duplexTypes.DuplexFlipLongEdge
                    End If
                Else
                    xPrintParams.DuplexType = xPrintParams.constants.duplexTypes.simplex
                End If
                'データ出力部分
                xPrintDoc.print(xPrintParams)
                xPrintDoc = Nothing
                ' Each document is closed before the next one opens, so only the current file can
                ' still be open when the Catch runs.
                AcroPDDoc.Close()
                AcroPDDoc = Nothing
            Next

            'Office2016対応
            If gf_Config_Get(ConfigKeys.WithNoAcrobatPrintDialog) <> "1" Then
                PDFBackGroundProcessEnd()
            End If
        Catch ex As Exception
            ' Closes the document that was open when the failure happened before the error is
            ' recorded.
            If AcroPDDoc IsNot Nothing Then
                AcroPDDoc.Close()
                AcroPDDoc = Nothing
            End If
            sErrorMsg = ex.ToString & " " & ex.Message
            clsLog.Debug(sErrorMsg, Nothing)
            bRtn = False
        End Try

        PDFPrint_AcrobatWithNoDialog = bRtn
    End Function

    ''' <summary>
    ''' Returns the BarcodeFile value from the CODE128.xml section for sMentsukeID, or an empty
    ''' string when the XML file is missing or iMentsuke is not listed.
    ''' </summary>
    Private Function GetCode128File(sMentsukeID As String, iMentsuke As Integer) As String
        Dim sFile As String
        sFile = ""
        Dim slist As String()
        Dim dctXML As Dictionary(Of String, String)
        Dim i As Integer
        Dim sMentsukeList As String
        Dim sCode128File As String
        Dim bTarget As Boolean
        Dim sErrorMsg As String = ""
        bTarget = False
        If IO.File.Exists(gf_FileFolder_Get("CODE128.xml", False)) Then
            dctXML = clsXML.ReadXML(gf_FileFolder_Get("CODE128.xml", False), sMentsukeID, "", sErrorMsg)
            sMentsukeList = gf_Dictionary_GetValue(dctXML, "Mentsuke")
            sCode128File = gf_Dictionary_GetValue(dctXML, "BarcodeFile")
            ' An empty Mentsuke list means the barcode file applies to every iMentsuke value.
            If sMentsukeList = "" Then
                bTarget = True
            Else
                slist = sMentsukeList.Split(","c)
                For i = 0 To slist.Count - 1
                    ' Entries are compared as exact strings. Example: a list of "1,3" with
                    ' iMentsuke 3 matches the second entry, but "1, 3" would not match because of
                    ' the space.
                    If slist(i) = CStr(iMentsuke) Then
                        bTarget = True
                        Exit For
                    End If
                Next
            End If
            If bTarget Then
                sFile = sCode128File
            End If
        End If
        GetCode128File = sFile
    End Function
#End Region

    ''' <summary>
    ''' The three text boxes are reset first, so unchecking chkBusuAuto also removes the requirement
    ''' that an earlier check set.
    ''' </summary>
    Private Sub InputNeedSetting()
        '必須条件設定
        '一旦リセット
        txtHakoMaiShikii.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.off
        txtExtraBusu.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.off
        txt1HakoMaisu.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.off


        '必須設定する
        If chkBusuAuto.Checked Then
            '自動計算にチェックが入っている場合
            txtHakoMaiShikii.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.on
            txtExtraBusu.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.on
            txt1HakoMaisu.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.on
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. Each Exit Function leaves the False set at the
    ''' start. As a side effect, it may set bKatamenRyomenKonzai or switch rbOmote on.
    ''' </summary>
    Public Function gf_Check_OutputData(ByRef cPrintData As clsDataTable, ByRef cPatternData As clsDataTable, ByRef bKatamenRyomenKonzai As Boolean, iOutSide As Integer)
        '枚数0のデータは除く
        '出力データ有無チェック

        Dim bCheck As Boolean
        Dim sPatternFolder As String
        Dim iSide As Integer
        Dim iHyoumenCount As Integer
        Dim iUraCount As Integer
        Dim iTateCount As Integer
        Dim iYokoCount As Integer
        Dim sFile As String
        Dim lngHyoumenPatternID As Long
        Dim drhy As DataRow
        Dim bPBS As Boolean
        Dim iErrorCount As Integer

        bPBS = False
        If gf_Config_Get(ConfigKeys.PBS) = "1" Then
            bPBS = True
        End If
        iErrorCount = 0

        iHyoumenCount = 0
        iUraCount = 0
        iTateCount = 0
        iYokoCount = 0

        gf_Check_OutputData = False

        drhy = Nothing
        sPatternFolder = gf_FileFolder_Get("pattern\", False)

        For Each drr As DataRow In cPrintData.GetAllRows
            bCheck = False

            '両面カウント
            If gf_DataRow_GetData(drr, "lPrintSide") = "0" Then
                iHyoumenCount += 1
                bCheck = True
            Else
                iUraCount += 1
            End If
            If iHyoumenCount > 0 And iUraCount > 0 Then
                bKatamenRyomenKonzai = True
            End If

            iSide = 0
            lngHyoumenPatternID = CLng(drr("lPatternID"))
            ' With iOutSide = 1, back rows use ura_lPatternID with side 1, and front rows skip the
            ' file lookup entirely.
            If iOutSide = 1 And bCheck = False Then
                iSide = 1
                lngHyoumenPatternID = CLng(drr("ura_lPatternID"))
            End If

            If iOutSide = 1 And bCheck = True Then
                '外枠印刷かつ印刷面データ処理中
                '処理なし
                sFile = ""
            Else
                sFile = gf_GetLofFromPattern(cPatternData, lngHyoumenPatternID, iSide, drhy)
            End If

            ' Only rows whose pattern yields a file are counted by lWayOfWrite ("0" versus
            ' anything else) and checked for existence in the pattern folder. The first missing
            ' file ends the check.
            If sFile <> "" Then
                '金融機関.txtのLOFファイル有りの場合
                If gf_DataRow_GetData(drhy, "lWayOfWrite") = "0" Then
                    '縦
                    iTateCount += 1
                Else
                    '横
                    iYokoCount += 1
                End If

                If File.Exists(sPatternFolder & sFile) = False Then
                    'PatternのLOFファイル存在しない
                    ShowMessage("E", My.Resources.Msg_E_File_NotExist, sFile)
                    Exit Function
                End If
            Else
                '金融機関.txtのLOFファイル無しの場合
                'データが無いため、確認しない
                '処理なし
            End If

            If bPBS Then
                ' In PBS mode, rows flagged with error are only counted here. The check that stops
                ' output runs after the other confirmations.
                If drr("iErrorFlg") = "1" Then
                    iErrorCount += 1
                End If
            End If
        Next

        ' A mix of both lWayOfWrite groups asks for confirmation, and Cancel stops output.
        If iTateCount <> 0 And iYokoCount <> 0 Then
            '縦横混在メッセージ追加
            If ShowMessage("C", My.Resources.Msg_C_Print_TateYokoMix, "") = Windows.Forms.DialogResult.Cancel Then
                Exit Function
            End If
        End If

        '帳票出力でrbomote,uraがチェックされているのに表面データがない場合はOKメッセージで確認する
        If iUraCount = 0 Then
            If rbRyomen.Checked Then
                If ShowMessage("C", My.Resources.Msg_C_Print_PrintOnlyKatamen, "") <> Windows.Forms.DialogResult.OK Then
                    If ShowMessage("C", My.Resources.Msg_C_Print_PrintKatamenToRyomen, "") = Windows.Forms.DialogResult.OK Then
                        bKatamenRyomenKonzai = True
                    Else
                        Exit Function
                    End If
                Else
                    rbOmote.Checked = True
                End If
            Else
                If rbUra.Checked Then
                    ShowMessage("E", My.Resources.Msg_E_Print_PrintOnlyKatamen, "")
                    Exit Function
                End If
            End If
        End If

        '画像ファイルが存在するか
        If gf_Config_Get(ConfigKeys.Paspo_CSV) = "1" Or gf_Config_Get(ConfigKeys.CheckImageNotExist) = "1" Then
            ' When images are missing, ImageNotExist.txt is opened in Notepad and the user must
            ' press OK to continue.
            If gf_SelectedData_CheckImageExist(cPrintData, cPatternData) Then
                ProcessStart(gf_FileFolder_Get("Notepad.exe", False), "ImageNotExist.txt", False, False, False)
                If ShowMessage("C", My.Resources.Msg_C_Print_ImageNotExist, "") = Windows.Forms.DialogResult.OK Then
                    'OK
                Else
                    Exit Function
                End If
            End If
        End If
        If bPBS Then
            If iErrorCount > 0 Then
                'エラー項目が存在するため、処理を終了します。
                ShowMessage("E", My.Resources.Msg_E_Print_ErrorExist, "")
                Exit Function

            End If
        End If

        gf_Check_OutputData = True
    End Function

End Class
