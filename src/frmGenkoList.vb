''' <summary>
''' Drives the main card-list window. It holds the current filter and sort strings and rebuilds the
''' grid through ListRefresh whenever a search, edit, import, replace, delete or sort changes them.
''' It also keeps the selection totals and button enabling in step with the grid's check marks. The
''' constructor must run MailSettingLoad and set up the CSV importer before Form_Load, because
''' Form_Load reads both to decide whether a background worker starts on an interval or at fixed
''' clock times. That worker shares _cMail and _cCSVImport with the manual import path, so
''' NowMailRecieving is checked before a manual receive and before closing.
''' </summary>
Public Class frmGenkoList
    Inherits AsysExtendControl.AefBase

#Region "メンバー"
    ''' <summary>
    ''' Compared with the numeric ImportButton setting in Form_Init_ImportButton. The implicit
    ''' values are CSV=0, WEB=1 and MAIL=2, and any value other than 0 or 2 gets the WEB layout.
    ''' </summary>
    Public Enum emImportType
        CSV
        WEB
        MAIL
    End Enum
    ''' <summary>
    ''' Selects which alternative list form ls_Move_GenkoList opens.
    ''' </summary>
    Public Enum emListType
        eEasy
        eAssocia
    End Enum
    ''' <summary>
    ''' Current search condition and sort, passed to the list on every refresh. The constructor
    ''' starts the condition at "0=1", which no row satisfies. btnHaisoSort and btnSideSort treat
    ''' that exact text as meaning no search has been made yet.
    ''' </summary>
    Dim _sWhere As String
    Dim _sSort As String
    ''' <summary>
    ''' Extra condition and sort built only in the auto-verification search path. They are passed to
    ''' the list alongside _sWhere/_sSort and keep their values until that dialog is accepted again.
    ''' </summary>
    Dim _sWhereAutoVerification As String
    Dim _sSortAutoVerification As String

    ''' <summary>
    ''' Passed to SearchData_SetSort as the fallback sort, putting the newest lMoskmID first.
    ''' </summary>
    Private C_GENKOLIST_SORT_DEFAULT = "lMoskmID desc"

    ''' <summary>
    ''' Map preset name to condition text and preset name to sort text. PresetLoadAndSetComboBox
    ''' fills them, and btnSearch_Click looks both up by the combo's text.
    ''' </summary>
    Private _dicPreset As Dictionary(Of String, String)
    Private _dicSort As Dictionary(Of String, String)

    ''' <summary>
    ''' When False, dgvList_CellValueChanged skips the row and quantity totals, so a bulk check
    ''' change is not recounted once per row.
    ''' </summary>
    Private _bAllSelect As Boolean
    ''' <summary>
    ''' Set once the user has confirmed exit, so FormClosing does not ask again. It is reset to
    ''' False whenever closing is refused.
    ''' </summary>
    Private _bProgramEnd As Boolean
    Private _cMail As clsMailRecieve
    Private _cCSVImport As clsAutoCSVImport
    ''' <summary>
    ''' Holds the controls whose Enabled state follows the checked rows of dgvList.
    ''' </summary>
    Private _cControlEnable As clsControlEnable

    ''' <summary>
    ''' Off-screen helper form passed to the input, preview and print procedures. It stays Nothing
    ''' unless AcrobatReaderPrint is 1.
    ''' </summary>
    Public fDummy As frmDummy

    ''' <summary>
    ''' Cleared before a fresh preview in btnPreview_Click and by ListRefreshProc.
    ''' </summary>
    Public lstPrvPrint As List(Of String) = New List(Of String)
#End Region

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _sWhere = "0=1"
        _dicPreset = New Dictionary(Of String, String)
        _dicSort = New Dictionary(Of String, String)

        _bAllSelect = True
        _bProgramEnd = False

        '----------------------------------------------
        '活性制御
        '----------------------------------------------
        _cControlEnable = New clsControlEnable
        ' Update, replace, delete and preview are always registered. Output is added only when
        ' MeisaiPrint is anything other than 1.
        _cControlEnable.Add(btnUpdate)
        _cControlEnable.Add(tsmiReplace)
        _cControlEnable.Add(tsmiDelete)
        _cControlEnable.Add(btnPreview)
        Dim bPrint As Boolean = True
        If gf_Config_Get(ConfigKeys.MeisaiPrint) = CStr(1) Then
            bPrint = False
        End If
        If bPrint Then
            _cControlEnable.Add(btnOutput)
        End If

        ' Must run before Form_Load, because it creates _cMail, which Form_Load, FormClosing and
        ' the worker all use.
        MailSettingLoad()
        '----------------------------------------
        'CSV自動インポートクラス
        _cCSVImport = New clsAutoCSVImport
        ' Background CSV import is allowed only when the importer's own settings load. Form_Load
        ' may still switch it off if mail auto-receive is on.
        If _cCSVImport.AutoCSVSettingLoad Then
            _cCSVImport.BackGroundEnable = True
        End If

        ' The helper form's top is set to the primary screen's height, just below the visible
        ' area, and the form is hidden.
        If gf_Config_Get(ConfigKeys.AcrobatReaderPrint) = CStr(1) Then

            fDummy = New frmDummy
            Dim iHeight As Integer = Screen.PrimaryScreen.Bounds.Height
            fDummy.Top = iHeight
            fDummy.Left = 0
            fDummy.Hide()
        End If

    End Sub

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load '　フレームロード
        clsLog.info("原稿一覧画面 Load")

        '名刺一覧更新
        ListRefresh()

        'インポートボタン初期設定
        Form_Init_ImportButton()

        '一覧検索条件設定
        mdCommon.PresetLoadAndSetComboBox(cbSearchPreset, "Search.xml", "GenkoSearch", _dicPreset, _dicSort, Nothing, Nothing)

        Me.Cursor = Cursors.Default

        'メール自動受信・CSV自動インポート設定読み込み-----------------------
        Dim sInterval As String = CStr(0)
        ' sInterval is a String holding a number. Val results are converted into it, and it is
        ' converted back to Integer when passed to BackGroundRecieveStartInterval. There the boxed
        ' Integer makes the worker take its interval branch.
        Dim sTime As String = ""
        Dim bBackGroundRecieve As Boolean = False
        '-----------------------------------------------------------------------
        'メール自動受信
        '-----------------------------------------------------------------------
        Dim iType As Integer

        ' Mail auto-receive wins over CSV auto-import: when it is on, CSV background import is
        ' disabled, so the worker serves only one source. iType 0 means an interval in minutes and
        ' 1 means clock times.
        If gf_Config_Get(ConfigKeys.MailAutoRecv) = CStr(1) Then
            bBackGroundRecieve = True
            _cMail.BackGroundEnable = True
            _cCSVImport.BackGroundEnable = False
            sInterval = Val(gf_Config_Get(ConfigKeys.MailAutoRecvInterval))
            sTime = gf_Config_Get(ConfigKeys.MailAutoRecvTime)
            ' CInt expects a numeric type setting. In paths that never assign iType, it keeps its
            ' default of 0.
            iType = CInt(gf_Config_Get(ConfigKeys.MailAutoRecvType))

        Else
            _cMail.BackGroundEnable = False
            'CSV自動インポート
            If _cCSVImport.BackGroundEnable = True Then
                bBackGroundRecieve = True
                Dim sImportTime As String = gf_Config_Get(ConfigKeys.AutoCSVImport_ImportTime)

                ' A numeric import time is read as the minutes between runs; anything else is read
                ' as clock times. For example, "30" gives a 30-minute interval, while
                ' "09:00|13:30" gives two times that the worker splits on '|'.
                If IsNumeric(sImportTime) Then
                    sInterval = Val(sImportTime)
                    iType = 0
                Else
                    sTime = sImportTime
                    iType = 1
                End If
            End If
        End If

        ' A zero interval or an empty time string starts nothing.
        If bBackGroundRecieve Then
            If iType = 0 Then
                If sInterval <> 0 Then
                    BackGroundRecieveStartInterval(sInterval, True)
                End If
            ElseIf iType = 1 Then
                If sTime <> "" Then
                    BackGroundRecieveStartTime(sTime, True)
                End If

            End If
        End If

        ' If both EasyMode and Lordara_Mode are 1, the easy list opens first as a modal dialog
        ' during load. The Associa list opens after it closes, and this window stays hidden the
        ' whole time.
        btnGenkoListEasy.Visible = False
        If gf_Config_Get(ConfigKeys.EasyMode) = CStr(1) Then
            btnGenkoListEasy.Visible = True
            ls_Move_GenkoList(emListType.eEasy)
        End If

        btnGenkoListAssocia.Visible = False
        If gf_Config_Get(ConfigKeys.Lordara_Mode) = CStr(1) Then
            btnGenkoListAssocia.Visible = True
            ls_Move_GenkoList(emListType.eAssocia)
        End If

        ' Each sort button is shown only when its sort text is configured; otherwise it keeps its
        ' designer visibility.
        If gf_Config_Get(ConfigKeys.Paspo_SortHaiso) <> "" Then
            btnHaisoSort.Visible = True
        End If
        If gf_Config_Get(ConfigKeys.Paspo_SortSide) <> "" Then
            btnSideSort.Visible = True
        End If
        DisplayPreset()

        ' The title shows the executing assembly's file version.
        Dim version As FileVersionInfo = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Me.Text = "BIZ CARD PRO " + version.FileVersion + " - 名刺一覧"

    End Sub


    ''' <summary>
    ''' GenkoSearchMode 1 hides the quick-search combo and button; any other value leaves them
    ''' visible. The last quick-search choice is then restored from GenkoList.xml.
    ''' </summary>
    Public Sub DisplayPreset()
        cbSearchPreset.Visible = True
        btnSearch.Visible = True
        Select Case gf_Config_Get(ConfigKeys.GenkoSearchMode)
            Case CStr(1)
                cbSearchPreset.Visible = False
                btnSearch.Visible = False
        End Select

        SetDisplayValueFromXML()

    End Sub



    ''' <summary>
    ''' Restores saved control values only when GenkoList.xml exists and its GenkoListPreset section
    ''' has an entry for the combo's DBColumn. A combo with an empty DBColumn is never restored.
    ''' SaveDisplayValueToXML writes the same section.
    ''' </summary>
    Private Sub SetDisplayValueFromXML()
        If System.IO.File.Exists("GenkoList.xml") Then

            Dim dicResult As Dictionary(Of String, String) = clsXML.ReadXML("GenkoList.xml", "GenkoListPreset")
            If cbSearchPreset.DBColumn <> "" Then
                If dicResult.ContainsKey(cbSearchPreset.DBColumn) Then
                    SetFormControl(dicResult)
                End If
            End If

        End If
    End Sub

#Region "一覧"
    ''' <summary>
    ''' Every search, import, edit and sort ends here. It redraws dgvList from MSD using the current
    ''' condition, sort and auto-verification strings, and updates the count label and progress bar
    ''' under a wait cursor.
    ''' </summary>
    Private Sub ListRefresh()

        '名刺一覧初期選択設定

        Me.Cursor = Cursors.WaitCursor

        gs_List_DisplayList(dgvList, "MSD", 1,
          _sWhere, _sSort, ConfigKeys.GenkoListCharSize, ConfigKeys.ListMaxGenkoList,
          lblCount, progBar, _sWhereAutoVerification, _sSortAutoVerification, False)

        Me.Cursor = Cursors.Default

    End Sub
#End Region
    ''' <summary>
    ''' Decides which import action sits on the main button and which two go in the menu.
    ''' DataImport_Proc dispatches on captions, so in each case the three controls get three
    ''' different captions. A menu item's name need not match its caption: in the MAIL case,
    ''' tsmiCSVImport shows WEB and tsmiMailRecv shows CSV. Val turns a blank or non-numeric setting
    ''' into 0, which selects the CSV case.
    ''' </summary>
    Private Sub Form_Init_ImportButton()

        Select Case CInt(Val(gf_Config_Get(ConfigKeys.ImportButton)))    'インポート・取込ボタン設定
            Case CInt(emImportType.MAIL)
                btnWEBImport.Text = My.Resources.Column_Button_MailRecieve
                btnWEBImport.Image = My.Resources.icon_mail
                tsmiCSVImport.Text = My.Resources.Column_Button_WEBImport
                tsmiCSVImport.Image = My.Resources.icon_web
                tsmiMailRecv.Text = My.Resources.Column_Button_CSVImport
                tsmiMailRecv.Image = My.Resources.icon_csv


            Case CInt(emImportType.CSV)
                btnWEBImport.Text = My.Resources.Column_Button_CSVImport
                btnWEBImport.Image = My.Resources.icon_csv
                tsmiCSVImport.Text = My.Resources.Column_Button_WEBImport
                tsmiCSVImport.Image = My.Resources.icon_web
                tsmiMailRecv.Text = My.Resources.Column_Button_MailRecieve
                tsmiMailRecv.Image = My.Resources.icon_mail
            Case Else
                'WEB
                btnWEBImport.Text = My.Resources.Column_Button_WEBImport
                btnWEBImport.Image = My.Resources.icon_web
                tsmiCSVImport.Text = My.Resources.Column_Button_CSVImport
                tsmiCSVImport.Image = My.Resources.icon_csv
                tsmiMailRecv.Text = My.Resources.Column_Button_MailRecieve
                tsmiMailRecv.Image = My.Resources.icon_mail
        End Select


    End Sub

    ''' <summary>
    ''' A close from Application.Exit skips every prompt and only releases the lock. Otherwise the
    ''' user must confirm once. Closing is refused while a mail receive is running, and _bProgramEnd
    ''' is reset so the next attempt asks again. Column widths are saved only after both checks
    ''' pass, and font-cache deletion is offered last.
    ''' </summary>
    Private Sub frmGenkoList_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        If e.CloseReason = CloseReason.ApplicationExitCall Then
        Else
            If Not _bProgramEnd Then
                If ShowMessage("C", My.Resources.Msg_C_ProgramEnd, "") = DialogResult.Cancel Then
                    _bProgramEnd = False
                    e.Cancel = True
                    Exit Sub
                End If

                _bProgramEnd = True
                If NowMailRecieving() Then
                    ShowMessage("E", My.Resources.Msg_E_Program_EndFailMailRecieving, "")
                    _bProgramEnd = False
                    e.Cancel = True
                    Exit Sub
                End If

                DataGridView_SaveHeaderWidth(dgvList, 1)

                If gf_Config_Get(ConfigKeys.Font_CacheDelete) = CStr(1) Then
                    If ShowMessage("C", My.Resources.Msg_C_FontCache_Delete, "") = DialogResult.OK Then
                        gs_FontCache_Delete()   'フォントキャッシュ削除
                    End If
                End If
            End If
        End If

        ' Reached on every path that is not cancelled, including closes from Application.Exit.
        gf_Lock_Release(0)


    End Sub

    Private Sub btnGenkoListEasy_Click(sender As Object, e As EventArgs) Handles btnGenkoListEasy.Click
        ls_Move_GenkoList(emListType.eEasy)
    End Sub

    Private Sub btnGenkoListAssocia_Click(sender As Object, e As EventArgs) Handles btnGenkoListAssocia.Click
        ls_Move_GenkoList(emListType.eAssocia)
    End Sub

    ''' <summary>
    ''' Hides this window while the chosen list runs modally with this form as its owner, then shows
    ''' this window again and disposes the child. An unknown value returns before anything is
    ''' hidden.
    ''' </summary>
    Private Sub ls_Move_GenkoList(ByVal iType As emListType)
        Dim frm As AsysExtendControl.AefBase

        Select Case iType
            Case emListType.eEasy
                frm = New frmGenkoList_Easy()
            Case emListType.eAssocia
                frm = New frmGenkoList_Associa()
            Case Else
                Exit Sub
        End Select

        Me.Hide()
        frm.Owner = Me
        frm.ShowDialog()
        Me.Show()
        frm.Dispose()
        frm = Nothing

    End Sub

    ''' <summary>
    ''' Four controls share this handler and are told apart by control type and Name. A control
    ''' whose Name matches no case falls into an empty Case Else. _bAllSelect is cleared so per-cell
    ''' totals are skipped during the bulk change; the totals are computed once afterwards.
    ''' </summary>
    Private Sub btnAllSelectUnAllSelect_Click(sender As Object, e As EventArgs) _
        Handles btnAllSelect.Click, btnAllUnSelect.Click, 全解除ToolStripMenuItem.Click, 全選択ToolStripMenuItem.Click

        Me.Cursor = Cursors.WaitCursor

        _bAllSelect = False

        If TypeOf sender Is AsysExtendControl.AecButton Then

            Select Case CType(sender, AsysExtendControl.AecButton).Name
                Case "btnAllSelect"
                    'すべて選択
                    dgvList.AllSelect(True)
                Case "btnAllUnSelect"
                    '全解除
                    dgvList.AllSelect(False)
                Case Else
            End Select

        ElseIf TypeOf sender Is ToolStripMenuItem Then

            Select Case CType(sender, ToolStripMenuItem).Name
                Case "全選択ToolStripMenuItem"
                    'すべて選択
                    dgvList.AllSelect(True)
                Case "全解除ToolStripMenuItem"
                    '全解除
                    dgvList.AllSelect(False)
                Case Else

            End Select

        End If


        '名刺一覧・折込一覧内、選択されている行と折込部数の取得
        GenkoList_CalcCheckRowAndOrderNumSum(dgvList, lblSelectRowSum, lblOrderSum)
        ' Restored so that later single check changes recount at once.
        _bAllSelect = True



        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Does nothing when the combo is empty. A typed name that is not in _dicPreset leaves the
    ''' previous condition and sort in force, but the list is still refreshed and the combo state
    ''' saved. The sort lookup expects _dicSort to hold every name that _dicPreset holds.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click

        Dim sGenko As String = cbSearchPreset.Text

        If sGenko <> "" Then
            clsLog.info("クイック検索 START")
            If _dicPreset.ContainsKey(cbSearchPreset.Text) Then
                _sWhere = SearchData_SetWhere(_dicPreset(cbSearchPreset.Text), True)
                _sSort = SearchData_SetSort(_dicSort(cbSearchPreset.Text), C_GENKOLIST_SORT_DEFAULT)

            End If

            clsLog.info("検索条件：" + _sWhere)
            clsLog.info("ソート順：" + _sSort)

            ListRefresh()
            ' Saves the chosen preset so SetDisplayValueFromXML can restore it at the next start.
            SaveDisplayValueToXML()


        End If
    End Sub

    ''' <summary>
    ''' AutoVerificationMode 1 takes priority and opens the auto-verification dialog. Otherwise,
    ''' GenkoSearchMode 2 opens frmSearch and then reloads the presets so that ones saved in the
    ''' dialog appear in the combo; every other value opens frmSearch_Normal. bCancel becomes True
    ''' only when a dialog is accepted, and only then are the condition and sort rebuilt.
    ''' </summary>
    Private Sub btnSearchDetail_Click(sender As Object, e As EventArgs) Handles btnSearchDetail.Click

        Dim bOK As Boolean = False
        Dim sMakeSearchStr As String = ""
        Dim sMakeSortStr As String = ""


        Select Case gf_Config_Get(ConfigKeys.GenkoSearchMode) 'config.xmlデータを設定
            Case "1"
                bOK = True      '特定検索のみ
            Case "2"
                bOK = False     '一覧検索のみ
            Case Else
                bOK = True      '両方
        End Select

        Dim bCancel As Boolean = False

        '事前チェック
        Dim bSearchJyotaiWayOfWrite As Boolean = False
        If gf_Config_Get(ConfigKeys.AutoVerificationMode) = "1" Then
            bSearchJyotaiWayOfWrite = True
        End If

        If bSearchJyotaiWayOfWrite Then

            Using cfrmSearch = New frmSearch_AutoVerification

                cfrmSearch.ShowDialog()

                ' Only non-empty surname, given-name and organisation fields become equality
                ' conditions. The dictionary keys are the column names used in the WHERE text.
                If cfrmSearch._bOK Then

                    Dim dicSearch As New Dictionary(Of String, String)

                    If cfrmSearch._sNameSei <> "" Then
                        dicSearch.Add("sNameSei", cfrmSearch._sNameSei)
                    End If
                    If cfrmSearch._sNameMei <> "" Then
                        dicSearch.Add("sNameMei", cfrmSearch._sNameMei)
                    End If

                    If cfrmSearch._sOrgaID <> "" Then
                        dicSearch.Add("sOrgaID", cfrmSearch._sOrgaID)
                    End If

                    ' In this path sMakeSearchStr and sMakeSortStr stay empty. The pattern and
                    ' name filter is carried by _sWhereAutoVerification and _sSortAutoVerification
                    ' instead.
                    _sSortAutoVerification = cfrmSearch._sSort

                    MakeWhereAutoVerification(cfrmSearch._iWayOfWrite, cfrmSearch._bLofExist, dicSearch)
                    bCancel = True

                End If
            End Using
        Else
            If bOK Then

                Using cfrmSearch = New frmSearch_Normal("GenkoSearch")

                    cfrmSearch.ShowDialog()
                    If cfrmSearch._bOK Then
                        sMakeSearchStr = cfrmSearch._sMakeSearchStr
                        sMakeSortStr = cfrmSearch._sMakeSortStr
                        bCancel = True
                    End If

                End Using

            Else
                Using cfrmSearch = New frmSearch("GenkoSearch", "lSearchType=" & CStr(0))

                    cfrmSearch.ShowDialog()

                    If cfrmSearch._bOK Then
                        sMakeSearchStr = cfrmSearch._sMakeSearchStr
                        sMakeSortStr = cfrmSearch._sMakeSortStr
                        bCancel = True
                    End If

                End Using

                PresetLoadAndSetComboBox(cbSearchPreset, "Search.xml", "GenkoSearch", _dicPreset, _dicSort, Nothing, Nothing)
            End If

        End If


        '詳細検索ボタンを押して、検索設定画面にて「OK」ボタンを押された場合の処理
        If bCancel Then
            clsLog.info("詳細検索 START")

            '人名データ一覧取得
            _sWhere = SearchData_SetWhere(sMakeSearchStr, True)
            _sSort = SearchData_SetSort(sMakeSortStr, C_GENKOLIST_SORT_DEFAULT)


            ' A non-empty GenkoListWhere setting replaces whatever condition the dialog produced,
            ' but the dialog's sort is kept.
            If gf_Config_Get(ConfigKeys.GenkoListWhere).Length > 0 Then
                'config.xmlにて条件が与えられている場合は強制的にその条件を反映
                _sWhere = gf_Config_Get(ConfigKeys.GenkoListWhere)
            End If


            clsLog.info("検索条件：" + _sWhere)
            clsLog.info("ソート順：" + _sSort)

            '名刺一覧表示
            ListRefresh()

        End If

    End Sub

    ''' <summary>
    ''' Builds _sWhereAutoVerification from card patterns. When iWayOfWrite is 2 and bLofExist is
    ''' False, the condition is cleared, so no pattern filter applies. Otherwise tblPattern is
    ''' queried, restricted by write mode only when iWayOfWrite is 0 or 1 (other values query every
    ''' pattern). Each pattern's lID then goes into a front list (lPrintSide 0) or a back list.
    ''' dicWhere is read but not changed.
    ''' </summary>
    Private Sub MakeWhereAutoVerification(ByVal iWayOfWrite As Integer, ByVal bLofExist As Boolean, ByRef dicWhere As Dictionary(Of String, String))

        'iType:0_書き方検索・No文字あり,1_書き方検索・No文字なし,2_レイアウトは無視する,3_
        If iWayOfWrite = 2 And Not bLofExist Then
            _sWhereAutoVerification = ""
        Else

            Dim dt As New clsDataTable("tblPattern")
            Dim sWhere As String = ""
            Dim sWhereString As String = ""
            Dim sWhereStringOmotePattern As String = ""
            Dim sWhereStringUranPattern As String = ""
            Dim sIDStr As String = ""
            Dim sSide As String = ""
            Dim sFilePath As String = ""

            ' For write modes 0 and 1, the query relies on AND binding tighter than OR. It selects
            ' front patterns with that write mode plus every back pattern.
            Dim lstOmoteID As List(Of Integer) = New List(Of Integer)
            Dim lstUraID As List(Of Integer) = New List(Of Integer)

            'iType:0_書き方検索・No文字あり,1_書き方検索・No文字なし,2_レイアウトは無視する,3_
            If iWayOfWrite = 1 Then
                'No文字なしの場合
                sWhere = "lPrintSide= 0 and lWayOfWrite = 1 or lPrintSide = 1"

            ElseIf iWayOfWrite = 0 Then
                'No文字ありの場合
                sWhere = "lPrintSide= 0 and lWayOfWrite = 0 or lPrintSide = 1"

            End If

            'パターン名取得
            dt.DBSelect("*", sWhere, "", "lID")

            ' When no pattern rows come back, the result is "0=1" and the name fields are not
            ' added.
            If dt.TableValue.Rows.Count = 0 Then
                _sWhereAutoVerification = "0=1"
            Else

                'DBを取得
                lstOmoteID.Clear()
                lstUraID.Clear()

                ' With bLofExist set, only patterns whose file exists under the pattern folder are
                ' kept. If none exist, both ID lists stay empty and the condition below
                ' becomes "0=1".
                If bLofExist Then

                    For Each drPattern As DataRow In dt.TableValue.Rows

                        sFilePath = gf_FileFolder_Get("pattern\") & drPattern("sFileName")
                        If IO.File.Exists(sFilePath) Then
                            If gf_DataRow_GetData(drPattern, "lPrintSide") = CStr(0) Then
                                '表面
                                lstOmoteID.Add(drPattern("lID"))
                            Else
                                '裏面
                                lstUraID.Add(drPattern("lID"))
                            End If
                        End If
                    Next
                Else

                    ' Without bLofExist, every queried pattern is kept and split by print side.
                    For Each drPattern As DataRow In dt.TableValue.Rows
                        If gf_DataRow_GetData(drPattern, "lPrintSide") = CStr(0) Then
                            '表面
                            lstOmoteID.Add(drPattern("lID"))
                        Else
                            '裏面
                            lstUraID.Add(drPattern("lID"))
                        End If
                    Next
                End If

                'WHERE文を作成
                sIDStr = ""
                sWhereStringOmotePattern = ""

                ' Joins the IDs with commas. Front IDs 3 and 5 give "lPatternID in (3,5)", and the
                ' back list builds the same form on ura_lPatternID.
                If lstOmoteID.Count > 0 Then

                    For iSC As Integer = 0 To lstOmoteID.Count - 1
                        If sIDStr <> "" Then
                            sIDStr = sIDStr & ","
                        End If
                        sIDStr = sIDStr & CStr(lstOmoteID(iSC))
                    Next

                    sWhereStringOmotePattern = "lPatternID in (" & sIDStr & ")"
                End If

                sIDStr = ""
                sWhereStringUranPattern = ""
                If lstUraID.Count > 0 Then

                    For iSC As Integer = 0 To lstUraID.Count - 1
                        If sIDStr <> "" Then
                            sIDStr = sIDStr & ","
                        End If
                        sIDStr = sIDStr & CStr(lstUraID(iSC))
                    Next
                    sWhereStringUranPattern = "ura_lPatternID in (" & sIDStr & ")"
                End If


                'SQLを作成
                _sWhereAutoVerification = ""

                ' Front-printed records match on the front pattern alone. Records with lPrintSide
                ' 1 also need a front pattern match, plus a back pattern match when back IDs
                ' exist. For example, front 3,5 and back 7 give (lPrintSide=0 and lPatternID in
                ' (3,5) or lPrintSide=1 and lPatternID in (3,5) and ura_lPatternID in (7)). With
                ' no front ID, the result is "0=1" even if back IDs exist.
                If sWhereStringOmotePattern <> "" And sWhereStringUranPattern = "" Then
                    _sWhereAutoVerification &= "("
                    _sWhereAutoVerification &= "lPrintSide=0 and " & sWhereStringOmotePattern
                    _sWhereAutoVerification &= " or "     '表面のパターンＩＤに該当する場合、または、
                    _sWhereAutoVerification &= "lPrintSide=1 and " & sWhereStringOmotePattern '裏面に表面のパターンＩＤがある場合

                    _sWhereAutoVerification &= ")"

                ElseIf sWhereStringOmotePattern <> "" And sWhereStringUranPattern <> "" Then
                    _sWhereAutoVerification &= "("
                    _sWhereAutoVerification &= "lPrintSide=0 and " & sWhereStringOmotePattern
                    _sWhereAutoVerification &= " or "     '表面のパターンＩＤに該当する場合、または、
                    _sWhereAutoVerification &= "lPrintSide=1 and " & sWhereStringOmotePattern & " and " & sWhereStringUranPattern
                    _sWhereAutoVerification &= ")"
                ElseIf sWhereStringOmotePattern = "" Then
                    '2024.04.25　現在該当なし　に判定されるため発生しないはず
                    '該当なしの場合、どのレコードでもヒットさせないため(0=1)のwhere文を入れる
                    '(2021.07.13)
                    _sWhereAutoVerification = "0=1"
                End If

                'ダイアログより取得した検索文字列を追加する
                If dicWhere.Count > 0 Then
                    ' Each dialog field is appended with AND after the parenthesised pattern part,
                    ' with single quotes doubled: a value ab'c becomes sNameSei = 'ab''c'. When
                    ' appended to "0=1", the whole condition still matches nothing.
                    Dim sKey As String
                    For Each sKey In dicWhere.Keys

                        If _sWhereAutoVerification <> "" Then
                            _sWhereAutoVerification &= " and "
                        End If

                        _sWhereAutoVerification &= sKey & " = '" & Replace(dicWhere(sKey), "'", "''") & "'"
                    Next
                End If

            End If
        End If

    End Sub


    ''' <summary>
    ''' Writes the current control values to the GenkoListPreset section of GenkoList.xml, which
    ''' SetDisplayValueFromXML reads at startup.
    ''' </summary>
    Private Sub SaveDisplayValueToXML()
        Dim dicResult As Dictionary(Of String, String) = New Dictionary(Of String, String)
        dicResult = GetFormControlValue()

        'XMLに書き込み
        clsXML.WriteXML("GenkoList.xml", "CSVImport", "GenkoListPreset", dicResult)


    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click

        ' Opens the input form with the helper form and 0 as its second argument. The list is
        ' reloaded only when the form reports a save.
        Using cfrmGenkoInput = New frmGenkoInput(fDummy, 0)

            clsLog.info("編集画面表示（新規） START")


            cfrmGenkoInput.ShowDialog()

            If cfrmGenkoInput.Save Then
                '名刺一覧再読込み
                ListRefresh()
            End If

            clsLog.info("編集画面表示（新規） E N D")

        End Using

    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        ' The update procedure works on the checked rows of dgvList; the list is reloaded only
        ' when it returns True.
        If GenkoList_UpdateProc(fDummy, dgvList) Then
            ListRefresh()
        End If
    End Sub


    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click

        'プレビュー・印刷
        lstPrvPrint.Clear()
        ' Clears the preview list and starts at index -1. PreviewProc2 calls the same procedure
        ' again with a specific index.
        GenkoList_PreviewProc(fDummy, dgvList, Me, -1)


    End Sub

    Public Sub ListRefreshProc()
        '一覧再表示
        ListRefresh()
        lstPrvPrint.Clear()
    End Sub

    ''' <summary>
    ''' Closes the given form first. It then switches TopMost on and off to bring this window to the
    ''' front without leaving it topmost, and previews the item at iIndex.
    ''' </summary>
    Public Sub PreviewProc2(ByRef fPreview As Form, ByVal iIndex As Integer)
        fPreview.Close()
        Me.TopMost = True
        Me.TopMost = False
        GenkoList_PreviewProc(fDummy, dgvList, Me, iIndex)

    End Sub

    Private Sub btnOutput_Click(sender As Object, e As EventArgs) Handles btnOutput.Click
        ' Printing uses the current condition and sort as well as the grid; the list is reloaded
        ' when it returns True.
        If GenkoList_PrintProc(fDummy, dgvList, _sWhere, _sSort, True) Then
            ListRefresh()
        End If
    End Sub


    Private Sub btnMasterSetting_Click(sender As Object, e As EventArgs) Handles btnMaster.Click

        Using cfrmMasterList = New frmMasterList

            clsLog.info("マスター設定画面表示　START")

            cfrmMasterList.ShowDialog()

            clsLog.info("マスター設定画面表示　E N D")

        End Using

    End Sub

    ''' <summary>
    ''' Only the check-box column (index 0) matters here. Totals are skipped while a select-all is
    ''' running, but button enabling is recomputed for every changed cell.
    ''' </summary>
    Private Sub dgvList_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvList.CellValueChanged
        If e.ColumnIndex = 0 Then
            If _bAllSelect Then
                '選択行集計※全選択チェック実行時には、ここで行う
                GenkoList_CalcCheckRowAndOrderNumSum(dgvList, lblSelectRowSum, lblOrderSum)

            End If
            '印刷/削除/置換ボタンの活性化制御
            _cControlEnable.CheckControlEnableFromDataGridView(dgvList)
        End If
    End Sub
    ''' <summary>
    ''' Totals are also recounted on every click on the grid, not only when a check changes.
    ''' </summary>
    Private Sub dgvList_Click(sender As Object, e As EventArgs) Handles dgvList.Click
        GenkoList_CalcCheckRowAndOrderNumSum(dgvList, lblSelectRowSum, lblOrderSum)

    End Sub


#Region "置換・削除メソッド"
    '置換
    Private Sub tsmiReplace_Click(sender As Object, e As EventArgs) Handles tsmiReplace.Click

        Dim lstID As New List(Of String)

        ' The values from CheckedRowsGetColumn(-1) are passed unchanged to the replace routine;
        ' nothing happens when no row is checked.
        lstID = dgvList.CheckedRowsGetColumn(-1)

        Dim sTargetTableName As String
        Dim sTargetDBName As String
        Dim sReplaceString As String

        If lstID.Count > 0 Then

            Dim bOK As Boolean = False
            Dim bEx As Boolean = False

            Using cfrmGenkoReplace As New frmGenkoReplace

                clsLog.info("置換画面表示 START")


                cfrmGenkoReplace.ShowDialog()

                bEx = cfrmGenkoReplace._bOK

                If bEx Then
                    sTargetTableName = cfrmGenkoReplace._sTableName
                    sTargetDBName = cfrmGenkoReplace._sDBName
                    sReplaceString = cfrmGenkoReplace._sReplaceStr

                    clsLog.info("置換DB　　：" + sTargetDBName)
                    clsLog.info("置換文字列：" + sReplaceString)
                End If
            End Using

            If bEx Then

                ' An accepted dialog still does nothing unless both a table name and a DB name
                ' came back. In that case bOK stays False and no refresh follows.
                If sTargetTableName <> "" And sTargetDBName <> "" Then
                    Me.Cursor = Cursors.WaitCursor
                    bOK = gf_MSD_REPLACE(lstID, sTargetTableName, sTargetDBName, sReplaceString)
                    Me.Cursor = Cursors.Default
                    If bOK Then
                        clsLog.info("名刺データ置換　成功")
                        ShowMessage("I", My.Resources.Msg_I_Replace_Success, "")
                    Else
                        clsLog.info("名刺データ置換　失敗")
                        ShowMessage("E", My.Resources.Msg_E_Replace_Fail, "")
                    End If
                End If

                If bOK Then
                    '名刺一覧再読込み
                    ListRefresh()
                End If

            End If

            clsLog.info("置換画面表示 E N D")

        End If
    End Sub

    '削除
    Private Sub tsmiDelete_Click(sender As Object, e As EventArgs) Handles tsmiDelete.Click
        ''---------------------------------------------------
        '原稿一覧 から 削除
        '  名刺データ一覧(MSD) を 削除（論理削除）
        '  配送データ(ORD) を 削除（物理削除）

        Dim lstID As List(Of String) = dgvList.CheckedRowsGetColumn(-1)

        Dim sID As String
        Dim iCheck As Integer
        'チェックした分のロックを確認
        If lstID.Count > 0 Then

            ' Every checked row must pass the lock check (result -1) before the confirmation is
            ' shown. The first row that fails aborts the whole delete with an error, and nothing
            ' is deleted. GetIDValue extracts the ID part from the grid value.
            For iCount As Integer = 0 To lstID.Count - 1
                sID = GetIDValue(lstID(iCount))
                iCheck = gf_Lock_Check(sID)

                If iCheck = -1 Then
                Else
                    ShowMessage("E", My.Resources.Msg_E_Lock_DeleteFail, "")
                    Exit Sub
                End If

            Next

            Dim bOK As Boolean = False

            If ShowMessage("C", My.Resources.Msg_C_Delete, "") = DialogResult.OK Then

                Me.Cursor = Cursors.WaitCursor
                Dim sDefaultWrite As Boolean = False
                ' The PBS and Lordara_Mode settings are passed to the delete routine as flags; the
                ' second argument is always False here.
                If gf_Config_Get(ConfigKeys.PBS) = CStr(1) Then
                    sDefaultWrite = True
                End If

                Dim bAssociaMode As Boolean = False
                If gf_Config_Get(ConfigKeys.Lordara_Mode) = CStr(1) Then
                    bAssociaMode = True
                End If

                bOK = gf_MSD_DELETE(lstID, False, sDefaultWrite, bAssociaMode)
                Me.Cursor = Cursors.Default
                If bOK Then
                    clsLog.info("名刺データ削除　成功")
                    ShowMessage("I", My.Resources.Msg_I_Delete_Success, "")
                Else
                    clsLog.info("名刺データ削除　失敗")
                    ShowMessage("E", My.Resources.Msg_E_Delete_Fail, "")
                End If

            End If
            If bOK Then
                '名刺一覧再読込み
                ListRefresh()
            End If
        End If

    End Sub
#End Region

#Region "印刷履歴　"
    Private Sub tsmiPrintHistory_Click(sender As Object, e As EventArgs) Handles tsmiPrintHistory.Click

        Using cfrmPrintHistory = New frmPrintHistory

            clsLog.info("履歴画面表示　START")

            cfrmPrintHistory.ShowDialog()

            clsLog.info("履歴画面表示　E N D")

        End Using

    End Sub
#End Region

#Region "WEB・CSV・メールインポート"
    Private Sub btnWEBImport_Click(sender As Object, e As EventArgs) Handles btnWEBImport.Click
        ' Each import control passes its current caption, so the action follows
        ' Form_Init_ImportButton's captions rather than which control was clicked.
        DataImport_Proc(btnWEBImport.Text)
    End Sub

    Private Sub tsmiCSVImport_Click(sender As Object, e As EventArgs) Handles tsmiCSVImport.Click
        DataImport_Proc(tsmiCSVImport.Text)
    End Sub

    Private Sub tsmiMailRecv_Click(sender As Object, e As EventArgs) Handles tsmiMailRecv.Click
        DataImport_Proc(tsmiMailRecv.Text)
    End Sub


    ''' <summary>
    ''' Dispatches by comparing the caption with the three resource strings; a caption that matches
    ''' none does nothing. The WEB and CSV dialogs run modally with this form as owner and refresh
    ''' the list only when they report an import.
    ''' </summary>
    Private Sub DataImport_Proc(ByVal sImportType As String)
        ''---------------------------------------------------
        '原稿一覧 から 起動
        Select Case sImportType

            Case My.Resources.Column_Button_WEBImport

                Using cfrmWEBImport = New frmWEBImport

                    clsLog.info("WEB取込画面表示　START")

                    cfrmWEBImport.Owner = Me
                    cfrmWEBImport.ShowDialog()

                    If cfrmWEBImport.Import Then
                        ListRefresh()
                    End If

                    clsLog.info("WEB取込画面表示　E N D")
                End Using

            Case My.Resources.Column_Button_CSVImport
                Using cfrmCSVImport = New frmCSVImport

                    clsLog.info("CSV取込画面表示　START")

                    cfrmCSVImport.Owner = Me
                    cfrmCSVImport.ShowDialog()

                    If cfrmCSVImport.Import Then
                        ListRefresh()
                    End If

                    clsLog.info("CSV取込画面表示　E N D")
                End Using
            ' A manual receive first validates the settings and asks for confirmation. It then
            ' refuses to start while the background worker is receiving. The list reloads only
            ' when the receive succeeds and new mail was found.
            Case My.Resources.Column_Button_MailRecieve

                If MailRecieveCheck() Then
                    If Not NowMailRecieving() Then
                        clsLog.info("手動　メール受信　開始")
                        If MailRecieve() Then
                            If NewMailExist() Then
                                ListRefresh()
                            End If
                        End If
                        clsLog.info("手動　メール受信　終了")

                    Else
                        ShowMessage("E", My.Resources.Msg_E_NowMailRecieving, "")
                    End If
                End If
            Case Else


        End Select


    End Sub

#End Region


#Region "環境設定"
    ''' <summary>
    ''' Reloads the list only when the settings form returns 1 from GetRefreshList. The import
    ''' button captions are always re-applied, since the ImportButton setting may have changed.
    ''' </summary>
    Private Sub tsmiSetting_Click(sender As Object, e As EventArgs) Handles tsmiSetting.Click

        Dim bRefresh As Boolean = False
        Using cfrmSetting = New frmSetting

            clsLog.info("環境設定画面表示　START")
            cfrmSetting.Owner = Me
            cfrmSetting.ShowDialog()
            If cfrmSetting.GetRefreshList = 1 Then
                bRefresh = True
            End If
            clsLog.info("環境設定画面表示　E N D")

        End Using
        If bRefresh Then
            '一覧再表示
            clsLog.info("原稿一覧再表示 START")
            ListRefresh()
            clsLog.info("原稿一覧再表示 E N D")
        End If

        'インポート・取込ボタン設定
        Form_Init_ImportButton()

    End Sub

    Private Sub 一覧をクリップボードにコピーToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 一覧をクリップボードにコピーToolStripMenuItem.Click
        ' Selects every cell so GetClipboardContent covers the whole grid; nothing is copied when
        ' the grid has no rows.
        If dgvList.RowCount > 0 Then '選択された行がある場合
            dgvList.SelectAll()
            Clipboard.SetDataObject(dgvList.GetClipboardContent())
        End If

    End Sub

#End Region


#Region "メール受信"
    Public Sub MailSettingLoad()
        ' Recreates _cMail from the current settings. SSL, APOP and CRAM count as on only when
        ' their value is 1, and blank numeric settings become 0 through Val.
        _cMail = New clsMailRecieve(Val(gf_Config_Get(ConfigKeys.MailRecvType)),
                                                            gf_Config_Get(ConfigKeys.MailServer),
                                                            gf_Config_Get(ConfigKeys.MailAccount),
                                                            gf_Config_Get(ConfigKeys.MailPassword),
                                                            Val(gf_Config_Get(ConfigKeys.MailPortNo)),
                                                            IIf(Val(gf_Config_Get(ConfigKeys.MailSSL)) = 1, True, False),
                                                            IIf(Val(gf_Config_Get(ConfigKeys.MailAPOP)) = 1, True, False),
                                                            IIf(Val(gf_Config_Get(ConfigKeys.MailCRAM)) = 1, True, False),
                                                            gf_Config_Get(ConfigKeys.MailTitle),
                                                            gf_Config_Get(ConfigKeys.MailAuthProtocol))
    End Sub

    ''' <summary>
    ''' Bad mail settings show an error and switch off background receiving. Valid settings still
    ''' need the user's OK before a manual receive.
    ''' </summary>
    Public Function MailRecieveCheck() As Boolean

        MailRecieveCheck = False
        If Not _cMail.MailSettingCheck Then
            ShowMessage("E", My.Resources.Msg_E_Config_Fail, "")
            _cMail.BackGroundEnable = False
        Else
            If ShowMessage("C", My.Resources.Msg_C_Mail_Recieve, "") = DialogResult.OK Then
                MailRecieveCheck = True
            End If
        End If


    End Function

    ''' <summary>
    ''' A manual receive uses the arguments (False, True). The worker uses (True, False) for its
    ''' connection test and (False, False) for scheduled receives.
    ''' </summary>
    Public Function MailRecieve() As Boolean
        Me.Cursor = Cursors.WaitCursor
        MailRecieve = _cMail.MailRecieve(False, True)
        Me.Cursor = Cursors.Default
    End Function

    ''' <summary>
    ''' DataImport_Proc uses this after a manual receive to skip reloading when nothing new arrived.
    ''' </summary>
    Public Function NewMailExist() As Boolean
        NewMailExist = _cMail.NewMailExist
    End Function

    ''' <summary>
    ''' Used to block a manual receive and to refuse closing while a receive is running.
    ''' </summary>
    Public Function NowMailRecieving() As Boolean
        NowMailRecieving = _cMail.NowMailRecieving
    End Function

#End Region

#Region "バックグラウンド自動受信"

    ''' <summary>
    ''' When bStart is True, starts the worker with the minutes as a boxed Integer, unless the value
    ''' is 0 or the worker is already running; a start request while it is busy is ignored. When
    ''' bStart is False, it only requests cancellation. Any call that reaches the end returns True.
    ''' </summary>
    Public Function BackGroundRecieveStartInterval(ByVal iInterval As Integer, ByVal bStart As Boolean) As Boolean
        BackGroundRecieveStartInterval = False
        If bStart Then

            If iInterval <> 0 Then
                If Not BackGroundRecieve.IsBusy Then

                    clsLog.info("バックグラウンド自動受信開始　インターバル：" & iInterval)

                    BackGroundRecieve.WorkerSupportsCancellation = True
                    BackGroundRecieve.WorkerReportsProgress = True

                    BackGroundRecieve.RunWorkerAsync(iInterval)
                End If
            End If
        Else

            If BackGroundRecieve.IsBusy Then
                clsLog.info("バックグラウンド自動受信　キャンセル通知を送る")
                BackGroundRecieve.CancelAsync()
            End If
        End If

        BackGroundRecieveStartInterval = True

    End Function
    ''' <summary>
    ''' Same as the interval version, but passes the '|'-separated time string, which makes DoWork
    ''' take the clock-time branch.
    ''' </summary>
    Public Function BackGroundRecieveStartTime(ByVal sTime As String, ByVal bStart As Boolean) As Boolean
        BackGroundRecieveStartTime = False
        If bStart Then

            If sTime <> "" Then
                If Not BackGroundRecieve.IsBusy Then

                    clsLog.info("バックグラウンド自動受信開始　受信時間：" & sTime)
                    BackGroundRecieve.WorkerSupportsCancellation = True
                    BackGroundRecieve.WorkerReportsProgress = True

                    BackGroundRecieve.RunWorkerAsync(sTime)
                End If
            End If
        Else
            'バックグラウンド受信の停止
            If BackGroundRecieve.IsBusy Then
                clsLog.info("バックグラウンド自動受信　キャンセル通知を送る")
                BackGroundRecieve.CancelAsync()
            End If


        End If

        BackGroundRecieveStartTime = True

    End Function


    Private Sub BackGroundRecieve_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackGroundRecieve.DoWork

        Dim iMinutes As Integer
        Dim lstTime() As String = Nothing
        Dim sTime As String
        Dim bInterval As Boolean = False

        ' The argument's type selects the mode: Integer means interval minutes and String means
        ' clock times. When mail background receiving is enabled, the settings are checked and a
        ' test receive is made first. Either failure disables mail background receiving and ends
        ' the worker before the loop, without setting e.Cancel.
        If TypeOf e.Argument Is Integer Then
            iMinutes = CInt(e.Argument)
            bInterval = True
            clsLog.info("バックグラウンド受信　iMinutes:" & iMinutes)

        ElseIf TypeOf e.Argument Is String Then
            sTime = CStr(e.Argument)
            lstTime = sTime.Split("|")
            clsLog.info("バックグラウンド受信　sTime:" & sTime)

        End If


        '受信チェック
        If _cMail.BackGroundEnable Then
            If Not _cMail.MailSettingCheck() Then
                clsLog.info("バックグラウンド受信　設定値が不正")
                _cMail.BackGroundEnable = False

                Exit Sub
            End If
            If Not _cMail.MailRecieve(True, False) Then
                clsLog.info("バックグラウンド受信　メールサーバー接続失敗のため自動受信キャンセル")
                _cMail.BackGroundEnable = False
                Exit Sub
            End If
        End If

        Dim bWorking As Boolean = True
        Dim bTiming As Boolean
        ' Cancellation is checked only at the top of each pass, so in interval mode a cancel can
        ' wait up to one full sleep.
        While bWorking
            If BackGroundRecieve.CancellationPending Then
                clsLog.info("バックグラウンド受信　キャンセル通知受け取り")
                bWorking = False
                e.Cancel = True
                Exit While
            End If

            bTiming = False
            If bInterval Then

                ' Minutes times 60000 ms, so 15 minutes sleeps 900000 ms before each run. The
                ' first run therefore comes one interval after start.
                Threading.Thread.Sleep(iMinutes * 60000)
                bTiming = True

            Else
                ' Compares each pending time with the current clock as "HH:mm", so entries must be
                ' zero-padded 24-hour text such as 09:05. A matched entry is blanked, so each time
                ' fires once per worker run. This branch re-checks without pausing, and once every
                ' entry is used the loop keeps running until cancelled.
                For iCount As Integer = 0 To lstTime.Count - 1
                    If lstTime(iCount) <> "" Then
                        If lstTime(iCount) = Format(Now, "HH:mm") Then
                            bTiming = True
                            lstTime(iCount) = ""
                            Exit For
                        End If
                    End If

                Next

            End If

            ' Both sources are checked on each tick, but after Form_Load at most one of them is
            ' enabled. The result of the scheduled mail receive is not checked.
            If bTiming Then

                'バックグラウンド受信
                If _cMail.BackGroundEnable Then
                    clsLog.info("メール自動受信　受信開始")
                    _cMail.MailRecieve(False, False)
                End If

                'CSV自動インポート
                If _cCSVImport.BackGroundEnable Then
                    clsLog.info("CSV自動インポート　開始")
                    _cCSVImport.AutoImport()

                End If

            End If

        End While

    End Sub

    ''' <summary>
    ''' Completion is not acted on, whether the worker was cancelled or ended.
    ''' </summary>
    Private Sub BackGroundRecieve_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackGroundRecieve.RunWorkerCompleted

        If e.Cancelled Then
            Exit Sub
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Opens the pattern editor for the first checked row. The menu item's name picks the side: the
    ''' front item reads lPatternID with print side 0, and the other reads ura_lPatternID with side
    ''' 1. An empty or 0 pattern ID shows an error instead.
    ''' </summary>
    Private Sub 表面編集_裏面編集ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 裏面編集ToolStripMenuItem.Click, 表面編集ToolStripMenuItem.Click
        Dim dt As New clsDataTable("tblPattern", Nothing)

        If dgvList.RowCount = 0 Then
            Exit Sub
        End If

        Dim sID As String
        Dim sFilePath As String
        Dim sOmoteID As String = ""
        Dim sUraID As String = ""
        Dim sWhere As String = ""
        Dim sPatternID As String = ""
        Dim sTargetColm As String = ""
        Dim iSide As Integer = 0
        Dim lstID As List(Of String)

        lstID = dgvList.CheckedFirstRowGetColumn(-1)
        If lstID.Count > 0 Then

            sID = GetIDValue(lstID(0))      'ID部のみを取得

            Dim dtMSD As clsDataTable = New clsDataTable("MSD", Nothing)
            dtMSD.DBSelect("lMoskmID=" & sID, "", Nothing, 0, False)

            '編集するパターン（表面or裏面）によってSELECT文を生成する
            sTargetColm = "lPatternID"
            If CType(sender, ToolStripMenuItem).Name <> "表面編集ToolStripMenuItem" Then
                sTargetColm = "ura_lPatternID"
                iSide = 1
            End If
            '該当行のPatternIDを取得する
            sPatternID = dtMSD.GetValue(sTargetColm, 0)

            If sPatternID <> "" And sPatternID <> CStr(0) Then

                ' The print side is part of the lookup, so a front ID never opens a back pattern.
                ' lBunrui1ID and lBunrui2ID pass through Val, so a blank becomes 0.
                sWhere = "lID=" & sPatternID & " and lPrintSide=" & CStr(iSide)
                dt.DBSelect(sWhere, "", Nothing, 0, False)

                'パターン編集
                sOmoteID = dt.GetValue("lBunrui1ID", 0)
                sUraID = dt.GetValue("lBunrui2ID", 0)

                'パターン編集を表示する
                sFilePath = dt.GetValue("sFileName", 0)
                gf_Pattern_Edit(sFilePath, Val(sOmoteID), Val(sUraID), iSide)

            Else
                'パターンIDが割り当てられていない場合
                'IDがない＝設計レイアウトの上書きを行えない
                ShowMessage("E", My.Resources.Msg_E_Pattern_OpenFail, "")
            End If
        End If
    End Sub

    Private Sub btnHaisoSort_Click(sender As Object, e As EventArgs) Handles btnHaisoSort.Click
        ' Keeps the current filter if a search has been made. If the list is still in its initial
        ' "0=1" state, the configured initial condition is used instead. Only the sort is
        ' replaced, with the configured order.
        If _sWhere = "0=1" Then
            _sWhere = clsXML._dcXMLValue(ConfigKeys.Paspo_SortInitWhere)
        End If
        _sSort = clsXML._dcXMLValue(ConfigKeys.Paspo_SortHaiso)
        ListRefresh()
    End Sub

    Private Sub btnSideSort_Click(sender As Object, e As EventArgs) Handles btnSideSort.Click
        ' Same as btnHaisoSort_Click, but uses the side sort setting.
        If _sWhere = "0=1" Then
            _sWhere = clsXML._dcXMLValue(ConfigKeys.Paspo_SortInitWhere)
        End If
        _sSort = clsXML._dcXMLValue(ConfigKeys.Paspo_SortSide)
        ListRefresh()
    End Sub
End Class
