' Sets up the output form: the constructor stores the print data and caller context, and the Load
' handler sets fonts and then runs Form_Init. Form_Init loads the offset and pattern tables, fills
' the output-type list from the row count, the caller and config flags, and restores the saved
' display settings before filling in default checkbox and radio states. The offset handlers save
' and delete rows of tblOffset through a fresh clsDataTable, then reload _cOffset and cbOffset so
' the combo matches the database. The job-setting dialog edits _lstJobSetting and persists it
' through SaveDisplayValueToXML.
Imports System.ComponentModel
Imports System.IO
Imports AsysExtendControl
Imports ClosedXML.Excel
Imports BizCardPro.clsDataGridView
Imports System.Drawing.Text
Imports TKMP
Imports iTextSharp.text.pdf
Imports Microsoft.Web.WebView2.Core
Imports System.Drawing.Drawing2D
Imports zxing.qrcode
Imports System.Drawing.Imaging
Imports BizCardPro.clsDataDefine

Partial Public Class frmOutput
    Inherits AsysExtendControl.AefBase

    Friend WithEvents btnQuavelinPrint As AsysExtendControl.AecButton

    ''' <summary>
    ''' Starts as False in the constructor and is exposed read-only, so callers can check it after
    ''' the form closes.
    ''' </summary>
    Public ReadOnly Property Print As Boolean
        Get
            Return _bPrint
        End Get
    End Property

    ''' <summary>
    ''' Only stores state here; no data is read until Load runs Form_Init.
    ''' </summary>
    Public Sub New(ByRef ParentForm As frmDummy, ByRef cPrintData As clsDataTable, sGenkoListSort As String, bCallFromList As Boolean, sDataNo As String)
        InitializeComponent()
        _GenkoListSort = sGenkoListSort
        _cPrintData = cPrintData
        _lstJobSetting = New List(Of String)
        _bCallFromList = bCallFromList
        _sEditDataNo = sDataNo
        _cOffset = New clsDataTable("tblOffset", Nothing)
        _dicNotNeedInputCheckColumn = New Dictionary(Of String, String)
        _bPrint = False
        _cPatternData = New clsDataTable("tblPattern", Nothing)
        ' Holds the Left positions of the output buttons in a fixed order: print, report and CSV,
        ' then PBS, default-printer and Benrinet, each added only when its config flag is "1". The
        ' list has 3 to 6 entries, and only indexes 0 to 2 are fixed. For example, with PBS off
        ' and SetAutoPrinter on, index 3 holds btnSetDefaultPrinter.
        _lstButtonLocate = New List(Of Integer)
        _lstButtonLocate.Add(btnPrint.Left)
        _lstButtonLocate.Add(btnOutputReport.Left)
        _lstButtonLocate.Add(btnOutputCSV.Left)
        If gf_Config_Get(ConfigKeys.PBS) = "1" Then _lstButtonLocate.Add(btnPBSEnvelop.Left)
        If gf_Config_Get(ConfigKeys.SetAutoPrinter) = "1" Then _lstButtonLocate.Add(btnSetDefaultPrinter.Left)
        If gf_Config_Get(ConfigKeys.Print_BenrinetPrint) = "1" Then _lstButtonLocate.Add(btnBenrinetPrint.Left)
        fDummy = ParentForm
    End Sub

    Private Sub frmOutput_Load(sender As Object, e As EventArgs) Handles Me.Load
        clsLog.info("出力画面　Load")
        ' The font is set before Form_Init so the controls it fills use it.
        mdFont.Set_NameCardTT_Output()
        Form_Init()

        Cursor = Cursors.Default
    End Sub

    Private Sub Form_Init()
        clsLog.info("bLE_Option                           =" & bLE_Option)

        ' Loads all offsets ordered by lID into _cOffset, the copy that the save and delete
        ' handlers reload after they change the table.
        _cOffset.DBSelect("", "lID", Nothing, 0, False)

        _cPatternData.DBSelect("", "", Nothing, 0, False)

        ComboBox_Set(cbMentsuke, "tblMentsuke", "lOutput=1", Nothing, False)
        ComboBox_Set(cbOffset, "tblOffset", "", Nothing, True)

        lstOutput.Items.Clear()

        ' With no rows, lstOutput gets no print, CSV, label or order-sheet entries, and only the
        ' Meisai entry can still be added.
        Dim iRow As Long = _cPrintData.TableValue.Rows.Count

        If iRow > 0 Then
            lstOutput.Items.Add(My.Resources.Column_Output_Print) ''出力

            If _bCallFromList Then
                lstOutput.Items.Add(My.Resources.Column_Output_CSV) ''CSV出力

                If gf_Config_Get(ConfigKeys.Lordara_Mode) <> "1" Then
                    ' Delivery slips are offered only outside Lordara mode and without
                    ' bLE_Option.
                    If bLE_Option Then
                    Else
                        lstOutput.Items.Add(My.Resources.Column_Output_Nohin) ''納品書出力
                    End If
                End If

                ' Each of the three label flags adds its own Label entry. With more than one set,
                ' the list shows Label more than once.
                If gf_Config_Get(ConfigKeys.Lorsara_LabelPrint) = "1" Then
                    lstOutput.Items.Add(My.Resources.Column_Output_Label) ''ラベル出力
                End If

                'MYPlus用ラベル出力
                If gf_Config_Get(ConfigKeys.MYPlus_LabelPrint) = "1" Then
                    lstOutput.Items.Add(My.Resources.Column_Output_Label) ''ラベル出力
                    ' Hides 9 of the 21 start-position labels and renumbers 04 to 17 as 3 to 12,
                    ' leaving 12 selectable positions.
                    Form_Init_ZenlaFenLabelPrint()
                End If
                ''Galnofen用ラベル出力
                If gf_Config_Get(ConfigKeys.Galnofen_LabelPrint) = "1" Then
                    lstOutput.Items.Add(My.Resources.Column_Output_Label) ''ラベル出力
                    ' Hides 7 labels and renumbers 04 to 20 as 3 to 14. If the MYPlus flag is also
                    ' set, this runs second, so its texts win, but 19 and 20 stay hidden from the
                    ' earlier call.
                    Form_Init_GalnofenLabelPrint()
                End If

                If gf_Config_Get(ConfigKeys.Norrarix_OrderSheet) = "1" Then
                    lstOutput.Items.Add(My.Resources.Column_Output_OrderSheet)
                End If
            End If
        End If

        ' The Meisai entry depends only on the caller and the config, not on the row count.
        If _bCallFromList Then
            If gf_Config_Get(ConfigKeys.MeisaiPrint) = "1" Then
                lstOutput.Items.Add(My.Resources.Column_Output_Meisai) ''明細
            End If
        End If

        'PDF自動印刷する場合は、チェック外す
        chkPDFPrint.Visible = False
        chkPDFPrint.Checked = True
        If gf_Config_Get(ConfigKeys.PDFAutoPrint) = "1" Then
            chkPDFPrint.Visible = True
            chkPDFPrint.Checked = False
        End If

        If gf_Config_Get(ConfigKeys.SetAutoPrinter) = "1" Then
            btnSetDefaultPrinter.Visible = True
        Else
            btnSetDefaultPrinter.Visible = False
        End If

        '' Item4.1(PDFフォマット設定) S
        If lstOutput.Items.Count > 0 Then
            ' The first entry is selected before SetDisplayValueFromXML runs. The default checks
            ' that follow apply only where no option in a group is checked after it.
            lstOutput.SelectedIndex = 0
        End If
        SetDisplayValueFromXML()
        '' Item4.1(PDFフォマット設定) E

        If bLE_Option Then

            chkDaishi.Visible = False

            txtJobName.Text = sLE_PrintJob
            txtJobName.Enabled = False
            btnJobSetting.Enabled = False
            'PDF自動印刷する場合は、チェック外す
            AecGroupBox1.Visible = False
            chkPDFPrint.Visible = False
            chkPDFPrint.Checked = True
            chkHyouriDouji.Enabled = False
            chkHyouriDouji.Checked = False
        Else
            chkDaishi.Visible = True
            txtJobName.Enabled = True
            btnJobSetting.Enabled = True
            AecGroupBox1.Visible = True
            chkPDFPrint.Visible = True
            chkHyouriDouji.Enabled = True
        End If

        chkWakusen.Checked = False

        ''CSVPASPO
        rbCSVPASPO.Visible = False
        If gf_Config_Get(ConfigKeys.Paspo_CSV) = "1" Then
            rbCSVPASPO.Visible = True
        End If

        ' The double-sided default is applied only when no side is checked and PrintSideMode is
        ' not "1". With PrintSideMode "1" all three side buttons may stay unchecked.
        If Not rbRyomen.Checked And Not rbOmote.Checked And Not rbUra.Checked Then
            If gf_Config_Get(ConfigKeys.PrintSideMode) <> "1" Then
                rbRyomen.Checked = True
                chkHyouriDouji.Checked = True
            End If
        End If


        '' CSV部

        If Not rbCSVBCP.Checked And Not rbCSVWeb.Checked Then
            rbCSVBCP.Checked = True
        End If

        If Not rbCSVSepComma.Checked And Not rbCSVSepTab.Checked Then
            rbCSVSepComma.Checked = True
        End If

        ' Later steps override earlier ones. With SetNohinDateToday "1" the date is always today,
        ' and a non-empty Report_BenrinetPrintArea clears it even after that.
        If txtNohinDate.Text = "" Then
            txtNohinDate.Text = Format(Now, "yyyy/MM/dd")
        End If
        If gf_Config_Get(ConfigKeys.Report_SetNohinDateToday) = "1" Then
            txtNohinDate.Text = Format(Now, "yyyy/MM/dd")
        End If
        If gf_Config_Get(ConfigKeys.Report_BenrinetPrintArea).ToString.Length > 0 Then
            txtNohinDate.Text = ""
        End If

        '***印刷設定　請求書印刷を行うかどうかでチェックボックス表示
        chkSeikyu.Visible = False
        If gf_Config_Get(ConfigKeys.SeikyuPrint) = "1" Then
            chkSeikyu.Visible = True
        End If

        '代帳処理印刷
        chkDaicho.Visible = False
        If gf_Config_Get(ConfigKeys.DaichoPrint) = "1" Then
            chkDaicho.Visible = True
        End If

        chkNotOutputPrintNumPDF.Visible = False
        If gf_Config_Get(ConfigKeys.NotOutputPrintNumPDF) = "1" Then
            chkNotOutputPrintNumPDF.Visible = True
        End If

        chkAddJobNo.Visible = False
        If Not gf_Config_Get(ConfigKeys.AddJobNo) = "" Then
            chkAddJobNo.Visible = True
        End If

        Dim sStrColorChange As String = gf_Config_Get(ConfigKeys.Print_StrColorChange)
        clsLog.Debug("sStrColorChange=" & sStrColorChange, Nothing)

        chkStrKPrint.Visible = False
        ' Val accepts "1" or "2" and also numeric forms such as "2.0".
        If Val(sStrColorChange) = 1 Or Val(sStrColorChange) = 2 Then
            chkStrKPrint.Visible = True
            ' When AddJobNo is empty, chkAddJobNo stays hidden, so this box moves into its place,
            ' 6 pixels to the right of chkDaishi.
            If gf_Config_Get(ConfigKeys.AddJobNo) = "" Then
                chkStrKPrint.Left = chkDaishi.Left + chkDaishi.Width + 6
            End If
        End If

        ' Builds the install path, passed through gf_Path_EndsWith, plus "PrinterDriverSetting\",
        ' and deletes every file there on each form initialisation.
        Dim sTempFolerPath As String = ""
        sTempFolerPath = gf_Config_Get(ConfigKeys.BizCardInstallPath)
        sTempFolerPath = gf_Path_EndsWith(sTempFolerPath, "\")
        sTempFolerPath += "PrinterDriverSetting\"

        If Directory.Exists(sTempFolerPath) Then
            gf_Folder_AllFileDelete(sTempFolerPath)
        End If
    End Sub

    ''' <summary>
    ''' Shows start positions 1 to 12, with labels 01 and 02 left as they are.
    ''' </summary>
    Private Sub Form_Init_ZenlaFenLabelPrint()
        lblLabelStartPosition03.Visible = False
        lblLabelStartPosition06.Visible = False
        lblLabelStartPosition09.Visible = False
        lblLabelStartPosition12.Visible = False
        lblLabelStartPosition15.Visible = False
        lblLabelStartPosition18.Visible = False
        lblLabelStartPosition19.Visible = False
        lblLabelStartPosition20.Visible = False
        lblLabelStartPosition21.Visible = False
        lblLabelStartPosition04.Text = "３"
        lblLabelStartPosition05.Text = "４"
        lblLabelStartPosition07.Text = "５"
        lblLabelStartPosition08.Text = "６"
        lblLabelStartPosition10.Text = "７"
        lblLabelStartPosition11.Text = "８"
        lblLabelStartPosition13.Text = "９"
        lblLabelStartPosition14.Text = "１０"
        lblLabelStartPosition16.Text = "１１"
        lblLabelStartPosition17.Text = "１２"
    End Sub

    ''' <summary>
    ''' Shows start positions 1 to 14, with labels 01 and 02 left as they are.
    ''' </summary>
    Private Sub Form_Init_GalnofenLabelPrint()
        lblLabelStartPosition03.Visible = False
        lblLabelStartPosition06.Visible = False
        lblLabelStartPosition09.Visible = False
        lblLabelStartPosition12.Visible = False
        lblLabelStartPosition15.Visible = False
        lblLabelStartPosition18.Visible = False
        lblLabelStartPosition21.Visible = False

        lblLabelStartPosition04.Text = "３"
        lblLabelStartPosition05.Text = "４"
        lblLabelStartPosition07.Text = "５"
        lblLabelStartPosition08.Text = "６"
        lblLabelStartPosition10.Text = "７"
        lblLabelStartPosition11.Text = "８"
        lblLabelStartPosition13.Text = "９"
        lblLabelStartPosition14.Text = "１０"
        lblLabelStartPosition16.Text = "１１"
        lblLabelStartPosition17.Text = "１２"
        lblLabelStartPosition19.Text = "１３"
        lblLabelStartPosition20.Text = "１４"
    End Sub

    Private Sub btnJobSetting_Click(sender As Object, e As EventArgs) Handles btnJobSetting.Click

        Dim dic As New Dictionary(Of String, String)

        ' The dialog works on its own copy of the list, so cancelling leaves _lstJobSetting
        ' unchanged. The Using block disposes the dialog on either result.
        Using fJobSetting As New frmJobSetting
            fJobSetting._lstSelData.Clear()
            For iIndex As Integer = 0 To _lstJobSetting.Count - 1
                fJobSetting._lstSelData.Add(_lstJobSetting(iIndex))
            Next

            Dim myResult As DialogResult = fJobSetting.ShowDialog

            If myResult = DialogResult.OK Then
                _lstJobSetting.Clear()
                For iIndex As Integer = 0 To fJobSetting._lstSelData.Count - 1
                    _lstJobSetting.Add(fJobSetting._lstSelData(iIndex))
                Next
                ' Persists the new job selection at once instead of waiting for the form to close.
                SaveDisplayValueToXML() '' Item4.1(PDFフォマット設定) 
            End If
        End Using

    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' An ID of "" or "0" in txtOffsetID means a new row is inserted, and any other ID updates that
    ''' row.
    ''' </summary>
    Private Sub btnSaveOffset_Click(sender As Object, e As EventArgs) _
        Handles btnSaveOffset.Click
        Dim cOffset As New clsDataTable("tblOffset", Nothing)
        Dim stOffsetVal As Dictionary(Of String, String)

        If cbOffset.Text = "" Then
            ShowMessage("E", My.Resources.Msg_E_Offset_Fail, "")
            Exit Sub
        End If

        ' The values are read before the resize check, but nothing is written unless the check
        ' passes.
        stOffsetVal = GetFormControlValue()

        If Not Check_ResizeValue() Then
            ShowMessage("E", My.Resources.Msg_E_Resize_Fail, "")
            Exit Sub
        End If

        Dim sID As String = txtOffsetID.Text
        Dim sOffsetName As String = cbOffset.Text

        clsLog.info("オフセットID：" & sID)
        clsLog.info("オフセット名：" & sOffsetName)

        Dim bUpdate As Boolean = False
        If txtOffsetID.Text <> "" And txtOffsetID.Text <> "0" Then
            bUpdate = True
        End If

        ' The second argument is True only for an insert.
        cOffset.TableDataConv(stOffsetVal, IIf(bUpdate = False, True, False), "")

        Dim bResult As Boolean = False
        If bUpdate Then
            clsLog.info("オフセット更新")

            bResult = cOffset.DBUpdate(True, False)

        Else
            clsLog.info("オフセット追加")
            bResult = cOffset.DBInsert(True)
        End If

        If bResult Then
            clsLog.info("オフセット保存成功")

            ShowMessage("I", My.Resources.Msg_I_Save_Success, "")

            ' The reload refills cbOffset, so the ID and name captured before the save are written
            ' back afterwards to keep the saved offset shown.
            _cOffset.DBSelect("", "lID", Nothing, 0, False)
            ComboBox_Set(cbOffset, "tblOffset", "", Nothing, True)

            '再表示
            txtOffsetID.Text = sID
            cbOffset.Text = sOffsetName

        Else
            clsLog.info("オフセット保存失敗")

            ShowMessage("E", My.Resources.Msg_E_Save_Fail, "")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Every one of the four resize percentages must lie from 95 to 105 inclusive. For example, 95
    ''' and 105 pass, while 94.9 or 106 fails the whole check.
    ''' </summary>
    Private Function Check_ResizeValue() As Boolean
        Check_ResizeValue = True
        If Val(txtResizeOY.Text) < 95 Or Val(txtResizeOY.Text) > 105 Then Check_ResizeValue = False
        If Val(txtResizeOT.Text) < 95 Or Val(txtResizeOT.Text) > 105 Then Check_ResizeValue = False
        If Val(txtResizeUY.Text) < 95 Or Val(txtResizeUY.Text) > 105 Then Check_ResizeValue = False
        If Val(txtResizeUT.Text) < 95 Or Val(txtResizeUT.Text) > 105 Then Check_ResizeValue = False
    End Function

    ''' <summary>
    ''' Deletes only an existing offset (ID not "" or "0") after confirmation. On success the offset
    ''' list and combo are reloaded, while txtOffsetID keeps the deleted ID.
    ''' </summary>
    Private Sub btnDeleteOffset_Click(sender As Object, e As EventArgs) _
        Handles btnDeleteOffset.Click
        Dim IDs As New List(Of String)
        Dim cOffset As New clsDataTable("tblOffset", Nothing)
        Dim bResult As Boolean
        Dim bUpdate As Boolean = False
        If txtOffsetID.Text <> "" And txtOffsetID.Text <> "0" Then
            bUpdate = True
        End If

        If bUpdate Then
            If ShowMessage("C", My.Resources.Msg_C_Delete, "") = DialogResult.OK Then
                IDs.Add(txtOffsetID.Text)

                clsLog.info("削除するオフセットID：" & txtOffsetID.Text)

                bResult = cOffset.DBDelete(IDs, True)

                If bResult Then
                    ShowMessage("I", My.Resources.Msg_I_Delete_Success, "")
                    _cOffset.DBSelect("", "lID", Nothing, 0, False)
                    ComboBox_Set(cbOffset, "tblOffset", "", Nothing, True)
                    clsLog.info("Offsetの削除に成功")
                Else
                    ShowMessage("E", My.Resources.Msg_E_Delete_Fail, "")
                    clsLog.info("Offsetの削除に失敗")
                End If

            End If
        End If
    End Sub


End Class
