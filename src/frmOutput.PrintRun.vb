' Prints the selected card data: it builds pages of output, sends them to PDF printing or an
' export folder, and records print dates and history. Picking an offset entry fills the offset and
' resize boxes, with trailing zeros removed by Get_OffsetValue_WithoutZero. The print button first
' validates input, then uses lf_GetMentsuke to get the imposition ID and its numerator and
' denominator. It then builds a list of target row indexes and walks through it one page at a
' time, where a page holds up to the numerator's count of rows. The two barcode/QR helpers refill
' a shared template line list before each page is built. Rows are locked with gf_Lock_Insert
' before printing and released with gf_Lock_Release in the Finally block, so the release runs even
' when printing throws.
Option Explicit On

Imports System.IO
Imports log4net

Imports BizCardPro.My.Resources

Partial Public Class frmOutput : Inherits AsysExtendControl.AefBase

    ''' <summary>
    ''' Loads the stored values for the chosen offset ID into eight boxes: offset X and Y and resize
    ''' width and height, each for the front and back side.
    ''' </summary>
    Private Sub cbOffset_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbOffset.SelectedIndexChanged

        ' The ID box is cleared first, so when nothing is selected it stays empty while the eight
        ' value boxes keep their old text.
        txtOffsetID.Text = ""
        If cbOffset.SelectedItem IsNot Nothing Then
            Dim sOffsetID As String = cbOffset.GetSelectedItem_KVP_Key()
            txtOffsetID.Text = sOffsetID
            Dim sValue As String
            'オフセットの表面X座標
            sValue = _cOffset.GetValue("lID", sOffsetID, "dOffset_OmoteX")
            ' A missing stored value ("") falls back to the box's InitValue, so each box always
            ' gets either a stored value or its default.
            txtOffsetOX.Text = CType(Microsoft.VisualBasic.IIf(sValue = "", txtOffsetOX.InitValue, sValue), String)
            'オフセットの表面Y座標
            sValue = _cOffset.GetValue("lID", sOffsetID, "dOffset_OmoteY")
            txtOffsetOY.Text = CType(Microsoft.VisualBasic.IIf(sValue = "", txtOffsetOY.InitValue, sValue), String)
            'オフセットの裏面X座標
            sValue = _cOffset.GetValue("lID", sOffsetID, "dOffset_UraX")
            txtOffsetUX.Text = CType(Microsoft.VisualBasic.IIf(sValue = "", txtOffsetUX.InitValue, sValue), String)
            'オフセットの裏面Y座標
            sValue = _cOffset.GetValue("lID", sOffsetID, "dOffset_UraY")
            txtOffsetUY.Text = CType(Microsoft.VisualBasic.IIf(sValue = "", txtOffsetUY.InitValue, sValue), String)

            'リサイズの表面幅
            sValue = _cOffset.GetValue("lID", sOffsetID, "dZoom_OmoteT")
            txtResizeOT.Text = CType(Microsoft.VisualBasic.IIf(sValue = "", txtResizeOT.InitValue, sValue), String)
            'リサイズの表面高さ
            sValue = _cOffset.GetValue("lID", sOffsetID, "dZoom_OmoteY")
            txtResizeOY.Text = CType(Microsoft.VisualBasic.IIf(sValue = "", txtResizeOY.InitValue, sValue), String)
            'リサイズの裏面幅
            sValue = _cOffset.GetValue("lID", sOffsetID, "dZoom_UraT")
            txtResizeUT.Text = CType(Microsoft.VisualBasic.IIf(sValue = "", txtResizeUT.InitValue, sValue), String)
            'リサイズの裏面高さ
            sValue = _cOffset.GetValue("lID", sOffsetID, "dZoom_UraY")
            txtResizeUY.Text = CType(Microsoft.VisualBasic.IIf(sValue = "", txtResizeUY.InitValue, sValue), String)

            ' The trailing-zero strip runs after the fallback, so stored values and default values
            ' end up in the same short form.
            txtOffsetOX.Text = Me.Get_OffsetValue_WithoutZero(txtOffsetOX.Text)
            txtOffsetOY.Text = Me.Get_OffsetValue_WithoutZero(txtOffsetOY.Text)
            txtOffsetUX.Text = Me.Get_OffsetValue_WithoutZero(txtOffsetUX.Text)
            txtOffsetUY.Text = Me.Get_OffsetValue_WithoutZero(txtOffsetUY.Text)

            txtResizeOT.Text = Me.Get_OffsetValue_WithoutZero(txtResizeOT.Text)
            txtResizeOY.Text = Me.Get_OffsetValue_WithoutZero(txtResizeOY.Text)
            txtResizeUT.Text = Me.Get_OffsetValue_WithoutZero(txtResizeUT.Text)
            txtResizeUY.Text = Me.Get_OffsetValue_WithoutZero(txtResizeUY.Text)

        End If

    End Sub

    'OFFSET値の末尾のゼロを除去
    Private Function Get_OffsetValue_WithoutZero(sStr As String) As String
        ' Every ".00" is removed, so "2.00" becomes "2" and "10.00" becomes "10"; other decimals
        ' are handled by the trim below.
        If sStr <> "" Then
            sStr = sStr.Replace(".00", "")
        End If

        ' Trailing zeros are trimmed only when a dot follows at least one character, so "1.50"
        ' becomes "1.5" while "150" keeps its zero; an empty string passes through unchanged.
        If sStr.IndexOf(".") > 0 Then
            If sStr.EndsWith("0") Then
                sStr = sStr.TrimEnd("0"c)
            End If
        End If

        Return sStr

    End Function

    ''' <summary>
    ''' Looks up the selected imposition text in tblMentsuke and returns its ID, numerator (lMaxCnt)
    ''' and denominator through ByRef arguments. It checks that the pattern exists and that the
    ''' print-side choice is allowed. It returns False after showing an error, and True only when
    ''' every check passes.
    ''' </summary>
    Private Function lf_GetMentsuke(ByVal sSelMentsuke As String, ByRef sMentsukeID As String, ByRef iMentsukeBunshi As Integer, ByRef iMentsukeBunbo As Integer,
                                    Optional ByRef sUraMentsukeID As String = "", Optional ByRef lUraAngle As Long = 0) As Boolean
        ' The result starts as False, so every Exit Function below reports failure to
        ' btnPrint_Click, which then stops printing.
        lf_GetMentsuke = False

        If sSelMentsuke = "" Then
            Const faildname As String = "面付ID取得失敗"
            'ログ出力
            clsLog.info(faildname)
            ShowMessage("E", Msg_E_Mentsuke_NonSelect, "")
            Exit Function
        End If

        Dim sData As String

        'ログ出力
        Const selmentukename As String = "選択された面付："
        clsLog.info(selmentukename + sSelMentsuke)

        Dim clsMentsuke As New clsDataTable("tblMentsuke", Nothing)
        With clsMentsuke
            ' Only row 0 of the result is read, so when several rows share the same sData text the
            ' first one wins.
            .DBSelect("sData=" & Add_SingleQuotes(sSelMentsuke), "", Nothing, 0, False)
            sMentsukeID = .GetValue("sMentsukeID", 0)
            iMentsukeBunshi = CInt(.GetValue("lMaxCnt", 0))

            '面付（分数）
            sData = .GetValue("sData", 0)

            ' "NON" is looked up as "NONYOKO" in the pattern file, but sMentsukeID itself is
            ' returned unchanged.
            Dim sChkMentuskeID As String = sMentsukeID

            '横カップのスペシャル:NON(YOKO)
            If sChkMentuskeID = "NON" Then
                sChkMentuskeID = sChkMentuskeID & "YOKO"
            End If
            '面付分子チェック
            Dim cMentukeList As New clsMentsukeList
            ' MenPtrn.dat is loaded on every call, and the check ID must be found as a block in
            ' it.
            cMentukeList.FileLoad(gf_FileFolder_Get("MenPtrn.dat", False))
            If cMentukeList.FindBlock(sChkMentuskeID, False) Is Nothing Then
                '存在しない場合エラー
                ShowMessage("E", Msg_E_Mentsuke_NonExist, sChkMentuskeID)
                Exit Function
            End If
            '印刷時の面選択チェック
            If gf_Config_Get(ConfigKeys.PrintSideMode) = "1" Then
                '初回の場合はチェックしない
                If iMentsukeBunshi <> 1 Then
                    ' With side mode on and a numerator other than 1, one of both-sides, front or
                    ' back must be chosen.
                    If rbRyomen.Checked = False And rbOmote.Checked = False And rbUra.Checked = False Then
                        ShowMessage("E", Msg_E_Print_PrintSideNotSelect, "")
                        Exit Function
                    End If
                Else
                    '初回かつ面指定を選択して、PDF印刷ONはNG
                    If rbSurimen.Checked = True And chkPDFPrint.Checked = True Then
                        ' With a numerator of 1, the side-specified option cannot be combined with
                        ' PDF printing.
                        ShowMessage("E", Msg_E_Print_SurimenPrintFail, "")
                        Exit Function
                    End If

                End If
            End If

            ' The denominator is the text between the last "/" and the last ")"; for "(4/10)",
            ' nPos is at "/" and nPos2 at ")", so Substring yields "10" and the denominator is 10.
            Dim nPos As Integer = sData.LastIndexOf("/")

            Dim nPos2 As Integer = sData.LastIndexOf(")")

            '初回用
            If nPos = -1 Then
                ' Text with no "/" gets a denominator of 1.
                iMentsukeBunbo = 1
            Else
                sData = sData.Substring(nPos + 1, nPos2 - 1 - nPos)
                iMentsukeBunbo = CInt(Val(sData))
            End If
            '裏面回転による印刷
            clsLog.Debug("ConfigKeys.UraPrintRotate=" & ConfigKeys.UraPrintRotate, Nothing)
            ' The back-side ID and angle are filled only when back rotation is on; otherwise the
            ' caller's values (empty and 0) stay.
            If gf_Config_Get(ConfigKeys.UraPrintRotate) = "1" Then
                sUraMentsukeID = .GetValue("sUraMentsukeID", 0)
                Try
                    ' If the angle does not parse, the exception is swallowed and lUraAngle keeps
                    ' its previous value.
                    lUraAngle = Long.Parse(.GetValue("lUraAngle", 0))
                Catch ex As Exception

                End Try
            End If
            ' True is set only after every check has passed.
            lf_GetMentsuke = True

        End With

    End Function

    ''' <summary>
    ''' Runs the whole print: it validates input, gets the imposition, builds the target row list,
    ''' outputs each page, updates print dates and history, then shows the result and closes the
    ''' form on success.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Const startname As String = "[start]"
        'ログ出力
        clsLog.info(startname)

        '面モードによる印刷確認対応 2023/09/15
        Dim bPrintMen As Boolean = False
        ' bPrintMen is True only in side mode with the side-specified option chosen and PDF
        ' printing off; it is passed on to every lf_PDFPrint call.
        If gf_Config_Get(ConfigKeys.PrintSideMode) = "1" Then
            If rbSurimen.Checked = True AndAlso chkPDFPrint.Checked = False Then bPrintMen = True
        End If

        Dim bChouhyou As Boolean = False  '長票チェック

        Dim bDaishi As Boolean = False  '台紙チェック

        Dim iPrintSide As Integer = 0 '印刷面フラグ（2:両面、1:裏面、0:表面)
        ' The side flag goes to gf_Check_OutputData and INSERT_RIREKI; side-specified counts as
        ' both sides (2) and also forces simultaneous front/back printing on.
        If rbUra.Checked = True Then
            '裏面の場合
            iPrintSide = 1
        ElseIf rbRyomen.Checked = True Then
            '両面の場合
            iPrintSide = 2
        ElseIf rbSurimen.Checked = True Then
            '面指定の場合
            iPrintSide = 2
            chkHyouriDouji.Checked = True
        End If

        ' Required-field settings are applied before the input check, so the check sees the
        ' current required state.
        Call Me.InputNeedSetting()

        Dim sMsg As String = ""

        '入力チェックエラー時
        If ExistInputErrorAllControl(sMsg) = True Then

            '入力エラーメッセージ
            Call ShowMessage("E", Msg_E_Message, sMsg)
            Exit Sub

        End If

        ' The resize values are checked separately, and a failure stops the run before any data is
        ' touched.
        If Check_ResizeValue() = False Then
            '入力エラーメッセージ
            Call ShowMessage("E", Msg_E_Resize_Fail, "")
            Exit Sub
        End If

        '台紙ID順ソート
        '台紙IDでソートを行い、印字毎に台紙を切り替える
        If chkDaishi.Checked Then
            ' With mounts on, the print data is re-sorted by mount order and ID so rows sharing a
            ' mount are next to each other; the page split below relies on this.
            bDaishi = True
            '台紙のソート
            gs_Table_ReSort(_cPrintData, _GenkoListSort, "lDaishiSort,lDaishiID")
        End If

        Dim gSum As Integer
        gSum = _cPrintData.GetAllRows.Count
        ' PDF printing of more than 100 rows is refused unless auto-verification mode is on.
        If gSum > 100 Then
            If chkPDFPrint.Checked = True Then
                If gf_Config_Get(ConfigKeys.AutoVerificationMode) <> "1" Then
                    ShowMessage("E", Msg_E_Print_PDFPrintMax, "")
                    Exit Sub
                End If
            End If
        End If

        '出力データチェック
        If gf_Check_OutputData(_cPrintData, _cPatternData, bChouhyou, iPrintSide) = False Then
            ' gf_Check_OutputData may set bChouhyou through its ByRef argument; the value is later
            ' passed to lf_PDFPrint.
            Exit Sub
        End If

        '最終判定（出力データ件数確認）
        If gSum = 0 Then
            '0件の場合
            clsLog.Debug("データ0件のため、終了", Nothing)
            Exit Sub
        End If

        Dim iMentsukeBunshi As Integer '面付け（分子）
        Dim sMentsukeID As String = ""   '面付ID
        Dim iMentsukeBunbo As Integer '面付け（分母）

        '面付数取得
        Dim sUraMentsukeID As String = ""   '面付ID
        Dim lUraAngle As Long = 0

        '（2019/05/XX）新装版対応
        Dim bTate As Boolean = False

        Dim lstTargetRowNo As New List(Of Integer) '実際の出力テーブルの行インデックス

        ' Any lookup or side-choice error stops the run here, before the printer is changed or
        ' rows are locked.
        If lf_GetMentsuke(cbMentsuke.Text, sMentsukeID, iMentsukeBunshi, iMentsukeBunbo, sUraMentsukeID, lUraAngle) = False Then Exit Sub
        '（2019/05/XX）新装版対応
        If sMentsukeID <> "" Then
            ' The vertical flag is set only when "Tate" appears after the first character of the
            ' ID, because IndexOf must be greater than 0.
            If sMentsukeID.IndexOf("Tate") > 0 Then
                bTate = True
            End If
        End If

        '写真部分券面付加算
        _AddJobNo = 0
        ' An empty AddJobNo setting leaves _AddJobNo at 0.
        If gf_Config_Get(ConfigKeys.AddJobNo) <> "" Then
            _AddJobNo = CInt(gf_Config_Get(ConfigKeys.AddJobNo))
        End If


        '印刷プリンタ設定
        Dim bEngineCardPrinter As Boolean = False
        Dim sDefPrinter As String = ""
        Dim sCardPrinter As String = ""
        Dim bChgPrinter As Boolean = False
        If chkPDFPrint.Checked = True Then
            Dim bPrtCancel As Boolean = False
            ' AutoPrintCheck may switch the printer and fill sDefPrinter and sCardPrinter;
            ' bChgPrinter records whether the default printer must be put back at the end.
            bChgPrinter = AutoPrintCheck("cbPrinterNameCard", bEngineCardPrinter, sDefPrinter, sCardPrinter, bPrtCancel)
            If bPrtCancel = True Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        End If

        clsLog.Debug("出力開始：" + Format(Now, "hhmmssfff"), Nothing)
        lstTargetRowNo.Clear()

        '出力部数
        Dim iOutputSumCount As Integer = 0
        ' Val turns non-numeric text into 0, so a bad entry gives a count of 0 rather than an
        ' error.
        If txt1HakoMaisu.Text <> "" Then
            iOutputSumCount = CInt(Val(txt1HakoMaisu.Text))
        End If

        '出力セット数
        Dim iOutputCount As Integer = 0
        If txtHakoMaiShikii.Text <> "" Then
            iOutputCount = CInt(Val(txtHakoMaiShikii.Text))
        End If

        '出力予備部数
        Dim iOutputRestCount As Integer = 0
        If txtExtraBusu.Text <> "" Then
            iOutputRestCount = CInt(Val(txtExtraBusu.Text))
        End If

        lstTargetRowNo.Clear()

        Dim PrintInfo_LE As New List(Of tLEPrint)
        ' In auto-count mode each row index is repeated once per box it needs. With lMoskmNum 250,
        ' a threshold of 100 and 100 per box, the division gives 2 with a remainder of 50, so the
        ' index is added 3 times; with lMoskmNum 5 it is added 5 times.
        If chkBusuAuto.Checked AndAlso iMentsukeBunshi > 1 Then
            '面付が2面以上の場合にのみ、2部取りチェックを有効

            clsLog.info("注文数自動計算　ON　面付数の分子が1より多い")
            '印刷
            Dim lMoskm As Long
            Dim num As Long
            Dim numMoskm As Long
            Dim moskmCnt As Integer = 0
            For Each r As DataRow In _cPrintData.GetAllRows()
                lMoskm = CLng(r("lMoskmNum"))
                If lMoskm > iOutputCount Then
                    numMoskm = gf_Divide_Int(lMoskm, iOutputSumCount)
                    If gf_Divide_Mod(lMoskm, iOutputSumCount) <> 0 Then
                        numMoskm += 1
                    End If
                Else
                    numMoskm = lMoskm
                End If
                ' A row with a count of 0 still gets one entry.
                If numMoskm = 0 Then
                    numMoskm = 1
                End If

                For num = 1 To numMoskm
                    lstTargetRowNo.Add(moskmCnt)
                Next

                moskmCnt += 1
            Next

            gSum = lstTargetRowNo.Count

        Else
            clsLog.info("注文数自動計算　OFF　または面付数の分子が1")
            '全データの行インデックスを追加
            For n As Integer = 0 To gSum - 1
                '面指定が裏面の場合、裏データのあるデータ行のみ
                If rbUra.Checked And _cPrintData.GetRow(n)("lPrintSide") = "0" Then
                    Continue For
                End If

                ' Without auto-count each row is listed once, except that back-only printing skips
                ' rows whose lPrintSide is "0".
                lstTargetRowNo.Add(n)

            Next

            gSum = lstTargetRowNo.Count
            ' 2部取印鑑 20240205
            If bLE_Option Then gfLE_MakePrintInfo(PrintInfo_LE, _cPrintData, iOutputCount, iOutputSumCount)
        End If

        ' When the count does not fill whole pages the user must confirm, for example 10 rows with
        ' 4 per page leaves 2; choosing Cancel stops the run.
        If gf_Divide_Mod(gSum, iMentsukeBunshi) <> 0 Then
            If ShowMessage("C", Msg_C_Print_MentsukeCount, "") = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        End If
        Dim lstLastPrintLIBID As New List(Of String)
        Dim lstRIREKI As New List(Of String)
        Dim cTblMoskm As New clsDataTable("tblMoskm", Nothing)

        '印刷時の重複チェックを外す
        Dim iNum As Integer = 0
        ' Every row of the table is locked, not just the targets; the Finally block releases them
        ' all with gf_Lock_Release(0).
        For iNum = 0 To _cPrintData.TableValue.Rows.Count - 1
            Dim sMoskmID As String = Val(_cPrintData.TableValue.Rows(iNum).Item("lMoskmID"))
            gf_Lock_Insert(CLng(sMoskmID), 1)
        Next


        Dim iMentsukeSithi As Integer = 0
        Dim lstPageSplitNo As New List(Of Integer)
        Dim lstPrintNo As New List(Of Integer)
        Dim lstUraPrintNo As New List(Of Integer)

        Dim lstLastCode128 As List(Of String) = Nothing

        Dim i As Integer = 0
        Dim j As Integer = 0

        Dim iRowIndex As Integer = 0

        Dim iPrintIndex As Integer = 0

        Dim bCancel As Boolean = False

        Dim sDaishiName As String = ""

        Dim lstUraPrint As New List(Of String)

        Dim lstUraPrintNoList As New List(Of Integer)

        Dim bRet As Boolean = False
        Dim bPrintFail As Boolean = False

        Try
        clsLog.info("データ出力開始")
        Me.Cursor = Cursors.WaitCursor

        ' The loop handles one page per pass: i is moved forward by iPrintIndex at the end of the
        ' pass, which together with Next adds the page size. With 10 targets and 4 per page the
        ' passes cover 0–3, 4–7 and 8–9.
        For i = 0 To gSum - 1 Step 1
            '改ページ数の初期化
            iPrintIndex = iMentsukeBunshi - 1
            ' The last page is clamped to the final target, so it may hold fewer rows than the
            ' numerator.
            iRowIndex = CInt(i + iMentsukeBunshi - 1)
            If iRowIndex > (gSum - 1) Then
                iRowIndex = gSum - 1
            End If
            'ログ出力
            clsLog.info("データ出力　From:" & i & "  To:" & iRowIndex)

            Dim bPageChange As Boolean = False

            If bDaishi = True Then '台紙出力の場合
                Dim sD_PrintDataDaishi As String = _cPrintData.GetValue("sDaishiName", lstTargetRowNo(i))

                ' The page ends early at the first row whose mount name differs, and iPrintIndex
                ' is reset so the next pass starts at that row. For example, with 4 per page and
                ' rows 0–1 on mount A, this pass covers 0–1 and the next one starts at 2.
                For j = (i + 1) To iRowIndex
                    Dim checkDaishi As String = _cPrintData.GetValue("sDaishiName", lstTargetRowNo(j))
                    If sD_PrintDataDaishi <> checkDaishi Then

                        iRowIndex = j - 1
                        '改ページ数を再設定
                        iPrintIndex = iRowIndex - i

                        Exit For

                    End If
                Next

                ' The first page always counts as a mount change, and later pages count as one
                ' only when the name differs from the last mount used.
                If i = 0 Then
                    bPageChange = True
                Else
                    If sDaishiName <> sD_PrintDataDaishi Then
                        bPageChange = True
                    End If
                End If

                If bPageChange Then
                    '台紙変更
                    If gf_Config_Get(ConfigKeys.WithNoAcrobatPrintDialog) = "1" Then
                        '2023/03/24 killjobsの廃止
                    Else
                        ' Before a mount change, the pages gathered for the previous mount are
                        ' printed with the final flag False, so they come out before the user
                        ' swaps paper.
                        lf_PDFPrint(lstUraPrint, lstUraPrintNoList, sMentsukeID,
                                    False, bChouhyou, iMentsukeBunshi, bPrintMen, bChgPrinter, PrintInfo_LE, sCardPrinter)

                    End If
                    lstUraPrint.Clear()
                    lstUraPrintNoList.Clear()
                    clsLog.info("台紙変更　台紙名:" + sD_PrintDataDaishi)
                    Call ShowMessage("I", Msg_I_Daishi_Change, sD_PrintDataDaishi)

                    sDaishiName = sD_PrintDataDaishi
                End If

            End If

            ' The barcode template lines are rebuilt on every page; iMentsukeSithi is passed as
            ' the count printed in the barcode.
            lf_Make_Code128Barcode(lstLastCode128, sMentsukeID, iMentsukeBunshi, iMentsukeSithi)

            ' With this config switch on and a denominator of 70, the barcode lines are replaced
            ' by the QR sheet filled from the page's first target row.
            If gf_Config_Get(ConfigKeys.Rennotec_Add70Mentsuke) = "1" Then
                If iMentsukeBunbo = 70 Then
                    Dim row As DataRow = _cPrintData.GetRow(lstTargetRowNo(i))
                    lf_Make_RennotecQRSheet(lstLastCode128, row)
                End If
            End If

            ' In no-dialog mode without the LE option, each page is printed on its own, so the
            ' gathered lists are emptied before every page.
            If gf_Config_Get(ConfigKeys.WithNoAcrobatPrintDialog) = "1" And bLE_Option = False Then
                lstUraPrint.Clear()
                lstUraPrintNoList.Clear()
            End If

            '作成した出力EPSファイルをリストに保持（同時に複数データをひとつのEPSファイルに出力する場合がある為）
            bRet = ls_EpsText_Make(_cPrintData, _cPatternData, iMentsukeBunshi, iMentsukeBunbo, sMentsukeID,
                                   lstTargetRowNo,
                                   i, iRowIndex,
                                   iMentsukeSithi,
                                   iOutputSumCount, iOutputCount, iOutputRestCount,
                                   bCancel, bPageChange, lstUraPrint, lstUraPrintNoList, lstLastCode128,
                                   lstPageSplitNo, lstPrintNo, sUraMentsukeID, lUraAngle)

            If bRet = True Then
                clsLog.info("EpsText 出力成功")

                If gf_Config_Get(ConfigKeys.WithNoAcrobatPrintDialog) = "1" And bLE_Option = False Then
                    If chkPDFPrint.Checked = True Then
                        ' Both-sides-together printing is requested only when both-sides and
                        ' simultaneous front/back are checked; a failure is remembered in
                        ' bPrintFail and the loop keeps going.
                        bRet = PDFPrint_AcrobatWithNoDialog(lstUraPrint, lstUraPrintNoList, Microsoft.VisualBasic.IIf(rbRyomen.Checked = True And chkHyouriDouji.Checked = True, True, False), bTate, sErrorMsg, PrintInfo_LE, sCardPrinter)
                        If bRet = False Then
                            clsLog.info("Acrobatでの出力に失敗")
                            bPrintFail = True
                        End If
                    Else
                        ' Without PDF printing, no-dialog mode only copies the made files to the
                        ' export folder.
                        PDFCopyExportFolder(lstUraPrint)
                    End If


                End If
                ' Test prints and failed pages leave the database untouched.
                If chkTestPrint.Checked = False Then
                    If bRet = True Then
                        If bLE_Option = False Then
                            lstRIREKI.Clear()
                            For iTargetIndex As Integer = i To iRowIndex
                                '重複チェックを外し、履歴に複数追加
                                If lstLastPrintLIBID.Contains(lstTargetRowNo(iTargetIndex)) = False Then
                                    ' lstLastPrintLIBID keeps a row that appears several times in
                                    ' auto-count mode from updating its date or history more than
                                    ' once.
                                    Dim lLastMoskmID As Long
                                    lLastMoskmID = Val(_cPrintData.GetValue("lMoskmID", lstTargetRowNo(iTargetIndex)))

                                    ' Rows with an ID of 0 update the date only through the edited
                                    ' record number, and only when the form was not opened from
                                    ' the list and that number is neither empty nor "0".
                                    If lLastMoskmID <> 0 Then
                                        '最終印刷年月日更新(面付端材印刷を除く）
                                        cTblMoskm.DBUpdate("dLastPrintDate=" & Add_SingleQuotes(Now().ToString("yyyy/MM/dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)), "lMoskmID=" & lLastMoskmID.ToString, True)
                                    Else
                                        If _bCallFromList = False And _sEditDataNo <> "" And _sEditDataNo <> "0" Then
                                            cTblMoskm.DBUpdate("dLastPrintDate=" & Add_SingleQuotes(Now().ToString("yyyy/MM/dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)), "lMoskmID=" & _sEditDataNo, True)
                                        End If
                                    End If

                                    '印刷対象IDリストに追加
                                    Call lstLastPrintLIBID.Add(lstTargetRowNo(iTargetIndex))
                                    '履歴追加分にも追加（印刷履歴追加用)
                                    Call lstRIREKI.Add(lstTargetRowNo(iTargetIndex))
                                End If
                            Next

                            ' History is inserted only for rows new to this page, and a failed
                            ' insert is just logged.
                            If lstRIREKI.Count > 0 Then
                                If INSERT_RIREKI(_cPrintData, lstRIREKI, iPrintSide) = False Then
                                    '印刷履歴登録 失敗
                                    clsLog.info("印刷履歴登録　失敗")
                                Else
                                    '印刷履歴登録 成功
                                    clsLog.info("印刷履歴登録　成功")
                                End If
                            End If

                        End If

                        If gf_Config_Get(ConfigKeys.Lordara_Mode) = "1" Then
                            '台帳の最終印刷年月日を更新
                            Dim cTblDaicho As New clsDataTable("tblDaicho", Nothing)

                            ' In this mode every row of the table gets its ledger print date set,
                            ' and this is repeated on every successful page.
                            For Each row As DataRow In _cPrintData.TableValue.Rows
                                cTblDaicho.DBUpdate("dMeishiPrint=" & Add_SingleQuotes(Now().ToString("yyyy/MM/dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)), "lGenkoID=" & row.Item("lGenkoID"), True)
                            Next
                        End If
                    End If
                End If
            Else
                clsLog.info("EpsText 出力失敗")
                ' A failed page build ends the loop with bRet False, which gives the failure or
                ' cancel message below.
                Exit For
            End If
            ' This jump, together with Next, moves i to the first row of the next page.
            i = i + iPrintIndex
        Next i
        clsLog.Debug("出力終了", Nothing)
        ' A PDF print failure on any page makes the whole run count as failed, even if the last
        ' page succeeded.
        If bPrintFail Then bRet = False


        ' 複数部出力　アドオン対応 2020.06.29
        If bLE_Option Then gfLE_NumAdjust(PrintInfo_LE, lstUraPrint, lstUraPrintNoList, lstPageSplitNo, lstPrintNo)

        If (gf_Config_Get(ConfigKeys.WithNoAcrobatPrintDialog) = "1") And bLE_Option = False Then
            If chkPDFPrint.Checked = True Then
                If sCardPrinter <> "" Then
                    ' The printui command is run with placeholders for the card printer's name and
                    ' a file, for the card printer chosen by AutoPrintCheck.
                    PrinterProperty("rundll32.exe printui.dll, PrintUIEntry /Sr /n \""%Printer%\"" /a \""%FileName%\""", sCardPrinter)
                End If

                If gf_Config_Get(ConfigKeys.AcrobatReaderPrint) = "1" Then
                    '閉じない
                Else
                    ' The background PDF process is ended unless the reader-print setting asks for
                    ' it to stay open.
                    Call PDFBackGroundProcessEnd()
                End If
            End If
        Else
            ' In the other mode, the pages still held are printed here. bRet takes this result,
            ' and stays False when a pass failed; it decides the final message.
            bRet = lf_PDFPrint(lstUraPrint, lstUraPrintNoList, sMentsukeID,
                                True, bChouhyou, iMentsukeBunshi, bPrintMen, bChgPrinter,
                               PrintInfo_LE, sCardPrinter) And bRet

        End If

        ' 複数部出力　アドオン対応 2020.06.29
        If bLE_Option Then
            ' With the LE option, date and history updates are done here for the whole run instead
            ' of once per page.
            gfLE_PrintUpdateAndInsert(lstLastPrintLIBID, lstRIREKI, PrintInfo_LE, _cPrintData, cTblMoskm, _bCallFromList, _sEditDataNo, iPrintSide)
        End If

        Finally
        ' The cursor and the row locks are reset even when printing throws.
        Me.Cursor = Cursors.Default

        '印刷時の重複チェックを外す
        gf_Lock_Release(0)
        End Try


        '出力完了メッセージ
        If bChgPrinter = True AndAlso bEngineCardPrinter = True AndAlso sDefPrinter <> "" Then
            ' The default printer is restored only when it was switched, the card printer was used
            ' and a previous default was captured.
            gf_SetDefaultPrinter(sDefPrinter)
        End If
        ' On success the display values are saved and the form closes; otherwise the message
        ' depends on whether the page build reported a cancel.
        If bRet = True Then
            '印刷完了
            _bPrint = True
            clsLog.info("データ出力完了")
            ShowMessage("I", Msg_I_Print_Success, "")
            '印刷完了メッセージOK後に行う
            Call SaveDisplayValueToXML()
            Me.Close()
        Else
            If bCancel = True Then
                clsLog.info("データ出力キャンセル")
                Call ShowMessage("I", Msg_I_Print_Cancel, "")
            Else
                clsLog.info("データ出力失敗　その他エラー")
                Call ShowMessage("E", Msg_E_Print_Fail, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds lstCode128 from the barcode template for this ID and numerator; when GetCode128File
    ''' returns "", the list is left empty.
    ''' </summary>
    Private Sub lf_Make_Code128Barcode(ByRef lstCode128 As List(Of String), sMentsukeID As String, iMentsukeBunshi As Integer, iOutputSumCount As Integer)
        lstCode128 = New List(Of String)

        ' The template file name comes from "Men_" plus the ID and the numerator.
        Dim sMentsukeID_And_Bunshi As String = GetCode128File("Men_" & sMentsukeID, iMentsukeBunshi)
        If sMentsukeID_And_Bunshi <> "" Then
            Dim sObj As String = ""
            Dim sString As String = ""
            Dim sCode128 As String = ""
            'コード128
            sString = gf_Config_Get(ConfigKeys.PC_ID_For_CODE128) & "_" & Format(Now(), "MM/dd_HH:mm:ss_") & Format(iOutputSumCount, "000")

            ' The barcode data is made from an empty object string and the count; the readable
            ' text holds the PC ID, the current time and the count padded to three digits, for
            ' example 7 becomes "007".
            sCode128 = gf_CODE128String_Make(sObj, iOutputSumCount)

            Dim sCode As String = gf_CODE128_Make(sCode128, iOutputSumCount)
            'CODE128出力ファイルの読込
            gf_TextFile_Open(gf_FileFolder_Get("systemdef\", False) & sMentsukeID_And_Bunshi, lstCode128, "Default")

            ' Every line of the template has its %CODE128% and %STRING% placeholders replaced.
            For iCntC As Integer = 0 To lstCode128.Count - 1
                If lstCode128(iCntC).Contains("%CODE128%") Then
                    lstCode128(iCntC) = lstCode128(iCntC).Replace("%CODE128%", sCode)
                End If
                If lstCode128(iCntC).Contains("%STRING%") Then
                    lstCode128(iCntC) = lstCode128(iCntC).Replace("%STRING%", sString)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Replaces lstCode128 with QRInsert.txt, whose %column% placeholders are filled from the given
    ''' row; if the file is missing, the list ends up empty.
    ''' </summary>
    Private Sub lf_Make_RennotecQRSheet(ByRef lstCode128 As List(Of String), ByRef dRow As DataRow)

        lstCode128 = New List(Of String)

        Dim sFilePath As String = gf_FileFolder_Get("systemdef\", False) & "QRInsert.txt"

        If File.Exists(sFilePath) Then

            gf_TextFile_Open(sFilePath, lstCode128, "Default")

            Dim iPoint As Integer
            Dim iPointEnd As Integer
            Dim sColName As String
            Dim sVal As String

            ' Only the first %name% on each line is looked at: for "X %sName% Y", iPoint is 3 and
            ' the closing % is found at 8, giving "sName".
            For iCntC As Integer = 0 To lstCode128.Count - 1

                If lstCode128(iCntC).Contains("%") Then
                    iPoint = lstCode128(iCntC).IndexOf("%") + 1
                    iPointEnd = lstCode128(iCntC).IndexOf("%", iPoint + 1)
                    ' With no closing %, iPointEnd equals iPoint, so the name is empty.
                    If iPointEnd < 0 Then iPointEnd = iPoint
                    sColName = lstCode128(iCntC).Substring(iPoint, iPointEnd - iPoint)
                    ' Names that are not columns of the row leave the line unchanged; a found name
                    ' is replaced at every place it occurs on the line.
                    If dRow.Table.Columns.Contains(sColName) Then
                        sVal = dRow.Item(sColName).ToString()
                        lstCode128(iCntC) = lstCode128(iCntC).Replace("%" & sColName & "%", sVal)
                    End If
                End If

            Next

        End If

    End Sub


End Class
