' Handles the output screen's CSV and report actions, plus helpers that copy PDFs to an export
' folder and assemble PDF pages. Choosing an entry in lstOutput shows the matching panel and
' buttons. The CSV button then exports either the loaded print data (_cPrintData) or a detail
' table queried with filters built from the screen. The report button first checks that Excel can
' be started, then sends delivery-note, receipt, detail, label or order-sheet output to its
' routine. Delivery-note and receipt reports share _cPrintData, re-sort it in place and count
' pages before filling Excel templates. Screen values go to Output.xml after a CSV export and
' before delivery-note reports, and SetDisplayValueFromXML reads them back.
Imports BizCardPro.frwCommon
Imports System.IO
Imports BizCardPro.mdList

Partial Public Class frmOutput
    Inherits ZendaroExtendControl.AefBase

    '------------------------------------------------------------------------------
    '機能：送信元ファイルと送信先ファイル名を指定し、送信先のファイルを作成する
    '
    '引数： lstPDF       (I/ )PDFファイルの一覧
    '戻値：
    '作成：
    '更新：
    '------------------------------------------------------------------------------
    Private Sub PDFCopyExportFolder(ByRef lstPDF As List(Of String))
        Dim strKey As String
        Dim strPDFPath As String
        Dim fileInfo As FileInfo

        ' An unset or missing export folder ends the method quietly, with nothing copied and no
        ' message.
        Dim strExportFolder As String = gf_Config_Get(ConfigKeys.PDFOutputFolder)
        If strExportFolder = "" Then Return
        If Directory.Exists(strExportFolder) = False Then Return

        ' Each path in lstPDF is handled alone; the list itself is not changed, even though it is
        ' passed ByRef.
        For i As Integer = 0 To lstPDF.Count - 1
            strPDFPath = lstPDF(i)
            ' FileInfo.Length throws FileNotFoundException when the path does not exist, so every
            ' entry must name an existing file.
            fileInfo = New FileInfo(strPDFPath)
            ' Zero-byte PDFs are skipped rather than copied.
            If fileInfo.Length = 0 Then Continue For

            ' The target keeps only the source's base name and always gets a lower-case ".pdf".
            ' For example, "D:\tmp\card01.PDF" becomes "card01.pdf" in the export folder, so two
            ' sources with the same base name map to the same target path.
            strKey = Path.GetFileNameWithoutExtension(strPDFPath)
            strKey = gf_Path_EndsWith(strExportFolder, "\") & strKey & ".pdf"
            gf_File_Copy(strPDFPath, strKey, True)
        Next

    End Sub
    '------------------------------------------------------------------------------
    '機能：PDFのページを追加する
    '
    '引数： reader       (I/ )PDFのデータ 
    '      ： writer      (I/O)出力PDFのデータ 
    '      ： iPrintNum   (I/ )表裏両面合わせて、前回までに印刷した回数 
    '      ： bKatamenRyomenKonzai (I/ )片面両面混在指定
    '      ： bSurimenPrint (I/ )摺面が下が上印刷かのフラグ
    '戻値：
    '作成：
    '更新：
    '------------------------------------------------------------------------------
#Disable Warning BC42301
    ''' <summary>
    ''' PDFのページを追加する
    ''' </summary>
    ''' <param name="reader">(I/ )PDFのデータ </param>
    ''' <param name="writer">(I/O)出力PDFのデータ</param>
    ''' <param name="iPrintNum">(I/ )表裏両面合わせて、前回までに印刷した回数</param>
    ''' <param name="bKatamenRyomenKonzai">(I/ )片面両面混在指定</param>
    ''' <param name="bSurimenPrint">(I/ )摺面が下が上印刷かのフラグ</param>
    Private Sub PDFAdd(ByRef reader As iTextSharp.text.pdf.PdfReader,
                       ByRef writer As iTextSharp.text.pdf.PdfCopy,
                       ByVal iPrintNum As Integer, ByVal bKatamenRyomenKonzai As Boolean, ByVal bSurimenPrint As Boolean)

        ' Blank pages are interleaved only for a one-page source in mixed single/double-sided
        ' mode, and only when bSurimenPrint is False.
        Dim bAddEmptyPage As Boolean = False
        Dim readerE As iTextSharp.text.pdf.PdfReader = Nothing

        ' When the condition holds but bSurimenPrint is True, the blank file is still built and
        ' deleted afterwards but never inserted.
        If bKatamenRyomenKonzai And
           reader.NumberOfPages = 1 Then
            'http://www.ozeki.hu/p_2901-how-to-create-pdf-page-without-text-or-image.html
            If bSurimenPrint = False Then
                bAddEmptyPage = True
            End If
            Dim sEmpFile As String
            Dim sSize As iTextSharp.text.Rectangle
            sEmpFile = gf_FileFolder_Get("work\", False) & "emptyPage.pdf"
            ' The blank page takes the first page's size with rotation applied, so a landscape
            ' card gets a landscape blank.
            sSize = reader.GetPageSizeWithRotation(1)
            MakeEmptyPage(sSize, sEmpFile)
            readerE = New iTextSharp.text.pdf.PdfReader(sEmpFile)
        End If

        ' Worked example: a one-page reader with iPrintNum = 3, mixed mode and bSurimenPrint False
        ' adds six pages: P, B, P, B, P, B. With iPrintNum at 0 or below, nothing is added.
        For iCnt As Integer = 1 To iPrintNum
            For i As Integer = 1 To reader.NumberOfPages
                ' Every copy re-imports the page from the reader and appends it to the caller's
                ' writer, so the output grows by pages × iPrintNum (doubled when blanks are
                ' added).
                Dim page As iTextSharp.text.pdf.PdfImportedPage = writer.GetImportedPage(reader, i)
                writer.AddPage(page)
                If bAddEmptyPage Then
                    page = writer.GetImportedPage(readerE, 1)
                    writer.AddPage(page)
                End If
            Next
        Next

        ' readerE is only set when the blank file was built, so this cleanup runs exactly in that
        ' case. The reader is closed before the work file, found by the same rebuilt path, is
        ' deleted.
        If readerE IsNot Nothing Then
            readerE.Close()
            File.Delete(gf_FileFolder_Get("work\", False) & "emptyPage.pdf")
        End If

    End Sub
#Enable Warning BC42301
    '------------------------------------------------------------------------------
    '機能：空のページを作成する
    '
    '引数： PDFのサイズ
    '      ： 出力先のファイル名
    '戻値：
    '作成：
    '更新：
    '------------------------------------------------------------------------------
    Private Sub MakeEmptyPage(ByVal iSize As iTextSharp.text.Rectangle, ByVal sEmpFile As String)

        'ドキュメントの作成
        Using doc As New iTextSharp.text.Document(iSize)
            'メモリストリームにPDFを作成する
            Using ms As New MemoryStream()
                'PDFライターの作成
                Using writer As iTextSharp.text.pdf.PdfWriter = iTextSharp.text.pdf.PdfWriter.GetInstance(doc, ms)
                    'ドキュメントを開く
                    doc.Open()

                    '1ページ目を編集する
                    Dim cb As iTextSharp.text.pdf.PdfContentByte = writer.DirectContent
                    ' Opening a text block and showing an empty string gives the page a content
                    ' stream but draws nothing visible.
                    cb.BeginText()
                    ' The font comes from a fixed fonts path (Debian fonts-ipafont-gothic) and is not
                    ' embedded. That file must exist on the machine even though no glyph is drawn.
                    Dim bf As iTextSharp.text.pdf.BaseFont = iTextSharp.text.pdf.BaseFont.CreateFont("/usr/share/fonts/opentype/ipafont-gothic/ipag.ttf", iTextSharp.text.pdf.BaseFont.IDENTITY_H, iTextSharp.text.pdf.BaseFont.NOT_EMBEDDED)
                    ' Size 9 and position (100, 200) have no visible effect because the string is
                    ' empty.
                    cb.SetFontAndSize(bf, 9)
                    cb.ShowTextAligned(iTextSharp.text.pdf.PdfContentByte.ALIGN_LEFT, "", 100, 200, 0)
                    cb.EndText()
                    'PDFを閉じる
                    doc.Close()

                    'ファイルに保存する
                    Using bw As New BinaryWriter(File.Create(sEmpFile))
                        ' doc.Close() above must come first, because the PDF bytes are only
                        ' complete once the document is closed. MemoryStream.ToArray still returns
                        ' the bytes even after the stream has been closed. File.Create replaces
                        ' any existing file at sEmpFile.
                        bw.Write(ms.ToArray())
                    End Using
                End Using
            End Using
        End Using

    End Sub
    '------------------------------------------------------------------------------
    '機能：CSV出力・CSVレイアウト印刷を行う
    '
    '戻値：
    '作成：
    '更新：
    '------------------------------------------------------------------------------
    Private Sub btnOutputCSV_Click(sender As Object, e As EventArgs) Handles btnOutputCSV.Click
        ' If neither delimiter button is checked, the delimiter stays "" for the plain CSV branch.
        Dim sDelimiter As String = ""
        Dim iCSVType As Integer
        Dim bReturn As Boolean

        ' The branch is chosen by comparing the list's text with resource strings. A name that
        ' matches neither leaves bReturn False, so no success message appears, but the screen
        ' values are still saved below.
        Dim strOutputName As String = lstOutput.Text
        If strOutputName = My.Resources.Column_Output_CSV Then

            If rbCSVSepTab.Checked = True Then
                sDelimiter = vbTab
            ElseIf rbCSVSepComma.Checked = True Then
                sDelimiter = ","
            End If

            ' Layout codes passed to CSVExport: BCP = 3, Web = 2 (6 when the CSVWeb1Row config is
            ' "1"), PASPO = 4. If no layout button is checked, iCSVType stays 0.
            If rbCSVBCP.Checked = True Then
                iCSVType = 3
            ElseIf rbCSVWeb.Checked = True Then
                iCSVType = 2
                'Web発注_1行に全角スペースで結合する場合_20220607_No70-2
                If gf_Config_Get(ConfigKeys.CSVWeb1Row) = "1" Then
                    iCSVType = 6
                End If
            ElseIf rbCSVPASPO.Checked = True Then
                iCSVType = 4
                '外部取込CSVレイアウトのソートはKey順で行う
                gs_Table_ReSort(_cPrintData, "", "")
            End If

            clsLog.info("区切り文字：" & sDelimiter)
            clsLog.info("CSV出力種別：" & iCSVType)
            Me.Cursor = Cursors.WaitCursor
            bReturn = CSVExport(_cPrintData, iCSVType, sDelimiter, True, False, "")
            Me.Cursor = Cursors.Default

        ElseIf strOutputName = My.Resources.Column_Output_Meisai Then

            Dim strSelectWhere As String
            Dim strSelectSort As String
            ' The detail export does not use _cPrintData; it queries its own MEISAI_CSV table with
            ' the screen filters and the fixed C_Meisai_Sort order.
            Dim cMeisai As New clsDataTable("MEISAI_CSV", Nothing)
            sDelimiter = ","
            ' The detail export always uses layout 10 with a comma delimiter, ignoring the CSV
            ' panel's radio buttons.
            iCSVType = 10
            strSelectWhere = lf_Meisai_GetWhere()
            strSelectSort = C_Meisai_Sort
            cMeisai.DBSelect(strSelectWhere, strSelectSort, Nothing, 0, True)
            clsLog.info("区切り文字：" & sDelimiter)
            clsLog.info("CSV出力種別：" & iCSVType)
            Me.Cursor = Cursors.WaitCursor
            bReturn = CSVExport(cMeisai, iCSVType, sDelimiter, False, False, "")
            Me.Cursor = Cursors.Default

        End If

        If bReturn Then
            clsLog.info("CSV出力成功")
            ShowMessage("I", My.Resources.Msg_I_Export_Success, "")
        End If

        ' Runs whatever the branch or result, so the screen state is written to Output.xml after
        ' every click.
        SaveDisplayValueToXML()

    End Sub
    ''' <summary>
    ''' Has no declared return type, so it returns Object holding the WHERE text. Each filter calls
    ''' SearchString_CombineAnd before appending its own condition, which keeps the pieces
    ''' AND-joined in order.
    ''' </summary>
    Private Function lf_Meisai_GetWhere()

        Dim strSelect As String = ""
        Dim strItemName As String

        '基準日At
        strItemName = "dMoskmDate"
        ' A date range is skipped only when both ends are empty; if one end is filled, the empty
        ' text of the other end is passed on as is. The fixed times 00:00:00 and 23:59:59 make the
        ' range cover whole days.
        If txtMoskmDateS.Text = "" And
            txtMoskmDateE.Text = "" Then
        Else
            SearchString_CombineAnd(strSelect)
            SearchString_DateTime(strSelect, txtMoskmDateS.Text, "00:00:00", txtMoskmDateE.Text, "23:59:59", strItemName, False, False)
        End If

        '最終印刷日Txt
        strItemName = "dLastPrintDate"
        If txtLastPrintDateS.Text = "" And
            txtLastPrintDateE.Text = "" Then
        Else
            SearchString_CombineAnd(strSelect)
            SearchString_DateTime(strSelect, txtLastPrintDateS.Text, "00:00:00", txtLastPrintDateE.Text, "23:59:59", strItemName, False, False)
        End If

        '申込会社名Txt
        strItemName = "sMoskmKaisyaNm"
        ' All text filters use "like" on their column. The delivery-destination boxes (txtNohinID
        ' and txtNohinName) filter the sHaisoID and sHaisoName columns.
        If txtMoskmKaisyaNm.Text <> "" Then
            SearchString_CombineAnd(strSelect)
            SearchString_Txt(strSelect, strItemName, "like", txtMoskmKaisyaNm.Text, True, False)
        End If

        '申込者名姓Txt
        strItemName = "sMoskmNameSei"
        If txtMoskmNameSei.Text <> "" Then
            SearchString_CombineAnd(strSelect)
            SearchString_Txt(strSelect, strItemName, "like", txtMoskmNameSei.Text, True, False)
        End If

        '申込者名名Txt
        strItemName = "sMoskmNameMei"
        If txtMoskmNameMei.Text <> "" Then
            SearchString_CombineAnd(strSelect)
            SearchString_Txt(strSelect, strItemName, "like", txtMoskmNameMei.Text, True, False)
        End If

        '請求先IDTxt
        strItemName = "sSeikyuID"
        If txtSeikyuID.Text <> "" Then
            SearchString_CombineAnd(strSelect)
            SearchString_Txt(strSelect, strItemName, "like", txtSeikyuID.Text, True, False)
        End If

        '請求先ID名Txt
        strItemName = "sSeikyuName"
        If txtSeikyuName.Text <> "" Then
            SearchString_CombineAnd(strSelect)
            SearchString_Txt(strSelect, strItemName, "like", txtSeikyuName.Text, True, False)
        End If

        '納品先IDTxt
        strItemName = "sHaisoID"
        If txtNohinID.Text <> "" Then
            SearchString_CombineAnd(strSelect)
            SearchString_Txt(strSelect, strItemName, "like", txtNohinID.Text, True, False)
        End If

        '納品先ID名Txt
        strItemName = "sHaisoName"
        If txtNohinName.Text <> "" Then
            SearchString_CombineAnd(strSelect)
            SearchString_Txt(strSelect, strItemName, "like", txtNohinName.Text, True, False)
        End If

        '発注備考Txt
        strItemName = "sBikoHacchu"
        If txtHacchuBiko.Text <> "" Then
            SearchString_CombineAnd(strSelect)
            SearchString_Txt(strSelect, strItemName, "like", txtHacchuBiko.Text, True, False)
        End If

        '備考Txt
        strItemName = "sBiko"
        If txtBiko.Text <> "" Then
            SearchString_CombineAnd(strSelect)
            SearchString_Txt(strSelect, strItemName, "like", txtBiko.Text, True, False)
        End If

        ' The join is added only when earlier conditions exist, and "lGenkoID <> 0" is always
        ' appended last. With every box empty, the result is just "lGenkoID <> 0".
        If strSelect <> "" Then
            SearchString_CombineAnd(strSelect)
        End If
        strSelect = strSelect & "lGenkoID <> 0"

        Return strSelect

    End Function
    '------------------------------------------------------------------------------
    '機能：入力項目の値をXMLから読み込む
    '
    '戻値：
    '作成：
    '更新：
    '------------------------------------------------------------------------------
    Private Sub SetDisplayValueFromXML()

        ' The relative name "Output.xml" resolves against the process's current directory. When
        ' there is no file, the controls get their initial values instead.
        If File.Exists("Output.xml") Then
            Dim dicXML As Dictionary(Of String, String)
            Dim strJobSetting As String
            Dim astrJobSetting() As String

            ' Reads the "Print" section, the same section SaveDisplayValueToXML writes.
            dicXML = clsXML.ReadXML("Output.xml", "Print")

            ' Generic controls are set first; the job settings and the offset and zoom boxes are
            ' then filled only when their keys are present, keeping their current text otherwise.
            SetFormControl(dicXML)

            If dicXML.ContainsKey("JobSetting") Then
                strJobSetting = dicXML("JobSetting")
                ' The stored string is split on commas and appended to _lstJobSetting without
                ' clearing it, so a second call would add duplicates. An empty stored value ""
                ' splits into one entry holding "".
                astrJobSetting = strJobSetting.Split(",")
                For i As Integer = 0 To astrJobSetting.Count - 1
                    _lstJobSetting.Add(astrJobSetting(i))
                Next
            End If
            If dicXML.ContainsKey("dOffset_OmoteX") Then
                txtOffsetOX.Text = dicXML("dOffset_OmoteX")
            End If
            If dicXML.ContainsKey("dOffset_UraX") Then
                txtOffsetUX.Text = dicXML("dOffset_UraX")
            End If
            If dicXML.ContainsKey("dOffset_OmoteY") Then
                txtOffsetOY.Text = dicXML("dOffset_OmoteY")
            End If
            If dicXML.ContainsKey("dOffset_UraY") Then
                txtOffsetUY.Text = dicXML("dOffset_UraY")
            End If
            If dicXML.ContainsKey("dZoom_OmoteT") Then
                txtResizeOT.Text = dicXML("dZoom_OmoteT")
            End If
            If dicXML.ContainsKey("dZoom_UraT") Then
                txtResizeUT.Text = dicXML("dZoom_UraT")
            End If
            If dicXML.ContainsKey("dZoom_OmoteY") Then
                txtResizeOY.Text = dicXML("dZoom_OmoteY")
            End If
            If dicXML.ContainsKey("dZoom_UraY") Then
                txtResizeUY.Text = dicXML("dZoom_UraY")
            End If

        Else
            SetFormControlInitValue()
        End If

    End Sub
    '------------------------------------------------------------------------------
    '機能：入力項目の値をXMLに書き込む
    '
    '戻値：
    '作成：
    '更新：
    '------------------------------------------------------------------------------
    Private Sub SaveDisplayValueToXML()
        ' The dictionary created here is replaced at once by the one GetFormControlValue returns.
        Dim dicXML As New Dictionary(Of String, String)

        dicXML = GetFormControlValue()

        Dim strJobSetting As String
        strJobSetting = ""
        ' Joins the job settings with commas, e.g. ["A", "B"] becomes "A,B", the form that
        ' SetDisplayValueFromXML splits back. An entry that contains a comma comes back as two
        ' entries.
        For i As Integer = 0 To _lstJobSetting.Count - 1
            If i <> 0 Then
                strJobSetting = strJobSetting & ","
            End If
            strJobSetting = strJobSetting & _lstJobSetting(i)
        Next

        ' Dictionary.Add throws ArgumentException if GetFormControlValue already returned a
        ' "JobSetting" key.
        dicXML.Add("JobSetting", strJobSetting)
        clsXML.WriteXML("Output.xml", "Output", "Print", dicXML)

    End Sub
    '------------------------------------------------------------------------------
    '機能：選択されている項目名のを画面及びListBoxへ反映する
    '
    '戻値：
    '作成：
    '更新：
    '------------------------------------------------------------------------------
    Private Sub lstOutput_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstOutput.SelectedIndexChanged
        Dim strOutputName As String = lstOutput.Text
        ' Every panel and button is hidden first, so an unmatched name leaves the screen with only
        ' the output name label changed.
        pnPrint.Visible = False
        pnCSV.Visible = False
        pnNohin.Visible = False
        pnMeisai.Visible = False
        pnLabel.Visible = False
        btnPrint.Visible = False
        btnOutputCSV.Visible = False
        btnOutputReport.Visible = False
        'PBS
        btnPBSEnvelop.Visible = False
        '自動設定
        btnSetDefaultPrinter.Visible = False
        btnBenrinetPrint.Visible = False
        lblOutputName.Text = strOutputName
        ' _lstButtonLocate holds left positions by slot. Index 0 is the main button and 1 and 2
        ' are extra buttons; optional buttons appear only when their config flag is "1".
        Select Case strOutputName
            Case My.Resources.Column_Output_Print
                pnPrint.Visible = True
                btnPrint.Visible = True
                If gf_Config_Get(ConfigKeys.PBS) = "1" Then
                    btnPBSEnvelop.Visible = True
                    btnPBSEnvelop.Left = _lstButtonLocate(1)
                End If
                If gf_Config_Get(ConfigKeys.SetAutoPrinter) = "1" Then
                    btnSetDefaultPrinter.Visible = True
                    btnSetDefaultPrinter.Left = _lstButtonLocate(2)
                End If

            Case My.Resources.Column_Output_CSV
                pnCSV.Visible = True
                btnOutputCSV.Visible = True
                btnOutputCSV.Left = _lstButtonLocate(0)
            Case My.Resources.Column_Output_Nohin
                pnNohin.Visible = True
                btnOutputReport.Visible = True
                btnOutputReport.Left = _lstButtonLocate(0)
                If gf_Config_Get(ConfigKeys.Print_BenrinetPrint) = "1" Then
                    btnBenrinetPrint.Visible = True
                    btnBenrinetPrint.Left = _lstButtonLocate(1)
                    btnBenrinetPrint.Text = gf_Config_Get(ConfigKeys.Print_BenrinetPrintTitle)
                End If
            ' The detail entry shows both buttons: the report button in slot 0 and the CSV button
            ' in slot 1.
            Case My.Resources.Column_Output_Meisai
                pnMeisai.Visible = True
                btnOutputCSV.Visible = True
                btnOutputReport.Visible = True
                btnOutputCSV.Left = _lstButtonLocate(1)
                btnOutputReport.Left = _lstButtonLocate(0)
            Case My.Resources.Column_Output_Label
                pnLabel.Visible = True
                btnOutputReport.Visible = True
                btnOutputReport.Left = _lstButtonLocate(0)
                'レイアウト選択をセット
                Label_StartPositionSelect(1)
            ' Order sheets show only the report button, with no options panel.
            Case My.Resources.Column_Output_OrderSheet
                btnOutputReport.Visible = True
                btnOutputReport.Left = _lstButtonLocate(0)
        End Select


    End Sub
    '------------------------------------------------------------------------------
    '機能：レポート出力を行う
    '
    '戻値：
    '作成：
    '更新：
    '------------------------------------------------------------------------------
    Private Sub btnOutputReport_Click(sender As Object, e As EventArgs) Handles btnOutputReport.Click

        clsLog.info("START")
        'Excelインストールチェック
        Dim typeExcel As Type = Nothing
        ' CreateObject starts Excel through COM late binding; any failure is swallowed and leaves
        ' typeExcel as Nothing.
        Try : typeExcel = CreateObject("Excel.Application").GetType() : Catch : End Try
        ' typeExcel stays Nothing when Excel can't be created. In that case every
        ' report stops here, before any template is opened.
        If typeExcel Is Nothing Then
            clsLog.info("Excelがインストールされていません。")
            ShowMessage("E", My.Resources.Msg_E_Nohin_ExcelNotInstall, "")
            Return
        End If
        clsLog.info("Excelインストールチェック完了")

        ' Chooses the report routine by comparing the list text with resource strings; a name that
        ' matches none of them only writes the log lines.
        Dim strOutputName As String = lstOutput.Text
        If strOutputName = My.Resources.Column_Output_Nohin Then
            clsLog.info("ls_Report_Nohin 開始")
            ls_Report()
        ElseIf strOutputName = My.Resources.Column_Output_Meisai Then
            clsLog.info("ls_Report_Meisai 開始")
            ls_Report_Meisai()
        ElseIf strOutputName = My.Resources.Column_Output_Label Then
            clsLog.info("ls_Label_Print 開始")
            ' When both label-printer flags are "1", ZenlaFen takes precedence. The position is shown
            ' in full-width digits, which only a Japanese Windows VB runtime reads as a number, so it
            ' is narrowed first.
            If gf_Config_Get(ConfigKeys.MYPlus_LabelPrint) = "1" Then
                ls_Label_Print_MYPlus(StrConv(lblStartPosition.Text, VbStrConv.Narrow))
            ElseIf gf_Config_Get(ConfigKeys.Galnofen_LabelPrint) = "1" Then
                ls_Label_Print_Galnofen(StrConv(lblStartPosition.Text, VbStrConv.Narrow))
            Else
                ls_Label_Print(StrConv(lblStartPosition.Text, VbStrConv.Narrow))
            End If
        ElseIf strOutputName = My.Resources.Column_Output_OrderSheet Then
            ls_OrderSheet_Print()
        End If

        clsLog.info("E N D")

    End Sub
    Private Sub ls_Report()

        clsLog.info("START")
        Dim bReturn As Boolean
        'レポート条件
        Dim dicReportCondition As New Dictionary(Of String, String)

        ' Reads all four report check boxes before anything runs; at least one must be checked or
        ' an error is shown and nothing is saved.
        Dim bNohin As Boolean = chkNohin.Checked
        Dim bJyuryo As Boolean = chkJyuryo.Checked
        Dim bDaicho As Boolean = chkDaicho.Checked
        Dim bSeikyu As Boolean = chkSeikyu.Checked

        Dim bReportCheck As Boolean
        bReportCheck = False
        If bNohin Then
            bReportCheck = True
        End If
        If bJyuryo Then
            bReportCheck = True
        End If
        If bDaicho Then
            bReportCheck = True
        End If
        If bSeikyu Then
            bReportCheck = True
        End If
        If bReportCheck = False Then
            ShowMessage("E", My.Resources.Msg_E_ReportCheck_Fail, "")
            Return
        End If
        'Xmlデータ保存
        SaveDisplayValueToXML()
        clsLog.info("SaveDisplayValueToXML完了")

        bReturn = True

        ' Reports run in a fixed order, and each runs only while bReturn is still True; after the
        ' first failure the rest are skipped and the error message is shown.
        If bNohin = True Then
            If bReturn = True Then
                bReturn = ls_Report_Nohin()
            End If
        End If
        If bJyuryo = True Then
            If bReturn = True Then
                bReturn = ls_Report_Juryo()
            End If
        End If

        '帳票No.1 = 明細台帳は確認が入る
        If gf_Config_Get(ConfigKeys.DaichoPrint) = "1" And
            bDaicho = True Then
            If bReturn = True Then
                bReturn = ls_Report_MeishiDaicho()
            End If

        End If
        '帳票No.0 = 請求書
        If gf_Config_Get(ConfigKeys.SeikyuPrint) = "1" And
            bSeikyu = True Then
            If bReturn = True Then
                bReturn = ls_Report_Seikyu()
            End If
        End If

        ' Restores the cursor that the called report functions set to WaitCursor.
        Me.Cursor = Cursors.Default
        clsLog.info("bReturn=" & bReturn)
        If bReturn = True Then
            ShowMessage("I", My.Resources.Msg_I_Report_Success, "")
        Else
            ShowMessage("E", My.Resources.Msg_E_Report_Fail, "")
        End If

        clsLog.info("E N D")

    End Sub
    '------------------------------------------------------------------------------
    '機能：納品書の帳票出力を行う
    '
    '戻値：
    '作成：
    '更新：
    '------------------------------------------------------------------------------
    Private Function ls_Report_Nohin() As Boolean

        clsLog.info("START")
        Dim bReturn As Boolean
        ' Template labels come from config values used as dictionary keys. If two of those config
        ' values are equal, Dictionary.Add throws ArgumentException.
        Dim dicReportCondition As New Dictionary(Of String, String)
        Dim bR As Boolean
        Dim lstOrderPageCount As New List(Of String)

        '送付票がある場合
        If gf_Config_Get(ConfigKeys.SouhuNohinPrint) = "1" Then
            'レポート条件       送付票_誓約書
            dicReportCondition.Add(gf_Config_Get(ConfigKeys.Report_SouhuNohinDate), txtNohinDate.Text)
            dicReportCondition.Add(gf_Config_Get(ConfigKeys.Report_SouhuNohinTitle), txtNohinTitle.Text)
            dicReportCondition.Add(gf_Config_Get(ConfigKeys.Report_SouhuNohinTanto), txtNohinTanto.Text)
        End If
        'レポート条件       納品書_受領書_台帳
        dicReportCondition.Add(gf_Config_Get(ConfigKeys.Report_Date), txtNohinDate.Text)
        dicReportCondition.Add(gf_Config_Get(ConfigKeys.Report_Title), txtNohinTitle.Text)
        dicReportCondition.Add(gf_Config_Get(ConfigKeys.Report_Tanto), txtNohinTanto.Text)

        Me.Cursor = Cursors.WaitCursor

        ' A Report_NotReSort value of "1" keeps the current row order; the receipt report below
        ' has no such switch and always re-sorts.
        If gf_Config_Get(ConfigKeys.Report_NotReSort) = "1" Then
        Else
            ' Sort text = page columns, then the extra sort columns, then "lMoskmID desc". For
            ' example, "sSeikyuID" plus "sHaisoID" gives "sSeikyuID,sHaisoID,lMoskmID desc", and
            ' both empty gives "lMoskmID desc".
            Dim strPageColumn As String
            strPageColumn = gf_Config_Get(ConfigKeys.Report_RePageColumn)
            If gf_Config_Get(ConfigKeys.Report_RePageColumnAddSort) <> "" Then
                If strPageColumn <> "" Then
                    strPageColumn = strPageColumn & ","
                End If
                strPageColumn = strPageColumn & gf_Config_Get(ConfigKeys.Report_RePageColumnAddSort)

            End If

            If strPageColumn <> "" Then
                strPageColumn = strPageColumn & ","
            End If
            strPageColumn = strPageColumn & "lMoskmID desc"

            ' Re-sorts the shared _cPrintData in place; the page counts below are taken from this
            ' order, so the sort must come before counting.
            gs_Table_ReSort(_cPrintData, _GenkoListSort, strPageColumn)
        End If

        If gf_Config_Get(ConfigKeys.SouhuNohinPrint) = "1" Then
            '送付用帳票がある場合

            'レポート出力の際に必要な下処理を行う（ページ数取得等）
            lstOrderPageCount = gf_Report_BelvorioNohinJuryoCountPage(_cPrintData, True)

        Else
            '送付用帳票がない場合
            'レポート出力の際に必要な下処理を行う（ページ数取得等）
            lstOrderPageCount = gf_Report_NohinJuryoCountPage(_cPrintData)

        End If

        If gf_Config_Get(ConfigKeys.SouhuNohinPrint) = "1" Then
            clsLog.info("送付票納品書出力　START")
            ' In cover-sheet mode two templates are passed, the cover template and the
            ' delivery-note template; otherwise only the delivery-note template is used.
            bR = gf_Report_BelvorioNohinMake(gf_FileFolder_Get("送付票納品書.xlsx", False), gf_FileFolder_Get("納品書.xlsx", False), _cPrintData, dicReportCondition, lstOrderPageCount)
            clsLog.info("送付票納品書出力　E N D 　結果：" & bR)
        Else
            clsLog.info("納品書出力　START")
            bR = gf_Report_NohinJuryoMake(gf_FileFolder_Get("納品書.xlsx", False), _cPrintData, dicReportCondition, lstOrderPageCount)
            clsLog.info("納品書出力　E N D 　結果：" & bR)
        End If

        Me.Cursor = Cursors.Default
        bReturn = bR

        clsLog.info("E N D")

        Return bReturn

    End Function
    '------------------------------------------------------------------------------
    '機能：受領書の帳票出力を行う
    '
    '戻値：
    '作成：
    '更新：
    '------------------------------------------------------------------------------
    Private Function ls_Report_Juryo() As Boolean

        clsLog.info("START")

        Dim bReturn As Boolean
        Dim dicReportCondition As New Dictionary(Of String, String)
        Dim bR As Boolean
        Dim lstOrderPageCount As New List(Of String)

        '送付票がある場合
        If gf_Config_Get(ConfigKeys.SouhuNohinPrint) = "1" Then
            'レポート条件       送付票_誓約書
            dicReportCondition.Add(gf_Config_Get(ConfigKeys.Report_SouhuNohinDate), txtNohinDate.Text)
            dicReportCondition.Add(gf_Config_Get(ConfigKeys.Report_SouhuNohinTitle), txtNohinTitle.Text)
            dicReportCondition.Add(gf_Config_Get(ConfigKeys.Report_SouhuNohinTanto), txtNohinTanto.Text)
        End If
        'レポート条件       納品書_受領書_台帳
        dicReportCondition.Add(gf_Config_Get(ConfigKeys.Report_Date), txtNohinDate.Text)
        dicReportCondition.Add(gf_Config_Get(ConfigKeys.Report_Title), txtNohinTitle.Text)
        dicReportCondition.Add(gf_Config_Get(ConfigKeys.Report_Tanto), txtNohinTanto.Text)

        Me.Cursor = Cursors.WaitCursor

        ' Builds the same sort text as the delivery-note report but applies it unconditionally, so
        ' after ls_Report has run both reports, _cPrintData is left in this order.
        Dim strPageColumn As String
        strPageColumn = gf_Config_Get(ConfigKeys.Report_RePageColumn)
        If gf_Config_Get(ConfigKeys.Report_RePageColumnAddSort) <> "" Then
            If strPageColumn <> "" Then
                strPageColumn = strPageColumn & ","
            End If
            strPageColumn = strPageColumn & gf_Config_Get(ConfigKeys.Report_RePageColumnAddSort)
        End If

        If strPageColumn <> "" Then
            strPageColumn = strPageColumn & ","
        End If
        strPageColumn = strPageColumn & "lMoskmID desc"

        gs_Table_ReSort(_cPrintData, _GenkoListSort, strPageColumn)

        If gf_Config_Get(ConfigKeys.SouhuNohinPrint) = "1" Then
            '送付用帳票がある場合
            'レポート出力の際に必要な下処理を行う（ページ数取得等）
            lstOrderPageCount = gf_Report_BelvorioNohinJuryoCountPage(_cPrintData, False)

        Else
            '送付用帳票がない場合
            'レポート出力の際に必要な下処理を行う（ページ数取得等）
            lstOrderPageCount = gf_Report_NohinJuryoCountPage(_cPrintData)

        End If

        If gf_Config_Get(ConfigKeys.SouhuNohinPrint) = "1" Then
            clsLog.info("受領書出力　START")
            ' In cover-sheet mode the receipt-and-confirmation template and the receipt template
            ' are both passed. Otherwise the shared delivery/receipt builder is reused with the
            ' receipt template.
            bR = gf_Report_BelvorioJuryoMake(gf_FileFolder_Get("受領書兼確認書.xlsx", False), gf_FileFolder_Get("受領書.xlsx", False), _cPrintData, dicReportCondition, lstOrderPageCount)
            clsLog.info("受領書出力　E N D 　結果：" & bR)
        Else
            clsLog.info("受領書出力　START")
            bR = gf_Report_NohinJuryoMake(gf_FileFolder_Get("受領書.xlsx", False), _cPrintData, dicReportCondition, lstOrderPageCount)
            clsLog.info("受領書出力　E N D 　結果：" & bR)
        End If

        Me.Cursor = Cursors.Default
        bReturn = bR

        clsLog.info("E N D")

        Return bReturn

    End Function

End Class
