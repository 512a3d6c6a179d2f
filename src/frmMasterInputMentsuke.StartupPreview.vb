' Sets up and drives the imposition (面付) input form. The constructor fills lookup dictionaries
' from fixed tables and configuration, and records the designer geometry of picMentsuke. Load then
' reads the record and initialises the input area. Save and preview share one click handler, which
' validates the form and then either saves and closes or renders a preview. The preview writes the
' layout to a UTF file in the work folder, converts it to a PDF and then to a JPG, and shows the
' JPG in picMentsuke after restoring the box's recorded size and position.
Imports System.IO
Imports BizCardPro.clsMentsukeTombo
Imports Microsoft.VisualBasic.FileIO.FileSystem

Partial Public Class frmMasterInputMentsuke
    Inherits AsysExtendControl.AefBase

    ''' <summary>
    ''' The dictionaries built here are filled with Add, so a repeated key throws and aborts
    ''' construction of the form. Two sensor mark config entries with the same left part would do
    ''' this.
    ''' </summary>
    Public Sub New(sID As String, Optional bUpdate As Boolean = False)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        Me.InitializeComponent()

        '処理　起動時パラメータの読み替え(変数設定)
        _sID = sID
        _bUpdate = bUpdate

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        '''''''''''''''''''''''''''''''''''''''''''''''''
        '画面内汎用変数
        Dim b無し登録済みFlg As Boolean = False

        '面付データクラスを作成
        _cMentsuke = New clsDataTable("tblMentsuke", Nothing)

        '無しが登録済みの場合、対象とならない
        If _cMentsuke.DBSelectCount("sMentsukeID='NON'") > 0 Then b無し登録済みFlg = True

        '面付IDと面付名称
        _dicMentsuke = New Dictionary(Of String, String)
        '無しが登録済みの場合がある.
        If Not b無し登録済みFlg Then _dicMentsuke.Add("NON", "無し")
        ' "NON" was added just above only when tblMentsuke has no row with sMentsukeID 'NON';
        ' every other ID is always offered. These keys must match the ones in _dicMentsukeMax
        ' below.
        _dicMentsuke.Add("ONE", "1面")
        _dicMentsuke.Add("02", "2面")
        _dicMentsuke.Add("04", "4面")
        _dicMentsuke.Add("6A", "6面")
        _dicMentsuke.Add("8A", "8面")
        _dicMentsuke.Add("A4", "10面")
        _dicMentsuke.Add("12", "12面")
        _dicMentsuke.Add("15", "15面")
        _dicMentsuke.Add("16", "16面")
        _dicMentsuke.Add("20", "20面")
        _dicMentsuke.Add("21", "21面")

        ' The 70-up entry appears only when Rennotec_Add70Mentsuke is exactly "1". The same test
        ' also gates the max count, the QR seal size and the ten-gutter handling in
        ' PreviewMentsuke.
        If gf_Config_Get(ConfigKeys.Rennotec_Add70Mentsuke) = "1" Then _dicMentsuke.Add("70", "70面")

        '面付IDと面付Max数
        _dicMentsukeMax = New Dictionary(Of String, Integer)

        '面付に無しが登録済みの場合は、対象とならないよう
        If Not b無し登録済みFlg Then _dicMentsukeMax.Add("NON", 1)
        ' The value for each ID equals the number in its display name, e.g. "A4" maps to 10, just
        ' as it maps to "10面".
        _dicMentsukeMax.Add("ONE", 1)
        _dicMentsukeMax.Add("02", 2)
        _dicMentsukeMax.Add("04", 4)
        _dicMentsukeMax.Add("6A", 6)
        _dicMentsukeMax.Add("8A", 8)
        _dicMentsukeMax.Add("A4", 10)
        _dicMentsukeMax.Add("12", 12)
        _dicMentsukeMax.Add("15", 15)
        _dicMentsukeMax.Add("16", 16)
        _dicMentsukeMax.Add("20", 20)
        _dicMentsukeMax.Add("21", 21)

        If gf_Config_Get(ConfigKeys.Rennotec_Add70Mentsuke) = "1" Then _dicMentsukeMax.Add("70", 70)

        '単面サイズ(縦・横)
        _dicTanmenSize = New Dictionary(Of String, String)
        ' Each size is stored as a comma-joined pair of numbers that callers must split. The A4
        ' pair 297,210 matches the standard sheet in millimetres.
        _dicTanmenSize.Add("名刺", "91,55")
        _dicTanmenSize.Add("はがき", "100,148")
        _dicTanmenSize.Add("封筒（長３）", "120,235")
        _dicTanmenSize.Add("封筒（角２）", "240,332")

        If gf_Config_Get(ConfigKeys.Rennotec_Add70Mentsuke) = "1" Then _dicTanmenSize.Add(_C_CONST_QRseal, "20,20")

        '用紙サイズ(縦・横)
        _dicPaperSize = New Dictionary(Of String, String)
        _dicPaperSize.Add("A3", "420,297")
        _dicPaperSize.Add("A3ノビ", "483,329")
        _dicPaperSize.Add("A4", "297,210")
        _dicPaperSize.Add("A5", "210,148")
        _dicPaperSize.Add("B3", "515,364")
        _dicPaperSize.Add("B4", "364,257")
        _dicPaperSize.Add("B5", "257,182")

        '現在、センサーマークは名刺のみ対応
        _dicSensorMark = New Dictionary(Of String, String)
        ' Val gives 0 for an empty or non-numeric SensorMarkCount, so the loop does not run and
        ' the dictionary stays empty.
        Dim iSensorMarkCount As Integer = Val(gf_Config_Get(ConfigKeys.SensorMarkCount))
        Dim sSensorMark As String
        Dim sSensorMarkArray() As String

        For n As Integer = 1 To iSensorMarkCount
            sSensorMark = gf_Config_Get(ConfigKeys.SensorMark & n)
            If sSensorMark <> "" Then
                ' Each entry must have the form "key|value". An entry with no "|" or with more
                ' than one is skipped without notice: "A|B|C" splits into three parts and is
                ' ignored.
                sSensorMarkArray = Split(sSensorMark, "|")
                If sSensorMarkArray.Count = 2 Then
                    _dicSensorMark.Add(sSensorMarkArray(0), sSensorMarkArray(1))
                End If
            End If
        Next

        _dicNotNeedInputCheckColumn = New Dictionary(Of String, String)

        ' Keeps the designer size and position so that each preview starts from the same geometry,
        ' whatever earlier previews did to the box.
        _iPicMentsukeHeight = picMentsuke.Height
        _iPicMentsukeWidth = picMentsuke.Width
        _iPicMentsukeTop = picMentsuke.Top
        _iPicMentsukeLeft = picMentsuke.Left

    End Sub

#Region "画面制御"

    '画面初期表示
    Private Sub frmMasterInput_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        clsLog.info("面付入力画面　Load　ID:" & _sID & "　画面モード:" & IIf(_bUpdate, "更新", "新規"))
        Form_Init()
    End Sub

    Private Sub Form_Init()

        SetFormControlInitValue() '画面Tagの初期設定

        'データの設定
        If _sID <> "" Then
            ' A record is loaded only when an ID was passed. With an empty ID the form opens
            ' without data.
            _cMentsuke.DBSelect(_sID, "lMaxCnt", Nothing, 0, False)
        End If

        '面付入力（新）の初期化
        Mentsuke_Init()

    End Sub

#End Region

    ''' <summary>
    ''' Both buttons share this handler and the sender's Name tells them apart. Renaming btnSave in
    ''' the designer would turn Save into Preview.
    ''' </summary>
    Private Sub btnSavePreview_Click(sender As Object, e As EventArgs) Handles btnSave.Click, btnPreviewMentsuke.Click
        Dim sErrMsg As String
        Dim bInputError As Boolean = False
        Dim bPreview As Boolean = True

        If CType(sender, AsysExtendControl.AecButton).Name = "btnSave" Then bPreview = False
        ' The required-input modes are set before validation runs, so the checks depend on which
        ' button was pressed and on whether the sensor mark is on.
        InputNeedSetting(bPreview)

        sErrMsg = ""
        bInputError = ExistInputErrorAllControl(sErrMsg)
        If bInputError Then
            ShowMessage("E", My.Resources.Msg_E_Message, sErrMsg)
        Else
            If rbMarkOn.Checked Then
                ' Val returns 0 for blank or non-numeric text, so an empty mark width or height
                ' fails here.
                If Val(txtMarkWidth.Text) <= 0 Then
                    ShowMessage("E", My.Resources.Msg_E_SensorMark_SizeFail, "")
                    Exit Sub
                End If
                If Val(txtMarkHeight.Text) <= 0 Then
                    ShowMessage("E", My.Resources.Msg_E_SensorMark_SizeFail, "")
                    Exit Sub
                End If
            End If

            ' Sensor mark on with crop marks off is rejected for both save and preview.
            If rbMarkOn.Checked And rbTonboOff.Checked Then
                ShowMessage("E", My.Resources.Msg_E_SensorMark_TomboOff, "")
            Else
                If CType(sender, AsysExtendControl.AecButton).Name = "btnSave" Then
                    clsLog.info("面付保存　開始")
                    Dim bSaveResult As Boolean = MentsukeSave()
                    clsLog.info("面付保存　終了:" & CStr(bSaveResult))
                    If bSaveResult Then
                        clsLog.info("面付保存　成功")
                        ShowMessage("I", My.Resources.Msg_I_Save_Success, "")
                    Else
                        clsLog.info("面付保存　失敗")
                        ShowMessage("E", My.Resources.Msg_E_Save_Fail, "")
                    End If
                    ' The form closes after a save whether it succeeded or failed; the result
                    ' message is shown first.
                    Me.Close()
                Else
                    ' A preview also needs mImputCheck to pass.
                    If mImputCheck() Then PreviewMentsuke()
                End If
            End If
        End If
    End Sub

    Private Sub PreviewMentsuke()
        Dim dDobuYoko() As Double, dDobuTate() As Double
        Dim sUtfFile As String
        Dim cTombo As New clsMentsukeTombo
        ' There are normally seven gutter values per direction. The 70-up layout widens both
        ' arrays to ten entries below.
        ReDim dDobuYoko(6)
        ReDim dDobuTate(6)
        Dim dScale As Double
        Dim sMentsukeID As String = ""
        Dim b70Mentsuke As Boolean = False

        If gf_Config_Get(ConfigKeys.Rennotec_Add70Mentsuke) = "1" Then
            sMentsukeID = cbMentsuke.GetSelectedItem_KVP_Key()
            If sMentsukeID = "70" Then
                b70Mentsuke = True
                ReDim dDobuYoko(9)
                ReDim dDobuTate(9)
            End If
        End If

        Dim lResult As Long
        Dim sPdfFile As String, sFontFile As String
        Dim hDC As IntPtr
        Dim sJpgFile As String
        Dim fiPdf As FileInfo
        Dim bPdfExists As Boolean, bPdfHasSize As Boolean

        With cTombo
            ._sName = "テスト用トンボファイル [" & Format(Now, "yyyy/MM/dd HH:mm:ss") & "]"
            ._dTomboOffsetX = Val(txtPrintStartLeft.Text)
            ._dTomboOffsetY = Val(txtPrintStartBottom.Text)
            ' Unlike Val, CDbl throws on empty or non-numeric text, so these four fields must hold
            ' numbers by the time a preview runs.
            ._iPaperSize_X = CDbl(txtPaperSizeWidth.Text)
            ._iPaperSize_Y = CDbl(txtPaperSizeHeight.Text)
            ._dMenSize_X = CDbl(txtPrintSizeWidth.Text)
            ._dMenSize_Y = CDbl(txtPrintSizeHeight.Text)
            ._iX_Count = CInt(Val(txtMenYoko.Text))
            ._iY_Count = CInt(Val(txtMenTate.Text))

            dDobuYoko(0) = Val(txtDobuYoko1.Text)
            dDobuYoko(1) = Val(txtDobuYoko2.Text)
            dDobuYoko(2) = Val(txtDobuYoko3.Text)
            dDobuYoko(3) = Val(txtDobuYoko4.Text)
            dDobuYoko(4) = Val(txtDobuYoko5.Text)
            dDobuYoko(5) = Val(txtDobuYoko6.Text)
            dDobuYoko(6) = Val(txtDobuYoko7.Text)

            dDobuTate(0) = Val(txtDobuTate1.Text)
            dDobuTate(1) = Val(txtDobuTate2.Text)
            dDobuTate(2) = Val(txtDobuTate3.Text)
            dDobuTate(3) = Val(txtDobuTate4.Text)
            dDobuTate(4) = Val(txtDobuTate5.Text)
            dDobuTate(5) = Val(txtDobuTate6.Text)
            dDobuTate(6) = Val(txtDobuTate7.Text)

            Dim iMaxSize As Integer, i As Integer
            If b70Mentsuke Then
                ' For 70-up, every gutter takes the value of the first box in its direction. A 3
                ' in txtDobuYoko1 gives ten horizontal gutters of 3.
                For i = 0 To 9
                    dDobuYoko(i) = Val(txtDobuYoko1.Text)
                    dDobuTate(i) = Val(txtDobuTate1.Text)
                Next
            End If

            .SetDobu(dDobuYoko, ._iX_Count, dDobuTate, ._iY_Count)
            ._bMenWaku = True
            ._bHasTombo = rbTonboOn.Checked
            ._bSensorMark = rbMarkOn.Checked
            .SetBottomLeft(CDbl(txtPrintStartBottom.Text), CDbl(txtPrintStartLeft.Text))

            ' The file name is fixed, so each preview overwrites the previous layout file.
            sUtfFile = gf_FileFolder_Get("work\", False) & "TomboPreview.utf"
            .TomboSave(sUtfFile, CInt(Val(txtMarkWidth.Text)), CInt(Val(txtMarkHeight.Text)), Val(txtMarkLeft.Text), Val(txtMarkBottom.Text))

            ' The scale is chosen from the larger paper dimension.
            If ._iPaperSize_X > ._iPaperSize_Y Then
                iMaxSize = CInt(._iPaperSize_X)
            Else
                iMaxSize = CInt(._iPaperSize_Y)
            End If

            ' The thresholds run from largest to smallest and the last match wins. A4 (297) gives
            ' 0.4, A3 (420) gives 0.28, B3 (515) gives 0.23, and anything over 515 keeps 0.2.
            dScale = 0.2
            If iMaxSize <= 515 Then dScale = 0.23
            If iMaxSize <= 420 Then dScale = 0.28
            If iMaxSize <= 370 Then dScale = 0.32
            If iMaxSize <= 300 Then dScale = 0.4
            If iMaxSize <= 257 Then dScale = 0.45
            If iMaxSize <= 210 Then dScale = 0.55
        End With

        ' Restores the recorded geometry and clears the old image before the new file is produced.
        picMentsuke.Width = _iPicMentsukeWidth
        picMentsuke.Height = _iPicMentsukeHeight
        picMentsuke.Left = _iPicMentsukeLeft
        picMentsuke.Top = _iPicMentsukeTop
        picMentsuke.Image = Nothing

        ' The timestamp to the second gives each preview a distinct PDF. The code then looks for
        ' the JPG beside it under the same base name.
        sPdfFile = gf_FileFolder_Get("work\", False) & "PreviewMentsuke_" & Format(Now, "yyyyMMddHHmmss") & ".pdf"
        sJpgFile = Path.ChangeExtension(sPdfFile, ".jpg")

        hDC = getDC(Me)

        sFontFile = gf_FileFolder_Get("NameCard_TT.ftf", False)
        ' The output font file is preferred whenever it exists.
        If File.Exists(gf_FileFolder_Get("NameCard_TT_Output.ftf", False)) Then sFontFile = gf_FileFolder_Get("NameCard_TT_Output.ftf", False)

        Try
            lResult = gUtfFileToPdf(CInt(hDC), sPdfFile, sUtfFile, sFontFile, gf_GetCharType_ForUTFToPDF())
        Catch ex As Exception
            ' Any exception from the conversion is treated like a failure code; only a positive
            ' result counts as success.
            lResult = -1
        End Try

        If Not (lResult > 0) Then
            ShowMessage("E", My.Resources.Msg_E_Print_UtfToPdf, "")
        Else
            ' A success code alone is not relied on: the PDF must also exist and be non-empty
            ' before JPG conversion.
            If Not File.Exists(sPdfFile) Then
                clsLog.Debug("UTFToPDFからは成功のリターンが返ってきたが、PDFが出力されていない：" & sPdfFile, Nothing)
                ShowMessage("E", My.Resources.Msg_E_Print_Fail_PDFOutput, sPdfFile)
            Else
                bPdfExists = True
                bPdfHasSize = True
                If Not File.Exists(sPdfFile) Then
                    bPdfExists = False
                Else
                    fiPdf = New FileInfo(sPdfFile)
                    If fiPdf.Length = 0 Then bPdfHasSize = False
                End If

                If lResult > 0 And bPdfExists And bPdfHasSize Then
                    If gf_PDFToJPG(sPdfFile) Then
                        ' If the JPG is still missing after the wait, the preview stays blank and
                        ' no message is shown.
                        SleepUntilPreviewExist(sJpgFile)
                        If File.Exists(sJpgFile) Then
                            ResizePictureBox(picMentsuke, sJpgFile)
                            ' Errors from setting ImageLocation are swallowed, which leaves the
                            ' cleared box empty.
                            With picMentsuke
                                Try
                                    ' Mono は ImageLocation のパスの "\" 区切りを解釈しないため、実行環境の区切り文字にする
                                    .ImageLocation = sJpgFile.Replace("\"c, Path.DirectorySeparatorChar)
                                Catch ex As Exception
                                End Try
                            End With
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub InputNeedSetting(Optional bPreview As Boolean = False)
        If bPreview Then
            ' Preview and save give txtMentsukeName different Required_Input modes: even_number
            ' for preview and Only_Number for save.
            txtMentsukeName.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.even_number
        Else
            txtMentsukeName.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Only_Number
        End If
        ' The mark fields default to even_number and switch to Only_Number only when the sensor
        ' mark is on.
        txtMarkWidth.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.even_number
        txtMarkHeight.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.even_number
        txtMarkLeft.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.even_number
        txtMarkBottom.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.even_number
        If rbMarkOn.Checked Then
            txtMarkWidth.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Only_Number
            txtMarkHeight.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Only_Number
            txtMarkLeft.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Only_Number
            txtMarkBottom.Required_Input = AsysExtendControl.AecTextBox.emRequiredInput.Only_Number
        End If
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the size followed by a space and an orientation word taken from resources.
    ''' </summary>
    Private Function lf_Get_PaperType(sSize As String, bYoko As Boolean, iMentsukeMax As Integer) As String
        Dim sPaperType As String = sSize & " "
        ' For counts from 16 to 20 inclusive, the orientation word is swapped. "A4" with bYoko
        ' True and 16 gives "A4 " plus Column_Lotate_Tate, while the same call with 12 gives
        ' Column_Lotate_Yoko.
        If iMentsukeMax >= 16 And iMentsukeMax <= 20 Then
            If bYoko Then
                sPaperType &= My.Resources.Column_Lotate_Tate
            Else
                sPaperType &= My.Resources.Column_Lotate_Yoko
            End If
        Else
            If bYoko Then
                sPaperType &= My.Resources.Column_Lotate_Yoko
            Else
                sPaperType &= My.Resources.Column_Lotate_Tate
            End If
        End If
        Return sPaperType
    End Function

End Class
