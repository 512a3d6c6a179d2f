' Prepares print data for card layouts. It writes pipe-delimited EPS text files: a header line
' from lf_EpsText_HeaderAdd, then one record per row from gf_EpsText_DataOut, optionally merged
' front-then-back into one file. It converts names, ruby and numbers into the markup those records
' carry, and renders QR, CODE128, CODE39, CODABAR and customer postal barcodes as JPEG files under
' the work folder. Ruby strings share one grammar across several methods: a leading @\ marks
' per-character ruby split by commas, and {..}, [..] or <> prefixes carry a layout type that
' lf_Rubi_SeparateString splits off. Other helpers patch engine text files in place, edit the
' layout pattern file, build vCard payloads from a template file, and manage printers and PDF
' helper processes through WMI, PowerShell and process calls.
Option Explicit On

Imports System.Text.RegularExpressions
Imports AsysExtendControl
Imports ClosedXML.Excel
Imports ZXing.Common
Imports ZXing.QrCode
Imports ZXing.Rendering
Module mdPrint

#If Not MONO Then
    ''' <summary>
    ''' Declarations come in pairs bound to the same entry point. Each _SJIS name reaches the
    ''' library without the _u suffix through Alias and takes Integer or Long arguments, while the
    ''' plain name reaches the _u library and takes Short arguments. None of these exist when MONO
    ''' is defined, so code compiled for MONO cannot reference them.
    ''' </summary>
    Public Declare Sub SetPaperStretch_SJIS Lib "aoki.dll" Alias "SetPaperStretch" ( _
            ByVal ox As Double, _
            ByVal oy As Double, _
            ByVal ux As Double, _
            ByVal uy As Double)

    Public Declare Sub SetPaperStretch Lib "aoki_u.dll" ( _
       ByVal ox As Double, _
       ByVal oy As Double, _
       ByVal ux As Double, _
       ByVal uy As Double)

    ''' <summary>
    ''' Unlike the other pairs, the _SJIS form declares version as Long, which is 64-bit in VB, and
    ''' the _u form as Integer.
    ''' </summary>
    Public Declare Sub SetTableVersionAoki_SJIS Lib "aoki.dll" Alias "SetTableVersionAoki" ( _
     ByVal version As Long)

    Public Declare Sub SetTableVersionAoki Lib "aoki_u.dll" ( _
     ByVal version As Integer)

    ''' <summary>
    ''' pHDC carries a device-context handle in an Integer (Short in the _u form), so an IntPtr from
    ''' getDC has to be narrowed by the caller; the string arguments are passed ByRef.
    ''' </summary>
    Public Declare Function AokiAuto2_SJIS Lib "aoki.dll" Alias "AokiAuto2" _
          (ByRef txtfile As String,
          ByVal iType As Integer,
          ByVal pHDC As Integer,
          ByRef pHomePath As String,
          ByRef pFtbl As String,
          ByRef epsname As String,
          ByRef UserSetTitle As String,
          ByVal iPrinter As Integer) As Integer

    Public Declare Function AokiAuto2 Lib "aoki_u.dll" _
      (ByRef txtfile As String,
      ByVal iType As Short,
      ByVal pHDC As Short,
      ByRef pHomePath As String,
      ByRef pFtbl As String,
      ByRef epsname As String,
      ByRef UserSetTitle As String,
      ByVal iPrinter As Short) As Short

    Public Declare Function SetRyomenOffset_SJIS Lib "aoki.dll" Alias "SetRyomenOffset" _
    (ByVal ox As Double,
     ByVal oy As Double,
     ByVal ux As Double,
     ByVal uy As Double) As Integer

    Public Declare Function SetRyomenOffset Lib "aoki_u.dll" _
      (ByVal ox As Double,
       ByVal oy As Double,
       ByVal ux As Double,
       ByVal uy As Double) As Short

    ''' <summary>
    ''' Eight path strings are passed ByRef in a fixed order; swapping two of them compiles without
    ''' error but hands the engine the wrong path.
    ''' </summary>
    Public Declare Function AokiSetFilePath_SJIS Lib "aoki.dll" Alias "AokiSetFilePath" _
(ByRef pszMenPath As String,
     ByRef pszTmbPath As String,
     ByRef pszWorkPath As String,
     ByRef pszDefHeader As String,
     ByRef pszUtf As String,
     ByRef pszPitch As String,
     ByRef pszLog As String,
     ByRef pszJidori As String) As Integer

    Public Declare Function AokiSetFilePath Lib "aoki_u.dll" _
    (ByRef pszMenPath As String,
     ByRef pszTmbPath As String,
     ByRef pszWorkPath As String,
     ByRef pszDefHeader As String,
     ByRef pszUtf As String,
     ByRef pszPitch As String,
     ByRef pszLog As String,
     ByRef pszJidori As String) As Short

    Public Declare Sub SetTableVersion_SJIS Lib "dllauto.dll" Alias "SetTableVersion" (
         ByVal version As Integer)

    Public Declare Sub SetTableVersion Lib "dllauto_u.dll" (
          ByVal version As Short)

    Public Declare Sub SetPrinterPreviewMode_SJIS Lib "dllauto.dll" Alias "SetPrinterPreviewMode" (
     ByVal MODE As Integer)

    Public Declare Sub SetPrinterPreviewMode Lib "dllauto_u.dll" (
     ByVal MODE As Short)


    Declare Function DllAutoMain4 Lib "dllauto_u.dll" (
    ByRef deffile As String,
    ByRef txtfile As String,
    ByRef pstr As String,
    ByVal iType As Short,
    ByVal pHDC As Short,
    ByRef pHomePath As String,
    ByRef pFtbl As String) As Short

    Declare Function DllAutoMain4_SJIS Lib "dllauto.dll" Alias "DllAutoMain4" (
    ByRef deffile As String,
    ByRef txtfile As String,
    ByRef pstr As String,
    ByVal iType As Integer,
    ByVal pHDC As Integer,
    ByRef pHomePath As String,
    ByRef pFtbl As String) As Integer

    Public Declare Function AutoSetFilePath Lib "dllauto_u.dll" _
(ByRef pszDefHeader As String,
     ByRef pszTmbPath As String,
     ByRef pszUtf As String,
     ByRef pszPitch As String,
     ByRef pszLog As String,
     ByRef pszJidori As String) As Short


    Public Declare Function doChange Lib "foropentype.dll" (ByRef utf_filename As String) As Integer

    ''' <summary>
    ''' Used by PDFWindowForeground to raise a window found by its title.
    ''' </summary>
    Public Declare Function SetForegroundWindow Lib "user32.dll" _
                        (ByVal hWnd As IntPtr) As Boolean


    'UTF to PDF

    Public Declare Function gUtfFileToPdf Lib "UtfToPdf.DLL" Alias "UtfFileToPdf" (ByVal hDC As Integer, ByRef sOutFile As String, ByRef sUtfFile As String, ByRef sFontTbl As String, ByVal nRes As Integer) As Integer
#End If

    ''' <summary>
    ''' Pixel edge of the square QR bitmap; the CODE128 and NW7 writers reuse it as their width.
    ''' </summary>
    Private Const C_QR_Size As Integer = 600

    ''' <summary>
    ''' Gets a device context for the form's window by creating a Graphics from its handle and
    ''' taking its HDC. Outside MONO, neither ReleaseHdc nor Dispose is called here, so the Graphics
    ''' object stays alive while holding the returned HDC.
    ''' </summary>
    Public Function getDC(ByRef frm As AefBase) As IntPtr
        Dim t_hWnd As IntPtr
        Dim t_hDC As IntPtr

        t_hWnd = Nothing
        t_hWnd = frm.Handle
        Dim g As System.Drawing.Graphics
        g = System.Drawing.Graphics.FromHwnd(t_hWnd)
        t_hDC = g.GetHdc
#If MONO Then
        ' Mono では HDC を解放していない Graphics がファイナライザで破棄されると例外でプロセスが落ちる。
        ' エンジン（スタンドイン）は DC を使わないため、ここで解放し、Integer に収まらないポインタは返さない
        g.ReleaseHdc(t_hDC)
        g.Dispose()
        t_hDC = IntPtr.Zero
#End If
        Return t_hDC
    End Function
    ''' <summary>
    ''' ＥＰＳテキストに行頭業務コード以下を付与する
    ''' </summary>
    ''' <param name="iMenPersonNum">面人数</param>
    ''' <returns>判定結果</returns>
    ''' <remarks></remarks>
    Public Function lf_EpsText_HeaderAdd(ByVal iMenPersonNum As Long, ByVal sFileName As String, ByVal iPrintSide As Integer, ByVal sMentsukeID As String, ByRef dPTMRow As DataRow) As Boolean

        ' Overwrites sFileName with a single header line of the form pageheader|layoutID, so it
        ' has to run before gf_EpsText_DataOut appends records. Example: an ID starting with 6A,
        ' 10 per sheet, not TATE, back side gives 10-06YOKO_URA|<ID>. The same with 1 per sheet
        ' gives 01-06|<ID>. Returns False for an unknown two-character prefix without touching the
        ' file.
        lf_EpsText_HeaderAdd = False
        Dim sHeader As String
        Dim sPageHeader As String
        ' The uppercase copy makes the TATE test below case-insensitive, and the match may sit
        ' anywhere in the ID.
        Dim bTate As Boolean = False
        '縦書き指定か
        If InStr(StrConv(sMentsukeID, VbStrConv.Uppercase), "TATE") <> 0 Then
            bTate = True
        End If

        sHeader = ""
        sPageHeader = ""

        ' Substring(0, 3) needs an ID of at least three characters; a shorter one raises an
        ' exception before any branch is chosen.
        If sMentsukeID.Substring(0, 3) = "NON" Then
            'NONの場合は縦横を追加で判定
            sPageHeader = "NON"
            ' For NON layouts the written ID becomes NONTATE when the pattern row's lWayOfWrite is
            ' 0 and NONYOKO otherwise, while the page header stays NON. dPTMRow is only read in
            ' this branch.
            If dPTMRow("lWayOfWrite") = 0 Then
                sMentsukeID = "NONTATE"
            Else
                sMentsukeID = "NONYOKO"
            End If
        ElseIf sMentsukeID.Substring(0, 3) = "ONE" Then
            'ONEの場合は縦を追加で判定（縦指定でなければ横V:1B）
            sPageHeader = "ONE"
            If bTate Then
                sPageHeader = "ONETATE"
            End If
        ElseIf sMentsukeID = "EPOCH_ATENAFUTO" Then
            ' This ID is matched whole and shares the ONE header of the single-tile layouts
            ' without TATE.
            sPageHeader = "ONE"
        Else
            Dim sType As String
            'その他の場合はPageHeaderのTypeをセット
            Select Case sMentsukeID.Substring(0, 2)
                ' Only the first two characters choose the type code. Most map to themselves,
                ' while 6A, 8A and A4 map to 06, 08 and 10.
                Case "02"
                    sType = "02"
                Case "04"
                    sType = "04"
                Case "6A"
                    sType = "06"
                Case "8A"
                    sType = "08"
                Case "A4"
                    sType = "10"
                Case "12"
                    sType = "12"
                Case "15"
                    sType = "15"
                Case "16"
                    sType = "16"
                Case "20"
                    sType = "20"
                Case "21"
                    sType = "21"
                Case "70" 'EPOCH
                    sType = "70"
                Case Else
                    ' An unlisted prefix returns False before anything is written.
                    Return False
            End Select
            ' Format pads the count to two digits, so 3 becomes 03; counts of 100 or more keep all
            ' their digits.
            sPageHeader = Format(iMenPersonNum, "00") & "-" & sType

            ' A count of exactly 1 gets neither the orientation suffix nor _URA, whatever
            ' iPrintSide is.
            If iMenPersonNum <> 1 Then
                If bTate = True Then
                    sPageHeader = sPageHeader & "TATE"
                Else
                    sPageHeader = sPageHeader & "YOKO"
                End If
                If iPrintSide <> 0 Then
                    sPageHeader = sPageHeader & "_URA"
                End If
            End If
        End If

        sHeader = sPageHeader & "|" & sMentsukeID

        Dim s_list As New List(Of String)
        s_list.Add(sHeader)

        ' Append is False, so any existing content is replaced; the result is whatever
        ' gf_TextFile_Save reports.
        lf_EpsText_HeaderAdd = gf_TextFile_Save(sFileName, s_list, False, gf_Config_Get(ConfigKeys.CharCode), False)

    End Function
    ''' <summary>
    ''' ＥＰＳテキストの最終行に改行を追加する
    ''' </summary>
    ''' <param name="sFileName">EPSテキスト</param>
    ''' <param name="bAppend">追加モード</param>
    ''' <remarks></remarks>
    Public Sub lf_EpsText_EmptyRowAdd(ByVal sFileName As String, ByVal bAppend As Boolean)
        ' Writes one empty line in the configured character code. With bAppend False, this
        ' truncates the file to that single empty line instead of adding to it.
        Dim s_list As New List(Of String)
        s_list.Add("")
        gf_TextFile_Save(sFileName, s_list, bAppend, gf_Config_Get(ConfigKeys.CharCode), False)
    End Sub
    ''' <summary>
    ''' 各種出力で使用するＥＰＳテキスト内容の出力処理
    ''' </summary>
    ''' <param name="sTextFile">EPSテキストファイル名</param>
    ''' <param name="dRow">出力用DataRow</param>
    ''' <param name="sMentsukeID">面付けID</param>
    ''' <param name="lPrintSide">印刷面　0:表 1:裏</param>
    ''' <returns>判定結果</returns>
    ''' <remarks></remarks>
    Public Function gf_EpsText_DataOut(ByVal sTextFile As String, ByRef dRow As DataRow, ByVal sMentsukeID As String, ByVal lPrintSide As Long, ByVal sLOFFile As String, ByVal bCallFromOutput As Boolean) As Boolean

        ' Appends one record to sTextFile as a single line, with every field followed by a |.
        ' Fields are positional: the order of the udtList entries is the record layout, and adding
        ' or removing one shifts every later field. Back-side calls (lPrintSide not 0) read each
        ' column through the ura_ prefix, except the few named without it. Returns True once the
        ' line is handed to the save; the save result is not checked.
        Dim sOutputString As String
        Dim sParaID As String
        Dim lMoskmID As Long
        Dim sSaveKey As String
        Dim sWork As String
        Dim lNumChgMode As Long = 0
        Dim sRubiSei As String = ""
        Dim sRubiMei As String = ""
        Dim sLNameSei As String = ""
        Dim sLNameMei As String = ""
        Dim sLineFeed As String
        Dim sPrefix As String
        Dim udtList As List(Of EPS_Output)

        ' Field terminator. Because of it, each value passes through gf_ReplacePipe below, since a
        ' | inside a value would split it into two fields.
        sLineFeed = "|"

        sPrefix = ""
        If lPrintSide <> 0 Then
            sPrefix = "ura_"
        End If

        gf_EpsText_DataOut = False

        ' lNumChgMode chooses how mode-1 fields are converted by gf_StringConv_NumberToString. A
        ' blank value leaves it 0, which passes values through unchanged.
        sWork = gf_DataRow_GetData(dRow, sPrefix & "lNumChgMode")
        If sWork <> "" Then
            lNumChgMode = CLng(sWork)
        End If
        sOutputString = ""

        ' CLng raises when this column is DBNull or non-numeric, so the row must carry lMoskmID.
        lMoskmID = CLng(dRow("lMoskmID"))


        ' A row with lMoskmID 0 that did not come from the output path is a preview: the key is
        ' PREVIEW and no LOF file name leads the line. Otherwise the line starts with sLOFFile|
        ' and the key is the seven-digit ID plus A for the front or B for the back. For example,
        ' 1234 on the back gives 0001234B.
        If lMoskmID = 0 And bCallFromOutput = False Then
            sSaveKey = "PREVIEW"
        Else
            sOutputString = sLOFFile & sLineFeed

            sSaveKey = Format(lMoskmID, "0000000") & IIf(lPrintSide = 0, "A", "B")
        End If

        udtList = New List(Of EPS_Output)
        ' The first four fields are the key, the side number used as sort order, the pattern ID
        ' and a blank placeholder.
        udtList.Add(New EPS_Output("", sSaveKey, 0))
        udtList.Add(New EPS_Output("", lPrintSide, 0))                      'ソート順
        udtList.Add(New EPS_Output(sPrefix & "lPatternID", "", 0))
        udtList.Add(New EPS_Output("", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sKaisyaNm", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sAddressNm1", "", 0))
        ' With lNumChgMode 3, the postal code goes out raw in mode 0; any other mode sends it
        ' through the number conversion. The same rule applies to sYubin2, sYubin3 and the split
        ' postal fields further down.
        udtList.Add(New EPS_Output(sPrefix & "sYubin1", "", IIf(lNumChgMode = 3, 0, 1)))
        udtList.Add(New EPS_Output(sPrefix & "sAddressA1", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sAddressB1", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sAddressC1", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sBusyoNm1", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sBusyoNm2", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sBusyoNm3", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sYakuNm1", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sYakuNm2", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sSikakuNm1", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sSikakuNm2", "", 0))

        ' The name fields use modes 5 and 6, which wrap each character with its ruby when
        ' per-character ruby applies. When lNameOut is not 1, two blank fields keep the positions.
        sParaID = gf_DataRow_GetData(dRow, sPrefix & "lNameOut")

        '氏名を出力する場合
        If sParaID = "1" Then
            udtList.Add(New EPS_Output(sPrefix & "sNameSei", "", 5))
            udtList.Add(New EPS_Output(sPrefix & "sNameMei", "", 6))

        Else
            udtList.Add(New EPS_Output("", "", 0))
            udtList.Add(New EPS_Output("", "", 0))
        End If
        sRubiSei = gf_DataRow_GetData(dRow, sPrefix & "sRubiSei")
        sRubiMei = gf_DataRow_GetData(dRow, sPrefix & "sRubiMei")

        ' This branch handles a given-name ruby with no surname ruby: gf_Rubi_GetFormat derives a
        ' surname value from the given-name ruby. An empty result emits a full-width space for the
        ' surname ruby. Otherwise sRubiSei takes the derived value, which mode 5 later tests for
        ' the @\ marker, and both fields are written unless both rubies are empty after
        ' UnFormatRubi.
        If sRubiSei.ToString = "" And sRubiMei.Length > 0 Then
            sWork = gf_Rubi_GetFormat(sRubiMei)
            If sWork = "" Then
                udtList.Add(New EPS_Output("", "　", 0))
                udtList.Add(New EPS_Output(sPrefix & "sRubiMei", "", 4))
            Else
                sRubiSei = sWork
                sLNameSei = UnFormatRubi(sRubiSei)
                sLNameMei = UnFormatRubi(sRubiMei)
                If sLNameSei.ToString = "" And sLNameMei.ToString = "" Then
                    udtList.Add(New EPS_Output("", "", 0))
                    udtList.Add(New EPS_Output("", "", 0))
                Else
                    udtList.Add(New EPS_Output("", sWork, 4))
                    udtList.Add(New EPS_Output(sPrefix & "sRubiMei", "", 4))
                End If
            End If
        Else
            ' In all other cases, both ruby columns are emitted when either still has text after
            ' UnFormatRubi removes its type prefix and per-character marker. When both are empty,
            ' the two fields stay blank.
            sLNameSei = UnFormatRubi(sRubiSei)
            sLNameMei = UnFormatRubi(sRubiMei)
            If sLNameSei.ToString = "" And sLNameMei.ToString = "" Then
                udtList.Add(New EPS_Output("", "", 0))
                udtList.Add(New EPS_Output("", "", 0))
            Else
                udtList.Add(New EPS_Output(sPrefix & "sRubiSei", "", 4))
                udtList.Add(New EPS_Output(sPrefix & "sRubiMei", "", 4))
            End If
        End If


        udtList.Add(New EPS_Output(sPrefix & "sTelA1", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sTelB1", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sFax1", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sKeitai", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sPasoID", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sEMail", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sVmail", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sFree1", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sFree2", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sFree3", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sParts1", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sParts2", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sParts3", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sParts4", "", 0))
        udtList.Add(New EPS_Output("", "", 0))
        ' The layout ID is written as a literal field, surrounded by blank entries that only hold
        ' positions in the record.
        udtList.Add(New EPS_Output("", sMentsukeID, 0))
        udtList.Add(New EPS_Output("", "", 0))
        udtList.Add(New EPS_Output("", "", 0))
        udtList.Add(New EPS_Output("", "", 0))
        udtList.Add(New EPS_Output("", "", 0))
        udtList.Add(New EPS_Output("", "", 0))
        udtList.Add(New EPS_Output("", "", 0))
        udtList.Add(New EPS_Output("", "", 0))
        sParaID = ""
        sWork = ""
        udtList.Add(New EPS_Output("", sWork, 0))
        udtList.Add(New EPS_Output("", "", 0))
        udtList.Add(New EPS_Output("", "", 0))
        udtList.Add(New EPS_Output("", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sSosikiNm", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sURL", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sAddressNm2", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sYubin2", "", IIf(lNumChgMode = 3, 0, 1)))
        udtList.Add(New EPS_Output(sPrefix & "sAddressA2", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sAddressB2", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sAddressC2", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sTelA2", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sTelB2", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sFax2", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sAddressNm3", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sYubin3", "", IIf(lNumChgMode = 3, 0, 1)))
        udtList.Add(New EPS_Output(sPrefix & "sAddressA3", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sAddressB3", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sAddressC3", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sTelA3", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sTelB3", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sFax3", "", 1))
        ' sSyainNo is read without the prefix, so the front-side column is used even for back-side
        ' records.
        udtList.Add(New EPS_Output("sSyainNo", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sKeitai2", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sKeitai3", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sEmail2", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sEmail3", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sFree4", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sFree5", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sFree6", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sFree7", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sFree8", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sFree9", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sFree10", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sTelFaxD1", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sTelFaxE1", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sTelFaxF1", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sTelFaxD2", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sTelFaxE2", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sTelFaxF2", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sTelFaxD3", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sTelFaxE3", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sTelFaxF3", "", 1))
        udtList.Add(New EPS_Output(sPrefix & "sParts5", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sParts6", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sParts7", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sParts8", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sParts9", "", 0))
        udtList.Add(New EPS_Output(sPrefix & "sParts10", "", 0))
        ' For EPOCH_ATENAFUTO, sPartsKoyu goes out here as raw text. Every other layout resolves
        ' sSyainNo to a personal image path with mode 3.
        If sMentsukeID = "EPOCH_ATENAFUTO" Then
            udtList.Add(New EPS_Output("sPartsKoyu", "", 0))
        Else
            udtList.Add(New EPS_Output("sSyainNo", "", 3))
        End If
        ' Mode 2 turns each selected-image file name into a full path under the organisation's
        ' sentaku folder; blank names stay blank.
        udtList.Add(New EPS_Output(sPrefix & "sPartsSentaku1", "", 2))
        udtList.Add(New EPS_Output(sPrefix & "sPartsSentaku2", "", 2))
        udtList.Add(New EPS_Output(sPrefix & "sPartsSentaku3", "", 2))
        udtList.Add(New EPS_Output(sPrefix & "sPartsSentaku4", "", 2))

        ' Each of the three postal codes is also split into two fields: the first three and the
        ' last four characters of the trimmed value. Both 123-4567 and 1234567 give 123 and 4567,
        ' and a blank code gives two blank fields.
        For ii As Integer = 1 To 3
            sWork = gf_DataRow_GetData(dRow, sPrefix & "sYubin" & ii).Trim

            If sWork <> "" Then
                udtList.Add(New EPS_Output("", Left(sWork, 3), IIf(lNumChgMode = 3, 0, 1)))
                udtList.Add(New EPS_Output("", Right(sWork, 4), IIf(lNumChgMode = 3, 0, 1)))
            Else
                udtList.Add(New EPS_Output("", "", 0))
                udtList.Add(New EPS_Output("", "", 0))
            End If
        Next

        Dim sOrgaID As String
        ' The organisation ID is read without the prefix and only feeds the image-path modes 2 and
        ' 3.
        sOrgaID = gf_DataRow_GetData(dRow, "sOrgaID")
        '単漢字又は両方空の場合は出力を削除
        If MonoRubiAndEmptyCheck(dRow, sPrefix) = True Then
            ' When the check is True, the local rubies are cleared. Modes 5 and 6 then see no @\
            ' marker and emit the names unchanged, instead of wrapping each character with an
            ' empty ruby.
            sRubiSei = ""
            sRubiMei = ""
        End If

        Dim sParaName As String
        Dim sParaMode As String
        Dim sParaValue As String

        ' Each entry resolves to a value: the literal sValue when sDBName is empty, otherwise the
        ' row column. The mode then selects the conversion, and a mode outside 0 to 6 adds nothing
        ' before the terminator.
        For lCount As Integer = 0 To udtList.Count - 1
            sParaName = udtList(lCount).sDBName
            sParaMode = CStr(udtList(lCount).iMode)

            sParaValue = ""
            If sParaName = "" Then
                sParaValue = udtList(lCount).sValue
            Else
                sParaValue = gf_DataRow_GetData(dRow, sParaName)
            End If

            'OPS動作のため、各項目にパイプが入っている場合は入力を削除する
            sParaValue = gf_ReplacePipe(sParaValue)


            Select Case sParaMode
                Case CStr(0)
                    sOutputString = sOutputString & sParaValue
                Case CStr(1)
                    sOutputString = sOutputString & gf_StringConv_NumberToString(sParaValue, lNumChgMode, False)
                Case CStr(2)
                    sOutputString = sOutputString & gf_ImagePathConv_SentakuImage(sOrgaID, sParaValue)
                Case CStr(3)
                    sOutputString = sOutputString & gf_ImagePathConv_KoyuImage(sOrgaID, sParaValue)
                Case CStr(4)
                    sOutputString = sOutputString & gf_StringConv_rubi(dRow, sPrefix, sParaValue)
                Case CStr(5)
                    sOutputString = sOutputString & gf_StringConv_Name(dRow, sPrefix, sParaValue, sRubiSei)
                Case CStr(6)
                    sOutputString = sOutputString & gf_StringConv_Name(dRow, sPrefix, sParaValue, sRubiMei)
            End Select

            sOutputString = sOutputString & sLineFeed
        Next
        ' The whole record is logged before it is saved.
        clsLog.info(sOutputString)
        Dim udtList2 As New List(Of String)
        udtList2.Add(sOutputString)

        ' Saved in append mode, after the header line written by lf_EpsText_HeaderAdd.
        gf_TextFile_Save(sTextFile, udtList2, True, gf_Config_Get(ConfigKeys.CharCode), False)

        gf_EpsText_DataOut = True

    End Function
    ''' <summary>
    ''' Returns the ruby text without its layout prefix and without the per-character marker.
    ''' Example: [50]やまだ gives やまだ, split at ] with the prefix [50] dropped. @\や,ま,だ has no bracket
    ''' prefix and gives やまだ once @\ and the commas are removed. Text with none of the markers is
    ''' returned as given.
    ''' </summary>
    Public Function UnFormatRubi(ByVal sRubi As String) As String
        Dim sRubiType As String = ""
        Dim lRubi As String = sRubi

        Dim bRubiKaijyo As Boolean = False

        ' sRubi is passed as the ByRef output, so it is overwritten only when a prefix is found;
        ' otherwise it keeps the original text that was copied into lRubi.
        lf_Rubi_SeparateString(lRubi, sRubiType, sRubi, bRubiKaijyo)


        If sRubi <> "" Then
            ' The marker is removed only when it is at the very start; the commas are then
            ' stripped everywhere in the string.
            If sRubi.IndexOf("@\") = 0 Then
                sRubi = sRubi.Replace("@\", "")
                sRubi = sRubi.Replace(",", "")
            End If
        End If

        Return sRubi
    End Function
    ''' <summary>
    ''' 単漢字又は両方空の場合はTrueを返す
    ''' </summary>
    ''' <param name="dRow">出力用DataRow</param>
    ''' <param name="sHead">列名の接頭辞</param>
    ''' <returns>判定結果</returns>
    ''' <remarks></remarks>
    Private Function MonoRubiAndEmptyCheck(ByRef dRow As DataRow, ByVal sHead As String) As Boolean
        ' Returns True only when at least one of the two rubies starts with @\ and both are empty
        ' once @\ and commas are removed. For example, @\,, with an empty given-name ruby gives
        ' True. Two empty rubies without the marker give False.
        Dim bMonoRubi As Boolean = False
        MonoRubiAndEmptyCheck = False

        Dim sRubiSei As String = gf_DataRow_GetData(dRow, sHead & "sRubiSei")
        Dim sRubiMei As String = gf_DataRow_GetData(dRow, sHead & "sRubiMei")

        If sRubiSei.IndexOf("@\") = 0 Then
            bMonoRubi = True
        End If

        If sRubiMei.IndexOf("@\") = 0 Then
            bMonoRubi = True
        End If

        If bMonoRubi = True Then
            sRubiSei = sRubiSei.Replace("@\", "")
            sRubiSei = sRubiSei.Replace(",", "")
            sRubiMei = sRubiMei.Replace("@\", "")
            sRubiMei = sRubiMei.Replace(",", "")

            If sRubiSei = "" And sRubiMei = "" Then
                Return True
            End If
        End If

    End Function
    ''' <summary>
    ''' ＥＰＳファイルの外字対応
    ''' </summary>
    ''' <param name="dOutputRow">出力用DataRow</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function gf_EpsText_GaijiConvert(ByRef dOutputRow As DataRow) As Boolean
        ' Replaces external-character positions in the output row with engine codes. Each
        ' tblGenkoGaiji row for the manuscript names a column (mapped by gf_Get_DBCol with its
        ' side), a 1-based character index and a character. Example: value ABCDE with index 3
        ' keeps AB, inserts the code and keeps DE. Rows apply in table order to the current value,
        ' so a code longer than one text element moves later indexes in the same column. Returns
        ' True after all rows.
        Dim sOrgData As String
        Dim sFirstPart As String
        Dim lPrintSide As Integer
        Dim sColumn As String
        Dim lIndex As Integer
        Dim lGenkoID As Long
        Dim sLastPart As String
        Dim lMaxLen As Integer
        Dim udtGaiji As clsDataTable
        Dim sGaiji As String
        Dim sGaijiCode As String
        gf_EpsText_GaijiConvert = False

        ' Val yields 0 for a missing or non-numeric ID, which then selects the rows with
        ' lGenkoID=0.
        lGenkoID = CLng(Val(gf_DataRow_GetData(dOutputRow, "lGenkoID")))
        udtGaiji = New clsDataTable("tblGenkoGaiji", Nothing)
        udtGaiji.DBSelect("lGenkoID=" & lGenkoID.ToString, "", Nothing, 0, False)

        For Each dGaijiRow As DataRow In udtGaiji.GetAllRows
            lPrintSide = CInt(dGaijiRow("lPrintSide"))
            lIndex = CInt(dGaijiRow("lCharIndex"))
            sGaiji = gf_DataRow_GetData(dGaijiRow, "sGaiji")
            sColumn = gf_Get_DBCol(CStr(dGaijiRow("sCol")), lPrintSide)
            sOrgData = gf_DataRow_GetData(dOutputRow, sColumn)
            If sOrgData = "" Then
            Else
                sFirstPart = ""
                sLastPart = ""

                ' StringInfo counts a surrogate pair or combining sequence as one element, so
                ' indexes follow visible characters rather than UTF-16 units.
                Dim sJoinString As New System.Globalization.StringInfo(sOrgData)

                lMaxLen = sJoinString.LengthInTextElements

                ' An index past the end leaves the value unchanged. Index 1 has no first part, and
                ' an index equal to the length has no last part.
                If lIndex <= lMaxLen Then

                    If (lIndex - 1) > 0 Then
                        sFirstPart = sJoinString.SubstringByTextElements(0, lIndex - 1)
                    End If
                    If lIndex < lMaxLen Then
                        sLastPart = sJoinString.SubstringByTextElements(lIndex)
                    End If
                    sGaijiCode = ""
                    ' If gf_Gaiji_CheckCode rejects the character, the value stays as it was.
                    If gf_Gaiji_CheckCode(sGaiji, sGaijiCode) = True Then
                        sOrgData = sFirstPart & sGaijiCode & sLastPart

                    End If
                End If
            End If
            ' The column is written back for every gaiji row, whether or not it changed.
            dOutputRow(sColumn) = sOrgData
        Next
        gf_EpsText_GaijiConvert = True
    End Function

    ''' <summary>
    ''' Merges the back-side file into the front-side file. The front lines get a leading RYOMEN
    ''' line and the back lines a leading PAGEGAE line, and the combined list overwrites the front
    ''' file: [H1,R1] and [H2,R2] become RYOMEN,H1,R1,PAGEGAE,H2,R2. The back file is left on disk
    ''' unchanged. Returns False if either read or the save fails.
    ''' </summary>
    Public Function gf_EpsText_OmoteUraSameTimeOutput(ByVal sOmoteFileName As String, ByVal sUraFileName As String) As Boolean
        Dim s_ListOmote As New List(Of String)
        Dim s_ListUra As New List(Of String)

        gf_EpsText_OmoteUraSameTimeOutput = False

        If gf_TextFile_Open(sOmoteFileName, s_ListOmote, gf_Config_Get(ConfigKeys.CharCode)) = False Then
            Exit Function
        End If

        If gf_TextFile_Open(sUraFileName, s_ListUra, gf_Config_Get(ConfigKeys.CharCode)) = False Then
            Exit Function
        End If

        s_ListOmote.Insert(0, "RYOMEN")
        s_ListUra.Insert(0, "PAGEGAE")

        s_ListOmote.AddRange(s_ListUra)

        If gf_TextFile_Save(sOmoteFileName, s_ListOmote, False, gf_Config_Get(ConfigKeys.CharCode), False) = False Then
            Exit Function
        End If

        gf_EpsText_OmoteUraSameTimeOutput = True


    End Function
    ''' <summary>
    ''' 個人画像ファイルの格納場所をフルパスで返す
    ''' </summary>
    ''' <param name="sOrgaID">組織ID</param>
    ''' <param name="sSyainNo">パスデータ</param>
    ''' <returns>ファイルの格納場所フルパス</returns>
    ''' <remarks></remarks>
    Public Function gf_ImagePathConv_KoyuImage(ByVal sOrgaID As String, ByVal sSyainNo As String) As String
        ' Looks for the personal image named after sSyainNo in the organisation's koyu folder. It
        ' tries .jpg, .bmp, .tif and .png in that order and returns the first file that exists, or
        ' an empty string when none does.
        Dim sExtList As New List(Of String)
        Dim sTargetDir As String
        Dim sTargetFile As String

        gf_ImagePathConv_KoyuImage = ""

        sExtList.Add(".jpg")
        sExtList.Add(".bmp")
        sExtList.Add(".tif")
        sExtList.Add(".png")

        ' A configured base path takes precedence and gets image\ appended after a trailing \ is
        ' ensured; otherwise the application's image\ folder is used.
        If gf_Config_Get(ConfigKeys.PBS_KoyuImagePath) <> "" Then
            sTargetDir = gf_Config_Get(ConfigKeys.PBS_KoyuImagePath)
            sTargetDir = gf_Path_EndsWith(sTargetDir, "\")
            sTargetDir = sTargetDir & "image\" & sOrgaID & "\koyu\"
        Else
            sTargetDir = gf_FileFolder_Get("image\", False) & sOrgaID & "\koyu\"
        End If

        For lCount As Integer = 0 To sExtList.Count - 1
            sTargetFile = sTargetDir & sSyainNo & sExtList(lCount)
            If System.IO.File.Exists(sTargetFile) = True Then
                gf_ImagePathConv_KoyuImage = sTargetFile
                Exit Function
            End If
        Next

    End Function
    ''' <summary>
    ''' 選択画像ファイルの格納場所をフルパスで返す
    ''' </summary>
    ''' <param name="sOrgaID">組織ID</param>
    ''' <param name="sFile">パスデータ</param>
    ''' <returns>ファイルの格納場所フルパス</returns>
    ''' <remarks></remarks>
    Public Function gf_ImagePathConv_SentakuImage(ByVal sOrgaID As String, ByVal sFile As String) As String

        ' Builds the path without checking that the file exists. A blank or whitespace-only name
        ' returns an empty string.
        gf_ImagePathConv_SentakuImage = ""

        If sFile.Trim = "" Then Exit Function

        gf_ImagePathConv_SentakuImage = gf_FileFolder_Get("image\", False) & sOrgaID & "\sentaku\" & sFile

    End Function
    ''' <summary>
    ''' 数字を文字列に変換する
    ''' </summary>
    ''' <param name="sStr">数字データ</param>
    ''' <param name="lChgMode">変換形式</param>
    ''' <value>変換形式</value>
    ''' <returns>文字列に変換された文字列</returns>
    ''' <remarks></remarks>
    Public Function gf_StringConv_NumberToString(ByVal sStr As String, ByVal lChgMode As Long, ByVal bYubinNotChange As Boolean) As String

        ' bYubinNotChange returns the input before any mode is applied. Modes 1 and 3 widen the
        ' text and pass it to gf_StringConv_StringToKanjiNum, mode 2 only widens and mode 4
        ' narrows. Mode 0 or any other value returns the input unchanged, so with mode 2, 03-1234
        ' comes back in full-width form.
        If bYubinNotChange = True Then
            Return sStr
        End If

        Select Case lChgMode
            Case 1, 3
                sStr = StrConv(sStr, VbStrConv.Wide)
                Return gf_StringConv_StringToKanjiNum(sStr, False)
            Case 2
                Return StrConv(sStr, VbStrConv.Wide)
            Case 4
                Return StrConv(sStr, VbStrConv.Narrow)
        End Select

        Return sStr

    End Function
    ''' <summary>
    ''' ルビ情報単漢字時は指定通り,単漢字以外で自動時の場合は削除する,
    ''' 単漢字以外で自動時以外の場合は全角スペースを返す
    ''' </summary>
    ''' <param name="dRow">出力用DataRow</param>
    ''' <param name="sRubi">ルビ文字列</param>
    ''' <returns>処理後ルビ文字列</returns>
    ''' <remarks></remarks>
    Public Function gf_StringConv_rubi(ByRef dRow As DataRow, ByVal sHead As String, ByVal sRubi As String) As String

        ' Decides what a ruby field prints. When lJidori is 1, the layout prefix is split off, a
        ' leading @\ and the commas are removed, and that text is returned. Otherwise, a ruby
        ' starting with @\ is replaced by an empty string when the PBS setting is 1 and by a
        ' full-width space in all other cases. Any other ruby is returned unchanged. Example:
        ' @\や,ま with lJidori 0 and PBS not 1 gives a full-width space.
        Dim bJidori As Boolean = False
        If gf_DataRow_GetData(dRow, sHead & "lJidori") = "1" Then
            bJidori = True
        End If
        Dim bMonoOrUnPrint As Boolean = False
        ' The marker is tested on the text as passed in, before any prefix is removed, so only a
        ' ruby that begins with @\ counts here.
        If sRubi.IndexOf("@\") = 0 Then
            bMonoOrUnPrint = True
        End If
        If bJidori = True Then
            Dim sRubiOrg As String = sRubi
            Dim sRubiType As String = ""
            Dim bRubiKaijyo As Boolean = False
            lf_Rubi_SeparateString(sRubiOrg, sRubiType, sRubi, bRubiKaijyo)


            If sRubi.IndexOf("@\") = 0 Then
                sRubi = sRubi.Replace("@\", "")
                sRubi = sRubi.Replace(",", "")
            End If
        End If

        If bMonoOrUnPrint = True Then
            If gf_DataRow_GetData(dRow, sHead & "lJidori") = "1" Then
                Return sRubi
            End If

            If gf_Config_Get(ConfigKeys.PBS) = "1" Then
                sRubi = ""
            Else
                sRubi = "　"
            End If

        End If


        Return sRubi
    End Function
    ''' <summary>
    ''' 単漢字の場合に複数のルビ及び空白を1ルビずつに分解するための関数
    ''' </summary>
    ''' <param name="sRubi">ルビ文字列</param>
    ''' <returns>カンマ区切りに分けたステート</returns>
    ''' <remarks></remarks>
    Public Function gf_MonoRubi_CommaCheck(ByVal sRubi As String) As String()
        ' Splits a comma-separated ruby into parts, one per character. A run of parts enclosed by
        ' | marks is kept as one part with its commas, so a,|b,c|,d gives a, b,c and d. The result
        ' always has ten slots: extra parts are dropped and missing ones are Nothing.
        Dim sReturn(9) As String
        Dim lLoopCount As Integer = 0
        Dim sChange As String
        Dim bMonoRubiFlg As Boolean = False

        Dim sSplit() As String
        sSplit = Split(sRubi, ",")
        For lCount As Integer = 0 To sSplit.Count - 1
            If sSplit(lCount).Contains("|") Then
                bMonoRubiFlg = True
                sChange = sSplit(lCount).Replace("|", "")
                ' The inner loop joins the following parts until one containing | closes the run,
                ' then moves lCount to that part so the outer loop resumes after it. Without a
                ' closing |, the run absorbs every remaining part.
                For lCount2 As Integer = lCount + 1 To sSplit.Count - 1
                    sChange = sChange & ","
                    If sSplit(lCount2).Contains("|") Then
                        sChange = sChange & sSplit(lCount2).Replace("|", "")
                        lCount = lCount2
                        Exit For
                    Else
                        sChange = sChange & sSplit(lCount2)
                    End If
                Next
            Else
                sChange = sSplit(lCount)
            End If
            ' Parts past the tenth are counted but not stored.
            If lLoopCount <= 9 Then
                sReturn(lLoopCount) = sChange
            End If
            lLoopCount = lLoopCount + 1
        Next
        ' ReDim Preserve fixes the array at ten slots, truncating a longer split or padding a
        ' shorter one with Nothing.
        If UBound(sSplit) <> 9 Then
            ReDim Preserve sSplit(9)
        End If
        ' The regrouped parts replace the plain split only when a | was seen; otherwise the plain
        ' split is returned.
        If bMonoRubiFlg = True Then
            For lCount As Integer = 0 To 9
                sSplit(lCount) = sReturn(lCount)
            Next
        End If

        Return sSplit

    End Function
    ''' <summary>
    ''' 氏名の確認し単漢字の一文字毎にｂルビを整列する
    ''' </summary>
    ''' <param name="dRow">出力用DataRow</param>
    ''' <param name="sName">氏名</param>
    ''' <returns>処理後氏名</returns>
    ''' <remarks></remarks>
    Public Function gf_StringConv_Name(ByRef dRow As DataRow, ByVal sHead As String, ByVal sName As String, ByVal sRubi As String) As String
        ' With a per-character ruby (a leading @\) and lJidori not 1, wraps each character of the
        ' name with its ruby as {char!ruby}. Name 山田 with ruby @\やま,だ gives {山!やま}{田!だ}.
        ' Characters are counted as text elements, missing rubies become empty and rubies beyond
        ' the name length are ignored. Any other ruby returns the name unchanged.
        If sRubi.IndexOf("@\") = 0 Then

            '自取りの場合はそのまま返す
            If gf_DataRow_GetData(dRow, sHead & "lJidori") = "1" Then
                Return sName
            End If
            Dim sReturn As String
            Dim lCountNum As Integer
            Dim lLoopC As Integer
            Dim sNewName As New List(Of String)
            Dim sStrName As New System.Globalization.StringInfo(sName)
            For lCount As Integer = 0 To sStrName.LengthInTextElements - 1
                sNewName.Add(sStrName.SubstringByTextElements(lCount, 1))
            Next

            sRubi = sRubi.Replace("@\", "")

            Dim sSplit() As String
            sSplit = gf_MonoRubi_CommaCheck(sRubi)

            ' gf_MonoRubi_CommaCheck always returns ten slots, so padding only happens for names
            ' longer than ten characters.
            If sNewName.Count > sSplit.Count Then
                For lLoopC = sSplit.Count To sNewName.Count - 1
                    ReDim Preserve sSplit(lLoopC)
                    sSplit(lLoopC) = ""
                Next
            End If

            sReturn = ""
            For lCountNum = 0 To sNewName.Count - 1
                sReturn = sReturn & "{"
                sReturn = sReturn & sNewName(lCountNum)
                sReturn = sReturn & "!"
                sReturn = sReturn & sSplit(lCountNum)
                sReturn = sReturn & "}"
            Next

            Return sReturn
        End If
        Return sName
    End Function

    ''' <summary>
    ''' Builds the layout prefix for a ruby type from resource-defined type names: centre gives
    ''' {width}, each-centre gives [width], each-top gives &lt;&gt; and per-character gives @\. For
    ''' example, centre with 50 gives {50}. An unknown type returns Nothing. lf_Rubi_SeparateString
    ''' splits these prefixes back off, except @\, which callers strip themselves.
    ''' </summary>
    Public Function lf_Rubi_GetFormatString(ByVal sRubiType As String, ByVal sRubiPer As String) As String
        Dim sRubi As String = Nothing
        Select Case sRubiType
            Case My.Resources.Column_RubiType_Center
                sRubi = "{%Width%}".Replace("%Width%", sRubiPer)
            Case My.Resources.Column_RubiType_EachCenter
                sRubi = "[%Width%]".Replace("%Width%", sRubiPer)
            Case My.Resources.Column_RubiType_EachTop
                sRubi = "<>"
            Case My.Resources.Column_RubiType_Mono
                sRubi = "@\"
        End Select
        Return sRubi
    End Function
    ''' <summary>
    ''' Splits a ruby that starts with a layout prefix into the prefix and the ruby text. A string
    ''' containing {, } and ! is treated as per-character markup and only sets bRubiKaijyo to False.
    ''' Otherwise, each pair {}, [] or &lt;&gt; present splits the string at its closing mark:
    ''' {50}やま gives type {50}, text やま and bRubiKaijyo True. If no pair matches, sRubiType and
    ''' slRubi keep what the caller passed.
    ''' </summary>
    Public Sub lf_Rubi_SeparateString(ByVal sRubi As String, ByRef sRubiType As String, ByRef slRubi As String, ByRef bRubiKaijyo As Boolean)
        Dim sspage1() As String
        Dim WidthString(2) As String
        Dim FirstString(2) As String

        ' The opening and closing marks come from the same templates that lf_Rubi_GetFormatString
        ' uses, with the width removed.
        WidthString(0) = "{%Width%}".Replace("%Width%", "").Substring(0, 1)
        FirstString(0) = "{%Width%}".Replace("%Width%", "").Substring(1, 1)

        WidthString(1) = "[%Width%]".Replace("%Width%", "").Substring(0, 1)
        FirstString(1) = "[%Width%]".Replace("%Width%", "").Substring(1, 1)

        WidthString(2) = "<>".Substring(0, 1)
        FirstString(2) = "<>".Substring(1, 1)

        If sRubi.Contains("{") And sRubi.Contains("}") And sRubi.Contains("!") Then
            bRubiKaijyo = False
        Else
            For i As Integer = 0 To 2
                ' Both marks only need to occur somewhere in the string, in any order. A later
                ' matching pair overrides an earlier one, and only the text between the first and
                ' second closing mark is kept in slRubi.
                If sRubi.IndexOf(WidthString(i)) >= 0 And sRubi.IndexOf(FirstString(i)) >= 0 Then
                    sspage1 = sRubi.Split(FirstString(i))

                    If sRubi.Count > 0 Then
                        sRubiType = sspage1(0) & FirstString(i)
                        slRubi = sspage1(1)
                        bRubiKaijyo = True
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Builds a job name from the row values of the columns listed in lstJobSetting, in list order.
    ''' Each value from GetColumnConvertName loses /, :, half-width and full-width spaces; a 0 for
    ''' lMoskmID or lMoskmNum is dropped, and non-empty values are joined with _. Example: head H,
    ''' values 12/34 and A B, and bAddJobNo with iAddJobNo 7 give H_1234_AB_00007 and leave
    ''' iAddJobNo at 8.
    ''' </summary>
    Public Function gf_GetJobName(ByRef dRow As DataRow, ByVal sHeadJobName As String, ByRef lstJobSetting As List(Of String), ByVal bAddJobNo As Boolean, ByRef iAddJobNo As Integer) As String
        '-----OPERATION変換情報一覧を取得
        Dim udtOPERATION As New clsDataTable("tblViewList", Nothing)

        ' The view list is read once per call, ordered by lListNumber, and each job-setting entry
        ' scans it for the row whose lID matches.
        udtOPERATION.DBSelect("lType=1 and lHiddenCol=0", "lListNumber", Nothing, 0, False)
        Dim sJobName As String
        sJobName = ""
        Dim sData As String
        For lCount As Integer = 0 To lstJobSetting.Count - 1
            For Each dsRow As DataRow In udtOPERATION.GetAllRows
                If lstJobSetting(lCount) = "" Then
                Else
                    If dsRow("lID") = lstJobSetting(lCount) Then
                        ' An empty column ends the search for this entry without adding anything.
                        If gf_DataRow_GetData(dRow, CStr(dsRow("sDBColName"))) = "" Then
                            Exit For
                        End If
                        sData = CStr(mdCommon.GetColumnConvertName(dsRow("sDBColName"), dRow(dsRow("sDBColName")), 100))
                        sData = sData.Replace("/", "")
                        sData = sData.Replace(":", "")
                        sData = sData.Replace(" ", "")
                        sData = sData.Replace("　", "")


                        If sData = "0" Then
                            Select Case dsRow("sDBColName")
                                Case "lMoskmID", "lMoskmNum"
                                    sData = ""
                            End Select
                        End If

                        If sData <> "" Then
                            If sJobName <> "" Then
                                sJobName = sJobName & "_"

                            End If
                            sJobName = sJobName & sData
                        End If
                        ' Only the first matching view row is used for each entry.
                        Exit For
                    End If
                End If
            Next
        Next

        If sHeadJobName <> "" Then
            If sJobName <> "" Then
                sJobName = "_" & sJobName
            End If
            sJobName = sHeadJobName & sJobName
        End If

        ' When nothing was collected and no head name was given, a fixed default name is used.
        If sJobName = "" Then
            sJobName = "BizCardPro出力データ"

        End If

        ' The job number is appended before the length limit below, so the limit applies to the
        ' whole name including the number.
        If bAddJobNo = True Then
            sJobName = sJobName & "_" & String.Format("{0:D5}", iAddJobNo)
            iAddJobNo = iAddJobNo + 1
        End If
        ' A JobNameLength of 0, blank or non-numeric disables the limit; otherwise the name is cut
        ' to that many characters.
        Dim lJobNameLength As Integer = CInt(Val(gf_Config_Get(ConfigKeys.JobNameLength)))
        If lJobNameLength > 0 Then
            If sJobName.Length > lJobNameLength Then
                sJobName = sJobName.Substring(0, lJobNameLength)
            End If
        End If

        clsLog.info("ジョブ名：" & sJobName)

        Return sJobName
    End Function
    ''' <summary>
    ''' QRコードの作成処理
    ''' </summary>
    ''' <param name="iQRCnt">QR設定数</param>
    ''' <param name="dRowData">名刺用DataRow</param>
    ''' <param name="dRowPattern">面付情報用DataRow</param>
    ''' <returns>QRファイルパス</returns>
    ''' <remarks>QRファイルの作成</remarks>
    Public Function gf_QR_Make(ByVal iQRCnt As Integer, ByRef dRowData As DataRow, ByRef dRowPattern As DataRow) As String
        ' Builds the payload for QR slot iQRCnt from the pattern row's sQR, sQRMemo, sQRColor and
        ' sQRColumn columns, renders it and returns the JPEG path. An empty payload returns an
        ' empty string and writes no file. The file QR<slot>_<side>_<ID>.jpg under work\ is
        ' overwritten by each call with the same slot, side and ID.
        gf_QR_Make = ""

        Dim sQRType As String
        Dim sQRColumn As String
        Dim sQRMemo As String
        Dim sQRData As String
        Dim sFileName As String
        Dim sDataOutputPoint As String
        Dim iPrintSide As Integer
        Dim sQRColor As String
        Dim lMoskmID As Long

        lMoskmID = CLng(gf_DataRow_GetData(dRowData, "lMoskmID"))

        sDataOutputPoint = ""
        iPrintSide = 0

        If gf_Data_Ryomen(dRowPattern) Then
            sDataOutputPoint = "ura_"
            iPrintSide = 1
        End If

        ' The side comes from the pattern's lPrintSide: 1 selects the ura_ columns and side 1 in
        ' the file name, and any other value selects the front columns.
        iPrintSide = CInt(gf_DataRow_GetData(dRowPattern, "lPrintSide"))
        sDataOutputPoint = ""
        If iPrintSide = 1 Then
            sDataOutputPoint = "ura_"
        End If

        sQRType = gf_DataRow_GetData(dRowPattern, "sQR" & iQRCnt)
        sQRMemo = gf_DataRow_GetData(dRowPattern, "sQRMemo" & iQRCnt)
        sQRColor = gf_DataRow_GetData(dRowPattern, "sQRColor" & iQRCnt)
        sQRColumn = gf_DataRow_GetData(dRowPattern, "sQRColumn" & iQRCnt)
        sQRData = ""

        clsLog.info("sQRType=" & sQRType)

        ' Contact builds a MECARD string with N, three TEL and three EMAIL entries, each emitted
        ' even when its column is empty. URL and Memo use the named row column when sQRColumn is
        ' set, otherwise the memo text, and URL adds a URL: prefix. vCard delegates to
        ' gf_vCard_ValueMake. Any other type leaves the payload empty.
        Select Case sQRType
            Case My.Resources.Column_QRType_Contact
                sQRData = sQRData & "MECARD:"
                'N
                sQRData = sQRData & "N:" & gf_DataRow_GetData(dRowData, sDataOutputPoint & "sNameSei") & "," & gf_DataRow_GetData(dRowData, sDataOutputPoint & "sNameMei") & ";"

                'TEL
                sQRData = sQRData & "TEL:" & gf_DataRow_GetData(dRowData, sDataOutputPoint & "sTelA1") & ";"
                'TEL
                sQRData = sQRData & "TEL:" & gf_DataRow_GetData(dRowData, sDataOutputPoint & "sTelB1") & ";"
                'TEL
                sQRData = sQRData & "TEL:" & gf_DataRow_GetData(dRowData, sDataOutputPoint & "sFax1") & ";"
                'EMAIL
                sQRData = sQRData & "EMAIL:" & gf_DataRow_GetData(dRowData, sDataOutputPoint & "sEmail") & ";"
                'EMAIL
                sQRData = sQRData & "EMAIL:" & gf_DataRow_GetData(dRowData, sDataOutputPoint & "sEmail2") & ";"
                'EMAIL
                sQRData = sQRData & "EMAIL:" & gf_DataRow_GetData(dRowData, sDataOutputPoint & "sEmail3")

            Case My.Resources.Column_QRType_URL
                If sQRColumn = "" Then
                    If sQRMemo <> "" Then
                        sQRData = sQRData & "URL:" & sQRMemo
                    End If
                Else
                    sQRData = sQRData & "URL:" & gf_DataRow_GetData(dRowData, sDataOutputPoint & sQRColumn)
                End If

            Case My.Resources.Column_QRType_Memo
                If sQRColumn = "" Then
                    If sQRMemo <> "" Then
                        sQRData = sQRData & sQRMemo
                    End If
                Else
                    sQRData = sQRData & gf_DataRow_GetData(dRowData, sDataOutputPoint & sQRColumn)
                End If

            Case My.Resources.Column_QRType_LINE
                Dim sAddString As String = ""
                If sQRMemo <> "" Then

                    Dim sAddLine As String
                    sAddLine = sQRMemo
                    If sQRColumn <> "" Then
                        sAddString = gf_DataRow_GetData(dRowData, sDataOutputPoint & sQRColumn)
                    End If
                    ' Every % in the memo becomes the column value: memo X%Y with column value abc
                    ' gives XabcY, and with no column the % marks simply disappear.
                    sAddLine = sAddLine.Replace("%", sAddString)
                    sQRData = sQRData & sAddLine
                Else
                    If sQRColumn <> "" Then

                        sAddString = gf_DataRow_GetData(dRowData, sDataOutputPoint & sQRColumn)
                    End If
                    sQRData = sQRData & sAddString
                End If
            Case My.Resources.Column_QRType_vCard

                ' The front or back template is chosen by whether the prefix is empty.
                sQRData = gf_vCard_ValueMake(sDataOutputPoint, dRowData)

        End Select
        If sQRData <> "" Then
            sFileName = gf_FileFolder_Get("work\", False) & "QR" & iQRCnt & "_" & iPrintSide & "_" & lMoskmID & ".jpg"

            Dim TT As New ZXing.BarcodeWriter
            TT.Format = ZXing.BarcodeFormat.QR_CODE
            TT.Options.Height = C_QR_Size  'ピクセル単位
            TT.Options.Width = C_QR_Size
            ' The quiet-zone margin is 1 unless QR_Margin is configured; a non-numeric QR_Margin
            ' raises in CInt.
            TT.Options.Margin = 1

            If gf_Config_Get(ConfigKeys.QR_Margin) <> "" Then
                TT.Options.Margin = CInt(gf_Config_Get(ConfigKeys.QR_Margin))
            End If

            ' UTF-8 lets non-ASCII text be encoded, and error-correction level M is fixed.
            TT.Options.Hints(ZXing.EncodeHintType.CHARACTER_SET) = "UTF-8"
            TT.Options.Hints(ZXing.EncodeHintType.ERROR_CORRECTION) = ZXing.QrCode.Internal.ErrorCorrectionLevel.M

            Dim TR As Bitmap = TT.Write(sQRData)

            ' A colour other than 0 or blank is a Win32 COLORREF integer laid out as 0x00BBGGRR.
            ' Every pixel whose Name is ff000000, which is opaque black, is repainted with it, so
            ' 255 turns the modules red. The loop visits all 600×600 pixels one by one.
            If sQRColor <> "0" And sQRColor <> "" Then
                Dim P_Color As Drawing.Color

                For ii As Integer = 0 To TR.Width - 1
                    For jj As Integer = 0 To TR.Height - 1
                        P_Color = TR.GetPixel(ii, jj)
                        If P_Color.Name = "ff000000" Then
                            TR.SetPixel(ii, jj, System.Drawing.ColorTranslator.FromWin32(CInt(sQRColor)))
                        End If
                    Next
                Next
            End If

            TR.Save(sFileName.Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Jpeg)

            gf_QR_Make = sFileName
        End If
    End Function
    ''' <summary>
    ''' Renders sBarcodeString as CODE128, 600 by 300 pixels, into CODE128_&lt;sName&gt;.jpg under
    ''' work\, overwriting any file of that name, and returns the path.
    ''' </summary>
    Public Function gf_CODE128_Make(ByVal sBarcodeString As String, ByVal sName As String) As String

        Dim sFileName As String
        sFileName = gf_FileFolder_Get("work\", False) & "CODE128_" & sName & ".jpg"

        Dim TT As New ZXing.BarcodeWriter
        TT.Format = ZXing.BarcodeFormat.CODE_128
        TT.Options.Height = 300  'ピクセル単位
        TT.Options.Width = C_QR_Size
        TT.Options.Margin = 1
        TT.Options.Hints(ZXing.EncodeHintType.CHARACTER_SET) = "UTF-8"

        ' PureBarcode leaves out the human-readable text line under the bars.
        TT.Options.PureBarcode = True

        Dim TR As Bitmap = TT.Write(sBarcodeString)
        TR.Save(sFileName.Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Jpeg)

        gf_CODE128_Make = sFileName
    End Function

    ''' <summary>
    ''' Renders sBarcodeString as a CODABAR image with no margin, sized by the
    ''' Report_SouhuNohinBarcodeHeight and Report_SouhuNohinBarcodeWidth settings. The file is
    ''' CODE128_&lt;sName&gt;.jpg under work\, and the method returns its path once the value passes
    ''' the check below.
    ''' </summary>
    Public Function gf_SouhuNohin_CODE128_Make(ByRef wSheet As IXLWorksheet, ByVal sBarcodeString As String, ByVal sName As String, ByVal iMoskmID As Integer) As String

        gf_SouhuNohin_CODE128_Make = ""
        ' The class [^0-9|^a-z|^A-Z] matches any character other than digits, ASCII letters, | and
        ' ^. One such character logs the ID and value, and the method returns an empty string
        ' without writing a file.
        If Regex.IsMatch(sBarcodeString, "[^0-9|^a-z|^A-Z]") = True Then
            clsLog.info("【lMoskmID：" & iMoskmID.ToString & "　sBarcodeString：" & sBarcodeString & "】バーコードの出力に失敗")
            Exit Function
        End If

        Dim sFileName As String
        sFileName = gf_FileFolder_Get("work\", False) & "CODE128_" & sName & ".jpg"

        Dim TT As New ZXing.BarcodeWriter
        TT.Format = ZXing.BarcodeFormat.CODABAR
        TT.Options.Height = CInt(gf_Config_Get(ConfigKeys.Report_SouhuNohinBarcodeHeight)) 'ピクセル単位
        TT.Options.Width = CInt(gf_Config_Get(ConfigKeys.Report_SouhuNohinBarcodeWidth))
        TT.Options.Margin = 0
        TT.Options.Hints(ZXing.EncodeHintType.CHARACTER_SET) = "UTF-8"

        ' With the barcode-string setting at 1, calcBarcodeString also receives the worksheet and
        ' value. In both branches the image itself has no human-readable text.
        If gf_Config_Get(ConfigKeys.Report_SouhuNohinBarcodeString) = "1" Then
            TT.Options.PureBarcode = True
            calcBarcodeString(wSheet, sBarcodeString)
        Else
            TT.Options.PureBarcode = True
        End If

        Dim TR As Bitmap = TT.Write(sBarcodeString)
        TR.Save(sFileName.Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Jpeg)

        gf_SouhuNohin_CODE128_Make = sFileName
    End Function
    ''' <summary>
    ''' Works like the CODE128 writer but encodes CODABAR, and the file is named &lt;sName&gt;.jpg
    ''' with no prefix.
    ''' </summary>
    Public Function gf_Barcode_NW7_Make(ByVal sBarcodeString As String, ByVal sName As String) As String

        Dim sFileName As String
        sFileName = gf_FileFolder_Get("work\", False) & sName & ".jpg"

        Dim TT As New ZXing.BarcodeWriter
        TT.Format = ZXing.BarcodeFormat.CODABAR
        TT.Options.Height = 300  'ピクセル単位
        TT.Options.Width = C_QR_Size
        TT.Options.Margin = 1
        TT.Options.Hints(ZXing.EncodeHintType.CHARACTER_SET) = "UTF-8"
        TT.Options.PureBarcode = True

        Dim TR As Bitmap = TT.Write(sBarcodeString)
        TR.Save(sFileName.Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Jpeg)

        gf_Barcode_NW7_Make = sFileName
    End Function
    ''' <summary>
    ''' プリンタードライバの利用可否判定処理
    ''' </summary>
    ''' <param name="sPrinterDriverName">プリンタードライバ名</param>
    ''' <value>プリンタードライバ名</value>
    ''' <returns>判定結果</returns>
    ''' <remarks></remarks>
    Public Function gf_PrinterDriverCheck(ByVal sPrinterDriverName As String) As Boolean
        ' Returns True only when the driver name equals, case-sensitively, one of the |-separated
        ' names in LimitPrinterDriverName. A blank setting gives False for every driver.
        gf_PrinterDriverCheck = False
        Dim sLimitName As String = gf_Config_Get(ConfigKeys.LimitPrinterDriverName)
        If sLimitName = "" Then Exit Function
        Dim sPrinter() As String = Split(sLimitName, "|", -1)

        For lCount As Long = 0 To sPrinter.Count - 1

            If sPrinter(lCount) = sPrinterDriverName Then
                Return True
            End If
        Next

    End Function

    ''' <summary>
    ''' Inserts the given lines before the first line containing &lt;HD PGCHG&gt; and also appends
    ''' them at the end, so when such a line exists they occur twice. A file that cannot be read is
    ''' left alone; otherwise the file is rewritten in place.
    ''' </summary>
    Public Sub gs_CODE128Barcode_Insert(ByVal sUtfFile As String, ByRef lstCode128 As List(Of String))

        Dim s_list As New List(Of String)

        If gf_TextFile_Open(sUtfFile, s_list, gf_Config_Get(ConfigKeys.CharCode)) = False Then
            Exit Sub
        End If
        For i As Integer = 0 To s_list.Count - 1
            If s_list(i).Contains("<HD PGCHG>") Then
                s_list.InsertRange(i, lstCode128)
                Exit For
            End If
        Next

        s_list.AddRange(lstCode128)
        gf_TextFile_Save(sUtfFile, s_list, False, gf_Config_Get(ConfigKeys.CharCode), False)
    End Sub
    ''' <summary>
    ''' ＣＯＤＥ１２８バーコード用の表示文字列を作成
    ''' </summary>
    ''' <param name="sNumber">作成済バーコード文字列</param>
    ''' <param name="iOrder">作成順</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function gf_CODE128String_Make(ByRef sNumber As String, ByVal iOrder As Integer) As String

        ' Builds a code string. When sNumber is empty, it starts with the PC_ID_For_CODE128
        ' setting followed by the MMdd and HHmmss parts of Now in base 71 via deccn; CLng drops
        ' their leading zeros first, so 0105 is read as 105. The order number in base 71 is then
        ' appended. sNumber is ByRef and holds the result, so passing the same variable again
        ' appends the next order after this one.
        Dim lDate As Long
        Dim lTime As Long
        Dim sDeccn As String

        Dim dTime As DateTime = Now
        lDate = CLng(Format(dTime, "MMdd"))
        lTime = CLng(Format(dTime, "HHmmss"))


        If sNumber = "" Then
            sNumber = gf_Config_Get(ConfigKeys.PC_ID_For_CODE128)
            sDeccn = deccn(71, lDate)
            sNumber = sNumber & sDeccn
            sDeccn = deccn(71, lTime)
            sNumber = sNumber & sDeccn
        End If

        ' The order number is appended on every call, whether or not a prefix already existed.
        sDeccn = deccn(71, iOrder)
        sNumber = sNumber & sDeccn


        Return sNumber
    End Function
    ''' <summary>
    ''' Adds an image placement line for systemdef\&lt;layout&gt;.tif after every &lt;HD PSIZE= line
    ''' of the engine text file. The line is positioned from the layout block's mark offset, offset
    ''' and mark size in MenPtrn.dat and widened by the configured margins. Nothing is done when the
    ''' tif is absent or the layout has no block.
    ''' </summary>
    Public Sub gs_SensorMarkImage_Insert(ByVal sUtfFile As String, ByVal sMenstsukeID As String)

        Dim sSensorMarkImage As String
        sSensorMarkImage = gf_FileFolder_Get("systemdef\", False) & sMenstsukeID & ".tif"
        If System.IO.File.Exists(sSensorMarkImage) = False Then
            Exit Sub
        End If

        Dim s_list As New List(Of String)

        Dim sMenList As New clsMentsukeList
        Dim sMentsukeBlock As New clsMentsukeBlock

        sMenList.FileLoad(gf_FileFolder_Get("MenPtrn.dat", False))

        sMentsukeBlock = sMenList.FindBlock(sMenstsukeID, False)

        If Not sMentsukeBlock Is Nothing Then
            Dim sMarkOffset() As String = sMentsukeBlock.sMarkOffset.Split(",")
            Dim sOffset() As String = sMentsukeBlock.sOFFSET.Split(",")
            Dim sMarkSize() As String = sMentsukeBlock.sMarkSize.Split(",")

            ' The margin settings are converted implicitly, so a blank or non-numeric value raises
            ' here.
            Dim lMargin_Width As Double = gf_Config_Get(ConfigKeys.SensorMarkImageMarginWidth)
            Dim lMargin_Height As Double = gf_Config_Get(ConfigKeys.SensorMarkImageMarginHeight)


            ' Example: mark offset 10,20, offset 3,4, margins 2 and 2 and mark size 30,40 give
            ' position 16,17 and size 34,44, producing IN 16,17 "<tif>" tif 34,44 BL 1 1. X gets
            ' +5 and Y gets −5 before the margin is subtracted.
            Dim sPosX As String = CDbl(sMarkOffset(0)) + CDbl(sOffset(0)) + 5 - lMargin_Width
            Dim sPosY As String = CDbl(sMarkOffset(1)) + CDbl(sOffset(1)) - 5 - lMargin_Height
            Dim sSizeX As String = CInt(sMarkSize(0)) + (lMargin_Width * 2)
            Dim sSizeY As String = CInt(sMarkSize(1)) + (lMargin_Height * 2)
            Dim sSensorAdd As String = "IN " & sPosX & "," & sPosY & " """ & sSensorMarkImage & """ tif " & sSizeX & "," & sSizeY & " BL 1 1"

            If gf_TextFile_Open(sUtfFile, s_list, gf_Config_Get(ConfigKeys.CharCode)) = False Then
                Exit Sub
            End If
            ' The loop bound is taken once, and the inserted line never contains the marker, so
            ' each marker line gets exactly one copy.
            For i As Integer = 0 To s_list.Count - 1
                If s_list(i).Contains("<HD PSIZE=") Then
                    s_list.Insert(i + 1, sSensorAdd)
                End If
            Next

            gf_TextFile_Save(sUtfFile, s_list, False, gf_Config_Get(ConfigKeys.CharCode), False)
        End If

    End Sub

    ''' <summary>
    ''' Wraps the shop number in b…b, removes hyphens and pads with zeros when the number has fewer
    ''' than six characters. Example: 12-34 leaves 1234, four characters, so two zeros follow:
    ''' b123400b. Six characters get no padding, and longer numbers are not cut.
    ''' </summary>
    Public Function gf_SouhuNohin_CODE128String_Make(ByRef sShopNumber As String, ByVal iOutputSumCount As Integer) As String
        Dim sString As String

        sString = "b"
        sString = sString & sShopNumber

        If sString.Contains("-") = True Then
            sString = sString.Replace("-", "")
        End If
        Dim sNumber As String
        sNumber = sShopNumber.Replace("-", "")
        If sNumber.Count = 6 Then
        Else
            Dim sAdd As Integer
            sAdd = 5 - sNumber.Count
            For lCount As Integer = 0 To sAdd
                sString = sString & "0"
            Next
        End If
        sString = sString & "b"
        Return sString
    End Function

    ''' <summary>
    ''' Converts a number to base n, most significant digit first, with subdeccn giving each digit.
    ''' Example with n 16 and 255: a=1 gives digit 15 (F), a=16 gives 15 (F), then a=256 exceeds 255
    ''' and the loop stops, giving FF. Zero returns 0, and a negative number returns an empty string
    ''' because the loop exits at once.
    ''' </summary>
    Public Function deccn(ByVal n As Long, ByVal lngNumber As Long) As String
        If lngNumber = 0 Then deccn = "0" : Exit Function 'パラメータ判定
        Dim a As Long, str As String
        a = 1
        str = ""
        Do While 1
            If a > lngNumber Then Exit Do
            ' (number mod a·n) \ a isolates the digit at weight a.
            str = subdeccn((lngNumber Mod (a * n)) \ a) & str
            a = a * n
        Loop
        deccn = str
    End Function

    ''' <summary>
    ''' Digits 0 to 9 print as numerals, and 10 upwards as consecutive ASCII characters from A. So
    ''' 35 is Z, 36 is [, and in base 71 the top digit 70 is }.
    ''' </summary>
    Public Function subdeccn(ByVal a As Long) As String
        If a < 10 Then
            subdeccn = CStr(a)
        Else
            subdeccn = Chr(&H41& + a - 10)
        End If
    End Function


    ''' <summary>
    ''' Maps the CharCode setting to the conversion's character type: Shift-JIS gives 1, UTF8 gives
    ''' 2, and anything else defaults to 2.
    ''' </summary>
    Public Function gf_GetCharType_ForUTFToPDF() As Integer
        Dim iCharType As Integer = 2
        Dim sCharCodeConfig As String
        sCharCodeConfig = gf_Config_Get(ConfigKeys.CharCode)

        Select Case sCharCodeConfig
            Case "Shift-JIS"
                iCharType = 1
            Case "UTF8"
                iCharType = 2
        End Select
        Return iCharType
    End Function

    ''' <summary>
    ''' Kills every process whose name matches the PDFBackGroundProcessName setting, or a fixed
    ''' default name when it is blank; GetProcessesByName expects the name without .exe. Any
    ''' exception is ignored and ends the loop, so later processes in the list are not killed.
    ''' </summary>
    Public Sub PDFBackGroundProcessEnd()
        Dim PDFProcessName As String = gf_Config_Get(ConfigKeys.PDFBackGroundProcessName)
        If PDFProcessName = "" Then
            PDFProcessName = "Acrobat"
        End If
        Try
            Dim processes As System.Diagnostics.Process() = System.Diagnostics.Process.GetProcessesByName(PDFProcessName)
            For Each p As System.Diagnostics.Process In processes
                p.Kill()
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Polls all processes until one has a main window title containing the configured text, brings
    ''' that window to the front and returns. With no timeout or sleep, it keeps spinning until such
    ''' a window appears.
    ''' </summary>
    Public Sub PDFWindowForeground()
        Dim processes As System.Diagnostics.Process()
        Dim PDFApplicationTitle As String = gf_Config_Get(ConfigKeys.PDFPrintTitle_ForeGround)
        If PDFApplicationTitle = "" Then
            PDFApplicationTitle = "Acrobat"
        End If
        While True
            processes = System.Diagnostics.Process.GetProcesses()
            Dim p As System.Diagnostics.Process
            For Each p In processes
                If 0 <= p.MainWindowTitle.IndexOf(PDFApplicationTitle) Then
                    SetForegroundWindow(p.MainWindowHandle)
                    Exit While
                End If
            Next
        End While

    End Sub

    ''' <summary>
    ''' Clears any sParts1–10 or sPartsSentaku1–4 value whose extension is .pdf in any case. If any
    ''' value was cleared, it shows one error message and returns False. Only the front-side columns
    ''' are checked, and the row has to contain all fourteen.
    ''' </summary>
    Public Function gf_ExtPDF_Check(ByRef dOutputRow As DataRow) As Boolean
        Dim lPartsList As New List(Of String)
        gf_ExtPDF_Check = True

        Dim sTargetColumn As String
        Dim sTargetFile As String
        Dim strFileExtension As String
        Dim bErrorFlg As Boolean = False

        For iCount As Integer = 1 To 10
            lPartsList.Add("sParts" & CStr(iCount))
        Next

        For ii As Integer = 1 To 4
            lPartsList.Add("sPartsSentaku" & ii)
        Next

        For lCount As Integer = 0 To lPartsList.Count - 1
            sTargetColumn = lPartsList(lCount)

            sTargetFile = CStr(dOutputRow(sTargetColumn))
            '該当列にデータがある
            If sTargetFile <> "" Then
                '当該列のデータに対して拡張子を確認する
                strFileExtension = System.IO.Path.GetExtension(sTargetFile)

                'PDFの拡張子であれば空白に置き換える
                If strFileExtension.ToUpper = ".pdf".ToUpper Then
                    dOutputRow(sTargetColumn) = ""
                    bErrorFlg = True
                End If
            End If

        Next

        If bErrorFlg = True Then
            'エラーメッセージ表示
            ShowMessage("E", My.Resources.Msg_E_Path_Fail_PDF, "")
            gf_ExtPDF_Check = False
        End If

    End Function

    ''' <summary>
    ''' Rewrites MenPtrn.dat with a layout block named sMentsukeID whose paper and tile size are
    ''' both sWidth by sHeight, with the default print offsets and no trim offset or mark. When a
    ''' block with that ID already exists, FindBlock is called again with True before the new block
    ''' is added. Non-numeric sizes raise in CInt.
    ''' </summary>
    Public Sub gs_MentsukeNon_SizeChange(ByVal sMentsukeID As String, ByVal sWidth As String, ByVal sHeight As String)
        Dim sMenList As New clsMentsukeList

        If sMenList.FileLoad(gf_FileFolder_Get("MenPtrn.dat", False)) = False Then
            Exit Sub
        End If

        If sMenList.FindBlock(sMentsukeID, False) IsNot Nothing Then
            sMenList.FindBlock(sMentsukeID, True)
        End If

        Dim udtBlock As New clsMentsukeBlock
        ' Paper size equals tile size and the tile counts are 1 by 1, so the sheet holds exactly
        ' one card of the given size.
        With udtBlock
            ._sName = sMentsukeID
            ._dOffsetX = .C_PRINT_OFFSET_X
            ._dOffsetY = .C_PRINT_OFFSET_Y
            ._dTomboOffsetX = 0
            ._dTomboOffsetY = 0
            ._iPaperSize_X = CInt(sWidth)
            ._iPaperSize_Y = CInt(sHeight)
            ._iTanmenSize_X = CInt(sWidth)
            ._iTanmenSize_Y = CInt(sHeight)
            ._iTanmen_XNum = 1
            ._iTanmen_YNum = 1
            ._iMarkWidth = 0
            ._iMarkHeight = 0
            ._iMarkFromLeft = 0
            ._iMarkFromBottom = 0
        End With

        sMenList.Add_Block(udtBlock)
        sMenList.FileSave(gf_FileFolder_Get("MenPtrn.dat", False))

    End Sub

    ''' <summary>
    ''' Renders CODE39 at the given size, 600×300 by default, into work\&lt;sFileName&gt;. sFileName
    ''' must include the extension because none is added, and bPureBarcode controls whether the
    ''' human-readable text is drawn.
    ''' </summary>
    Public Function gf_CODE39_Make(ByVal sBarcodeString As String, ByVal sFileName As String, ByVal bPureBarcode As Boolean, Optional iWidth As Integer = 600, Optional iHeight As Integer = 300) As String

        Dim sFilePath As String
        sFilePath = gf_FileFolder_Get("work\", False) & sFileName

        Dim TT As New ZXing.BarcodeWriter
        TT.Format = ZXing.BarcodeFormat.CODE_39
        TT.Options.Height = iHeight  'ピクセル単位
        TT.Options.Width = iWidth
        TT.Options.Margin = 1
        TT.Options.Hints(ZXing.EncodeHintType.CHARACTER_SET) = "UTF-8"

        TT.Options.PureBarcode = bPureBarcode

        Dim TR As Bitmap = TT.Write(sBarcodeString)

        ' GDI+ (Bitmap.Save) takes the path as given, so "\" is written as this system's separator.
        TR.Save(sFilePath.Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Jpeg)

        gf_CODE39_Make = sFilePath
    End Function

    ''' <summary>
    ''' Calls SetDefaultPrinter on each WMI Win32_Printer whose Name equals printerName and stops
    ''' with False at the first nonzero return code. True is returned when the call succeeds, and
    ''' also when no printer has that name.
    ''' </summary>
    Public Function gf_SetDefaultPrinter(printerName As String) As Boolean

        Dim searcher As New System.Management.ManagementObjectSearcher("Select * from Win32_Printer")

        'プリンタの列挙
        Dim resourceListing As System.Management.ManagementObjectCollection =
            searcher.Get()
        Dim ret As Boolean
        ret = True

        For Each printer As System.Management.ManagementObject In resourceListing

            If CStr(printer("Name")) = printerName Then

                Dim outParams As System.Management.ManagementBaseObject =
                    printer.InvokeMethod("SetDefaultPrinter", Nothing, Nothing)

                Dim returnCode As Long = Convert.ToInt64(outParams("returnValue"))

                If returnCode <> 0 Then
                    ret = False
                    Exit For
                End If

            End If
        Next
        Return ret

    End Function

    ''' <summary>
    ''' Returns all WMI printer names, sorted with the default string comparison.
    ''' </summary>
    Public Function GetAllPrinter() As List(Of String)

        Dim searcher As New System.Management.ManagementObjectSearcher("Select * from Win32_Printer")

        'プリンタの列挙
        Dim resourceListing As System.Management.ManagementObjectCollection =
            searcher.Get()
        Dim sPrinterName As String
        Dim reportOutPrinter As New List(Of String)

        GetAllPrinter = Nothing

        For Each printer As System.Management.ManagementObject In resourceListing
            sPrinterName = CStr(printer("Name"))
            reportOutPrinter.Add(sPrinterName)
        Next
        reportOutPrinter.Sort()
        Return reportOutPrinter
    End Function
    ''' <summary>
    ''' Runs the configured PreviewPDFToJPGConvertEXE with its argument template, %PDFFile% replaced
    ''' by the PDF path, and returns what ProcessStart reports. A zero-length PDF returns False
    ''' without running anything, and a missing file makes FileInfo.Length throw.
    ''' </summary>
    Public Function gf_PDFToJPG(ByVal sPDFFile As String) As Boolean

        Dim sExcefile As String
        Dim sExceArg As String
        Dim fi As System.IO.FileInfo

        sExcefile = gf_Config_Get(ConfigKeys.PreviewPDFToJPGConvertEXE)
        sExceArg = gf_Config_Get(ConfigKeys.PreviewPDFToJPGConvertArgs)

        gf_PDFToJPG = False
        fi = New System.IO.FileInfo(sPDFFile)
        If fi.Length = 0 Then
            Exit Function
        End If

        'PDF→JPG
        gf_PDFToJPG = mdCommon.ProcessStart(sExcefile, sExceArg.Replace("%PDFFile%", sPDFFile), False, False, True)

    End Function
    ''' <summary>
    ''' Renders the customer barcode for the postal code and address columns named by the pattern's
    ''' sYubinColumn1–4, read with the ura_ prefix when gf_Data_Ryomen is True. lPrintSide only goes
    ''' into the file name Yubin_&lt;ID&gt;_&lt;side&gt;.jpg under work\. Returns an empty string
    ''' when image creation fails.
    ''' </summary>
    Public Function gf_YubinBarcode_Make(ByRef dRowData As DataRow, ByRef dRowPattern As DataRow) As String
        Dim lMoskmID As Long = 0
        Dim iPrintSide As Integer = 0
        Dim iPatternID As Integer = 0

        Dim sPrefix As String = ""
        gf_YubinBarcode_Make = ""

        lMoskmID = CLng(gf_DataRow_GetData(dRowData, "lMoskmID"))
        iPatternID = CInt(gf_DataRow_GetData(dRowData, "lPatternID"))


        sPrefix = ""
        iPrintSide = 0
        If gf_Data_Ryomen(dRowPattern) Then
            sPrefix = "ura_"
            iPrintSide = 1
        End If

        iPrintSide = CInt(gf_DataRow_GetData(dRowPattern, "lPrintSide"))

        Dim sYubin As String = ""
        Dim sJyusho1 As String = ""
        Dim sJyusho2 As String = ""
        Dim sJyusho3 As String = ""
        Dim sYubinColor As String = ""

        ' A lookup failure is swallowed, and every value not yet read stays blank.
        Try
            sYubin = gf_DataRow_GetData(dRowData, sPrefix & gf_DataRow_GetData(dRowPattern, "sYubinColumn1"))
            sJyusho1 = gf_DataRow_GetData(dRowData, sPrefix & gf_DataRow_GetData(dRowPattern, "sYubinColumn2"))
            sJyusho2 = gf_DataRow_GetData(dRowData, sPrefix & gf_DataRow_GetData(dRowPattern, "sYubinColumn3"))
            sJyusho3 = gf_DataRow_GetData(dRowData, sPrefix & gf_DataRow_GetData(dRowPattern, "sYubinColumn4"))
            sYubinColor = gf_DataRow_GetData(dRowPattern, "sYubinColor")
        Catch ex As Exception

        End Try
        Dim ltYubin As New clsYubinCustomBarcode.stYubin
        ltYubin.sYubin = sYubin
        ltYubin.sAdd1 = sJyusho1
        ltYubin.sAdd2 = sJyusho2
        ltYubin.sAdd3 = sJyusho3

        ' CreateCustomerBarCode fills the sResult fields of ltYubin, which are what the image
        ' below is built from.
        Dim isOk As Boolean = clsYubinCustomBarcode.CreateCustomerBarCode(ltYubin)
        clsLog.Debug("ltYubin.sYubin=" & ltYubin.sYubin, Nothing)
        clsLog.Debug("ltYubin.sAdd1=" & ltYubin.sAdd1, Nothing)
        clsLog.Debug("ltYubin.sAdd2=" & ltYubin.sAdd2, Nothing)
        clsLog.Debug("ltYubin.sAdd3=" & ltYubin.sAdd3, Nothing)

        clsLog.Debug("ltYubin.sResultYubin=" & ltYubin.sResultYubin, Nothing)
        clsLog.Debug("ltYubin.sResultAdd1=" & ltYubin.sResultAdd1, Nothing)
        clsLog.Debug("ltYubin.sResultAdd2=" & ltYubin.sResultAdd2, Nothing)
        clsLog.Debug("ltYubin.sResultAdd3=" & ltYubin.sResultAdd3, Nothing)


        ' The image data is the postal code without hyphens plus the second and third address
        ' results joined. If together they exceed 20 characters, one trailing character of the
        ' address part is dropped, so 7 + 14 = 21 becomes 7 + 13; only one character is removed.
        sYubin = ltYubin.sResultYubin.Replace("-", "")
        sJyusho1 = ltYubin.sResultAdd2 & vbTab & ltYubin.sResultAdd3
        sJyusho1 = sJyusho1.Replace(vbTab, "")
        If sYubin.Length + sJyusho1.Length > 20 Then
            sJyusho1 = Mid(sJyusho1, 1, sJyusho1.Length - 1)
        End If

        Dim sfilePath As String
        Dim bitPic As System.Drawing.Bitmap = Nothing

        Try
            bitPic = clsYubinCustomBarcode.CreateImage(sYubin, sJyusho1)
        Catch ex As Exception
            Exit Function
        End Try
        sfilePath = gf_FileFolder_Get("work\", False) & "Yubin_" & lMoskmID & "_" & iPrintSide & ".jpg"

        '単色指定色を探して指定色に置き換える
        If sYubinColor <> "0" And sYubinColor <> "" Then
            Dim P_Color As Drawing.Color

            For ii As Integer = 0 To bitPic.Width - 1
                For jj As Integer = 0 To bitPic.Height - 1
                    P_Color = bitPic.GetPixel(ii, jj)
                    If P_Color.Name = "ff000000" Then
                        bitPic.SetPixel(ii, jj, System.Drawing.ColorTranslator.FromWin32(CInt(sYubinColor)))
                    End If
                Next
            Next
        End If

        'jpg保存
        bitPic.Save(sfilePath.Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Jpeg)
        bitPic = Nothing
        gf_YubinBarcode_Make = sfilePath


    End Function
    ''' <summary>
    ''' Produces vCard text for QR codes. It makes sure the template for the side exists (front when
    ''' sHead is empty, back otherwise), reads it as UTF-8, and replaces %dNow% with the current
    ''' time and %dMoskmDate% with the row's date. It then fills the front and back placeholders for
    ''' every listed column. Placeholders for columns not in the list, including any added to the
    ''' template file by hand, stay in the output as literal text.
    ''' </summary>
    Public Function gf_vCard_ValueMake(ByVal sHead As String, ByVal dRowData As DataRow) As String
        clsLog.Debug("---------- START ----------", Nothing)

        clsLog.info("sHead=" & sHead)
        clsLog.info("dRowData.Table.Rows.Count=" & CStr(dRowData.Table.Rows.Count))

        gf_vCard_ValueMake = ""
        Dim encoding As System.Text.Encoding = System.Text.Encoding.UTF8

        Dim sVcardFmtFile As String = ""
        Dim sStr As String = ""
        Dim iSideNo As Integer = CInt(IIf(sHead = "", 0, 1))

        sVcardFmtFile = gf_vCard_FormatMake(iSideNo)


        Dim reader As New System.IO.StreamReader(sVcardFmtFile, encoding)
        sStr = reader.ReadToEnd()
        reader.Close()
        sStr = sStr.Replace("%dNow%", Format(Now, "yyyy/MM/dd HH:mm:ss"))
        sStr = sStr.Replace("%dMoskmDate%", gf_DataRow_GetData(dRowData, "dMoskmDate"))
        gf_vCard_LineMake(sStr, "KaisyaNm", dRowData)
        gf_vCard_LineMake(sStr, "SosikiNm", dRowData)
        gf_vCard_LineMake(sStr, "BusyoNm1", dRowData)
        gf_vCard_LineMake(sStr, "BusyoNm2", dRowData)
        gf_vCard_LineMake(sStr, "BusyoNm3", dRowData)
        gf_vCard_LineMake(sStr, "YakuNm1", dRowData)
        gf_vCard_LineMake(sStr, "YakuNm2", dRowData)
        gf_vCard_LineMake(sStr, "SikakuNm1", dRowData)
        gf_vCard_LineMake(sStr, "SikakuNm2", dRowData)
        gf_vCard_LineMake(sStr, "RubiSei", dRowData)
        gf_vCard_LineMake(sStr, "RubiMei", dRowData)
        gf_vCard_LineMake(sStr, "NameSei", dRowData)
        gf_vCard_LineMake(sStr, "NameMei", dRowData)
        gf_vCard_LineMake(sStr, "Keitai", dRowData)
        gf_vCard_LineMake(sStr, "Keitai2", dRowData)
        gf_vCard_LineMake(sStr, "Keitai3", dRowData)
        gf_vCard_LineMake(sStr, "PasoID", dRowData)
        gf_vCard_LineMake(sStr, "Email", dRowData)
        gf_vCard_LineMake(sStr, "Email2", dRowData)
        gf_vCard_LineMake(sStr, "Email3", dRowData)
        gf_vCard_LineMake(sStr, "Vmail", dRowData)
        gf_vCard_LineMake(sStr, "URL", dRowData)
        gf_vCard_LineMake(sStr, "Free1", dRowData)
        gf_vCard_LineMake(sStr, "Free2", dRowData)
        gf_vCard_LineMake(sStr, "Free3", dRowData)
        gf_vCard_LineMake(sStr, "Free4", dRowData)
        gf_vCard_LineMake(sStr, "Free5", dRowData)
        gf_vCard_LineMake(sStr, "Free6", dRowData)
        gf_vCard_LineMake(sStr, "Free7", dRowData)
        gf_vCard_LineMake(sStr, "Free8", dRowData)
        gf_vCard_LineMake(sStr, "Free9", dRowData)
        gf_vCard_LineMake(sStr, "Free10", dRowData)
        gf_vCard_LineMake(sStr, "AddressNm1", dRowData)

        gf_vCard_LineMake(sStr, "Yubin1", dRowData)
        gf_vCard_LineMake(sStr, "AddressA1", dRowData)
        gf_vCard_LineMake(sStr, "AddressB1", dRowData)
        gf_vCard_LineMake(sStr, "AddressC1", dRowData)
        gf_vCard_LineMake(sStr, "TelA1", dRowData)
        gf_vCard_LineMake(sStr, "TelB1", dRowData)
        gf_vCard_LineMake(sStr, "Fax1", dRowData)
        gf_vCard_LineMake(sStr, "TelFaxD1", dRowData)
        gf_vCard_LineMake(sStr, "TelFaxE1", dRowData)
        gf_vCard_LineMake(sStr, "TelFaxF1", dRowData)
        gf_vCard_LineMake(sStr, "AddressNm2", dRowData)
        gf_vCard_LineMake(sStr, "Yubin2", dRowData)
        gf_vCard_LineMake(sStr, "AddressA2", dRowData)
        gf_vCard_LineMake(sStr, "AddressB2", dRowData)
        gf_vCard_LineMake(sStr, "AddressC2", dRowData)
        gf_vCard_LineMake(sStr, "TelA2", dRowData)
        gf_vCard_LineMake(sStr, "TelB2", dRowData)
        gf_vCard_LineMake(sStr, "Fax2", dRowData)
        gf_vCard_LineMake(sStr, "TelFaxD2", dRowData)
        gf_vCard_LineMake(sStr, "TelFaxE2", dRowData)
        gf_vCard_LineMake(sStr, "TelFaxF2", dRowData)
        gf_vCard_LineMake(sStr, "AddressNm3", dRowData)
        gf_vCard_LineMake(sStr, "Yubin3", dRowData)
        gf_vCard_LineMake(sStr, "AddressA3", dRowData)
        gf_vCard_LineMake(sStr, "AddressB3", dRowData)
        gf_vCard_LineMake(sStr, "AddressC3", dRowData)
        gf_vCard_LineMake(sStr, "TelA3", dRowData)
        gf_vCard_LineMake(sStr, "TelB3", dRowData)
        gf_vCard_LineMake(sStr, "Fax3", dRowData)
        gf_vCard_LineMake(sStr, "TelFaxD3", dRowData)
        gf_vCard_LineMake(sStr, "TelFaxE3", dRowData)
        gf_vCard_LineMake(sStr, "TelFaxF3", dRowData)
        clsLog.info("sStr=" & sStr)
        gf_vCard_ValueMake = sStr

        clsLog.info("---------- E N D ----------")
    End Function

    ''' <summary>
    ''' Replaces %sOmt_&lt;col&gt;% with the row's s&lt;col&gt; value and %sUra_&lt;col&gt;% with
    ''' ura_s&lt;col&gt;, editing sOutStr by reference. For RubiSei and RubiMei, both values first
    ''' go through gf_Rubi_TypeCheck and then lose their commas, so a per-character ruby becomes
    ''' continuous text.
    ''' </summary>
    Public Sub gf_vCard_LineMake(ByRef sOutStr As String, ByVal sColName As String, ByVal dRowData As DataRow)
        Dim sOmtStr As String = gf_DataRow_GetData(dRowData, "s" & sColName)
        Dim sUraStr As String = gf_DataRow_GetData(dRowData, "ura_s" & sColName)
        System.Diagnostics.Debug.Print("%sOmt_" & sColName & "%=s" & sColName & sOmtStr)
        System.Diagnostics.Debug.Print("%sUra_" & sColName & "%=ura_s" & sColName & sOmtStr)

        If sColName = "RubiSei" Or sColName = "RubiMei" Then
            Dim sRubiType As String = ""
            Dim slRubi As String = ""

            slRubi = gf_Rubi_TypeCheck(sOmtStr, "", sOmtStr, "", "")
            slRubi = gf_Rubi_TypeCheck(sUraStr, "", sUraStr, "", "")

            sOmtStr = sOmtStr.Replace(",", "")
            sUraStr = sUraStr.Replace(",", "")
        End If
        sOutStr = sOutStr.Replace("%sOmt_" & sColName & "%", sOmtStr)
        sOutStr = sOutStr.Replace("%sUra_" & sColName & "%", sUraStr)
    End Sub
    ''' <summary>
    ''' Returns the template path, systemdef\vCardFmt_Omt.txt for side 0 and vCardFmt_Ura.txt
    ''' otherwise. When the file does not exist, the built-in vCard 3.0 lines are written to it
    ''' first. An existing file is used as is, so edits to it take precedence over these arrays. A
    ''' failed write is logged and an empty string is returned.
    ''' </summary>
    Public Function gf_vCard_FormatMake(iSide As Integer) As String

        ' Built-in template: N and FN come from surname and given name, the phonetic fields from
        ' the rubies and ORG from the company and two department names. It also has one work
        ' phone, the mobile, one email, two URL lines and the first address.
        Dim sVcard_Omt() As String = New String() {
              "BEGIN:VCARD",
              "VERSION:3.0",
              "N:%sOmt_NameSei%;%sOmt_NameMei%",
              "FN:%sOmt_NameSei% %sOmt_NameMei%",
              "X-PHONETIC-FIRST-NAME:%sOmt_RubiMei%",
              "X-PHONETIC-LAST-NAME:%sOmt_RubiSei%",
              "SORT-STRING:%sOmt_RubiMei% %sOmt_RubiSei%",
              "ORG:%sOmt_KaisyaNm%;%sOmt_BusyoNm1%%sOmt_BusyoNm2%",
              "TITLE:%sOmt_YakuNm1% %sOmt_YakuNm2%",
              "TEL;TYPE=work:%sOmt_TelA1%",
              "TEL;TYPE=cell:%sOmt_Keitai%",
              "EMAIL;TYPE=work:%sOmt_Email%",
              "URL;TYPE=work:%sOmt_URL%",
              "URL;TYPE=work:%sOmt_Free1%",
              "ADR;TYPE=work:;;%sOmt_AddressB1%;%sOmt_AddressA1%;%sOmt_Yubin1%;",
              "REV:%dNow%",
              "END:VCARD"
        }
        Dim sVcard_Ura() As String = New String() {
              "BEGIN:VCARD",
              "VERSION:3.0",
              "N:%sUra_NameSei%;%sUra_NameMei%",
              "FN:%sUra_NameSei% %sUra_NameMei%",
              "X-PHONETIC-FIRST-NAME:%sUra_RubiMei%",
              "X-PHONETIC-LAST-NAME:%sUra_RubiSei%",
              "SORT-STRING:%sUra_RubiMei% %sUra_RubiSei%",
              "ORG:%sUra_KaisyaNm%;%sUra_BusyoNm1%%sUra_BusyoNm2%",
              "TITLE:%sUra_YakuNm1% %sUra_YakuNm2%",
              "TEL;TYPE=work:%sUra_TelA1%",
              "TEL;TYPE=cell:%sUra_Keitai%",
              "EMAIL;TYPE=work:%sUra_Email%",
              "URL;TYPE=work:%sUra_URL%",
              "URL;TYPE=work:%sUra_Free1%",
              "ADR;TYPE=work:;;%sUra_AddressB1%;%sUra_AddressA1%;%sUra_Yubin1%;",
              "REV:%dNow%",
              "END:VCARD"
        }

        Dim sVcardFmt() As String = Nothing
        Dim encoding As System.Text.Encoding = System.Text.Encoding.UTF8
        Dim sVcardFmtFile As String = ""
        Dim sVcardFile As String = ""
        gf_vCard_FormatMake = ""
        If iSide = 0 Then
            sVcardFmtFile = gf_FileFolder_Get("systemdef\", False) & "vCardFmt_Omt.txt"
            sVcardFmt = sVcard_Omt
        Else
            sVcardFmtFile = gf_FileFolder_Get("systemdef\", False) & "vCardFmt_Ura.txt"
            sVcardFmt = sVcard_Ura
        End If

        Dim iCount As Long = 0
        clsLog.info("svCardFmtFile=" & sVcardFmtFile)
        If System.IO.File.Exists(sVcardFmtFile) = False Then
            Try
                Dim sw As New System.IO.StreamWriter(sVcardFmtFile, False, encoding)
                For iCount = 0 To sVcardFmt.Count - 1
                    sw.WriteLine(sVcardFmt(iCount))
                Next iCount
                sw.Close()
            Catch ex As Exception
                clsLog.info("vCard用フォーマットの生成に失敗" & Err.Description & "[" & sVcardFmtFile & "]")
                Exit Function
            End Try
        End If

        gf_vCard_FormatMake = sVcardFmtFile
    End Function
    ''' <summary>
    ''' Runs a printer-settings command through powershell.exe after replacing %Printer% with the
    ''' printer name and %FileName% with InstallPath\PrinterDriverSetting\&lt;sanitised
    ''' name&gt;.dat. Characters not allowed in file names become _, so \\srv\P1 becomes
    ''' __srv_P1.dat.
    ''' </summary>
    Public Sub PrinterProperty(ByVal sProperty As String, ByVal sPrinter As String)
        Dim Printerfile As String = ""
        Dim tmpPrinter As String = sPrinter
        tmpPrinter = tmpPrinter.Replace("/"c, "_"c)
        tmpPrinter = tmpPrinter.Replace(":"c, "_"c)
        tmpPrinter = tmpPrinter.Replace("*"c, "_"c)
        tmpPrinter = tmpPrinter.Replace(">"c, "_"c)
        tmpPrinter = tmpPrinter.Replace("<"c, "_"c)
        tmpPrinter = tmpPrinter.Replace("|"c, "_"c)
        tmpPrinter = tmpPrinter.Replace("?"c, "_"c)
        tmpPrinter = tmpPrinter.Replace(Chr(34), "_"c)
        tmpPrinter = tmpPrinter.Replace("\"c, "_"c)
        Printerfile = gf_Config_Get(ConfigKeys.BizCardInstallPath)
        Printerfile = gf_Path_EndsWith(Printerfile, "\")
        Printerfile = Printerfile & "PrinterDriverSetting\" & tmpPrinter & ".dat"
        ' When the command is exactly the restore template (printui /Sr with /a), a missing
        ' settings file skips the run. Any other command runs regardless.
        If sProperty = "rundll32.exe printui.dll, PrintUIEntry /Sr /n \""%Printer%\"" /a \""%FileName%\""" Then
            If Not System.IO.File.Exists(Printerfile) Then Exit Sub
        End If

        Dim sProp As String = sProperty.Replace("%Printer%", sPrinter)
        sProp = sProp.Replace("%FileName%", Printerfile)

        ProcessStart("powershell.exe", sProp, True, False, False)

    End Sub

    ''' <summary>
    ''' One field of the record built by gf_EpsText_DataOut; the position of the instance in the
    ''' list is the field's position in the line.
    ''' </summary>
    Public Class EPS_Output
        ''' <summary>
        ''' Column read from the output row; when empty, sValue is written instead.
        ''' </summary>
        Public sDBName As String
        Public sValue As String
        ''' <summary>
        ''' Conversion selector for gf_EpsText_DataOut: 0 raw, 1 number conversion, 2 selected-image
        ''' path, 3 personal-image path, 4 ruby, 5 surname and 6 given name with per-character ruby.
        ''' </summary>
        Public iMode As Integer
        Public Sub New(ByVal sDB As String, ByVal sVal As String, ByVal iM As Integer)
            sDBName = sDB
            sValue = sVal
            iMode = iM
        End Sub

    End Class
End Module
