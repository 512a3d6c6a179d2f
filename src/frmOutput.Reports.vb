' Builds the form's reports, labels, order sheets and shipping envelopes from the form's print
' data (_cPrintData) or from a fresh query, and handles a few control-state events. Each report or
' label routine validates its input and reads any needed settings through gf_Config_Get. It then
' switches to a wait cursor, calls a gf_*Make routine with an Excel template path resolved by
' gf_FileFolder_Get, and logs the result. The envelope handler turns each print row into a new row
' filled from tblEPOCH data. For every split copy it writes an EPS text file and prints it,
' collecting the file names for a final lf_PDFPrint_Envelop call. It also restores the default
' printer whenever it switched one. The remaining handlers keep check boxes and radio buttons
' consistent with each other and with configuration.
Option Explicit On

Imports AsysExtendControl
Imports System.Management
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class frmOutput
    Inherits AsysExtendControl.AefBase

#Region "モジュールレベル変数定義"
#End Region

#Region "定数定義"
#End Region


#Region "帳票出力(請求書)"
    ''' <summary>
    ''' <para>機能      : 帳票印刷（請求書）</para>
    ''' <para>備考      : </para>
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ls_Report_Seikyu() As Boolean
        clsLog.info("START")

        Dim dicHead As New Dictionary(Of String, String)
        Dim lstDic As New List(Of Dictionary(Of String, String))
        Dim sDate As String
        Dim stSortColumn As String
        Dim bResult As Boolean

        ' The delivery-date text box supplies the header date, and an empty box falls back to
        ' today's date in the machine's long date format.
        sDate = txtNohinDate.Text
        If sDate = "" Then
            sDate = Now.ToLongDateString()
        End If

        ' The dictionary key for the date is read from configuration, so this code does not fix
        ' which header entry the date fills.
        dicHead.Add(gf_Config_Get(ConfigKeys.ReportSeikyu_Date), sDate)

        Cursor = Cursors.WaitCursor

        stSortColumn = gf_Config_Get(ConfigKeys.ReportSeikyu_ListSortColumn)
        ' The sort must run before the next call, because that call reads the same _cPrintData and
        ' its paging and totals follow the configured sort column.
        gs_Table_ReSort(_cPrintData, _GenkoListSort, stSortColumn)        'データ再ソート
        ' The returned list replaces the empty list created at declaration.
        lstDic = gf_Report_SeikyuCountPageAndSum(_cPrintData)

        clsLog.info("請求書出力　START")
        bResult = gf_Report_SeikyuMake(gf_FileFolder_Get("請求書.xlsx", False), _cPrintData, dicHead, lstDic)
        clsLog.info("請求書出力　E N D 　結果：" & bResult)

        Cursor = Cursors.Default

        ' Returns the make routine's result and shows no message, so reporting success or failure
        ' is left to the caller.
        ls_Report_Seikyu = bResult

        clsLog.info("E N D")
    End Function
#End Region

#Region "帳票出力(名刺管理台帳)"
    ''' <summary>
    ''' <para>機能      : 帳票印刷（名刺管理台帳）</para>
    ''' <para>備考      : </para>
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ls_Report_MeishiDaicho() As Boolean
        clsLog.info("START")

        Dim dicHead As New Dictionary(Of String, String)
        Dim lstDic As New List(Of Dictionary(Of String, String))
        Dim sDate As String
        Dim stSortColumn As String
        Dim bResult As Boolean

        sDate = txtNohinDate.Text
        If sDate = "" Then
            sDate = Now.ToLongDateString()
        End If

        dicHead.Add(gf_Config_Get(ConfigKeys.ReportMeishiDaicho_Date), sDate)

        Cursor = Cursors.WaitCursor

        stSortColumn = gf_Config_Get(ConfigKeys.ReportMeishiDaicho_ListSortColumn)
        gs_Table_ReSort(_cPrintData, _GenkoListSort, stSortColumn)        'データ再ソート
        ' Uses the same page-and-sum routine as the invoice report, so both reports get their
        ' per-page data the same way.
        lstDic = gf_Report_SeikyuCountPageAndSum(_cPrintData)

        clsLog.info("名刺管理台帳出力　START")
        bResult = gf_Report_MeishiDaichoMake(gf_FileFolder_Get("名刺印刷管理簿.xlsx", False), _cPrintData, dicHead, lstDic)
        clsLog.info("名刺管理台帳　E N D 　結果：" & bResult)

        Cursor = Cursors.Default

        ls_Report_MeishiDaicho = bResult

        clsLog.info("E N D")
    End Function
#End Region

#Region "帳票出力(内訳明細書)"
    ''' <summary>
    ''' <para>機能      : 帳票印刷（内訳明細書）</para>
    ''' <para>備考      : </para>
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ls_Report_Meisai()
        Dim cDB As New clsDataTable("MEISAI", Nothing)
        Dim dicHead As New Dictionary(Of String, String)
        Dim bResult As Boolean

        ' Queries the MEISAI table on its own with the filter from lf_Meisai_GetWhere and
        ' C_Meisai_Sort, rather than using _cPrintData like the other reports.
        cDB.DBSelect(lf_Meisai_GetWhere(), C_Meisai_Sort, Nothing, 0, True)
        If cDB.TableValue.Rows.Count = 0 Then
            'データなしなので印刷しない
            ShowMessage("I", My.Resources.Msg_I_Search_NonExist, "")
            ' With no rows it returns before the XML save and before the cursor changes, so
            ' nothing is written.
            Exit Sub
        End If

        ' The display values are saved only once data is known to exist.
        Call SaveDisplayValueToXML()        '表示内容をXML保存

        ' The header date is always the current day as yyyy/MM/dd, not the delivery-date box used
        ' by the other reports.
        dicHead.Add(gf_Config_Get(ConfigKeys.ReportMeisai_Date), Format(Now, "yyyy/MM/dd"))

        Cursor = Cursors.WaitCursor

        '帳票作成
        Dim bOpen As Boolean = False
        ' Only the exact text "1" enables opening afterwards; an empty or any other setting leaves
        ' bOpen False.
        If gf_Config_Get(ConfigKeys.ReportMeisai_AfterExportExplorerOpen) = "1" Then
            bOpen = True
        End If

        clsLog.info("明細書出力　START")
        bResult = gf_Report_MeisaiMake(gf_FileFolder_Get("内訳明細書.xlsx", False), cDB, dicHead, bOpen)
        clsLog.info("明細書出力　E N D 　結果：" & bResult)

        Cursor = Cursors.Default

        ' Unlike the invoice and ledger routines, this one shows the result message itself.
        If bResult Then
            ShowMessage("I", My.Resources.Msg_I_Report_Success, "")
        Else
            ShowMessage("E", My.Resources.Msg_E_Report_Fail, "")
        End If
    End Sub
#End Region

#Region "帳票出力(ラベル)"
    ''' <summary>
    ''' <para>機能      : 帳票印刷（ラベル）</para>
    ''' <para>備考      : </para>
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ls_Label_Print(sStartPosition As String)
        Dim intStartPosition As Integer = 0
        Dim bResult As Boolean

        ' Empty, non-numeric and out-of-range input all show the same message and stop before any
        ' logging or cursor change.
        If sStartPosition = "" Then
            '入力されていない
            ShowMessage("E", My.Resources.Msg_E_Label_NonExistStartPosition, "")
            Exit Sub
        End If

        If Not IsNumeric(sStartPosition) Then
            ShowMessage("E", My.Resources.Msg_E_Label_NonExistStartPosition, "")
            Exit Sub
        End If

        ' IsNumeric also accepts decimals, and CInt rounds them to even, so "3.5" becomes 4 and
        ' "2.5" becomes 2 before the range test.
        intStartPosition = CInt(sStartPosition)

        ' Accepts positions 1 to 21 inclusive: "21" passes, while "0" and "22" are rejected.
        If Not (intStartPosition >= 1 And intStartPosition <= 21) Then
            '1以上21以下でないときはエラー
            ShowMessage("E", My.Resources.Msg_E_Label_NonExistStartPosition, "")
            Exit Sub
        End If

        ' START is logged only after validation, so rejected input leaves no START/END pair in the
        ' log.
        clsLog.info("START")

        Cursor = Cursors.WaitCursor

        clsLog.info("ラベル出力　START")
        bResult = gf_Report_LabelMake(gf_FileFolder_Get("ラベル印刷.xlsx", False), _cPrintData, intStartPosition)
        clsLog.info("ラベル出力　E N D 　結果：" & bResult)

        Cursor = Cursors.Default

        If bResult Then
            ShowMessage("I", My.Resources.Msg_I_Label_Success, "")
        Else
            ShowMessage("E", My.Resources.Msg_E_Label_Fail, "")
        End If

        clsLog.info("E N D")
    End Sub

    ''' <summary>
    ''' Same flow as ls_Label_Print, but accepts start positions 1 to 12 and calls
    ''' gf_Report_LabelMake_ZenlaFen with the same template file name.
    ''' </summary>
    Private Sub ls_Label_Print_MYPlus(sStartPosition As String)
        Dim intStartPosition As Integer = 0
        Dim bResult As Boolean

        If sStartPosition = "" Then
            '入力されていない
            ShowMessage("E", My.Resources.Msg_E_Label_NonExistStartPosition, "")
            Exit Sub
        End If

        If Not IsNumeric(sStartPosition) Then
            ShowMessage("E", My.Resources.Msg_E_Label_NonExistStartPosition, "")
            Exit Sub
        End If

        intStartPosition = CInt(sStartPosition)

        ' Upper bound here is 12, so "13" is rejected although ls_Label_Print would accept it.
        If Not (intStartPosition >= 1 And intStartPosition <= 12) Then
            ShowMessage("E", My.Resources.Msg_E_Label_NonExistStartPosition, "")
            Exit Sub
        End If

        clsLog.info("START")

        Cursor = Cursors.WaitCursor

        clsLog.info("ラベル出力　START")
        bResult = gf_Report_LabelMake_ZenlaFen(gf_FileFolder_Get("ラベル印刷.xlsx", False), _cPrintData, intStartPosition)
        clsLog.info("ラベル出力　E N D 　結果：" & bResult)

        Cursor = Cursors.Default

        If bResult Then
            ShowMessage("I", My.Resources.Msg_I_Label_Success, "")
        Else
            ShowMessage("E", My.Resources.Msg_E_Label_Fail, "")
        End If

        clsLog.info("E N D")
    End Sub

    ''' <summary>
    ''' Same flow as ls_Label_Print, but accepts start positions 1 to 14 and calls
    ''' gf_Report_LabelMake_Galnofen with the same template file name.
    ''' </summary>
    Private Sub ls_Label_Print_Galnofen(sStartPosition As String)
        Dim intStartPosition As Integer = 0
        Dim bResult As Boolean

        If sStartPosition = "" Then
            '入力されていない
            ShowMessage("E", My.Resources.Msg_E_Label_NonExistStartPosition, "")
            Exit Sub
        End If

        If Not IsNumeric(sStartPosition) Then
            ShowMessage("E", My.Resources.Msg_E_Label_NonExistStartPosition, "")
            Exit Sub
        End If

        intStartPosition = CInt(sStartPosition)

        If Not (intStartPosition >= 1 And intStartPosition <= 14) Then
            '1以上14以下でないときはエラー
            ShowMessage("E", My.Resources.Msg_E_Label_NonExistStartPosition, "")
            Exit Sub
        End If

        clsLog.info("START")

        Cursor = Cursors.WaitCursor

        clsLog.info("ラベル出力　START")
        bResult = gf_Report_LabelMake_Galnofen(gf_FileFolder_Get("ラベル印刷.xlsx", False), _cPrintData, intStartPosition)
        clsLog.info("ラベル出力　E N D 　結果：" & bResult)

        Cursor = Cursors.Default

        If bResult Then
            ShowMessage("I", My.Resources.Msg_I_Label_Success, "")
        Else
            ShowMessage("E", My.Resources.Msg_E_Label_Fail, "")
        End If

        clsLog.info("E N D")
    End Sub

#End Region

#Region "注文書の印刷機能を追加"
    Private Sub ls_OrderSheet_Print()
        Dim cDB As New clsDataTable("tblMoskm", Nothing)
        Dim bResult As Boolean
        Dim iMoskmID As Long

        Cursor = Cursors.WaitCursor

        ' The tblMoskm flags below are set only after the sheet is made successfully, so a failed
        ' build leaves the table untouched.
        bResult = gf_OrderSheetMake(gf_FileFolder_Get("注文書.xlsx", False), _cPrintData)
        If bResult Then
            'tblMoskmのiOrderSheetPrintに「1」を立てる
            For Each drPrint As DataRow In _cPrintData.GetAllRows
                ' Val reads leading digits and gives 0 for empty or non-numeric text (e.g.
                ' "123abc" gives 123), and rows giving 0 are skipped.
                iMoskmID = Val(drPrint("lMoskmID"))
                If iMoskmID <> 0 Then
                    ' The filter is built from a numeric value, so only digits enter the where
                    ' clause.
                    cDB.DBUpdate("iOrderSheetPrint=1", "lMoskmID=" & iMoskmID.ToString, True)
                End If
            Next

            ShowMessage("I", My.Resources.Msg_I_OrderSheet_Success, "")
            ' The form-level print flag is set only on success.
            _bPrint = True
        Else
            ShowMessage("E", My.Resources.Msg_E_Report_Fail, "")
        End If

        Cursor = Cursors.Default
    End Sub
#End Region

#Region "入力補助の機能"
    ''' <summary>
    ''' 入力支援（日付）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtNohinDate_Click(sender As Object, e As EventArgs) Handles txtNohinDate.Click, txtMoskmDateS.Click, txtMoskmDateE.Click, txtLastPrintDateS.Click, txtLastPrintDateE.Click
        ' One handler serves all five date boxes and dispatches on the control name; the sender
        ' must be an AecTextBox for the cast to succeed.
        Select Case CType(sender, AecTextBox).Name
            Case "txtNohinDate"
                gs_Calender_DateSet(txtNohinDate)
            Case "txtMoskmDateS"
                gs_Calender_DateSet(txtMoskmDateS)
            Case "txtMoskmDateE"
                gs_Calender_DateSet(txtMoskmDateE)
            Case "txtLastPrintDateS"
                gs_Calender_DateSet(txtLastPrintDateS)
            Case "txtLastPrintDateE"
                gs_Calender_DateSet(txtLastPrintDateE)
        End Select
    End Sub
#End Region

    Private Sub rbRyomen_CheckedChanged(sender As Object, e As EventArgs) Handles rbRyomen.CheckedChanged
        ' Checking double-sided forces the simultaneous-print box on, but unchecking it does not
        ' clear that box.
        If rbRyomen.Checked Then
            chkHyouriDouji.Checked = True
        End If

        ' Runs after the block above, so when bLE_Option is set the box ends up off even if
        ' double-sided was just checked.
        If bLE_Option Then
            chkHyouriDouji.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Net effect: chkNotOutputPrintNumPDF is enabled exactly when chkPDFPrint is unchecked.
    ''' </summary>
    Private Sub chkPDFPrint_CheckedChanged(sender As Object, e As EventArgs) Handles chkPDFPrint.CheckedChanged
        'PDF出力スイッチオフ
        chkNotOutputPrintNumPDF.Enabled = False

        If Not chkPDFPrint.Checked Then
            chkNotOutputPrintNumPDF.Enabled = True
        End If
    End Sub

    Private Sub cbMentsuke_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbMentsuke.SelectedIndexChanged
        Dim sMensuke As String
        Dim cDB As clsDataTable
        Dim lMaxCnt As Integer

        '面付けによって制御を行う
        rbSurimen.Visible = False

        ' rbSurimen stays hidden unless the PrintSideMode setting is "1", the combo text is
        ' non-empty, and the matching tblMentsuke row has lMaxCnt equal to 1.
        If gf_Config_Get(ConfigKeys.PrintSideMode) = "1" Then
            sMensuke = cbMentsuke.Text
            If sMensuke = "" Then Exit Sub

            cDB = New clsDataTable("tblMentsuke", Nothing)       'テーブル名:tblMentsuke　テーブルインスタンス生成
            ' The combo text is wrapped by Add_SingleQuotes before it is concatenated into the
            ' filter.
            cDB.DBSelect("sData=" & Add_SingleQuotes(sMensuke), "", Nothing, 0, False)
            lMaxCnt = cDB.GetValue("lMaxCnt", 0)
            If lMaxCnt = 1 Then
                rbSurimen.Visible = True
            End If
        End If
    End Sub

    Private Sub btnPBSEnvelop_Click(sender As Object, e As EventArgs) Handles btnPBSEnvelop.Click
        Dim bResult As Boolean

        Dim iCnt As Integer

        iCnt = _cPrintData.GetAllRows.Count
        ' An empty print table returns silently, with no message.
        If iCnt = 0 Then
            Exit Sub
        End If

        ' Any single row flagged with an error aborts the whole run before any file work starts.
        For Each drPrintData As DataRow In _cPrintData.GetAllRows
            'エラーフラグが立っている場合は処理を行わない
            If drPrintData("iErrorFlg") = "1" Then
                ShowMessage("E", My.Resources.Msg_E_Print_ErrorExist, "")
                Exit Sub
            End If
        Next

        Dim lstFileName_t1 As New List(Of String)
        Dim lstBusuNum_t1 As New List(Of Integer)

        Dim drnew As DataRow
        Dim stWork As String
        Dim stEpsText_laf As String
        Dim stWebOrderID As String
        Dim intBusyosu As Integer
        Dim strAry() As String
        ' Line-wrap widths default to 27 and 24, and the barcode size defaults to 180 by 50; each
        ' is overridden by its setting when that setting is non-empty.
        Dim newLine_Deliver As Integer = 27     '納品先住所の改行溢れ
        Dim newLine_OrderInfoBusho As Integer = 24     '発注情報・納品先情報・部署名・事業所名の改行溢れ
        If gf_Config_Get(ConfigKeys.Envelop_NewLineDeliver) <> "" Then
            newLine_Deliver = CInt(gf_Config_Get(ConfigKeys.Envelop_NewLineDeliver))
        End If
        If gf_Config_Get(ConfigKeys.Envelop_NewLineOrderInfoBusho) <> "" Then
            newLine_OrderInfoBusho = CInt(gf_Config_Get(ConfigKeys.Envelop_NewLineOrderInfoBusho))
        End If

        Dim intBarcodeWidth As Integer = 180
        Dim intBarcodeHeight As Integer = 50
        If gf_Config_Get(ConfigKeys.Envelop_BarcodeWidth) <> "" Then
            intBarcodeWidth = CInt(gf_Config_Get(ConfigKeys.Envelop_BarcodeWidth))
        End If
        If gf_Config_Get(ConfigKeys.Envelop_BarcodeHeight) <> "" Then
            intBarcodeHeight = CInt(gf_Config_Get(ConfigKeys.Envelop_BarcodeHeight))
        End If

        Dim lof_info As String = ""
        Dim s_BasePath As String
        Dim s_BCPInstallPath As String

        Dim sFileName As String
        Dim cdbPBSWebData As clsDataTable
        Dim cdbPBSGenkoData As clsDataTable
        Dim stTableVal As String
        Dim stData As String
        Dim drNonyu As DataRow
        Dim stUraSOmote As String   '片面・両面
        Dim iSplitNum As Integer = 0        '分割カウンタ
        Dim iSplitCount As Integer          '分割数
        Dim nameSeparateIndex As Long

        bResult = True

        s_BasePath = gf_FileFolder_Get("BasePath", False)
        s_BCPInstallPath = gf_FileFolder_Get("BCPInstallPath", False)

        ' BasePath is preferred, and BCPInstallPath is used only when BasePath is empty.
        If s_BasePath <> "" Then
            lof_info = s_BasePath & "PrintInfo\PBS_発送用封筒.lof"
        Else
            lof_info = s_BCPInstallPath & "PrintInfo\PBS_発送用封筒.lof"
        End If

        'lofファイルを作業フォルダにコピーする
        Dim lof_info_epsText As String = gf_FileFolder_Get("work\", False) & "PBS_発送用封筒.lof"
        ' The layout is copied to the work folder, and the EPS output below reads this copy, not
        ' the original.
        gf_File_Copy(lof_info, lof_info_epsText, True) '作業フォルダに一時コピー

        ' One work file, Envelop.txt, is reused: for each copy it gets a header and data written
        ' and is then printed.
        stEpsText_laf = gf_FileFolder_Get("work\", False) & "Envelop.txt"

        'EPOCH用のアクセスする際のLOFの文字位置
        gs_FontRule_LofInfoInit()

        cdbPBSWebData = New clsDataTable("tblEPOCH", Nothing)
        cdbPBSGenkoData = New clsDataTable("tblEPOCHGenko", Nothing)

        Cursor = Cursors.WaitCursor

        Dim bUse As Boolean = False
        Dim bPrintDialog As Boolean = False
        Dim printerName As String = ""
        Dim printerNameSelect As String = ""
        ' Only in PDF mode does AutoPrintCheck fill bUse, bPrintDialog and the printer names; when
        ' it reports bPrintDialogBefore, the run ends before any row is processed.
        If chkPDFPrint.Checked Then
            'PDFドライバーの場合
            Dim bPrintDialogBefore As Boolean = False

            bUse = AutoPrintCheck("cbPrinterEnvelop", bPrintDialog, printerName, printerNameSelect, bPrintDialogBefore)
            If bPrintDialogBefore Then
                Cursor = Cursors.Default
                Exit Sub
            End If
        End If
        For Each drPrintData As DataRow In _cPrintData.TableValue.Rows        '印刷情報の作成
            stData = gf_DataRow_GetData(drPrintData, "lMoskmID")
            ' A lMoskmID of "0" is replaced by the form's edit data number.
            If stData = "0" Then
                stData = _sEditDataNo
            End If

            'PBS データの取得
            stTableVal = "lMoskmID=" & stData
            cdbPBSWebData.DBSelect(stTableVal, "", Nothing, 0, False)
            drNonyu = gf_DataRowTop_Get(cdbPBSWebData)
            ' A missing tblEPOCH row aborts the whole run, restoring the default printer first
            ' under the same condition used at the end.
            If drNonyu Is Nothing Then
                If bUse And bPrintDialog And printerName <> "" Then
                    'もとのプリンタに戻す
                    gf_SetDefaultPrinter(printerName)
                End If
                ShowMessage("E", My.Resources.Msg_E_PBSWebData_NotFound, "")
                Cursor = Cursors.Default

                Exit Sub
            End If

            ' The new row only carries values into the EPS output and is not added to the table
            ' here.
            drnew = _cPrintData.TableValue.NewRow
            drnew("lPatternID") = "999"  'パターンID　Webデータ取込は999で決め打ち
            drnew("lMoskmID") = stData       'MoskmID

            'EPS_TEXT出力用に外字を変換
            gf_EpsText_GaijiConvert(drPrintData)

            '納入先情報が999の場合、webデータを利用するようにする。
            Dim bNonyu As Boolean = False
            ' Web data is used when the area code is empty or its first hyphen-separated part is
            ' "999" or "ZZZ": "ZZZ-01" qualifies, "123-45" does not.
            stWork = gf_DataRow_GetData(drNonyu, "sNonyuAreaCode")
            If stWork <> "" Then
                Dim keta As String() = stWork.Split("-"c)
                If keta(0) = "999" Or keta(0) = "ZZZ" Then
                    bNonyu = True
                End If
            Else
                bNonyu = True
            End If

            '納入先情報が正しくないので、webデータから転記する
            If bNonyu Then
                '納入先郵便番号
                stWork = gf_DataRow_GetData(drNonyu, "sNonyuYubin")
                If stWork <> "" Then
                    ' With hyphens removed, "123-4567" becomes seven characters; the seven fields
                    ' are filled only when the split returns exactly seven pieces, and otherwise
                    ' they stay unset.
                    stWork = stWork.Replace("-", "")
                    gs_String_Split(stWork, 1, strAry, 7)

                    If strAry.Count = 7 Then
                        drnew("sTelA2") = strAry(0)
                        drnew("sTelB2") = strAry(1)
                        drnew("sFax2") = strAry(2)
                        drnew("sTelFaxD2") = strAry(3)
                        drnew("sTelFaxE2") = strAry(4)
                        drnew("sTelFaxF2") = strAry(5)
                        drnew("sAddressNm3") = strAry(6)
                    End If
                End If
            End If

            '発注情報

            '発注番号
            stWork = gf_DataRow_GetData(drNonyu, "lOrderNo")
            ' StrConv Wide turns half-width characters into full-width ones, so "12345" is stored
            ' in full-width digits.
            drnew("sTelB3") = StrConv(stWork, VbStrConv.Wide)

            stWork = gf_DataRow_GetData(drNonyu, "sNonyuAreaCode")
            drnew("sFax3") = StrConv(stWork, VbStrConv.Wide)

            '部署名
            stWork = gf_DataRow_GetData(drNonyu, "sNonyuBusho")
            stWork = gf_String_SpaceCut(stWork)
            ' The department name is wrapped with the delivery-address width, not the order-info
            ' width; the code reads three pieces by index.
            gs_String_Split(stWork, newLine_Deliver, strAry, 3)
            drnew("sAddressA3") = strAry(0)
            drnew("sAddressB3") = strAry(1) '部署名
            drnew("sTelA3") = strAry(2) '部署名

            '住所
            stWork = gf_DataRow_GetData(drNonyu, "sNonyuAdd1")
            stWork = gf_String_SpaceCut(stWork)
            gs_String_Split(stWork, newLine_Deliver, strAry, 3)
            drnew("sTelFaxD3") = strAry(0)
            drnew("sTelFaxE3") = strAry(1)
            drnew("sTelFaxF3") = strAry(2)

            drnew("sAddressC3") = gf_DataRow_GetData(drNonyu, "sNonyuTanto")

            ' If tblEPOCHGenko has rows for this ID, the names come from sFree10 and sSosikiNm;
            ' otherwise from sBusyoNm1 and sBusyoNm2.
            If cdbPBSGenkoData.DBSelectCount("lMoskmID=" & stData) > 0 Then
                drnew("sFree1") = gf_DataRow_GetData(drPrintData, "sFree10")
                drnew("sFree2") = gf_DataRow_GetData(drPrintData, "sSosikiNm")
            Else

                drnew("sFree1") = gf_DataRow_GetData(drPrintData, "sBusyoNm1")
                drnew("sFree2") = gf_DataRow_GetData(drPrintData, "sBusyoNm2")
            End If


            drnew("sFree3") = GetEnvelopName(drPrintData)


            '購入事業場
            stWork = gf_DataRow_GetData(drNonyu, "sKonyuJigyoba")
            stWork = gf_String_SpaceCut(stWork)
            ' The purchasing site is wrapped into two pieces with the order-info width.
            gs_String_Split(stWork, newLine_OrderInfoBusho, strAry, 2)
            drnew("sFree4") = strAry(0)
            drnew("sFree5") = strAry(1)
            drnew("sFree6") = gf_DataRow_GetData(drNonyu, "sKonyuName")
            '商品名は区切り文字の手前までをセットする
            Dim stSep As String = "≪"
            If gf_Config_Get(ConfigKeys.Envelop_ShohinNameSepChar) <> "" Then
                stSep = gf_Config_Get(ConfigKeys.Envelop_ShohinNameSepChar)
            End If
            stWork = gf_DataRow_GetData(drNonyu, "sShohinName")
            ' The product name is cut before the first separator (default "≪"), so "名刺≪両面≫"
            ' becomes "名刺"; without a separator the whole name is kept, then trimmed.
            nameSeparateIndex = stWork.IndexOf(stSep)
            If nameSeparateIndex <> -1 Then
                stWork = stWork.Substring(0, nameSeparateIndex)
            End If
            drnew("sAddressA2") = stWork.Trim()

            '発注数と分割数の設定
            intBusyosu = 0

            iSplitCount = 1
            stWork = gf_DataRow_GetData(drNonyu, "lOrderNum")     '部数作成 
            If stWork <> "" Then
                intBusyosu = CInt(stWork)
                ' Counts under 100 are scaled by 100, and the split count is the count divided by
                ' 100 with CInt's round-to-even. So 3 gives 300 and 3 splits, 250 gives 2, 350
                ' gives 4, and 0 gives 0 splits, which produces no envelope for that row.
                If intBusyosu < 100 Then
                    intBusyosu = intBusyosu * 100
                End If
                iSplitCount = CInt(intBusyosu / 100)
            End If

            drnew("sAddressB2") = gf_DataRow_GetData(drNonyu, "sReserve4")
            drnew("sAddressC2") = gf_DataRow_GetData(drNonyu, "sReserve5")

            '裏 無し
            stUraSOmote = "片面"
            ' Only lUraKubun "1" marks double-sided; anything else, including empty, is
            ' single-sided.
            If gf_DataRow_GetData(drNonyu, "lUraKubun") = "1" Then
                stUraSOmote = "両面"
            End If

            drnew("sFree7") = stUraSOmote
            ' Integer division is used here, so 350 stores 3 although the split count above is 4.
            drnew("sFree8") = CStr(intBusyosu \ 100)
            drnew("sFree9") = Format(Now, "yy/MM/dd")

            stWebOrderID = gf_DataRow_GetData(drNonyu, "lOrderNo")

            ' An empty order number leaves the barcode image and the matching text field unset.
            If stWebOrderID <> "" Then
                stWork = "PrintInfo_" & stWebOrderID & ".jpg"
                ' The barcode image file name includes the order number, so each order gets its
                ' own image file.
                drnew("sPartsKoyu") = gf_CODE39_Make(stWebOrderID, stWork, True, intBarcodeWidth, intBarcodeHeight)
                drnew("sTelFaxF1") = stWebOrderID         'データ引き当て用に、バーコード文字列をセット
            End If

            For iSplitNum = 1 To iSplitCount
                ' Each copy gets its own "n/total" label, e.g. "2/3", overwriting the previous one
                ' on the same row.
                drnew("sFree10") = iSplitNum & "/" & iSplitCount

                'Epson用の帳票作成
                lf_EpsText_HeaderAdd(0, stEpsText_laf, 0, "EPOCH_ATENAFUTO", Nothing)

                gf_EpsText_DataOut(stEpsText_laf, drnew, "EPOCH_ATENAFUTO", 0, lof_info_epsText, True)

                ' The output file name combines the business surname and given name with the split
                ' number, so copies of one order get distinct names.
                sFileName = "封筒_" & drNonyu("sW_BusinessSei") & drNonyu("sW_BusinessMei") & "_" & CStr(iSplitNum)
                ' Printed file names and copy counts are accumulated in the two lists for the
                ' final output call.
                If gf_EPSText_Print(stEpsText_laf, sFileName, 1, 1, 0, 0, 0, 0, 100, 100, 100, 100, False, False,
                                    lstFileName_t1, lstBusuNum_t1, Nothing, "", "") = False Then
                    clsLog.info("ls_EpsText_Make　gf_EPSText_Print　失敗")
                    bResult = False
                    ' A failed print stops the inner loop, and the check after it stops the outer
                    ' loop too.
                    Exit For
                End If
            Next

            If bResult = False Then
                Exit For
            End If
        Next

        'EPS_TEXTの出力処理
        If bResult Then
            ' The final output runs only if every EPS print succeeded.
            bResult = lf_PDFPrint_Envelop(lstFileName_t1, lstBusuNum_t1, bUse)
        End If

        ' The default printer is restored whether or not printing succeeded, but only when it was
        ' switched.
        If bUse And bPrintDialog And printerName <> "" Then
            'もとのプリンタに戻す
            gf_SetDefaultPrinter(printerName)
        End If

        Cursor = Cursors.Default

        If bResult Then
            ShowMessage("I", My.Resources.Msg_I_Print_Success, "")
            ' The form closes only on success; on failure it stays open and shows the error.
            Me.Close()
        Else
            ShowMessage("E", My.Resources.Msg_E_Print_Fail, "")
        End If
    End Sub

End Class
