' Checks that the image files named in layout pattern files exist for the selected print rows, and
' turns those rows into front and back EPS text files that are imposed, converted to PDF and later
' merged. gf_SelectedData_CheckImageExist resolves the front and back pattern files for each row
' and asks pf_Lof_CheckImageExist for a report of missing images, then writes any findings to a
' text file. ls_EpsText_Make fills OmoteEps.txt and UraEps.txt in the work folder row by row and
' works out a copy count. It then calls gf_EPSText_Print for each side to print, which sets up the
' imposition library, runs it and converts pageup.utf to a PDF. Each PDF path and its count are
' appended to lists passed by reference, and PDFCombine or PDFCombinePageNum read those lists
' afterwards.
Option Strict Off
Option Explicit On

Imports System.IO
Imports AsysExtendControl
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing

Partial Public Class frmOutput
    Inherits AefBase

    ''' <summary>
    ''' 画像存在チェック
    ''' </summary>
    ''' <param name="cPrintData"></param>
    ''' <param name="cPatternData"></param>
    ''' <returns>True 画像 無し  False 対象の画像が全て存在する</returns>
    ''' <remarks>2013/10/03</remarks>
    Private Function gf_SelectedData_CheckImageExist(ByRef cPrintData As clsDataTable, ByRef cPatternData As clsDataTable) As Boolean

        ' Stays False unless at least one missing image is found, in which case the report file
        ' has been written and True is returned.
        gf_SelectedData_CheckImageExist = False

        Dim lngMoskmID As Long
        Dim intPatternID As Integer
        Dim iUraPatIDCol As Integer
        Dim sOmotePat As String
        Dim sUraPat As String
        Dim sFolder As String
        Dim iOmoteUraAri As Integer
        Dim ret As String
        Dim strImageNotExist As String
        ' Per-row findings, index 0 for the front and 1 for the back, matching OMOTE and URA
        ' below.
        Dim trgArr(1) As String
        ' lPrintSide is compared as text against "0"; any other value, blank included, makes the
        ' row two-sided.
        Const SHAHAN = "0"
        Const OMOTE = 0
        Const URA = 1

        strImageNotExist = ""

        ' Pattern file names from gf_GetLofFromPattern are relative to this folder, so every
        ' existence check joins the two.
        sFolder = gf_FileFolder_Get("pattern\", False)

        For Each dPrintRow As DataRow In cPrintData.GetAllRows
            lngMoskmID = gf_DataRow_GetData(dPrintRow, "lMoskmID")
            If gf_DataRow_GetData(dPrintRow, "lPrintSide") = SHAHAN Then
                iOmoteUraAri = OMOTE
            Else
                iOmoteUraAri = URA
            End If

            intPatternID = 0
            iUraPatIDCol = 0
            sOmotePat = ""
            sUraPat = ""
            ' CInt reads the row item directly, so a DBNull or non-numeric lPatternID throws here
            ' instead of being defaulted like the gf_DataRow_GetData reads above.
            intPatternID = CInt(dPrintRow.Item("lPatternID"))
            sOmotePat = gf_GetLofFromPattern(cPatternData, intPatternID, OMOTE, Nothing)

            If iOmoteUraAri = URA Then
                ' The back pattern id is read only for two-sided rows, so one-sided rows need no
                ' ura_lPatternID value.
                iUraPatIDCol = CInt(dPrintRow.Item("ura_lPatternID"))
                sUraPat = gf_GetLofFromPattern(cPatternData, iUraPatIDCol, URA, Nothing)
            End If

            ' Cleared for each row so findings never carry over from the previous row.
            trgArr(0) = ""
            trgArr(1) = ""
            If sOmotePat <> "" Then
                ' A pattern file that is absent on disk adds nothing to the report; only images
                ' named by layouts that exist are checked.
                If File.Exists(sFolder & sOmotePat) Then
                    ret = pf_Lof_CheckImageExist(dPrintRow, (sFolder & sOmotePat), OMOTE)
                    If ret <> "" Then
                        trgArr(OMOTE) = trgArr(OMOTE) & "おもて面" & vbCrLf
                        trgArr(OMOTE) = trgArr(OMOTE) & ret & vbCrLf
                    End If
                End If
            End If
            ' Both conditions are evaluated because And does not short-circuit, but both are plain
            ' comparisons; the back is checked only for two-sided rows with a resolved back
            ' pattern.
            If iOmoteUraAri = URA And sUraPat <> "" Then
                If File.Exists(sFolder & sUraPat) Then
                    ret = pf_Lof_CheckImageExist(dPrintRow, (sFolder & sUraPat), URA)
                    If ret <> "" Then
                        trgArr(URA) = trgArr(URA) & "うら面" & vbCrLf
                        trgArr(URA) = trgArr(URA) & ret & vbCrLf
                    End If
                End If
            End If
            ' Each row with findings gets a separator, its lMoskmID, then front findings before
            ' back findings. Example: row 12 with one missing fixed front image gives the
            ' separator, データNo：12, おもて面, then the block returned by pf_Lof_CheckImageExist.
            If trgArr(OMOTE) <> "" Or trgArr(URA) <> "" Then
                strImageNotExist = strImageNotExist & "----------------------------------------------------------" & vbCrLf
                strImageNotExist = strImageNotExist & "データNo：" & lngMoskmID & vbCrLf
                If trgArr(OMOTE) <> "" Then
                    strImageNotExist = strImageNotExist & trgArr(OMOTE)
                End If
                If trgArr(URA) <> "" Then
                    strImageNotExist = strImageNotExist & trgArr(URA)
                End If
            End If
        Next

        If strImageNotExist <> "" Then
            ' The report is written once after all rows; nothing is written when no image is
            ' missing.
            gf_TextFile_Save("ImageNotExist.txt", strImageNotExist, False, "Default", False)
            gf_SelectedData_CheckImageExist = True
        End If

    End Function

    ''' <summary>
    ''' 画像存在チェック
    ''' </summary>
    ''' <param name="dOutputRow"></param>
    ''' <param name="sLOFFile"></param>
    ''' <returns>存在しない場合メッセージ返す</returns>
    ''' <remarks></remarks>
    Private Function pf_Lof_CheckImageExist(ByRef dOutputRow As DataRow, ByVal sLOFFile As String, ByVal iPrintSide As Integer) As String

        ' Also returned when the layout cannot be opened, so an unreadable layout looks the same
        ' to the caller as one whose images all exist.
        pf_Lof_CheckImageExist = ""

        Dim sLOFContents As List(Of String)
        Dim sImageFile As String
        ' Both arrays are used from index 1 with index 0 left unused, so slot numbers match the
        ' numeric suffixes of the NAME= entries and of the sPartsSentaku and sParts columns.
        Dim bSentaku(4) As Boolean
        Dim bFileLine(10) As Boolean
        Dim sFileLineCol As String
        Dim sImageFileCode As String
        Dim sOrgaID As String
        Dim iFNo As Integer

        Dim sNotExist As String = ""

        '画像ファイル選択状態初期化
        For iFNo = 1 To 4
            bSentaku(iFNo) = False
        Next

        'FileLine用ファイル行存在有無状態初期化
        For i = 1 To 10
            bFileLine(i) = False
        Next

        'LOFを読む
        If gf_TextFile_Open(sLOFFile, sLOFContents, gf_Config_Get(ConfigKeys.CharCode)) Then
            '読み込んだLOFパターンの1行ごとに処理する
            For iFNo = 0 To sLOFContents.Count - 1

                '固定画像
                If sLOFContents(iFNo).Contains("FNAME=") And sLOFContents(iFNo).Contains("INCLUDE") = False Then
                    ' A line containing FNAME= without INCLUDE is treated as a fixed image; the
                    ' path is found by stripping the FNAME=" prefix, every double quote and every
                    ' tab. Example: a tab then FNAME="C:\img\logo.eps" becomes C:\img\logo.eps.
                    sImageFile = sLOFContents(iFNo)
                    sImageFile = sImageFile.Replace("FNAME=""", "")
                    sImageFile = sImageFile.Replace("""", "")
                    sImageFile = sImageFile.Replace(vbTab, "")
                    sImageFile = sImageFile.Trim

                    ' The fixed path is checked as written, so a relative path resolves against
                    ' the process working directory, not the pattern folder.
                    If File.Exists(sImageFile.Trim) = False Then
                        sNotExist = sNotExist & "固定画像：" & sImageFile & vbCrLf
                    End If
                End If

                ' These flags only record that the layout uses a selection field; the image code
                ' itself comes from the data row in the loop after the scan.
                If sLOFContents(iFNo).Contains("NAME=d_filesentaku1") Then
                    bSentaku(1) = True
                End If
                If sLOFContents(iFNo).Contains("NAME=d_filesentaku2") Then
                    bSentaku(2) = True
                End If
                If sLOFContents(iFNo).Contains("NAME=d_filesentaku3") Then
                    bSentaku(3) = True
                End If
                If sLOFContents(iFNo).Contains("NAME=d_filesentaku4") Then
                    bSentaku(4) = True
                End If

                ' A NAME=d_filesentaku1 line does not match here because the character after
                ' d_file is s, so selection fields and part fields are never confused.
                If sLOFContents(iFNo).Contains("NAME=d_file1") And sLOFContents(iFNo).Contains("NAME=d_file10") = False Then
                    bFileLine(1) = True
                End If
                If sLOFContents(iFNo).Contains("NAME=d_file2") Then
                    bFileLine(2) = True
                End If
                If sLOFContents(iFNo).Contains("NAME=d_file3") Then
                    bFileLine(3) = True
                End If
                If sLOFContents(iFNo).Contains("NAME=d_file4") Then
                    bFileLine(4) = True
                End If
                If sLOFContents(iFNo).Contains("NAME=d_file5") Then
                    bFileLine(5) = True
                End If
                If sLOFContents(iFNo).Contains("NAME=d_file6") Then
                    bFileLine(6) = True
                End If
                If sLOFContents(iFNo).Contains("NAME=d_file7") Then
                    bFileLine(7) = True
                End If
                If sLOFContents(iFNo).Contains("NAME=d_file8") Then
                    bFileLine(8) = True
                End If
                If sLOFContents(iFNo).Contains("NAME=d_file9") Then
                    bFileLine(9) = True
                End If
                ' The slot 1 test above skips "NAME=d_file10", so a layout that names d_file10
                ' sets slot 10 only and only that part column gets checked.
                If sLOFContents(iFNo).Contains("NAME=d_file10") Then
                    bFileLine(10) = True
                End If

            Next

            ' Selection images need an organisation id: when sOrgaID is empty, every selection
            ' slot is skipped even if the layout uses it.
            For i = 1 To 4
                sOrgaID = gf_DataRow_GetData(dOutputRow, "sOrgaID")
                If sOrgaID <> "" Then
                    If bSentaku(i) = True Then
                        '選択によるイメージファイル
                        sFileLineCol = "sPartsSentaku" & i
                        ' For the back side gf_Get_DBCol maps the column name to its back-side
                        ' column; the front uses the name unchanged.
                        If iPrintSide = 1 Then
                            sFileLineCol = gf_Get_DBCol(sFileLineCol, 1)
                        End If
                        ' These columns hold a code, not a path; gf_ImagePathConv_SentakuImage
                        ' builds the path from the organisation id and the code, and an empty path
                        ' is not reported.
                        sImageFileCode = gf_DataRow_GetData(dOutputRow, sFileLineCol)
                        If sImageFileCode <> "" Then
                            sImageFile = gf_ImagePathConv_SentakuImage(sOrgaID, sImageFileCode)
                            If sImageFile <> "" Then
                                If File.Exists(sImageFile.Trim) = False Then
                                    sNotExist = sNotExist & "選択画像" & i & "：" & sImageFile & vbCrLf
                                End If
                            End If
                        End If
                    End If
                End If
            Next

            ' Part columns sParts1 to sParts10 hold the image path directly; an empty value means
            ' that slot has no image and is not reported.
            For i = 1 To 10
                If bFileLine(i) = True Then
                    'イメージファイル
                    sFileLineCol = "sParts" & i
                    If iPrintSide = 1 Then
                        sFileLineCol = gf_Get_DBCol(sFileLineCol, 1)
                    End If
                    sImageFile = gf_DataRow_GetData(dOutputRow, sFileLineCol)
                    If sImageFile <> "" Then
                        If File.Exists(sImageFile.Trim) = False Then
                            sNotExist = sNotExist & "イメージ" & i & "：" & sImageFile & vbCrLf
                        End If
                    End If
                End If
            Next

            ' The pattern path heading is added only when something is missing, so an empty return
            ' still means nothing to report.
            If sNotExist <> "" Then
                sNotExist = "パターンファイル名：" & sLOFFile & vbCrLf & sNotExist
            End If

            pf_Lof_CheckImageExist = sNotExist

        End If

    End Function

    ''' <summary>
    ''' EPSファイル作成
    ''' </summary>
    ''' <param name="cPrintData">明細情報</param>
    ''' <param name="cPatternData">パターン情報</param>
    ''' <param name="iMentsukeBunshi"></param>
    ''' <param name="iMentsukeBunbo"></param>
    ''' <param name="sMentsukeID"></param>
    ''' <param name="lstID"></param>
    ''' <param name="lOutDataStart"></param>
    ''' <param name="lOutDataEnd"></param>
    ''' <param name="iOutputSumCount"></param>
    ''' <param name="iOneBoxPerSheets"></param>
    ''' <param name="iBoxPaperShikii"></param>
    ''' <param name="iPrintSabun"></param>
    ''' <param name="bPrintCancel"></param>
    ''' <param name="bDaishiChange"></param>
    ''' <param name="lstPDF"></param>
    ''' <param name="lstPDFPrintNum"></param>
    ''' <param name="lstPDFID"></param>
    ''' <param name="lstPDFPrintSide"></param>
    ''' <returns></returns>
    Private Function ls_EpsText_Make(ByRef cPrintData As clsDataTable, ByRef cPatternData As clsDataTable, _
                                     ByVal iMentsukeBunshi As Integer, ByVal iMentsukeBunbo As Integer, _
                                     ByVal sMentsukeID As String, ByRef lstID As List(Of Integer), _
                                     ByVal lOutDataStart As Long, ByVal lOutDataEnd As Long, _
                                     ByRef iOutputSumCount As Integer, ByVal iOneBoxPerSheets As Integer, _
                                     ByVal iBoxPaperShikii As Integer, ByVal iPrintSabun As Integer, _
                                     ByRef bPrintCancel As Boolean, ByVal bDaishiChange As Boolean, _
                                     ByRef lstPDF As List(Of String), ByRef lstPDFPrintNum As List(Of Integer), _
                                     ByRef lstCode128 As List(Of String), ByRef lstPDFID As List(Of Integer), _
                                     ByRef lstPDFPrintSide As List(Of Integer), ByRef sMentsukeIDUra As String, ByRef lRotateAngle As Long) As Boolean

        ' True is returned only after every side chosen for printing has been imposed and
        ' converted; an earlier failure exits with False, leaving any entries already added to the
        ' PDF lists in place.
        ls_EpsText_Make = False

        Dim sEpsText(1) As String
        Dim iPrintSide As Integer
        Dim sPrintJobName As String = ""
        Dim dOffsetX_Omote As Double
        Dim dOffsetY_Omote As Double
        Dim dOffsetX_Ura As Double
        Dim dOffsetY_Ura As Double
        Dim dResize_OmoteTate As Double
        Dim dResize_UraTate As Double
        Dim dResize_OmoteYoko As Double
        Dim dResize_UraYoko As Double
        Dim lngPatternID As Long
        Dim sLOFPath As String
        Dim sMentsukeIDnow As String
        Dim sHaisoName As String = ""
        Dim iTateYoko As Integer
        Const OMOTE As Integer = 0
        Const URA As Integer = 1

        Const MENTSUKE_ROTATE_TATE As Integer = 0

        ' Form values are read once here; CDbl throws if an offset or resize box holds non-numeric
        ' text.
        Dim bWakusen As Boolean = chkWakusen.Checked
        Dim bTestPrint As Boolean = chkTestPrint.Checked
        Dim bHyouriDouji As Boolean = chkHyouriDouji.Checked
        Dim bBusuAuto As Boolean = chkBusuAuto.Checked
        dOffsetX_Omote = CDbl(txtOffsetOX.Text)
        dOffsetY_Omote = CDbl(txtOffsetOY.Text)
        dOffsetX_Ura = CDbl(txtOffsetUX.Text)
        dOffsetY_Ura = CDbl(txtOffsetUY.Text)
        dResize_OmoteTate = CDbl(txtResizeOT.Text)
        dResize_UraTate = CDbl(txtResizeUT.Text)
        dResize_OmoteYoko = CDbl(txtResizeOY.Text)
        dResize_UraYoko = CDbl(txtResizeUY.Text)

        Dim OldPatID As Long
        Dim PatternNo As System.Data.DataRow = Nothing
        Dim sOutDataRow As DataRow

        'ファイル名
        sEpsText(0) = gf_FileFolder_Get("work\", False) & "OmoteEps.txt"
        sEpsText(1) = gf_FileFolder_Get("work\", False) & "UraEps.txt"

        '削除
        gf_File_Delete(sEpsText(0))
        ' Both work files are removed before any header or data is written, so each call starts
        ' without content from an earlier run.
        gf_File_Delete(sEpsText(1))

        Dim sPatternCol As String
        Dim lngOffset As Long
        Dim iPrintSideLoop As Integer
        Dim bPrintSideFlg As Boolean

        bPrintSideFlg = False

        ' One scratch row built from the table schema is reused; each iteration overwrites all its
        ' items with the row chosen through lstID, replacing whatever the helpers below set for
        ' the previous row.
        sOutDataRow = cPrintData.TableValue.NewRow

        ' lOutDataStart and lOutDataEnd are positions in lstID, not row ids; lstID maps each
        ' position to the source row.
        For lLoop = lOutDataStart To lOutDataEnd

            sOutDataRow.ItemArray = cPrintData.GetRowCopy(lstID.Item(CInt(lLoop)))

            ' Val turns a blank or non-numeric lPrintSide into 0, so such rows are handled as
            ' one-sided.
            iPrintSide = Val(gf_DataRow_GetData(sOutDataRow, "lPrintSide"))

            ' Records whether any row in the range is two-sided; after the loop this decides
            ' whether the back file gets an extra filler entry.
            If iPrintSide = 1 Then
                bPrintSideFlg = True
            End If
            clsLog.info("EpsTextの作成　lMoskmID：" & sOutDataRow("lMoskmID"))
            clsLog.info("EpsTextの作成　iMeishiType：" & iPrintSide)

            clsLog.Debug("gf_Config_Get(ConfigKeys.Welbetor_LocationCodePrint)=" & gf_Config_Get(ConfigKeys.Welbetor_LocationCodePrint), Nothing)
            ' sHaisoName is overwritten for each row, so the name later passed to printing as the
            ' location text is the last row's.
            If gf_Config_Get(ConfigKeys.Welbetor_LocationCodePrint).Equals("1") Then
                'ロケーションコード印字に出力される宛名を取得
                sHaisoName = gf_DataRow_GetData(sOutDataRow, "sHaisoName")
            End If

            '面ごとに処理する
            For iPrintSideLoop = 0 To iPrintSide

                ' The side loop covers side 0 only for one-sided rows and sides 0 and 1 for
                ' two-sided rows; gf_Get_DBCol picks the pattern column for the current side.
                sPatternCol = gf_Get_DBCol("lPatternID", iPrintSideLoop)
                lngPatternID = CLng(Val(gf_DataRow_GetData(sOutDataRow, sPatternCol)))
                ' A zero pattern id ends this row's side loop, so a two-sided row without a front
                ' pattern also skips its back.
                If lngPatternID = 0 Then
                    Exit For
                End If
                lngOffset = 0
                sLOFPath = gf_Pattern_FileGet_FromPatternID(lngPatternID, iPrintSideLoop, sOutDataRow, _cPatternData, PatternNo, True, lngOffset)
                ' When the lookup returns a non-zero offset id, that id replaces the pattern id
                ' for gf_Pattern_ChangeCheck, and the original is restored from OldPatID right
                ' after; OldPatID holds a meaningful value only in this case.
                If lngOffset <> 0 Then
                    OldPatID = lngPatternID
                    lngPatternID = lngOffset
                End If

                sMentsukeIDnow = sMentsukeID
                ' For NON the direction read from the layout is appended: NON becomes NONTATE when
                ' gf_PatternDirectionCheck reports 0, otherwise NONYOKO. gs_MentsukeNon_SizeChange
                ' then receives the sX and sY strings that check filled in.
                If sMentsukeIDnow = "NON" Then
                    '面付時「NON」指定の場合、パターンの方向と同じ折り方にする
                    Dim sX As String = ""
                    Dim sY As String = ""

                    gf_PatternDirectionCheck(sLOFPath, iTateYoko, sY, sX)

                    If iTateYoko = MENTSUKE_ROTATE_TATE Then
                        sMentsukeIDnow &= "TATE"
                    Else
                        sMentsukeIDnow &= "YOKO"
                    End If

                    gs_MentsukeNon_SizeChange(sMentsukeIDnow, sX, sY)

                End If

                ' Headers are written on the front pass of the first row in the range only; the
                ' back header is written at the same moment, so it exists even if no row is
                ' two-sided.
                If lLoop = lOutDataStart And iPrintSideLoop = OMOTE Then
                    lf_EpsText_HeaderAdd(iMentsukeBunshi, sEpsText(OMOTE), OMOTE, sMentsukeIDnow, PatternNo)
                    ' With UraPrintRotate set to "1" and a non-empty sMentsukeIDUra, the back
                    ' header uses that id instead of the front one.
                    If gf_Config_Get(ConfigKeys.UraPrintRotate) = "1" And 0 < sMentsukeIDUra.Length Then
                        lf_EpsText_HeaderAdd(iMentsukeBunshi, sEpsText(URA), URA, sMentsukeIDUra, PatternNo)
                    Else
                        lf_EpsText_HeaderAdd(iMentsukeBunshi, sEpsText(URA), URA, sMentsukeIDnow, PatternNo)
                    End If

                    ' The job name comes from the first row and is used for every PDF produced by
                    ' this call; when bLE_Option is set, sLE_PrintJob replaces it.
                    sPrintJobName = gf_GetJobName(sOutDataRow, txtJobName.Text, _lstJobSetting, chkAddJobNo.Checked, _AddJobNo)

                    If bLE_Option Then
                        sPrintJobName = sLE_PrintJob
                    End If

                End If

                'パターンファイルの読込を行う前に既存ファイルから容量をチェックし、容量が無いものは処理をスキップする
                If gf_File_GetSize(sLOFPath) = 0 Then
                    ' A zero-size layout is handled like a missing one: this side writes nothing
                    ' and only a log line results.
                    sLOFPath = ""
                End If

                If sLOFPath <> "" Then

                    ' Receives the offset id when one was found, which is why the original id is
                    ' restored only after this call.
                    gf_Pattern_ChangeCheck(sLOFPath, iPrintSideLoop, lngPatternID, sOutDataRow, bWakusen)

                    If lngOffset <> 0 Then
                        lngPatternID = OldPatID
                    End If

                    gf_Pattern_QRCheck(sLOFPath, sOutDataRow, PatternNo)
                    '外字対応
                    gf_EpsText_GaijiConvert(sOutDataRow)

                    ' External PDF handling for the row runs only when bPDFOption is off.
                    If bPDFOption = False Then
                        gf_ExtPDF_Check(sOutDataRow)
                    End If

                    '対象パターンの宛名欄にバーコードイメージを挿入する
                    If bYubinBarCodeOption Then
                        gf_Pattern_YubinBarCodeCheck(sLOFPath, sOutDataRow, PatternNo)
                    End If

                    'EPS印字パラメータ KSTR
                    If chkStrKPrint.Checked Then
                        gf_Pattern_StrKPrint(sLOFPath)
                    End If

                    'EPSTextへのデータ作成を行う
                    If gf_EpsText_DataOut(sEpsText(iPrintSideLoop), sOutDataRow, sMentsukeIDnow, iPrintSideLoop, sLOFPath, True) = False Then
                        ' A failed data write ends the whole call with False; files already
                        ' written stay in the work folder.
                        clsLog.info("ls_EpsText_Make　gf_EpsText_DataOut　失敗")
                        Exit Function
                    End If
                Else
                    clsLog.info("ls_EpsText_Make　パターンが見つからない")
                End If

            Next

            '片面のみの場合、裏面のみを文字の読み込む領域を取得する出力データEPSを作成する
            If iPrintSide = 0 Then
                ' Called with True once for each one-sided row, after its front entry was written.
                lf_EpsText_EmptyRowAdd(sEpsText(URA), True)
            End If
        Next

        If bPrintSideFlg = False Then

            ' When no row in the range is two-sided, the back file gets one more entry, this time
            ' with False, after all rows.
            lf_EpsText_EmptyRowAdd(sEpsText(URA), False)

        End If

        'テストの場合の印刷枚数は１とする
        Dim k As Long
        ' k is the copy count handed to printing; it stays 0 for test prints and when automatic
        ' counting is off, and is raised to 1 below.
        k = 0
        If bTestPrint Then
        ElseIf bBusuAuto = True Then
            '値決め出力設定が自動の場合
            Dim iNum1100 As Integer
            ' With one-up imposition the count comes from the first row's lMoskmNum: kept as is
            ' when above iBoxPaperShikii, otherwise multiplied by iOneBoxPerSheets. Example:
            ' lMoskmNum 3, threshold 5, 100 per box gives 300. Otherwise the count is
            ' iOneBoxPerSheets times iMentsukeBunshi, e.g. 100 × 4 = 400.
            If iMentsukeBunshi = 1 Then

                sOutDataRow = cPrintData.GetRow(lstID(CInt(lOutDataStart)))

                iNum1100 = CInt(Val(gf_DataRow_GetData(sOutDataRow, "lMoskmNum")))
                If iNum1100 > iBoxPaperShikii Then
                    '部数が紙敷き以上の場合、部数をそのまま使用する（単位部数×紙敷き数）
                Else
                    iNum1100 = iNum1100 * iOneBoxPerSheets
                End If
            Else
                iNum1100 = iOneBoxPerSheets * iMentsukeBunshi
            End If

            ' The quotient by iMentsukeBunbo is raised by one whenever gf_Divide_Mod reports a
            ' remainder, then iPrintSabun extra copies are added.
            k = gf_Divide_Int(iNum1100, iMentsukeBunbo)
            If gf_Divide_Mod(iNum1100, iMentsukeBunbo) <> 0 Then
                k = k + 1
            End If
            '差損の部数分も出力する
            k = k + iPrintSabun

        End If
        ' Ensures at least one copy, covering test prints, automatic counting off, and an
        ' automatic result of zero.
        If k = 0 Then
            clsLog.info("ls_EpsText_Make　印刷部数が0のため、1に変更")
            k = 1
        End If
        clsLog.info("ls_EpsText_Make　印刷部数：" & k)

        ' The loop below prints sEpsText from index iStartPrintOmote to iEndPrintUra; with both
        ' left at 0 only the front file is printed.
        Dim iStartPrintOmote As Integer = 0
        Dim iEndPrintUra As Integer = 0

        ' In two-sided or surimen mode with simultaneous output, gf_EpsText_OmoteUraSameTimeOutput
        ' receives both files and only index 0 is printed; otherwise the back is printed too only
        ' when lf_Exist_UraEPSText finds content in it.
        If rbRyomen.Checked Or rbSurimen.Checked Then
            If bHyouriDouji = True Then
                gf_EpsText_OmoteUraSameTimeOutput(sEpsText(OMOTE), sEpsText(URA))
            Else
                If lf_Exist_UraEPSText(sEpsText(URA)) = False Then
                    iEndPrintUra = 0
                Else
                    iEndPrintUra = 1
                End If
            End If
        End If
        ' Back-only mode prints index 1 alone, overriding whatever range was chosen above.
        If rbUra.Checked Then
            iStartPrintOmote = 1
            iEndPrintUra = 1
        End If

        '面付EPS実行
        For i As Integer = iStartPrintOmote To iEndPrintUra
            ' Each printed side produces one PDF; k is recorded as its count, and sHaisoName is
            ' passed in as the location text.
            If gf_EPSText_Print(sEpsText(i), sPrintJobName, _
                            iOutputSumCount, k, dOffsetX_Omote, dOffsetY_Omote, _
                            dOffsetX_Ura, dOffsetY_Ura, _
                            dResize_OmoteTate, dResize_UraTate, _
                            dResize_OmoteYoko, dResize_UraYoko, _
                            bPrintCancel, bDaishiChange, lstPDF, lstPDFPrintNum, lstCode128, sHaisoName, sMentsukeID) Then
                '印刷部数を選択印刷部数の行分ＰＤＦの出力数に入れる
                lstPDFID.Add(lstID(CInt(lOutDataStart)))
                ' lstPDFID and lstPDFPrintSide grow in step with lstPDF, one entry per successful
                ' side, with every entry from one call pointing at the first row of the range.
                lstPDFPrintSide.Add(i)

                If gf_Config_Get(ConfigKeys.UraPrintRotate) = "1" And 0 < sMentsukeIDUra.Length Then
                    ' The last lstPDF entry is the PDF just produced; if that path does not exist,
                    ' the job-name path in the work folder is tried instead.
                    Dim sUraPdfName As String = lstPDF(lstPDF.Count - 1) ' 入力ファイル＝裏面PDF
                    If Not File.Exists(sUraPdfName) Then
                        sUraPdfName = gf_FileFolder_Get("work\", False) & sPrintJobName & ".pdf"
                    End If
                    If gf_PrintRotate(1, sUraPdfName, 0, lRotateAngle, 1) Then
                    End If
                End If

                ' iOutputSumCount is passed by reference and rises by one per PDF;
                ' gf_EPSText_Print puts it in the temporary file name, which keeps names apart
                ' within one second.
                iOutputSumCount = iOutputSumCount + 1
            Else
                clsLog.info("ls_EpsText_Make　gf_EPSText_Print　失敗")
                Exit Function
            End If
        Next


        ls_EpsText_Make = True

    End Function

    ''' <summary>
    ''' Returns True when any line after the first is non-blank; the first line is never examined,
    ''' so a file with one line, or one that cannot be opened, gives False.
    ''' </summary>
    Private Function lf_Exist_UraEPSText(ByVal sFileName As String) As Boolean

        lf_Exist_UraEPSText = False

        Dim sFileLine As New List(Of String)

        If gf_TextFile_Open(sFileName, sFileLine, "Default") = True Then
            If sFileLine.Count > 1 Then
                For i As Integer = 1 To sFileLine.Count - 1
                    If sFileLine(i).Trim = "" Then
                        Continue For
                    End If
                    '文字あり
                    lf_Exist_UraEPSText = True
                    Exit For
                Next

            End If
        End If


    End Function

    ''' <summary>
    ''' EPSText実行
    ''' </summary>
    ''' <param name="sEpsTextName"></param>
    ''' <param name="iOutputCount"></param>
    ''' <param name="lPrintNum"></param>
    ''' <param name="bPrintCancel"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function gf_EPSText_Print(ByVal sEpsTextName As String, ByVal sJobName As String, _
                                    ByVal iOutputCount As Integer, ByVal lPrintNum As Long, _
                                    ByVal dOffsetX_Omote As Double, ByVal dOffsetY_Omote As Double, _
                                    ByVal dOffsetX_Ura As Double, ByVal dOffsetY_Ura As Double, _
                                    ByVal dResize_OmoteTate As Double, ByVal dResize_UraTate As Double, _
                                    ByVal dResize_OmoteYoko As Double, ByVal dResize_UraYoko As Double, _
                                    ByRef bPrintCancel As Boolean, ByVal bDaishiChange As Boolean, _
                                    ByRef lstPDF As List(Of String), ByRef lstPDFPrintNum As List(Of Integer), _
                                    ByRef lstCode128 As List(Of String), ByVal sLocationCode As String, ByVal sMentsukeID As String) As Boolean

        ' Setup runs in a fixed order, baseline table, offsets, two-sided offsets, stretch and
        ' table version, before imposition and conversion; a failure in a checked step shows a
        ' message and returns False before later steps run.
        gf_EPSText_Print = False

        Dim lRet As Long
        Dim iRetError As Integer
        Dim sSettingFile As String

        Dim hDC As IntPtr

        Dim sOutputPDF As String
        Dim sOutGoingTemp As String '未圧縮整形データ・UTF
        Dim sOutputPDFTemp As String
        Dim sUtfFile As String
        Dim lRetCount As Long
        Dim iPrintDoubleSided As Integer

        Dim sDataX As String
        Dim sBaseTable As String

        ' Each library call has a Shift-JIS variant, chosen by re-reading the CharCode setting
        ' before each step.
        If gf_Config_Get(ConfigKeys.CharCode) = "Shift-JIS" Then
            sDataX = "[]()"
            sBaseTable = "Baseline.tbl"
            lRet = SetBaseLine_SJIS(sDataX, sBaseTable)
        Else
            ' The two values swap variables here, and SetBaseLine takes them in the opposite
            ' order, so both calls receive "[]()" first and "Baseline.tbl" second.
            sBaseTable = "[]()"
            sDataX = "Baseline.tbl"
            lRet = SetBaseLine(sBaseTable, sDataX)
        End If

        If lRet <> 0 Then
            clsLog.Err("SetBaseLine　エラー", Nothing)
            '【パターンチェック】エラーメッセージ対応
            ShowMessage("E", My.Resources.Msg_E_Print_SetBaseLine, "")
            Exit Function
        End If

        'バッチワークファイル作成ファンクション（ＥＰＳファイルの位置が０，０に設定されます）
        If gf_Config_Get(ConfigKeys.CharCode) = "Shift-JIS" Then
            ' The Shift-JIS path passes the offsets unchanged.
            lRet = SetEpsOffset_SJIS(dOffsetX_Omote, dOffsetY_Omote)
        Else
            'オフセットを補正する（X方向+5、Y方向-5）
            dOffsetX_Omote = dOffsetX_Omote + 5
            dOffsetX_Ura = dOffsetX_Ura + 5
            dOffsetY_Omote = dOffsetY_Omote - 5
            dOffsetY_Ura = dOffsetY_Ura - 5
            lRet = SetEpsOffset(dOffsetX_Omote, dOffsetY_Omote)
        End If
        If lRet <> 0 Then
            clsLog.Err("SetEpsOffset　エラー", Nothing)
            clsLog.Err("X_Omote" & dOffsetX_Omote, Nothing)
            clsLog.Err("Y_Omote" & dOffsetY_Omote, Nothing)
            '【パターンチェック】エラーメッセージ対応
            ShowMessage("E", My.Resources.Msg_E_Print_SetEpsOffset, "")
            Exit Function
        End If

        If gf_Config_Get(ConfigKeys.CharCode) = "Shift-JIS" Then
            lRet = SetRyomenOffset_SJIS(dOffsetX_Omote, dOffsetY_Omote, dOffsetX_Ura, dOffsetY_Ura)
        Else
            lRet = SetRyomenOffset(dOffsetX_Omote, dOffsetY_Omote, dOffsetX_Ura, dOffsetY_Ura)
        End If
        If lRet <> 0 Then
            clsLog.Err("SetRyomenOffset　エラー", Nothing)
            '【パターンチェック】エラーメッセージ対応
            ShowMessage("E", My.Resources.Msg_E_Print_SetRyomenOffset, "")
            Exit Function
        End If

        'EPS, ドットイメージを拡大縮小する
        If gf_Config_Get(ConfigKeys.CharCode) = "Shift-JIS" Then
            ' Arguments go across then down, front before back; the return values of this call and
            ' of the table-version call are not checked.
            SetPaperStretch_SJIS(dResize_OmoteYoko, dResize_OmoteTate, dResize_UraYoko, dResize_UraTate)
        Else
            SetPaperStretch(dResize_OmoteYoko, dResize_OmoteTate, dResize_UraYoko, dResize_UraTate)
        End If

        If gf_Config_Get(ConfigKeys.CharCode) = "Shift-JIS" Then
            SetTableVersionAoki_SJIS(2)
        Else
            SetTableVersionAoki(2)
        End If

        '面付け実行
        Dim sParam As String
        Dim sJobSettingsFile As String

        If gf_Config_Get(ConfigKeys.CharCode) = "Shift-JIS" Then
            'クライアント毎のパラメータ切り替えの為、Shift-JIS時は変更前の処理を行う
            iRetError = 1
            iPrintDoubleSided = 0

            sSettingFile = gf_FileFolder_Get("BCPInstallPath", False)
            sJobSettingsFile = gf_FileFolder_Get("NameCard_TT.ftf", False)
            sParam = ""

            lRet = AokiAuto2_SJIS(sEpsTextName, iRetError, iPrintDoubleSided, sSettingFile, sJobSettingsFile, sParam, sJobName, 3)

        Else
            Dim sName As String
            sName = sJobName

            Dim sTFtFile As String

            sTFtFile = gf_FileFolder_Get("NameCard_TT.ftf", False)
            If File.Exists(gf_FileFolder_Get("NameCard_TT_Output.ftf", False)) Then
                sTFtFile = gf_FileFolder_Get("NameCard_TT_Output.ftf", False)
            End If

            iRetError = 1
            iPrintDoubleSided = 0

            sSettingFile = gf_FileFolder_Get("BCPInstallPath", False)
            sJobSettingsFile = ""
            lRet = AokiAuto2(sEpsTextName, iRetError, iPrintDoubleSided, sSettingFile, sTFtFile, sJobSettingsFile, sName, 3)

        End If

        ' 0, -3 and -6 all let processing continue; any other code jumps to Exit_Function with
        ' False.
        If lRet = -6 Or lRet = -3 Or lRet = 0 Then
        Else
            clsLog.Err("面付実行　失敗：" & lRet, Nothing)
            '【パターンチェック】エラーメッセージ対応
            ShowMessage("E", My.Resources.Msg_E_Print_AokiAuto2, "")
            GoTo Exit_Function
        End If

        'バーコード、Codeイメージをpageup.utfに追記
        sUtfFile = gf_FileFolder_Get("utf\", False) & "pageup.utf"
        ' The imposition output is read from pageup.utf in the utf folder; doChange and the
        ' optional barcode, location and sensor-mark steps all receive that path before it is
        ' converted.
        doChange(sUtfFile)
        If lstCode128 IsNot Nothing Then
            If lstCode128.Count > 0 Then
                gs_CODE128Barcode_Insert(sUtfFile, lstCode128)
            End If
        End If

        'ロケーションコード印字に出力される宛名を印字
        clsLog.Debug("gf_Config_Get(ConfigKeys.Welbetor_LocationCodePrint)=" & gf_Config_Get(ConfigKeys.Welbetor_LocationCodePrint), Nothing)
        Dim bRetCode As Boolean
        If gf_Config_Get(ConfigKeys.Welbetor_LocationCodePrint).Equals("1") Then
            ' The location text here is sHaisoName from the caller's last row.
            bRetCode = lib_LocationCodePrint(sEpsTextName, sUtfFile, sLocationCode)
        End If

        If gf_Config_Get(ConfigKeys.SensorMarkImage) = "1" Then
            'センサーマークイメージ追加ファンクション
            gs_SensorMarkImage_Insert(sUtfFile, sMentsukeID)
        End If

        '未圧縮整形データ変換（ＵＴＦからＰＤＦ）
        hDC = getDC(Me)
        sOutputPDF = gf_FileFolder_Get("work\", False) & sJobName & ".pdf"
        ' The temporary name is a timestamp to the second plus the output counter, e.g.
        ' yyyyMMddHHmmss_3.pdf when iOutputCount is 3.
        sOutGoingTemp = gf_FileFolder_Get("work\", False) & Format(Now(), "yyyyMMddHHmmss") & "_" & iOutputCount & ".pdf"
        sOutputPDFTemp = sOutGoingTemp
        Dim sTFtFileName As String
        sTFtFileName = gf_FileFolder_Get("NameCard_TT.ftf", False)
        ' Same font file preference as the non-Shift-JIS imposition call.
        If File.Exists(gf_FileFolder_Get("NameCard_TT_Output.ftf", False)) Then
            sTFtFileName = gf_FileFolder_Get("NameCard_TT_Output.ftf", False)
        End If
        Try

            lRetCount = gUtfFileToPdf(hDC, sOutputPDFTemp, sUtfFile, sTFtFileName, gf_GetCharType_ForUTFToPDF())

        Catch e As Exception
            ' An exception from the conversion is treated as -1, so it takes the same error path
            ' as a zero or negative count.
            lRetCount = -1
        End Try
        If lRetCount <= 0 Then
            ShowMessage("E", My.Resources.Msg_E_Print_UtfToPdf, "")
            GoTo Exit_Function
        End If

        ' A positive count alone is not accepted: the PDF must also exist and be non-empty.
        If File.Exists(sOutGoingTemp) = False Then
            clsLog.Debug("UTFToPDFからは成功のリターンが返ってきたが、PDFが出力されていない：" & sOutGoingTemp, Nothing)
            ShowMessage("E", My.Resources.Msg_E_Print_Fail_PDFOutput, sOutGoingTemp)
            GoTo Exit_Function
        Else
            Dim infSize As New System.IO.FileInfo(sOutGoingTemp)
            If infSize.Length = 0 Then
                clsLog.Debug("UTFToPDFからは成功のリターンが返ってきたが、PDFが0KB：" & sOutGoingTemp, Nothing)
                ShowMessage("E", My.Resources.Msg_E_Print_Fail_PDFOutput, sOutGoingTemp)
                GoTo Exit_Function
            End If
        End If

        'リネームできない文字を変換する
        gf_FileRename(sOutputPDF)

        '一時ファイルから出力ファイル名に移動
        If gf_File_Move(sOutGoingTemp, sOutputPDF) = False Then
            ' If the move fails the PDF keeps its temporary name, and that path is the one
            ' recorded.
            sOutputPDF = sOutGoingTemp
        End If

        ' lstPDF and lstPDFPrintNum get one entry each here, keeping them index-aligned for
        ' PDFCombine and PDFCombinePageNum.
        lstPDF.Add(sOutputPDF)
        lstPDFPrintNum.Add(lPrintNum)

        gf_EPSText_Print = True

Exit_Function:

    End Function

    ''' <summary>
    ''' PDFデータを結合する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PDFCombine(ByVal sOutputPDF As String, ByRef lstPDF As List(Of String), ByRef lstPDFPrintNum As List(Of Integer), ByVal bKatamenRyomenKonzai As Boolean)
        ' Merges every non-empty PDF in lstPDF into sOutputPDF, passing lstPDFPrintNum at the same
        ' index to PDFAdd; FileMode.Create overwrites an existing output, and FileInfo.Length
        ' throws for a listed file that does not exist.
        Dim Doc As New Document

        Dim Copyer As PdfCopy = New PdfCopy(Doc, New FileStream(sOutputPDF, FileMode.Create))
        Dim Reader As PdfReader
        Dim sInFilePath As String
        Dim infSize As System.IO.FileInfo

        Doc.Open()

        For i As Integer = 0 To lstPDF.Count - 1
            sInFilePath = lstPDF(i)
            infSize = New System.IO.FileInfo(sInFilePath)
            If infSize.Length <> 0 Then
                Reader = New PdfReader(sInFilePath)

                PDFAdd(Reader, Copyer, lstPDFPrintNum(i), bKatamenRyomenKonzai, False)

                Reader.Close()
            End If

        Next

        ' The document is closed before the copier, matching the order used in PDFCombinePageNum.
        Doc.Close()
        Copyer.Close()

    End Sub

    ''' <summary>
    ''' ページ数付きPDF結合
    ''' </summary>
    ''' <param name="lstPDF"></param>
    ''' <param name="lstPDFPrintNum"></param>
    ''' <param name="bKatamenRyomenKonzai"></param>
    ''' <remarks></remarks>
    Private Sub PDFCombinePageNum(ByRef lstPDF As List(Of String), ByRef lstPDFPrintNum As List(Of Integer), ByVal bKatamenRyomenKonzai As Boolean, ByVal bSurimenPrint As Boolean)
        ''PDFファイル置き換え用一時ファイル名
        Dim sOutputPDFTemp As String
        Dim Doc As Document
        Dim copy As PdfCopy
        Dim Reader As PdfReader
        Dim sInFilePath As String
        Dim sWorkPath As String
        Dim infSize As System.IO.FileInfo

        sWorkPath = gf_FileFolder_Get("work\", False)

        ' Each non-empty PDF is rewritten through PDFAdd into a _PageNum.pdf file in the work
        ' folder, then copied over the original only if deleting the original succeeds; otherwise
        ' the original stays and the temporary file is left behind.
        For i As Integer = 0 To lstPDF.Count - 1
            sInFilePath = lstPDF(i)
            infSize = New System.IO.FileInfo(sInFilePath)
            If infSize.Length <> 0 Then
                'PDFへのページ追加
                sOutputPDFTemp = Path.GetFileNameWithoutExtension(sInFilePath)
                sOutputPDFTemp = sWorkPath & sOutputPDFTemp & "_PageNum.pdf"

                'インスタンスの作成
                Doc = New Document()
                copy = New PdfCopy(Doc, New FileStream(sOutputPDFTemp, FileMode.Create))

                'ドキュメントを開く
                Doc.Open()

                'テンプレートPDFファイル
                Reader = New PdfReader(sInFilePath)

                'テンプレートPDFのページをコピー
                PDFAdd(Reader, copy, lstPDFPrintNum(i), bKatamenRyomenKonzai, bSurimenPrint)

                'テンプレートPDFクローズ
                Reader.Close()

                'ドキュメントを閉じる
                Doc.Close()
                copy.Close()

                ' lstPDF keeps the same paths, so later steps read the rewritten content under the
                ' original names.
                If gf_File_Delete(sInFilePath) Then
                    gf_File_Copy(sOutputPDFTemp, sInFilePath, True)
                    gf_File_Delete(sOutputPDFTemp)
                End If
            End If
        Next

    End Sub

End Class
