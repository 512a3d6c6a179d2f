' Handles the envelope and label side of the output form. It picks the name to print on an
' envelope from a data row and its pattern files, and prints generated PDFs by combining them and
' retrying the print call. It checks and switches the printer before automatic printing, tracks
' which label position printing starts at, and builds the delivery and receipt Excel reports.
' These members share form state: the print and pattern tables (_cPrintData, _cPatternData), the
' form's check boxes, and settings read through gf_Config_Get. AutoPrintCheck may change the
' system default printer. It hands back the old default name and a flag, so the caller can tell
' what was replaced.
Imports System.IO
Imports System.Data.SqlClient
Imports ZXing
Imports ZXing.QrCode
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing

Partial Public Class frmOutput
    Inherits AsysExtendControl.AefBase

#Region "ペン先クラス(tLEPrint)"
    ''' <summary>
    ''' One print-job entry with an ID, a side, counts, a split name, a PDF path and a printed flag;
    ''' here only an empty list of it is passed to the no-dialog PDF print.
    ''' </summary>
    Structure tLEPrint
        Public lID As Integer
        Public lGenkoID As Long
        Public iPrintSide As Integer
        Public lTotalNum As Long
        Public lNum As Long
        Public sNameSei As String
        Public sNameMei As String
        Public sPDF As String
        Public bPrintOut As Boolean
    End Structure

#End Region

#Region "列挙体(e_ButtonLocation) 帳票出力ボタン"
    Enum e_ButtonLocation
        Print = 0   '詳細設定の選択されたボタンの上段(印刷)ボタン
        Report = 1  '詳細設定の選択されたボタンの下段(帳票)ボタン
        CSV = 2      'CSV出力
    End Enum

#End Region


#Region "●関数 その他■封筒名取得処理"
    ''' <summary>
    ''' Chooses the envelope name in a fixed order. First comes the front full name, if it is
    ''' non-empty and the front pattern uses both d_sei and d_mei. Next comes front sFree5, if it is
    ''' non-empty and the pattern uses d_j5. When lPrintSide is 1 it then tries the back name under
    ''' the same rule against the back pattern, and finally back sFree5 with no pattern check. If
    ''' every test fails, whatever was read last is returned, so the result can be an empty string.
    ''' </summary>
    Private Function GetEnvelopName(ByRef dMSDRow As DataRow) As String


        Dim bNameExist As Boolean = False '封筒名が取得できたかどうか
        Dim sReturn As String = ""

        Dim lstDataDEFSortSelect As New List(Of String)  'パターンの項目名リスト
        Dim lstDataDEFSortSelectURA As New List(Of String)  'パターンの項目名リスト

        Dim sPatternFileName As String = ""
        Dim sPatternFileNameURA As String = ""

        Dim lPatternColumn As Long = 0
        Dim lPatternColumnURA As Long = 0

        Dim lstPatternSortSelect As New List(Of String)
        Dim lstPatternSortSelectURA As New List(Of String)

        Dim lPrintSide As Long = 0
        Dim lPatternColumnEnvelop As Long = 0

        ' A blank lPatternID or lPrintSide leaves 0, so pattern 0 is looked up and the back side
        ' is ignored.
        If gf_DataRow_GetData(dMSDRow, "lPatternID") <> "" Then
            lPatternColumn = CType(gf_DataRow_GetData(dMSDRow, "lPatternID"), Long)
        End If
        If gf_DataRow_GetData(dMSDRow, "lPrintSide") <> "" Then
            lPrintSide = CType(gf_DataRow_GetData(dMSDRow, "lPrintSide"), Long)
        End If

        ' The pattern text is read with the configured character code, then reduced to the list of
        ' data columns the pattern uses; the checks below test names against that list.
        sPatternFileName = gf_Pattern_FileGet_FromPatternID(lPatternColumn, 0, dMSDRow, _cPatternData, Nothing, False, 0)
        gf_TextFile_Open(sPatternFileName, lstDataDEFSortSelect, gf_Config_Get(ConfigKeys.CharCode))                    'パターンテキストオープン
        lstPatternSortSelect = gf_Lof_UseColumnGet(lstDataDEFSortSelect)                                                      'Lof形式（「###」「***」対応)でSortSelectを取得


        ' The back pattern is loaded only for lPrintSide 1 with a non-blank ura_lPatternID;
        ' otherwise its column list stays empty, the back-name test can never pass, and the result
        ' falls through to back sFree5.
        If lPrintSide = 1 Then
            If gf_DataRow_GetData(dMSDRow, "ura_lPatternID") <> "" Then
                lPatternColumnURA = CType(gf_DataRow_GetData(dMSDRow, "ura_lPatternID"), Long)

                sPatternFileNameURA = gf_Pattern_FileGet_FromPatternID(lPatternColumnURA, 1, dMSDRow, _cPatternData, Nothing, False, 0)
                gf_TextFile_Open(sPatternFileNameURA, lstDataDEFSortSelectURA, gf_Config_Get(ConfigKeys.CharCode))          'パターンテキストオープン
                lstPatternSortSelectURA = gf_Lof_UseColumnGet(lstDataDEFSortSelectURA)                                            'Lof形式（「###」「***」対応)でSortSelectを取得
            End If
        End If

        '■封筒表面のデータ名を取得


        '1.	氏名   null,null
        '2.	会社名 null,null
        'a.	空のデータ項目を取得した場合、フリー5を印字対象とする（1に戻る）
        '3.	フリー5

        '①氏名
        sReturn = gf_DataRow_GetData(dMSDRow, "sNameSei") & gf_DataRow_GetData(dMSDRow, "sNameMei")
        sReturn = sReturn.Trim

        ' Both surname and given-name columns must be in the pattern; a pattern with only d_sei
        ' rejects even a filled-in name.
        If sReturn.Length <> 0 And (lstPatternSortSelect.Contains("d_sei") And lstPatternSortSelect.Contains("d_mei")) Then
            bNameExist = True
        End If

        ' sReturn is overwritten here even when the company test then fails, so with lPrintSide
        ' not 1 the trimmed sFree5 is returned regardless of the pattern.
        If bNameExist = False Then
            '②会社名
            sReturn = gf_DataRow_GetData(dMSDRow, "sFree5")
            sReturn = sReturn.Trim

            If sReturn.Length <> 0 And lstPatternSortSelect.Contains("d_j5") Then
                'ソート項目に会社名が含まれていれば
                bNameExist = True
            End If
        End If

        If lPrintSide = 1 Then

            If bNameExist = False Then

                '氏名
                sReturn = gf_DataRow_GetData(dMSDRow, "ura_sNameSei") & gf_DataRow_GetData(dMSDRow, "ura_sNameMei")
                sReturn = sReturn.Trim

                If sReturn.Length <> 0 And (lstPatternSortSelectURA.Contains("d_sei") And lstPatternSortSelectURA.Contains("d_mei")) Then

                    bNameExist = True
                End If

            End If

            ' Last fallback: back sFree5 is taken without checking the back pattern, so it is
            ' returned even if it is empty.
            If bNameExist = False Then
                '会社名
                sReturn = gf_DataRow_GetData(dMSDRow, "ura_sFree5")
                sReturn = sReturn.Trim
            End If

        End If

        Return sReturn
    End Function

#End Region

#Region "●関数 その他■PDF出力処理(封筒ラベル用関数)"
    ''' <summary>
    ''' Prints a list of PDFs with per-file counts. An empty list returns False at once.
    ''' bNotPrintDialog hands everything to the no-dialog Acrobat routine. Otherwise printing
    ''' happens only when chkPDFPrint is checked: the files are combined into one, copied to the
    ''' export folder, and printed with retries. An unchecked box, or a missing combined file,
    ''' returns True without printing.
    ''' </summary>
    Private Function lf_PDFPrint_Envelop(ByRef lstPDF As List(Of String), _
                                ByRef lstPDFPrintNum As List(Of Integer), _
                         Optional ByVal bNotPrintDialog As Boolean = False) As Boolean

        Dim bReturn As Boolean = True

        ' Exit Function returns the function's own default value, which is False, not bReturn.
        If lstPDF.Count = 0 Then
            bReturn = False
            Exit Function
        End If

        ' This path ignores chkPDFPrint and passes an empty tLEPrint list, blank strings and False
        ' flags.
        If bNotPrintDialog = True Then

            'PDF印刷   Adobe Acrobat Proを使用
            Dim lstPDFPrint As New List(Of frmOutput.tLEPrint)

            bReturn = PDFPrint_AcrobatWithNoDialog(lstPDF, _
                                                   lstPDFPrintNum, _
                                                   False, _
                                                   False, _
                                                   "", _
                                                   lstPDFPrint, _
                                                   "")

        Else

            If chkPDFPrint.Checked = True Then

                '連結対象PDFがある場合

                'PDF一連結ファイル名のパスを作成
                Dim sFileNameSR As String = ""
                sFileNameSR = gf_FileFolder_Get("work\", False) & "combine\"
                ' The combined file takes the first PDF's name; for example, "...\a.pdf" first
                ' gives work\combine\a.pdf, so a later run with the same first name reuses that
                ' path.
                sFileNameSR = sFileNameSR & System.IO.Path.GetFileName(lstPDF(0))

                If System.IO.Directory.Exists(gf_FileFolder_Get("work\", False) & "combine\") = False Then
                    gf_Folder_Create(gf_FileFolder_Get("work\", False) & "combine\")
                End If

                'PDF連結
                PDFCombine(sFileNameSR, lstPDF, lstPDFPrintNum, False)

                'PDF印刷
                '送信用フォルダが設定されている場合はファイルをコピーする
                PDFCopyExportFolder(lstPDF)

                ' The print step runs only if combining actually produced the file.
                If File.Exists(sFileNameSR) = True Then

                    '印刷失敗のリトライ情報を取得
                    Dim iCount As Integer = 5            'リトライ回数、デフォルト値は５回
                    Dim iWaitTime As Integer = 1         'スリープタイム、デフォルト値は1秒
                    Dim sPrintFail_Retry As String = ""

                    ' A configured count of 0 is raised to 1, so at least one attempt is made; the
                    ' value is converted implicitly, so non-numeric text throws.
                    If gf_Config_Get(ConfigKeys.PrintFail_RetryCount) <> "" Then
                        iCount = gf_Config_Get(ConfigKeys.PrintFail_RetryCount)
                        If iCount = 0 Then iCount = 1
                    End If

                    If gf_Config_Get(ConfigKeys.PrintFail_SleepTime) <> "" Then
                        iWaitTime = gf_Config_Get(ConfigKeys.PrintFail_SleepTime)
                        If iWaitTime = 0 Then iWaitTime = 1
                    End If

                    Dim sAcrobatReader As String = gf_Config_Get(ConfigKeys.AcrobatReaderPrint)
                    Dim bPrtResult As Boolean

                    ' Each failed attempt sleeps before the next, the last one included. With the
                    ' defaults of 5 tries and 1 second, five failures spend five seconds waiting.
                    For i As Integer = 1 To iCount
                        If sAcrobatReader = "1" Then
                            bPrtResult = PDFPrint_AcrobatReader(sFileNameSR, sPrintFail_Retry)
                        Else
                            bPrtResult = PDFPrint_Acrobat(sFileNameSR, False, False, sPrintFail_Retry)
                        End If
                        ' The print calls report failure text through sPrintFail_Retry; clearing
                        ' it on success means only a run that never succeeded reaches the message
                        ' below.
                        If bPrtResult = True Then
                            sPrintFail_Retry = ""
                            Exit For
                        End If

                        System.Threading.Thread.Sleep(iWaitTime * 1000)
                    Next

                    ' An error shows only when failure text survives the loop, and then False is
                    ' returned.
                    If sPrintFail_Retry <> "" Then
                        '印刷異常があった場合、ユーザーへ通知
                        ShowMessage("E", My.Resources.Msg_E_Message, sPrintFail_Retry)
                        bReturn = False
                    End If
                End If

            End If
        End If

        Return bReturn

    End Function
#End Region

#Region "ラベル印刷 関連"
    ''' <summary>
    ''' Opens the default-printer settings form modally; Using disposes it when it closes.
    ''' </summary>
    Private Sub btnSetDefaultPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetDefaultPrinter.Click


        Using oFrm As New frmSetDefaultPrinter
            oFrm.ShowDialog()
        End Using


    End Sub

    ''' <summary>
    ''' 自動印字確認 関数
    ''' </summary>
    ''' <param name="sPrinterColumn">印字確認対象のキー</param>
    ''' <param name="bChangeDefaultPrinter">プリンタを切り替えしたかどうか</param>
    ''' <param name="sDefaultPrinterName">既定のプリンター名</param>
    ''' <param name="bCancel">キャンセルが押されたなら</param>
    ''' <returns></returns>
    ''' <remarks>戻り値によって確認ダイアログを出してもよい</remarks>
    Private Function AutoPrintCheck(ByVal sPrinterColumn As String,
                                     ByRef bChangeDefaultPrinter As Boolean,
                                     ByRef sDefaultPrinterName As String,
                                     ByRef sSelPrinter As String,
                                     ByRef bCancel As Boolean) As Boolean

        ' Runs in three stages. First, an automatically configured printer is looked up and
        ' checked against the installed printers. Second, in dialog mode the user picks a printer
        ' when none was found. Third, the default printer is switched to the chosen one. Without
        ' dialog mode, the result is True only when a configured printer exists and is installed.
        Dim bReturn As Boolean = False

        ' Every ByRef output is reset first, so the caller never sees values left from an earlier
        ' call.
        sSelPrinter = ""

        sDefaultPrinterName = ""
        bChangeDefaultPrinter = False
        bReturn = False
        bCancel = False

        '自動印字確認
        'プリンタ設定ファイルから種別ごとのプリンタを取得し、プリンタの存在チェック
        If gf_Config_Get(ConfigKeys.SetAutoPrinter) = "1" Then
            ' The relative file name is resolved against the current working directory; the key
            ' sPrinterColumn is read from its Setting section.
            If File.Exists("DefaultPrinter.xml") = True Then
                Dim dXmlData As Dictionary(Of String, String) = clsXML.ReadXML("DefaultPrinter.xml", "Setting", "", "")
                If dXmlData.Count <> 0 Then
                    If dXmlData.ContainsKey(sPrinterColumn) Then
                        sSelPrinter = dXmlData(sPrinterColumn)
                        If sSelPrinter <> "" Then
                            Dim lstPrinter As New List(Of String)
                            Dim bPrinterCheck As Boolean = False
                            lstPrinter = GetAllPrinter()

                            For pcnt As Integer = 0 To lstPrinter.Count - 1
                                If lstPrinter(pcnt) = sSelPrinter Then
                                    bReturn = True
                                    bPrinterCheck = True
                                    Exit For
                                End If
                            Next

                            ' A configured printer that is not installed is cleared, so dialog
                            ' mode below asks the user instead.
                            If bPrinterCheck = False Then
                                sSelPrinter = ""
                            End If
                        End If
                    End If
                End If
            End If
        End If

        'プリンタ選択
        If gf_Config_Get(ConfigKeys.WithNoAcrobatPrintDialog) = "1" Then
            'UseAcrobatPrintDialog = 1の時動作
            '印刷ダイアログ表示   印刷ダイアログ表示しない = 1 は無関係
            'プリンタ設定ファイル取得 プリンタ選択が行われてない場合、プリンタ選択画面を表示
            '設定が行われている場合、プリンタ選択を行わず処理を継続する
            '帳票が印刷されない場合、下記メッセージを表示 (帳票印刷が中止されました。)

            If sSelPrinter = "" Then
                ' The selection form is shown only when no valid configured printer exists; its
                ' result is read before the form is closed and disposed.
                Dim oFrm As New frmSelectPrinter
                oFrm.ShowDialog()
                sSelPrinter = oFrm.GetSelectPrinter
                oFrm.Close()
                oFrm.Dispose()
            End If

            ' An empty selection counts as a cancel; bCancel lets the caller tell a user cancel
            ' from a failed printer switch.
            If sSelPrinter = "" Then
                ShowMessage("I", My.Resources.Msg_I_Print_Cancel, "")
                bReturn = False
                bCancel = True
            Else
                bReturn = True
            End If

        End If

        '既定プリンタの名前を取得するための
        If bReturn Then
            ' A new PrintDocument starts on the system default printer, so this captures the
            ' current default before any switch.
            Dim doc As New Printing.PrintDocument()
            sDefaultPrinterName = doc.PrinterSettings.PrinterName

            If sSelPrinter <> "" Then
                ' The switch happens only when the names differ. bChangeDefaultPrinter is set
                ' before the switch is tried, so it stays True even when the switch fails and
                ' False is returned.
                If sDefaultPrinterName <> sSelPrinter Then

                    bChangeDefaultPrinter = True
                    If gf_SetDefaultPrinter(sSelPrinter) = False Then
                        ShowMessage("E", My.Resources.Msg_E_Print_DefaultPrinterChangeFail, "")
                        bReturn = False
                    End If
                End If
            End If

        End If

        Return bReturn

    End Function

    ''' <summary>
    ''' Runs the envelope button's handler and then the print button's handler, in that order, with
    ''' the same arguments.
    ''' </summary>
    Private Sub AecButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        btnPBSEnvelop_Click(sender, e)
        btnPrint_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Refills the combo box with every installed printer. The exact type-name check means a
    ''' subclass of AecComboBox is skipped.
    ''' </summary>
    Private Sub SetCombAllPrinter(ByRef oCmb As AsysExtendControl.AecComboBox)
        If IsNothing(oCmb) Then
            Exit Sub
        End If
        If oCmb.GetType.Name <> "AecComboBox" Then
            Exit Sub
        End If

        Dim lstPrinter As New List(Of String)
        lstPrinter = GetAllPrinter()

        oCmb.Items.Clear()
        For pcnt As Integer = 0 To lstPrinter.Count - 1
            oCmb.Items.Add(lstPrinter(pcnt))
        Next

    End Sub
    Private Sub Label_Click(sender As Object, e As EventArgs) Handles _
        lblLabelStartPosition01.Click,
        lblLabelStartPosition02.Click,
        lblLabelStartPosition03.Click,
        lblLabelStartPosition04.Click,
        lblLabelStartPosition05.Click,
        lblLabelStartPosition06.Click,
        lblLabelStartPosition07.Click,
        lblLabelStartPosition08.Click,
        lblLabelStartPosition09.Click,
        lblLabelStartPosition10.Click,
        lblLabelStartPosition11.Click,
        lblLabelStartPosition12.Click,
        lblLabelStartPosition13.Click,
        lblLabelStartPosition14.Click,
        lblLabelStartPosition15.Click,
        lblLabelStartPosition16.Click,
        lblLabelStartPosition17.Click,
        lblLabelStartPosition18.Click,
        lblLabelStartPosition19.Click,
        lblLabelStartPosition20.Click,
        lblLabelStartPosition21.Click

        Dim sNumber As String = ""

        ' In both special label modes the label's own Text holds the position number, because
        ' those layouts skip some labels. In the default mode the number comes from the name
        ' suffix, for example "lblLabelStartPosition07" becomes 7. The full-width Text ("３") is
        ' narrowed before the conversion; other non-numeric text makes it throw.
        If gf_Config_Get(ConfigKeys.MYPlus_LabelPrint) = "1" Then
            sNumber = CType(sender, AsysExtendControl.AecLabel).Text
        ElseIf gf_Config_Get(ConfigKeys.Galnofen_LabelPrint) = "1" Then
            sNumber = CType(sender, AsysExtendControl.AecLabel).Text
        Else
            sNumber = CType(sender, AsysExtendControl.AecLabel).Name
            sNumber = sNumber.Replace("lblLabelStartPosition", "")
        End If

        ' Full-width digits are narrowed before conversion; for example, "07" from a name gives 7,
        ' and "１２" from a label's text gives 12.
        Label_StartPositionSelect(CType(StrConv(sNumber, VbStrConv.Narrow), Integer))

    End Sub

    ''' <summary>
    ''' Highlights the label for start position iStart. It first resets all 21 labels to white, so
    ''' only one is ever yellow. The shown number is written back full-width, even for values that
    ''' no label matches.
    ''' </summary>
    Private Sub Label_StartPositionSelect(ByVal iStart As Integer)
        '開始位置設定の表示色を設定します

        Dim clrNoSelect As Color = Color.White
        Dim clrSelect As Color = Color.Yellow
        Dim sFullSize As String = ""

        lblLabelStartPosition01.BackColor = clrNoSelect
        lblLabelStartPosition02.BackColor = clrNoSelect
        lblLabelStartPosition03.BackColor = clrNoSelect
        lblLabelStartPosition04.BackColor = clrNoSelect
        lblLabelStartPosition05.BackColor = clrNoSelect
        lblLabelStartPosition06.BackColor = clrNoSelect
        lblLabelStartPosition07.BackColor = clrNoSelect
        lblLabelStartPosition08.BackColor = clrNoSelect
        lblLabelStartPosition09.BackColor = clrNoSelect
        lblLabelStartPosition10.BackColor = clrNoSelect
        lblLabelStartPosition11.BackColor = clrNoSelect
        lblLabelStartPosition12.BackColor = clrNoSelect
        lblLabelStartPosition13.BackColor = clrNoSelect
        lblLabelStartPosition14.BackColor = clrNoSelect
        lblLabelStartPosition15.BackColor = clrNoSelect
        lblLabelStartPosition16.BackColor = clrNoSelect
        lblLabelStartPosition17.BackColor = clrNoSelect
        lblLabelStartPosition18.BackColor = clrNoSelect
        lblLabelStartPosition19.BackColor = clrNoSelect
        lblLabelStartPosition20.BackColor = clrNoSelect
        lblLabelStartPosition21.BackColor = clrNoSelect

        ' MYPlus is tested before Galnofen, matching Label_Click, so if both flags are "1" the
        ' MYPlus layout wins.
        If gf_Config_Get(ConfigKeys.MYPlus_LabelPrint) = "1" Then
            ' Positions 1 to 12 skip every third label, so position n maps to label n + (n - 1) \
            ' 2. For example, 3 maps to label 04 and 12 maps to label 17. Values outside 1 to 12
            ' highlight nothing.
            Select Case iStart
                Case 1
                    lblLabelStartPosition01.BackColor = clrSelect
                Case 2
                    lblLabelStartPosition02.BackColor = clrSelect
                Case 3
                    lblLabelStartPosition04.BackColor = clrSelect
                Case 4
                    lblLabelStartPosition05.BackColor = clrSelect
                Case 5
                    lblLabelStartPosition07.BackColor = clrSelect
                Case 6
                    lblLabelStartPosition08.BackColor = clrSelect
                Case 7
                    lblLabelStartPosition10.BackColor = clrSelect
                Case 8
                    lblLabelStartPosition11.BackColor = clrSelect
                Case 9
                    lblLabelStartPosition13.BackColor = clrSelect
                Case 10
                    lblLabelStartPosition14.BackColor = clrSelect
                Case 11
                    lblLabelStartPosition16.BackColor = clrSelect
                Case 12
                    lblLabelStartPosition17.BackColor = clrSelect
            End Select
        ElseIf gf_Config_Get(ConfigKeys.Galnofen_LabelPrint) = "1" Then
            ' The same skipping layout extended to 14 positions, so 13 maps to label 19 and 14
            ' maps to label 20.
            Select Case iStart
                Case 1
                    lblLabelStartPosition01.BackColor = clrSelect
                Case 2
                    lblLabelStartPosition02.BackColor = clrSelect
                Case 3
                    lblLabelStartPosition04.BackColor = clrSelect
                Case 4
                    lblLabelStartPosition05.BackColor = clrSelect
                Case 5
                    lblLabelStartPosition07.BackColor = clrSelect
                Case 6
                    lblLabelStartPosition08.BackColor = clrSelect
                Case 7
                    lblLabelStartPosition10.BackColor = clrSelect
                Case 8
                    lblLabelStartPosition11.BackColor = clrSelect
                Case 9
                    lblLabelStartPosition13.BackColor = clrSelect
                Case 10
                    lblLabelStartPosition14.BackColor = clrSelect
                Case 11
                    lblLabelStartPosition16.BackColor = clrSelect
                Case 12
                    lblLabelStartPosition17.BackColor = clrSelect
                Case 13
                    lblLabelStartPosition19.BackColor = clrSelect
                Case 14
                    lblLabelStartPosition20.BackColor = clrSelect
            End Select
        Else
            ' Default layout: position n is label n for 1 to 21; any other value leaves every
            ' label white.
            Select Case iStart
                Case 1
                    lblLabelStartPosition01.BackColor = clrSelect
                Case 2
                    lblLabelStartPosition02.BackColor = clrSelect
                Case 3
                    lblLabelStartPosition03.BackColor = clrSelect
                Case 4
                    lblLabelStartPosition04.BackColor = clrSelect
                Case 5
                    lblLabelStartPosition05.BackColor = clrSelect
                Case 6
                    lblLabelStartPosition06.BackColor = clrSelect
                Case 7
                    lblLabelStartPosition07.BackColor = clrSelect
                Case 8
                    lblLabelStartPosition08.BackColor = clrSelect
                Case 9
                    lblLabelStartPosition09.BackColor = clrSelect
                Case 10
                    lblLabelStartPosition10.BackColor = clrSelect
                Case 11
                    lblLabelStartPosition11.BackColor = clrSelect
                Case 12
                    lblLabelStartPosition12.BackColor = clrSelect
                Case 13
                    lblLabelStartPosition13.BackColor = clrSelect
                Case 14
                    lblLabelStartPosition14.BackColor = clrSelect
                Case 15
                    lblLabelStartPosition15.BackColor = clrSelect
                Case 16
                    lblLabelStartPosition16.BackColor = clrSelect
                Case 17
                    lblLabelStartPosition17.BackColor = clrSelect
                Case 18
                    lblLabelStartPosition18.BackColor = clrSelect
                Case 19
                    lblLabelStartPosition19.BackColor = clrSelect
                Case 20
                    lblLabelStartPosition20.BackColor = clrSelect
                Case 21
                    lblLabelStartPosition21.BackColor = clrSelect
            End Select

        End If

        ' The number is shown full-width; for example, 12 becomes "１２".
        sFullSize = StrConv(iStart.ToString, VbStrConv.Wide, 0)

        lblStartPosition.Text = sFullSize

    End Sub
#End Region

#Region "●処理 ボタン処理 ●べんりねっと帳票出力ボタン"
    ''' <summary>
    ''' Builds the delivery and receipt Excel reports from _cPrintData, and refuses to run unless at
    ''' least one of the two boxes is checked. The rows are re-sorted unless re-sorting is turned
    ''' off. Page counts are worked out once and shared by both reports. The entered date, title and
    ''' person in charge are saved whatever the outcome, and then one success or failure message is
    ''' shown.
    ''' </summary>
    Private Sub btnQuavelinPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBenrinetPrint.Click

        clsLog.info("START")
        clsLog.info("Me.chkNohin.Checked=" & chkNohin.Checked)
        clsLog.info("Me.chkJyuryo.Checked=" & chkJyuryo.Checked)

        If chkNohin.Checked = False And chkJyuryo.Checked = False Then
            ShowMessage("E", My.Resources.Msg_E_ReportCheck_Fail, "")
        Else

            '任意の帳票情報
            Dim dParam As New Dictionary(Of String, String)
            Dim lstDate As New List(Of String)
            Dim bReturn As Boolean

            ' The dictionary keys are configured names; if two settings return the same name,
            ' Dictionary.Add throws.
            dParam.Add(gf_Config_Get(ConfigKeys.Report_Date), txtNohinDate.Text)
            dParam.Add(gf_Config_Get(ConfigKeys.Report_Title), txtNohinTitle.Text)
            dParam.Add(gf_Config_Get(ConfigKeys.Report_Tanto), txtNohinTanto.Text)

            Me.Cursor = Cursors.WaitCursor
            '並び替え
            clsLog.info("ConfigKeys.Report_NotReSort=" & gf_Config_Get(ConfigKeys.Report_NotReSort))
            If gf_Config_Get(ConfigKeys.Report_NotReSort) = "1" Then
                'しない
            Else
                ' Builds the sort string from the page-break column, any extra sort columns, and a
                ' final lMoskmID descending. For example, "sZip" plus "sName" gives
                ' "sZip,sName,lMoskmID desc", and two blank settings give just "lMoskmID desc".
                Dim sRepageColumn As String = gf_Config_Get(ConfigKeys.Report_RePageColumn)
                '追加ソート文字列があれば
                If gf_Config_Get(ConfigKeys.Report_RePageColumnAddSort) <> "" Then
                    If sRepageColumn <> "" Then sRepageColumn = sRepageColumn & ","
                    sRepageColumn = sRepageColumn & gf_Config_Get(ConfigKeys.Report_RePageColumnAddSort)
                End If

                If sRepageColumn <> "" Then sRepageColumn = sRepageColumn & ","
                '最後に　ID降順入れておく
                sRepageColumn = sRepageColumn & "lMoskmID desc"
                ' Sorting comes before page counting, so the page counts match the order the
                ' reports will use.
                gs_Table_ReSort(_cPrintData, _GenkoListSort, sRepageColumn)
            End If

            'ページ数カウント
            lstDate = gf_Report_QuavelinNohinJuryoCountPage(_cPrintData)

            ' lstDate comes from the sorted table once and is passed to both reports.
            If chkNohin.Checked = True Then
                clsLog.info("べんりねっと帳票出力　START")
                bReturn = gf_Report_QuavelinNohinJuryoMake(gf_FileFolder_Get("納品書quavelin.xlsx", False), _cPrintData, dParam, lstDate)
                clsLog.info("べんりねっと帳票出力　E N D 　結果：" & bReturn)
            End If


            ' When both boxes are checked, bReturn combines both results, and the message reflects
            ' success only when both reports succeed.
            If chkJyuryo.Checked = True Then
                ' If only the receipt is checked, bReturn still holds its initial False, and "Not
                ' chkNohin.Checked" keeps that from failing the result.
                clsLog.info("べんりねっと帳票出力　START")
                bReturn = gf_Report_QuavelinNohinJuryoMake(gf_FileFolder_Get("受領書quavelin.xlsx", False), _cPrintData, dParam, lstDate) And (bReturn Or Not chkNohin.Checked)
                clsLog.info("べんりねっと帳票出力　E N D 　結果：" & bReturn)
            End If

            '任意の帳票の表示内容を保持する
            SaveDisplayValueToXML()
            clsLog.info("SaveDisplayValueToXML完了")

            Me.Cursor = Cursors.Default

            clsLog.info("bReturn=" & bReturn)
            '結果通知
            If bReturn = True Then
                ShowMessage("I", My.Resources.Msg_I_Report_Success, "")
            Else
                ShowMessage("E", My.Resources.Msg_E_Report_Fail, "")
            End If

            clsLog.info("E N D")
        End If

    End Sub



#End Region

End Class
