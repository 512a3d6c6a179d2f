' Settings-form logic that runs the data migration, loads and saves settings, and switches the
' panels and input rules for each settings section. gf_DataConvert_Main runs two phases: one
' converts database tables when a connection string is given, the other converts folders when an
' old data path is given, and both log progress to a text box. SetDisplayValueFromXML and
' SaveDisplayValueToXML share the "Setting" section and the list of receive times, which is stored
' as one "|"-joined string. The mail connection test validates the input, saves it, reloads the
' configuration and then reads the values back through gf_Config_Get, so it checks exactly what
' was stored. The check-all handlers build their checkbox lists from the same config flags that
' gate the conversion steps.
Imports ClosedXML.Excel
Imports System.Math

Partial Public Class frmSetting
    Inherits ZendaroExtendControl.AefBase

    ''' <summary>
    ''' Returns True on every path after the success message. Nothing in this method reports a
    ''' failure from a single table or folder step to the caller.
    ''' </summary>
    Public Function gf_DataConvert_Main(ByRef frm As ZendaroExtendControl.AefBase, ByVal sDSN As String, ByVal sOldBizCardPath As String, ByRef txtResult As ZendaroExtendControl.AecTextBox, bLogOut As Boolean, bSpaceCut As Boolean)
        '----------------------------------------------------------------------------------------------------
        '　機能：データ変換処をする
        '  概要：データ変換元がSQL ServerではなくAccessであるため、顧客毎に変換をする必要がある
        '    入：sDSN               データベース接続文字列
        '        sOldBizCardPath    データ変換元が格納されているパス
        '        txtResult          変換をした場合にその結果を描画するテキストボックス
        '  戻値：bool             　　true:処理継続    false:処理中断
        '  備考：
        '----------------------------------------------------------------------------------------------------

        txtResult.HideSelection = False

        'データベースの変換処理をする
        If sDSN <> "" Then
            ' Sets the connection before any TableConvert call below, so every table step in this
            ' phase uses the same target database.
            Call mdDataConvert.gs_Set_ConnectionString(sDSN)

            'データベース移送処理開始ログを出力
            txtResult.AppendText("***************************" & vbNewLine)
            txtResult.AppendText("データベース変換開始" & vbNewLine)

            '################################
            '### テーブルデータコンバート ###
            '################################
            '住所テーブル
            If chkDBAddress.Checked Then
                ' Each table step runs only when its checkbox is ticked. The third and fourth
                ' arguments pair a name with a table name, the fifth is a path, and the two flags
                ' (logging, space trimming) are passed through unchanged.
                Call mdDataConvert.TableConvert(frm, txtResult, "tblAddress", "tblAddress", "", bLogOut, bSpaceCut)
            End If

            'パターンマスタ
            If chkDBBunrui1.Checked Then
                ' The paired names can differ, as here: tblPtnBunrui is paired with tblBunrui1.
                Call mdDataConvert.TableConvert(frm, txtResult, "tblPtnBunrui", "tblBunrui1", "", bLogOut, bSpaceCut)
            End If

            '部署マスタ
            If chkDBBunrui2.Checked Then
                Call mdDataConvert.TableConvert(frm, txtResult, "tblMskBusyo", "tblBunrui2", "", bLogOut, bSpaceCut)
            End If

            'CSV項目定義
            If chkDBCSVImport.Checked Then
                Call mdDataConvert.TableConvert(frm, txtResult, "tblCSVSetup", "tblCSVImportDef", "", bLogOut, bSpaceCut)
            End If

            '外字マスタ
            If chkDBGaiji.Checked Then
                Call mdDataConvert.TableConvert(frm, txtResult, "tblGaiji", "tblGaiji", "", bLogOut, bSpaceCut)
            End If

            '顧客データ【テキスト】
            If chkDBGenko.Checked Then
                Call mdDataConvert.TableConvert(frm, txtResult, "tblGenko", "tblGenko", "", bLogOut, bSpaceCut)
            End If

            '顧客データ【外字】
            If chkDBGenkoGaiji.Checked Then
                ' tblGenko is paired twice, with tblGenko above and tblGenkoGaiji here, so one
                ' checkbox choice per destination decides which parts are converted.
                Call mdDataConvert.TableConvert(frm, txtResult, "tblGenko", "tblGenkoGaiji", "", bLogOut, bSpaceCut)
            End If

            '面付、字取り
            If chkDBMentsuke.Checked Then
                Call mdDataConvert.TableConvert(frm, txtResult, "tblMentsuke", "tblMentsuke", "", bLogOut, bSpaceCut)
            End If

            '文字マスタ
            If chkDBMoskm.Checked Then
                Call mdDataConvert.TableConvert(frm, txtResult, "tblMoskm", "tblMoskm", "", bLogOut, bSpaceCut)
            End If

            '部品ファイル
            If chkDBPartsFile.Checked Then
                Call mdDataConvert.TableConvert(frm, txtResult, "tblPartsFile", "tblPartsFile", "", bLogOut, bSpaceCut)
            End If

            'パターンデータ
            If chkDBPattern.Checked Then
                ' Ticking the pattern box runs two steps in order: first tblPattern, then the
                ' patterns held in tblGenko, which go into the same tblPattern destination.
                Call mdDataConvert.TableConvert(frm, txtResult, "tblPattern", "tblPattern", "", bLogOut, bSpaceCut)
                '顧客情報の中のパターン複製
                Call mdDataConvert.TableConvert(frm, txtResult, "tblGenko", "tblPattern", "", bLogOut, bSpaceCut)
            End If

            '作成担当者
            If chkDBSeisakuTanto.Checked Then
                Call mdDataConvert.TableConvert(frm, txtResult, "tblTanto", "tblSeisakuTanto", "", bLogOut, bSpaceCut)
            End If

            '因予
            If chkDBInyo.Checked Then
                ' This step, tblRireki and tblOrder pass an empty first name, unlike the paired
                ' steps above.
                Call mdDataConvert.TableConvert(frm, txtResult, "", "tblInyo", "", bLogOut, bSpaceCut)
            End If

            'オフセットテーブル
            If chkDBOffset.Checked Then
                ' Only the offset step receives the old data path inside the database phase. That
                ' path is empty when the caller supplied none.
                Call mdDataConvert.TableConvert(frm, txtResult, "", "tblOffset", sOldBizCardPath, bLogOut, bSpaceCut)
            End If

            '履歴テーブル
            If chkDBRireki.Checked Then
                Call mdDataConvert.TableConvert(frm, txtResult, "", "tblRireki", "", bLogOut, bSpaceCut)
            End If

            '命令DB
            If gf_Config_Get(ConfigKeys.MeisaiPrint) = "1" Then
                ' Two gates apply: the MeisaiPrint config flag must be exactly "1" and the box
                ' must be ticked. The same flag decides whether chkDBCheck_CheckedChanged includes
                ' chkDBOrder.
                If chkDBOrder.Checked Then
                    Call mdDataConvert.TableConvert(frm, txtResult, "", "tblOrder", "", bLogOut, bSpaceCut)
                End If
            End If

            'EPOCH共通
            If gf_Config_Get(ConfigKeys.PBS) = "1" Then
                '共通DB
                If chkDBEPOCH.Checked Then
                    ' One EPOCH checkbox drives two table steps here and also the envelope-pattern
                    ' folder step in the file phase.
                    Call mdDataConvert.TableConvert(frm, txtResult, "tblEPOCH", "tblEPOCH", "", bLogOut, bSpaceCut)
                    'EPOCH顧客情報
                    Call mdDataConvert.TableConvert(frm, txtResult, "tblEPOCHGenko", "tblEPOCHGenko", "", bLogOut, bSpaceCut)
                End If
            End If

            '帳票モード
            If gf_Config_Get(ConfigKeys.Lordara_Mode) = "1" Then
                '台帳
                If chkDBDaicho.Checked Then
                    ' Under the Lordara_Mode flag, the ledger and slip-number boxes are checked
                    ' separately, so either one can run alone.
                    Call mdDataConvert.TableConvert(frm, txtResult, "tblDaicho", "tblDaicho", "", bLogOut, bSpaceCut)
                End If
                '伝票番号
                If chkDBDenpyoNo.Checked Then
                    Call mdDataConvert.TableConvert(frm, txtResult, "tblDenpyoNo", "tblDenpyoNo", "", bLogOut, bSpaceCut)
                End If
            End If

            '価格表
            If gf_Config_Get(ConfigKeys.Selralin_PriceTable) = "1" Then
                If chkPriceTable.Checked Then
                    ' The price table is converted only when the Selralin_PriceTable flag is "1"
                    ' and its box is ticked.
                    Call mdDataConvert.TableConvert(frm, txtResult, "tblPriceTable", "tblPriceTable", "", bLogOut, bSpaceCut)
                End If
            End If

            'データベース移送処理終了ログを出力
            txtResult.AppendText("データベース変換終了" & vbNewLine)
            txtResult.AppendText("***************************" & vbNewLine)
        End If


        ' This phase is independent of the database phase. With a DSN and an empty path, only
        ' tables are converted; with an empty DSN and a path, only folders.
        If sOldBizCardPath <> "" Then
            'BCP内で使用するファイル移送処理開始ログを出力
            txtResult.AppendText(vbNewLine)
            txtResult.AppendText("***************************" & vbNewLine)
            txtResult.AppendText("ファイル変換開始" & vbNewLine)

            '################################
            '### フォルダーコンバート     ###
            '################################
            'FTF
            If chkFileFTF.Checked Then
                ' FileConvert receives a folder label and the old root path. The labels are fixed
                ' strings, some of them Japanese folder names.
                Call mdDataConvert.FileConvert(frm, txtResult, "FTF", sOldBizCardPath, bLogOut)
            End If

            '顧客用画像
            If chkFileImage.Checked Then
                Call mdDataConvert.FileConvert(frm, txtResult, "Image", sOldBizCardPath, bLogOut)
            End If

            'パターンフォルダ
            If chkFilePattern.Checked Then
                ' After the pattern folder is copied, DTF.exe is started on the install pattern
                ' folder so the copied files are converted in place.
                Call mdDataConvert.FileConvert(frm, txtResult, "パターン", sOldBizCardPath, bLogOut)

                'DTF.exeを起動してバックアップフォルダのパターンファイルをパターンファイルに変換する
                Dim sInstallFolder As String = gf_FileFolder_Get("BCPInstallPath", False) & "pattern\"
                ' The argument has the form /ls "<folder>\" "<folder>\" and passes the same folder
                ' twice, as both operands.
                Dim sStartArgument As String = "/ls """ & sInstallFolder & "\"" """ & sInstallFolder & "\"""
                Call mdCommon.ProcessStart("DTF.exe", sStartArgument, False, False, True)
            End If

            'フォントルール
            If chkFileFontRule.Checked Then
                Call mdDataConvert.FileConvert(frm, txtResult, "フォントルール", sOldBizCardPath, bLogOut)
            End If

            '面付、字取ファイル
            If chkFileMentsuke.Checked Then
                Call mdDataConvert.FileConvert(frm, txtResult, "面付、字取", sOldBizCardPath, bLogOut)
            End If

            '外字画像
            If chkFileGaijiImage.Checked Then
                Call mdDataConvert.FileConvert(frm, txtResult, "外字画像", sOldBizCardPath, bLogOut)
            End If

            'EPOCH封筒パターン
            If gf_Config_Get(ConfigKeys.PBS) = "1" Then
                If chkDBEPOCH.Checked Then
                    ' Mirrors the pattern step: after the envelope-pattern folder is copied,
                    ' DTF.exe is run on the PrintInfo folder under the install path.
                    Call mdDataConvert.FileConvert(frm, txtResult, "封筒パターン", sOldBizCardPath, bLogOut)
                    'DTF.exeを起動して封筒パターンファイルをパターンファイルに変換する
                    Dim sInstallFolder As String = gf_FileFolder_Get("BCPInstallPath", False) & "PrintInfo\"
                    Dim sStartArgument As String = "/ls """ & sInstallFolder & "\"" """ & sInstallFolder & "\"""
                    Call mdCommon.ProcessStart("DTF.exe", sStartArgument, False, False, True)
                End If
            End If

            'BCP内で使用するファイル移送処理終了ログを出力
            txtResult.AppendText("ファイル変換終了" & vbNewLine)
            txtResult.AppendText("***************************" & vbNewLine)

        End If

        'メッセージ処理をする
        Call mdMessage.ShowMessage("I", My.Resources.Msg_I_BCPConvert_success, "")

        gf_DataConvert_Main = True

    End Function


    ''' <summary>
    ''' 一覧の設定種別とコントロールの必須入力設定をする
    ''' </summary>
    ''' <param name="sType">設定種別</param>
    ''' <remarks></remarks>
    Private Sub InputNeedSetting(ByVal sType As String)

        ' All four fields are reset to optional first, so a previously chosen section leaves no
        ' required flag behind.
        txtBackup.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.emRequiredInput_Non
        txtMailServer.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.emRequiredInput_Non
        txtMailAccount.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.emRequiredInput_Non
        txtMailPassword.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.emRequiredInput_Non

        ' Only the Backup and Mail sections mark fields as required. DataConvert and any other
        ' section name leave everything optional, so the later validation finds nothing missing
        ' for them.
        Select Case sType
            Case My.Resources.Column_Setting_Backup
                txtBackup.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.emRequiredInput_Normal
            Case My.Resources.Column_Setting_DataConvert

            Case My.Resources.Column_Setting_Mail
                txtMailServer.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.emRequiredInput_Normal
                txtMailAccount.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.emRequiredInput_Normal
                txtMailPassword.Required_Input = ZendaroExtendControl.AecTextBox.emRequiredInput.emRequiredInput_Normal
        End Select
    End Sub

    ''' <summary>
    ''' XMLを読み込み、フォームに反映する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetDisplayValueFromXML()

        Dim dicRetDic As Dictionary(Of String, String)
        Dim iCount As Integer

        ' An empty dictionary means there is no saved "Setting" section. In that case the form
        ' gets its initial values instead.
        dicRetDic = clsXML.LoadConfigSection("Setting")
        If dicRetDic.Count > 0 Then

            Dim sDicKey As String() = New String() {"AutoRecieveTime"}
            ' The list is cleared before loading so repeated loads do not add the same times
            ' twice.
            lstRecieveTime.Items.Clear()

            '自動受信時間
            If dicRetDic.ContainsKey(sDicKey(0)) Then
                Dim sRecieveTime As String = dicRetDic(sDicKey(0))
                Dim arrRecitveTime As String() = Split(sRecieveTime, "|")
                For iCount = 0 To arrRecitveTime.Count - 1
                    ' Skips blank or invalid pieces. For example, "09:00||12:00|x" loads only
                    ' 09:00 and 12:00.
                    If arrRecitveTime(iCount).Trim <> "" And gf_String_CheckIsTime(arrRecitveTime(iCount)) Then
                        lstRecieveTime.Items.Add(arrRecitveTime(iCount))
                    End If
                Next
            End If

            'コントロール反映（UI定義からコントロール反映）
            SetFormControl(dicRetDic, Nothing)
        Else
            SetFormControlInitValue()
        End If
    End Sub

    ''' <summary>
    ''' XMLに値を保存
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SaveDisplayValueToXML(ByVal sSection As String)

        Dim dicValue As Dictionary(Of String, String) = New Dictionary(Of String, String)

        ' The dictionary built on the line above is replaced here, so the one that goes on is the
        ' one returned by GetFormControlValue.
        dicValue = GetFormControlValue()

        'パスワードは暗号化して保存する
        If dicValue.ContainsKey("Password") Then
            ' Only the stored copy is encrypted, using the configured cipher key; the control on
            ' the form keeps the plain text.
            dicValue("Password") = clsCipher_Decording.EncryptString(dicValue("Password"), gf_Config_Get(ConfigKeys.CipherKey))
        End If
        '自動受信時間
        Dim sTime As String = ""
        ' Joins the non-blank items with "|". For example, items 09:00 and 12:00 give
        ' "09:00|12:00", which SetDisplayValueFromXML splits back apart.
        For iCount2 As Integer = 0 To lstRecieveTime.Items.Count - 1
            If lstRecieveTime.Items(iCount2).ToString.Trim <> "" Then
                If sTime <> "" Then
                    sTime = sTime & "|"
                End If
                sTime = sTime & lstRecieveTime.Items(iCount2)
            End If
        Next
        dicValue.Add("AutoRecieveTime", sTime)

        ' Writes to config\BCPConfig.xml under the application base directory, in the root
        ' "Config" and the section the caller names.
        Call clsXML.WriteXML(AppDomain.CurrentDomain.BaseDirectory & "config\BCPConfig.xml", "Config", sSection, dicValue)

    End Sub

#Region "画面イベント"

    Private Sub lstSetting_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstSetting.SelectedIndexChanged

        Dim iListMax As Long = gf_Config_Get(ConfigKeys.GenkoListMax)
        Dim sWhere As String = ""

        ' Every panel and both action buttons are hidden first, so only the panel for the chosen
        ' section shows afterwards. A section name that matches no case leaves all of them hidden.
        pnGenkoList.Visible = False
        pnMail.Visible = False
        pnBackup.Visible = False
        pnDisplaySetting.Visible = False
        pnDataConvert.Visible = False
        pnPDFOutput.Visible = False

        btnSave.Visible = False
        btnExecute.Visible = False

        btnUpGenko.Visible = True
        btnDownGenko.Visible = True


        ' Execute is moved onto Save's position. Checked case by case, no section shows both
        ' buttons, so one slot serves both.
        btnExecute.Left = btnSave.Left

        '画面上部に選んだメニュー名を表示する
        lblSettingName.Text = lstSetting.Text

        '選択した設定によって個別の設定画面を出す
        Select Case lstSetting.Text

            ' The three list-layout sections share the tblViewList grid and differ only in the
            ' ViewListType in the filter. Hidden columns (lHiddenCol = 1) are excluded.
            Case My.Resources.Column_Setting_GenkoList,
                 My.Resources.Column_Setting_PrintHistory,
                 My.Resources.Column_Setting_GenkoListEasy
                'リスト設定処理
                pnGenkoList.Visible = True
                If lstSetting.Text = My.Resources.Column_Setting_GenkoList Then
                    sWhere = "lType=" & ViewListType.GenkoMain & " and lHiddenCol <> 1"
                ElseIf lstSetting.Text = My.Resources.Column_Setting_PrintHistory Then
                    sWhere = "lType=" & ViewListType.PrintRireki & " and lHiddenCol <> 1"
                ElseIf lstSetting.Text = My.Resources.Column_Setting_GenkoListEasy Then
                    sWhere = "lType=" & ViewListType.GenkoMain_Easy & " and lHiddenCol <> 1"
                End If


                ' The display is ordered by lListNumber and capped at the GenkoListMax config
                ' value, read at the start of this handler.
                mdControlCommon.DataGridView_ListDisplay(dgvViewList, "tblViewList", 8, sWhere, "lListNumber", Nothing, 0, iListMax, "", "")
                btnSave.Visible = True

                dgvViewList.NotSortable()

            ' The two CSV-export sections read tblCSVExportDef, filtered by a fixed lType value,
            ' in lSort order.
            Case My.Resources.Column_Setting_GenkoCSVExport, My.Resources.Column_Setting_PrintHistoryCSVExport
                pnGenkoList.Visible = True

                If lstSetting.Text = My.Resources.Column_Setting_GenkoCSVExport Then
                    sWhere = "lType=3"
                ElseIf lstSetting.Text = My.Resources.Column_Setting_PrintHistoryCSVExport Then
                    sWhere = "lType=1"
                End If

                mdControlCommon.DataGridView_ListDisplay(dgvViewList, "tblCSVExportDef", 14, sWhere, "lSort", Nothing, 0, iListMax, "", "")
                btnSave.Visible = True

                ' Sorting is turned off, likely because the row order is the order being edited
                ' (lSort here, lListNumber above).
                dgvViewList.NotSortable()

            Case My.Resources.Column_Setting_Mail
                'メール設定処理
                pnMail.Visible = True
                btnSave.Visible = True

            ' Backup and DataConvert are actions rather than stored settings, so they show Execute
            ' instead of Save.
            Case My.Resources.Column_Setting_Backup
                pnBackup.Visible = True
                btnExecute.Visible = True

            Case My.Resources.Column_Setting_Display
                pnDisplaySetting.Visible = True
                btnSave.Visible = True

            Case My.Resources.Column_Setting_DataConvert
                pnDataConvert.Visible = True
                btnExecute.Visible = True

            Case My.Resources.Column_Setting_PDFOutput
                pnPDFOutput.Visible = True
                btnSave.Visible = True

        End Select
    End Sub

    Private Sub btnMailConnect_Click(sender As Object, e As EventArgs) Handles btnMailConnect.Click
        clsLog.info("メール接続確認 START")

        Dim MailWait As clsMailRecieve
        Dim bResult As Boolean = False
        Dim sError As String = ""

        ' Sets the required fields for the current section before the validation, so that it
        ' checks only the fields this section needs.
        InputNeedSetting(lstSetting.Text)

        'データ確認
        bResult = ExistInputErrorAllControl(sError)

        ' ExistInputErrorAllControl returns True when a check fails. In that case the collected
        ' error text is shown and nothing is saved.
        If bResult = True Then
            Call mdMessage.ShowMessage("E", My.Resources.Msg_E_Message, sError)
            Exit Sub
        End If

        'XMLへの保存
        Call SaveDisplayValueToXML("Setting")

        '保存した内容を反映するため読み直す
        Call clsXML.LoadConfig()

        'メール受信クラスを作成
        MailWait = New clsMailRecieve(gf_Config_Get(ConfigKeys.MailRecvType),
                                      gf_Config_Get(ConfigKeys.MailServer),
                                      gf_Config_Get(ConfigKeys.MailAccount),
                                      gf_Config_Get(ConfigKeys.MailPassword),
                                      gf_Config_Get(ConfigKeys.MailPortNo),
                                      IIf(Val(gf_Config_Get(ConfigKeys.MailSSL)) = 1, True, False),
                                      IIf(Val(gf_Config_Get(ConfigKeys.MailAPOP)) = 1, True, False),
                                      IIf(Val(gf_Config_Get(ConfigKeys.MailCRAM)) = 1, True, False),
                                      gf_Config_Get(ConfigKeys.MailTitle),
                                      gf_Config_Get(ConfigKeys.MailAuthProtocol))

        ' A wait cursor is shown while the receive check runs, and the default cursor is restored
        ' afterwards.
        Cursor = Cursors.WaitCursor

        'メール受信チェクプロセス起動
        MailWait.MailRecieve(True, True)

        Cursor = Cursors.Default
    End Sub

    Private Sub btnRecieveTimeAdd_Click(sender As Object, e As EventArgs) Handles btnRecieveTimeAdd.Click
        ' Checks run in order: empty input is ignored silently, then an invalid time shows an
        ' error, then an exact duplicate, then any time within 30 minutes.
        Dim sTime As String = txtRecieveTime.Text

        '時間入力直後の入力欄が空の場合は何もしない
        If sTime = "" Then
            Exit Sub
        End If

        If gf_String_CheckIsTime(sTime) = False Then
            Call mdMessage.ShowMessage("E", My.Resources.Msg_E_Form_Fail, "")
            Exit Sub
        End If

        '登録済み判定
        If lstRecieveTime.Items.Contains(sTime) Then
            mdMessage.ShowMessage("E", My.Resources.Msg_E_Time_AlreadyExist, "")
            Exit Sub
        End If

        '前後30分の受信時間がないか？
        For Index = 0 To lstRecieveTime.Items.Count - 1
            If lstRecieveTime.Items(Index) <> "" Then
                ' DateDiff with "n" counts minutes. For example, with 09:00 listed, 09:20 gives 20
                ' and is rejected, while 09:30 gives 30 and is accepted. Times on either side of
                ' midnight, such as 23:50 and 00:10, differ by 1420 and are not treated as close.
                If Abs(DateDiff("n", sTime, lstRecieveTime.Items(Index))) < 30 Then
                    mdMessage.ShowMessage("E", My.Resources.Msg_E_Time_LessInterval, 30)
                    Exit Sub
                End If
            End If
        Next

        lstRecieveTime.Items.Add(sTime)
        ' Sorting applies to the item text, so zero-padded times such as 09:00 come out in time
        ' order.
        lstRecieveTime.Sorted = True
    End Sub

    Private Sub btnRecieveTimeDelete_Click(sender As Object, e As EventArgs) Handles btnRecieveTimeDelete.Click
        Dim iIndex As Integer

        iIndex = lstRecieveTime.SelectedIndex
        ' SelectedIndex is -1 when nothing is selected, so the delete does nothing in that case.
        If iIndex >= 0 Then
            lstRecieveTime.Items.RemoveAt(iIndex)
        End If
    End Sub

    Private Sub rbInterval_CheckedChanged(sender As Object, e As EventArgs) Handles rbInterval.CheckedChanged
        If rbInterval.Checked = True Then
            ' Switches between interval mode and fixed-time mode. AutoRecieve_Type enables one
            ' group and disables the other.
            Call AutoRecieve_Type(True)
        Else
            Call AutoRecieve_Type(False)
        End If
    End Sub

    Private Sub chkAutoRecv_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoRecv.CheckedChanged
        Call AutoRecieve_EnableOrNot(chkAutoRecv.Checked)
    End Sub

    Private Sub AutoRecieve_EnableOrNot(bAutoRecv As Boolean)
        Dim bEnabled As Boolean = False

        ' When auto-receive is off, every receive control is disabled. When it is on, all are
        ' enabled first and then narrowed to the group for the current mode.
        If bAutoRecv = True Then
            bEnabled = True
        End If

        rbInterval.Enabled = bEnabled
        rbTime.Enabled = bEnabled
        udMailRecvInterval.Enabled = bEnabled
        txtRecieveTime.Enabled = bEnabled
        lstRecieveTime.Enabled = bEnabled
        btnRecieveTimeAdd.Enabled = bEnabled
        btnRecieveTimeDelete.Enabled = bEnabled

        If bEnabled = True Then
            ' Without this call, both the interval control and the time-list controls would stay
            ' enabled together after auto-receive is switched on.
            AutoRecieve_Type(rbInterval.Checked)
        End If
    End Sub

    ''' <summary>
    ''' The interval control and the four time-list controls are always set opposite to each other.
    ''' </summary>
    Private Sub AutoRecieve_Type(bInterval As Boolean)
        If bInterval = True Then
            udMailRecvInterval.Enabled = True
            txtRecieveTime.Enabled = False
            lstRecieveTime.Enabled = False
            btnRecieveTimeAdd.Enabled = False
            btnRecieveTimeDelete.Enabled = False
        Else
            udMailRecvInterval.Enabled = False
            txtRecieveTime.Enabled = True
            lstRecieveTime.Enabled = True
            btnRecieveTimeAdd.Enabled = True
            btnRecieveTimeDelete.Enabled = True
        End If
    End Sub

    Private Sub btnReferenceFolder_Click(sender As Object, e As EventArgs) Handles btnReferenceFolder.Click
        txtFolder.Text = gf_Dialog_FolderSelect("", True, False)
    End Sub

    Private Sub chkDBCheck_CheckedChanged(sender As Object, e As EventArgs) Handles chkDBAllCheck.CheckedChanged
        Dim bCkd As Boolean
        Dim lstCtl As List(Of ZendaroExtendControl.AecCheckBox) = New List(Of ZendaroExtendControl.AecCheckBox)

        ' The list gets the fixed table boxes plus the space-trimming option. Feature boxes are
        ' added only under the same config flags that gate their steps in gf_DataConvert_Main, so
        ' boxes of unused features are not toggled.
        bCkd = chkDBAllCheck.Checked
        '各チェックボックス
        lstCtl.Clear()
        lstCtl.Add(chkDBAddress)
        lstCtl.Add(chkDBBunrui1)
        lstCtl.Add(chkDBBunrui2)
        lstCtl.Add(chkDBCSVImport)
        lstCtl.Add(chkDBGaiji)
        lstCtl.Add(chkDBGenko)
        lstCtl.Add(chkDBGenkoGaiji)
        lstCtl.Add(chkDBMentsuke)
        lstCtl.Add(chkDBMoskm)
        lstCtl.Add(chkDBPartsFile)
        lstCtl.Add(chkDBPattern)
        lstCtl.Add(chkDBSeisakuTanto)
        lstCtl.Add(chkDBInyo)
        lstCtl.Add(chkDBOffset)
        lstCtl.Add(chkDBRireki)
        lstCtl.Add(chkSpaceCut)

        '機能制約
        If gf_Config_Get(ConfigKeys.MeisaiPrint) = "1" Then
            lstCtl.Add(chkDBOrder)
        End If
        If gf_Config_Get(ConfigKeys.PBS) = "1" Then
            lstCtl.Add(chkDBEPOCH)
        End If
        If gf_Config_Get(ConfigKeys.Lordara_Mode) = "1" Then
            lstCtl.Add(chkDBDaicho)
            lstCtl.Add(chkDBDenpyoNo)
        End If

        '価格表
        If gf_Config_Get(ConfigKeys.Selralin_PriceTable) = "1" Then
            lstCtl.Add(chkPriceTable)
        End If

        ' Sets every collected box to the state of the check-all box.
        Call AllCheckValueChange(bCkd, lstCtl)
    End Sub

    Private Sub chkFileAllCheck_CheckedChanged(sender As Object, e As EventArgs) Handles chkFileAllCheck.CheckedChanged
        Dim bCkd As Boolean
        Dim lstCtl As List(Of ZendaroExtendControl.AecCheckBox) = New List(Of ZendaroExtendControl.AecCheckBox)

        ' The same idea for the folder steps: these six boxes match the ungated FileConvert steps.
        ' The EPOCH envelope step depends on chkDBEPOCH instead.
        bCkd = chkFileAllCheck.Checked
        '各チェックボックス
        lstCtl.Clear()
        lstCtl.Add(chkFileFTF)
        lstCtl.Add(chkFileImage)
        lstCtl.Add(chkFilePattern)
        lstCtl.Add(chkFileFontRule)
        lstCtl.Add(chkFileMentsuke)
        lstCtl.Add(chkFileGaijiImage)

        Call AllCheckValueChange(bCkd, lstCtl)

    End Sub

    ''' <summary>
    ''' Sets each box in the list in turn. An empty list changes nothing, and the list itself is not
    ''' modified.
    ''' </summary>
    Private Sub AllCheckValueChange(ByVal bCheck As Boolean, ByRef lstCheck As List(Of ZendaroExtendControl.AecCheckBox))

        For iCount As Integer = 0 To lstCheck.Count - 1
            lstCheck(iCount).Checked = bCheck
        Next

    End Sub


    ''' <summary>
    ''' Both radio buttons are handled here, so a change on either side re-evaluates whether the
    ''' authentication-protocol choice can be used.
    ''' </summary>
    Private Sub rbSSLUse_CheckedChanged(sender As Object, e As EventArgs) _
                            Handles rbSSLUse.CheckedChanged, rbSSLNotUse.CheckedChanged

        'SSLを使用するにチェックでSSL確認プロトコルを使用可にする
        If rbSSLUse.Checked = True Then
            cbAuthProtocol.Enabled = True
        Else
            cbAuthProtocol.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' A wait cursor is shown around selecting every grid row, which may take a while on long
    ''' lists.
    ''' </summary>
    Private Sub btnAllSelect_Click(sender As Object, e As EventArgs) Handles btnAllSelect.Click
        Cursor = Cursors.WaitCursor
        dgvViewList.AllSelect(True)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same as the select-all button, with False passed to clear the selection on every row.
    ''' </summary>
    Private Sub btnAllUnSelect_Click(sender As Object, e As EventArgs) Handles btnAllUnSelect.Click
        Cursor = Cursors.WaitCursor
        dgvViewList.AllSelect(False)
        Cursor = Cursors.Default
    End Sub
#End Region

End Class
