' Settings dialog that lists setting categories, saves whichever category is selected and runs
' backup or data conversion for the option categories. The constructor builds the category list
' from config flags, and Load fills the controls from the display XML before adjusting which
' checkboxes are visible. Save branches on the selected list text. Grid categories write each
' row's checked state, title and position back to their database table. XML categories save the
' controls, reload the config and tell an owning frmGenkoList to reapply it. _iRefreshList records
' whether the GenkoList layout or display settings were saved, and GetRefreshList exposes it.
Partial Public Class frmSetting
    Inherits AsysExtendControl.AefBase

#Region "コントロール"

#End Region

#Region "定数・変数宣言"

    '設定できない項目

#End Region

#Region "プロパティ"

    ''' <summary>
    ''' 再表示フラグを返す
    ''' </summary>
    Public ReadOnly Property GetRefreshList As Integer
        Get
            ' The constructor sets the flag to 0, and btnSave_Click sets it to 1 after saving the
            ' GenkoList column layout or the display settings.
            Return _iRefreshList
        End Get
    End Property

#End Region

#Region "コンストラクタ"

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Public Sub New()

        InitializeComponent()

        ' Every new instance starts with the refresh flag off, so it only reflects saves made in
        ' this dialog.
        _iRefreshList = 0

        '-- 設定項目の追加
        lstSetting.Items.Clear()                                           '設定一覧
        ' The GenkoList entry is always added first, so SelectedIndex 0 below always selects it.
        ' Save and Execute branch on the item text rather than its index, so optional entries do
        ' not shift how the others are handled.
        lstSetting.Items.Add(My.Resources.Column_Setting_GenkoList)        '一覧表示
        '-- Easy Mode時に表示
        If gf_Config_Get(ConfigKeys.EasyMode) = "1" Then
            ' Config values are compared with the string "1", so an empty value or any other value
            ' leaves this entry out.
            lstSetting.Items.Add(My.Resources.Column_Setting_GenkoListEasy)
        End If
        lstSetting.Items.Add(My.Resources.Column_Setting_GenkoCSVExport)   '原稿CSV表示
        lstSetting.Items.Add(My.Resources.Column_Setting_PrintHistory)      '印刷履歴一覧
        lstSetting.Items.Add(My.Resources.Column_Setting_PrintHistoryCSVExport)
        lstSetting.Items.Add(My.Resources.Column_Setting_Display)          '表示設定
        lstSetting.Items.Add(My.Resources.Column_Setting_Mail)             'メール
        '--バックアップ設定 "1"であれば項目を表示
        If gf_Config_Get(ConfigKeys.Backup) = "1" Then
            ' The Backup and DataConvert entries follow the same "1" rule. They have no branch in
            ' btnSave_Click and are only acted on through btnExecute_Click.
            lstSetting.Items.Add(My.Resources.Column_Setting_Backup)
        End If
        If gf_Config_Get(ConfigKeys.DataConvert) = "1" Then             'データコンバートフラグが"1"なら表示
            lstSetting.Items.Add(My.Resources.Column_Setting_DataConvert)     'データコンバート

        End If
        lstSetting.Items.Add(My.Resources.Column_Setting_PDFOutput)         'PDF出力
        ' Selecting the first entry makes the dialog open on the GenkoList settings.
        lstSetting.SelectedIndex = 0

        '-- 設定できない項目リスト生成
        _dicNotNeedInputCheckColumn = New Dictionary(Of String, String)

        'SMTP認証方式追加
        cbAuthProtocol.Items.Clear()
        ' Lists the SMTP authentication choices: SSL, TryTLS and TLS.
        cbAuthProtocol.Items.Add("SSL")
        cbAuthProtocol.Items.Add("TryTLS")
        cbAuthProtocol.Items.Add("TLS")
    End Sub


#End Region

#Region "フォームイベント"

    ''' <summary>
    ''' 「フォームLoad時」イベント
    ''' </summary>
    Private Sub frmSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        clsLog.info("設定画面　Load")

        '表示設定XMLより設定情報読込み
        SetDisplayValueFromXML()

        ' Form_Init must run after SetDisplayValueFromXML, because its last step reads
        ' chkAutoRecv.Checked, which has to hold the loaded value by then.
        Form_Init()

    End Sub

#End Region

#Region "フォーム内プロシージャ"

    ''' <summary>
    ''' フォーム初期化
    ''' </summary>
    Private Sub Form_Init()


        '-- グリッドソートOFF
        dgvViewList.NotSortable()

        ' The Easy font-size controls are hidden first and shown again only when EasyMode is "1",
        ' so their visibility follows the config at every load.
        lblListFontSizeGenkoEasy.Visible = False
        udCharSizeGenkoList_Easy.Visible = False
        If gf_Config_Get(ConfigKeys.EasyMode) = "1" Then
            lblListFontSizeGenkoEasy.Visible = True
            udCharSizeGenkoList_Easy.Visible = True
        End If

        ' gbSearchEasy is only ever made visible here. Nothing in this method hides it.
        If gf_Config_Get(ConfigKeys.EasyMode) = "1" Then
            gbSearchEasy.Visible = True
        End If

        '-- PBSOn時のみ表示
        chkDBEPOCH.Visible = False
        If gf_Config_Get(ConfigKeys.PBS) = "1" Then
            chkDBEPOCH.Visible = True
        End If

        '-- MeisaiPrint時のみOCR項目として表示
        chkDBOrder.Visible = False
        If gf_Config_Get(ConfigKeys.MeisaiPrint) = "1" Then
            chkDBOrder.Visible = True
            ' When MeisaiPrint is on, chkDBOrder is placed at the same Left position as
            ' chkDBEPOCH.
            chkDBOrder.Left = chkDBEPOCH.Left
        End If

        '-- 診療所向けOCR項目表示
        chkDBDaicho.Visible = False
        chkDBDenpyoNo.Visible = False

        ' The two checkboxes are hidden just above and shown together only when Lordara_Mode is
        ' "1".
        If gf_Config_Get(ConfigKeys.Lordara_Mode) = "1" Then
            chkDBDaicho.Visible = True
            chkDBDenpyoNo.Visible = True
        End If

        '-- 価格改定表記
        chkPriceTable.Visible = False
        ' The price-table checkbox follows the same hide-then-show pattern, using
        ' Selralin_PriceTable.
        If gf_Config_Get(ConfigKeys.Selralin_PriceTable) = "1" Then
            chkPriceTable.Visible = True
        End If

        '-- メール自動受信(フォーム初期化時は、イベントが発生していないため、強制的に実行)
        AutoRecieve_EnableOrNot(chkAutoRecv.Checked)
    End Sub

#End Region

    ''' <summary>
    ''' 「行上げ」ボタンクリック
    ''' </summary>
    Private Sub btnUp_Click(sender As Object, e As EventArgs) Handles btnUpGenko.Click

        ' Row order in dgvViewList becomes the saved order: lListNumber for list settings and
        ' lSort for CSV settings.
        DataGridView_SelectedRowUpDown(dgvViewList, True)

    End Sub

    ''' <summary>
    ''' 「行下げ」ボタンクリック
    ''' </summary>
    Private Sub btnDown_Click(sender As Object, e As EventArgs) Handles btnDownGenko.Click

        DataGridView_SelectedRowUpDown(dgvViewList, False)

    End Sub

#Region "保存処理"

    ''' <summary>
    ''' 「保存」ボタンクリック
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        Const csFuncName = CStr(NameOf(btnSave_Click))

        Dim nRowCount As Long
        Dim sSQL As String = ""
        Dim clsDt As clsDataTable
        Dim dtRefTable As DataTable
        Dim sID As String
        Dim iSort As Integer

        Dim nColumnMax As String

        Dim dtOutput As DataTable

        Dim drSerch As DataRow


        Dim bError As Boolean = False       '入力エラー
        Dim sErrMessage As String = ""      '表示メッセージ

        '保存前メッセージ
        clsLog.info("保存処理 START ：" & lstSetting.Text)

        ' Each Case matches a resource string shown in lstSetting. A category with no Case, such
        ' as Backup or DataConvert, skips straight to the success message.
        Select Case lstSetting.Text

            Case My.Resources.Column_Setting_GenkoList, My.Resources.Column_Setting_PrintHistory, My.Resources.Column_Setting_GenkoListEasy       '現稿一覧表示設定と印刷履歴一覧表示設定の場合、一覧表示項目設定

                ' Holds the configured column limit as text. It is used only to fill in the
                ' over-limit error message.
                nColumnMax = ""     '項目数上限

                '一覧表示項目の場合、チェックON項目が無い場合は処理中断
                nRowCount = dgvViewList.CheckRowCount(0)

                '設定項目数上限チェック
                clsDt = New clsDataTable("tblViewList", Nothing)
                ' lType selects which list's rows in tblViewList are loaded: 1 for GenkoList, 2
                ' for print history and 30 for the Easy list.
                If lstSetting.Text = My.Resources.Column_Setting_GenkoList Then        '現稿一覧の場合
                    sSQL = "lType=" & 1
                    nColumnMax = gf_Config_Get(ConfigKeys.ColumnMaxGenkoList)
                ElseIf lstSetting.Text = My.Resources.Column_Setting_PrintHistory Then      '印刷履歴一覧の場合
                    sSQL = "lType=" & 2
                    nColumnMax = gf_Config_Get(ConfigKeys.ColumnMaxPrintList)
                ElseIf lstSetting.Text = My.Resources.Column_Setting_GenkoListEasy Then
                    sSQL = "lType=" & 30
                    nColumnMax = gf_Config_Get(ConfigKeys.ColumnMaxGenkoListEasy)       '上限件数取得
                End If

                ' The limit check runs before the empty check. For example, with a limit of "10",
                ' 11 checked rows show the over-limit error with 10, while 0 checked rows pass
                ' this check and fail the next one.
                If ColumnMaxCheck(nRowCount, lstSetting.Text) = True Then
                    ShowMessage("E", My.Resources.Msg_E_ColumnMax_Over, nColumnMax)
                    Exit Sub
                End If
                If nRowCount = 0 Then
                    '表示ON項目無し
                    ShowMessage("E", My.Resources.Msg_E_Column_NonSelect, "")
                    Exit Sub
                End If

                '-- テーブル読込み
                clsDt.DBSelect(sSQL, "lListNumber", Nothing, 0, False)

                ' The loaded table is edited in place and then written back, so only rows that
                ' came from the database are updated.
                dtRefTable = clsDt.TableValue           'DB参照用テーブル設定
                '更新用テーブル作成
                dtOutput = New DataTable

                iSort = 1
                ' Grid column 0 is the show checkbox, column 1 is the display title and column 2
                ' is the ID text, which GetIDValue turns into an lID. A sort number is used up
                ' only when a row matches, so for grid rows A, B and C where B has no match, A
                ' gets 1 and C gets 2.
                For i = 0 To dgvViewList.RowCount - 1
                    sID = dgvViewList.Item(2, i).Value
                    sID = GetIDValue(sID)
                    'DBテーブルに現在の画面内容を書き込み
                    '(dtRefTableのlIDに一致する行に書き込み）

                    For Each drSerch In dtRefTable.Rows

                        If drSerch("lID").ToString = sID Then

                            If CBool(dgvViewList.Item(0, i).Value) = True Then
                                '-- グリッド「表示非表示」項目のOutput=1
                                drSerch("lOutput") = 1
                            Else
                                '-- グリッド「表示非表示」項目のOutput=0
                                drSerch("lOutput") = 0
                            End If

                            'グリッド項目「ディスプレイ名」からセット
                            drSerch("sListTitle") = CStr(dgvViewList.Item(1, i).Value)
                            drSerch("lListNumber") = iSort

                            iSort = iSort + 1

                            ' Only the first row with a matching lID is updated. A duplicate lID
                            ' further down the table is left unchanged.
                            Exit For

                        End If

                    Next

                Next

                '--DB更新用テーブルにDBから取得したデータをセット
                clsDt.TableValue = dtRefTable

                '-- DB反映
                Me.Cursor = Cursors.WaitCursor
                ' The wait cursor covers only the database write and is reset right after it.
                clsDt.DBUpdate(True, False)
                Me.Cursor = Cursors.Default

                ' Only the GenkoList layout raises the refresh flag. Saving the print-history or
                ' Easy layouts leaves it unchanged.
                If lstSetting.Text = My.Resources.Column_Setting_GenkoList Then
                    '-- 現稿一覧再表示フラグをON
                    _iRefreshList = 1                   '現稿一覧再表示フラグ
                End If

            Case My.Resources.Column_Setting_GenkoCSVExport, My.Resources.Column_Setting_PrintHistoryCSVExport
                clsDt = New clsDataTable("tblCSVExportDef", Nothing)
                If lstSetting.Text = My.Resources.Column_Setting_GenkoCSVExport Then
                    ' tblCSVExportDef uses lType 3 for the GenkoList CSV and lType 1 for the
                    ' print-history CSV, with lSort as the order column.
                    sSQL = "lType=3"
                ElseIf lstSetting.Text = My.Resources.Column_Setting_PrintHistoryCSVExport Then
                    sSQL = "lType=1"
                End If

                clsDt.DBSelect(sSQL, "lSort", Nothing, 0, False)

                dtRefTable = clsDt.TableValue           'DB参照用テーブル
                '更新用テーブル作成
                dtOutput = New DataTable

                iSort = 1
                For i = 0 To dgvViewList.RowCount - 1
                    sID = dgvViewList.Item(2, i).Value
                    ' Expects the column-2 text to contain "=" and keeps the part after the first
                    ' one, so "ID=12" gives "12".
                    sID = sID.Split("=")(1)
                    'DBテーブルに現在の画面内容を書き込み
                    '(dtRefTableのlIDに一致する行に書き込み）
                    For Each drSerch In dtRefTable.Rows

                        If drSerch("lID").ToString = sID Then

                            If CBool(dgvViewList.Item(0, i).Value) = True Then
                                '-- グリッド「表示非表示」項目がONならlOutputに1を入れる
                                drSerch("lOutput") = 1
                            Else
                                '-- グリッド「表示非表示」項目がOFFならlOutputに0を入れる
                                drSerch("lOutput") = 0
                            End If

                            '並び順をセット
                            drSerch("lSort") = iSort

                            ' Unlike the list settings, the CSV branch writes only lOutput and
                            ' lSort. Titles in the database are not changed.
                            iSort = iSort + 1

                            Exit For

                        End If

                    Next

                Next

                'データテーブル更新
                clsDt.TableValue = dtRefTable
                Me.Cursor = Cursors.WaitCursor
                clsDt.DBUpdate(True, False)
                Me.Cursor = Cursors.Default

            Case My.Resources.Column_Setting_Mail
                ' InputNeedSetting marks the mail fields as required before
                ' ExistInputErrorAllControl collects every input error into one message.
                bError = False

                InputNeedSetting(My.Resources.Column_Setting_Mail)

                sErrMessage = ""
                bError = ExistInputErrorAllControl(sErrMessage)

                If bError = True Then
                    ShowMessage("E", My.Resources.Msg_E_Message, sErrMessage)
                    Exit Sub
                End If

                If chkAutoRecv.Checked = True Then

                    ' With auto-receive on, the user must choose between the interval mode and the
                    ' fixed-times mode.
                    If rbInterval.Checked = False And rbTime.Checked = False Then
                        ShowMessage("E", My.Resources.Msg_E_AutoRecvType_NotSelect, "")
                        Exit Sub
                    End If

                    If rbInterval.Checked = True Then
                        ' The interval must be at least 30: 29 is rejected and 30 is accepted.
                        If udMailRecvInterval.Value < 30 Then
                            ShowMessage("E", My.Resources.Msg_E_Time_LessInterval, 30)
                            Exit Sub
                        End If
                    End If

                    If rbTime.Checked = True Then
                        ' Fixed-times mode needs at least one entry in lstRecieveTime.
                        If lstRecieveTime.Items.Count = 0 Then
                            ShowMessage("E", My.Resources.Msg_E_Time_NotExist, "")
                            Exit Sub
                        End If
                    End If

                End If

                '表示設定XML保存
                SaveDisplayValueToXML("Setting")

                '設定ファイル読込み
                clsXML.LoadConfig()

                ' The config is reloaded first so that MailSettingLoad on the owner reads the
                ' values just saved.
                If TypeOf MyBase.Owner Is frmGenkoList Then CType(MyBase.Owner, frmGenkoList).MailSettingLoad()

                '--自動受信の設定を反映(受信開始)
                If MyBase.Owner IsNot Nothing Then
                    ' The owner is identified here by its Name string and then cast to
                    ' frmGenkoList.
                    If MyBase.Owner.Name = "frmGenkoList" Then
                        Dim bAutoRecv As Boolean = False
                        Dim nRecvInterval As Integer = 0
                        Dim sRecvTime As String = ""

                        ' When MailAutoRecv is not "1", the owner still gets a call, but with
                        ' bAutoRecv False, an interval of 0 and an empty time.
                        If gf_Config_Get(ConfigKeys.MailAutoRecv) = "1" Then
                            bAutoRecv = True
                            ' Val returns 0 for a value that is not numeric.
                            nRecvInterval = Val(gf_Config_Get(ConfigKeys.MailAutoRecvInterval))
                            sRecvTime = gf_Config_Get(ConfigKeys.MailAutoRecvTime)
                        End If
                        ' Type 0 starts interval receiving and type 1 starts fixed-time receiving.
                        ' Any other type starts neither.
                        If gf_Config_Get(ConfigKeys.MailAutoRecvType) = 0 Then '--「一定時間毎」
                            CType(MyBase.Owner, frmGenkoList).BackGroundRecieveStartInterval(nRecvInterval, bAutoRecv)
                        ElseIf gf_Config_Get(ConfigKeys.MailAutoRecvType) = 1 Then '--「設定時間」
                            CType(MyBase.Owner, frmGenkoList).BackGroundRecieveStartTime(sRecvTime, bAutoRecv)
                        End If
                    End If
                End If

            ' Display settings raise the refresh flag and make the owner reapply its presets after
            ' the config reload.
            Case My.Resources.Column_Setting_Display
                '表示設定XML保存
                SaveDisplayValueToXML("Setting")

                '-- 再表示フラグ
                _iRefreshList = 1

                '設定ファイル読込み
                clsXML.LoadConfig()

                '-- frmGenkoList設定再読込み
                If TypeOf MyBase.Owner Is frmGenkoList Then CType(MyBase.Owner, frmGenkoList).DisplayPreset()

            ' PDF output settings are saved and the config is reloaded, but no owner is notified.
            Case My.Resources.Column_Setting_PDFOutput
                '表示設定XML保存
                SaveDisplayValueToXML("Setting")
                '設定ファイル読込み
                clsXML.LoadConfig()

        End Select

        ' Reached by every branch that did not exit early, including selections that saved
        ' nothing.
        ShowMessage("I", My.Resources.Msg_I_Save_Success, "")

    End Sub

    ''' <summary>
    ''' ColumnMaxチェック
    ''' </summary>
    ''' <param name="iRowCount">行数</param>
    ''' <param name="sType">設定項目(日本語文字）</param>
    ''' <returns>True=NG</returns>
    Private Function ColumnMaxCheck(ByVal iRowCount As Integer, ByVal sType As String) As Boolean

        Const csFuncName = CStr(NameOf(ColumnMaxCheck))

        Dim sItem As String = ""
        Dim bRtn As Boolean = False

        ' Each list type has its own limit key in the config.
        If sType = My.Resources.Column_Setting_GenkoList Then
            sItem = gf_Config_Get(ConfigKeys.ColumnMaxGenkoList)

        ElseIf sType = My.Resources.Column_Setting_PrintHistory Then
            sItem = gf_Config_Get(ConfigKeys.ColumnMaxPrintList)
        ElseIf sType = My.Resources.Column_Setting_GenkoListEasy Then
            sItem = gf_Config_Get(ConfigKeys.ColumnMaxGenkoListEasy)
        End If

        ' An empty limit means no limit, so the function returns False.
        If sItem = "" Then
        Else
            ' The comparison is numeric: with a limit of "8", 9 rows returns True and 8 rows
            ' returns False.
            If iRowCount > Val(sItem) Then
                bRtn = True
            End If
        End If

        Return bRtn

    End Function

#End Region

#Region "クローズ処理"

    ''' <summary>
    ''' クローズ処理
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

#End Region

#Region "オプション　バックアップ処理"

    ''' <summary>
    ''' バックアップフォルダ選択
    ''' </summary>
    Private Sub btnRefBackup_Click(sender As Object, e As EventArgs) Handles btnRefBackup.Click

        ' The selected folder replaces the backup path text, which ps_BackUp reads as the
        ' destination.
        txtBackup.Text = gf_Dialog_FolderSelect("", True, False)

    End Sub

    Private Sub btnRefOldBCPPath_Click(sender As Object, e As EventArgs) Handles btnRefOldBCPPath.Click

        ' ps_DataConvert reads this folder. It is required when tblOffset migration is checked,
        ' and the user is asked to confirm when it is empty.
        txtOldBizCardPath.Text = gf_Dialog_FolderSelect("", True, False)

    End Sub

#End Region

#Region "オプション　データコンバート"

    ''' <summary>
    ''' 実行ボタンクリック
    ''' </summary>
    Private Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click

        ' Execute acts only for the Backup and DataConvert categories. Any other selection does
        ' nothing.
        Select Case lstSetting.Text
            Case My.Resources.Column_Setting_Backup
                '-- バックアップ処理
                ps_BackUp()
            Case My.Resources.Column_Setting_DataConvert
                '-- データコンバート処理
                ps_DataConvert()
        End Select

    End Sub

    ''' <summary>
    ''' バックアップ処理
    ''' </summary>
    Private Sub ps_BackUp()

        Const csFunc As String = CStr(NameOf(ps_BackUp))

        Dim sMessage As String = ""
        Dim sBackUpPath As String = ""
        Dim sInstallFolder As String = ""
        Dim sSetCurer As Cursor

        ' The same required-field marking and error collection as the mail save, applied to the
        ' backup fields.
        InputNeedSetting(My.Resources.Column_Setting_Backup)

        If ExistInputErrorAllControl(sMessage) = True Then
            ShowMessage("E", My.Resources.Msg_E_Message, sMessage)
            Exit Sub
        End If

        sBackUpPath = txtBackup.Text
        ' An empty install path skips the check. Both paths get a trailing backslash, so a backup
        ' path equal to the install folder itself ("C:\App" becomes "C:\App\") is also rejected.
        sInstallFolder = gf_Config_Get(ConfigKeys.BizCardInstallPath)

        ' This is a folder prefix test. Example: install folder "C:\App" rejects "C:\App\Bak"
        ' but not "C:\App2".
        If sInstallFolder <> "" AndAlso (sBackUpPath.TrimEnd("\"c) & "\").StartsWith(sInstallFolder.TrimEnd("\"c) & "\", StringComparison.OrdinalIgnoreCase) Then     'バックアップ格納先がインストール配下にある場合
            ShowMessage("E", My.Resources.Msg_E_BackupPath_Fail, "")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' The wait cursor is captured and passed to BackUpRestore.
        sSetCurer = Me.Cursor

        '-- バックアップ処理
        BackUpRestore(True, sBackUpPath, sSetCurer, chkBackUpFolder.Checked, False)

        ' The captured cursor is reapplied after BackUpRestore, so the wait cursor stays through
        ' the XML save until the Default reset.
        Me.Cursor = sSetCurer

        ' The settings, including the backup path, are written to XML only after BackUpRestore
        ' returns.
        SaveDisplayValueToXML("Setting")

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' データコンバート
    ''' </summary>
    Public Sub ps_DataConvert()

        Dim sDsn As String
        Dim bLog As Boolean
        Dim bSpaceCut As Boolean
        Dim sErrMessage As String


        '-- 必須項目入力チェック
        InputNeedSetting(My.Resources.Column_Setting_DataConvert)

        '-- 入力エラーチェック
        sErrMessage = ""
        If ExistInputErrorAllControl(sErrMessage) = True Then
            Call ShowMessage("E", My.Resources.Msg_E_Message, sErrMessage)
            Exit Sub
        End If

        '-- 旧BizCardフォルダ記入チェック
        '-- tblOffset(オフセット)を移行する場合、

        '-- 旧BizCardフォルダが記入されていない場合
        If txtOldBizCardPath.Text = "" And chkDBOffset.Checked = True Then
            ' Migrating tblOffset needs the old BizCard folder, so this error stops the conversion
            ' before any confirmation is shown.
            Call ShowMessage("E", "tblOffset(オフセット)を移行する場合は旧BizCardフォルダを指定して下さい。", "")
            Exit Sub
        End If

        '-- DSN情報格納用変数初期化
        sDsn = ""

        '-- DB情報設定欄、全て入力済みの場合
        If txtDBServer.Text <> "" And txtDatabase.Text <> "" _
            And txtID.Text <> "" And txtPass.Text <> "" Then

            '-- DSN作成
            sDsn = "PROVIDER=MSDASQL;DRIVER={SQL Server};SERVER=" & txtDBServer.Text & ";" _
                & "DATABASE=" & txtDatabase.Text & ";" _
                & "UID=" & txtID.Text & ";" _
                & "PWD=" & txtPass.Text & ";" _
                & "MultipleActiveResultSets=True"

        Else
            '-- DB情報設定欄のいずれかが未入力の場合
            If ShowMessage("C", My.Resources.Msg_C_DataConvert_DatabaseInfomationEmpty, "") <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If

        End If

        '-- 旧BizCardフォルダパスが未入力の場合
        If txtOldBizCardPath.Text = "" Then
            ' Up to three confirmations can appear in turn: missing database info, missing folder,
            ' and the final start prompt. Cancelling any one of them ends the method.
            If ShowMessage("C", My.Resources.Msg_C_DataConvert_FilePathEmpty, "") <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
        End If

        If ShowMessage("C", "コンバートを開始します。よろしいですか？", "") <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        clsLog.info("データコンバート処理 START")
        ' The "PWD=...;" part is replaced with asterisks before logging, so the log shows PWD=****
        ' instead of the typed password.
        clsLog.info("DSN：" & sDsn.Replace("PWD=" & txtPass.Text & ";", "PWD=****;"))

        Me.Cursor = Cursors.WaitCursor

        ' bLog is the inverse of chkNotOutputLog, while bSpaceCut follows chkSpaceCut directly.
        bLog = IIf(chkNotOutputLog.Checked = True, False, True)
        bSpaceCut = IIf(chkSpaceCut.Checked = True, True, False)

        ' txtResult is passed along with the form, the DSN and the old folder path.
        gf_DataConvert_Main(Me, sDsn, txtOldBizCardPath.Text, txtResult, bLog, bSpaceCut)

        Me.Cursor = Cursors.Default

        clsLog.info("データコンバート処理 E N D")

    End Sub

#End Region


End Class
