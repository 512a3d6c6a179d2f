' Prepares an input form that works in two modes, chosen by the record ID passed to the
' constructor. A nonzero ID loads that record and its Gaiji rows into two per-side dictionaries,
' index 0 for the front and 1 for the back; a zero ID leaves both dictionaries empty. The Load
' handler sets control visibility and layout from configuration, then calls Form_Init, which fills
' the combo boxes, applies default values and then the stored values for one side. Changing the
' pattern combo later recolors the input fields for the side picked by the radio buttons.
Partial Public Class frmGenkoInput : Inherits AsysExtendControl.AefBase

#Region "メンバ"
    'DataTable
    Private _cBunrui1 As New clsDataTable("tblBunrui1")
    ''' <summary>
    ''' Loaded only in update mode, sorted by lPrintSide and then lNo.
    ''' </summary>
    Private _cGenkoGaiji As New clsDataTable("tblGenkoGaiji")
    ''' <summary>
    ''' Read in full by the constructor, with no filter.
    ''' </summary>
    Private _cZip As New clsDataTable("tblZipCode")

    'その他
    Public ReadOnly Property Save() As Boolean
        Get
            ' The constructor resets _bSave to False.
            Return _bSave
        End Get
    End Property
    Public ReadOnly Property Print() As Boolean
        Get
            ' The constructor resets _bPrint to False.
            Return _bPrint
        End Get
    End Property

    '入力値の格納場所
    '更新モード時に表、裏の初期値を格納
    Dim _dicInputValue(1) As Dictionary(Of String, String)

#End Region
    ''' <summary>
    ''' Runs before Load, so both dictionaries and the lookup tables are filled before Form_Init
    ''' reads them.
    ''' </summary>
    Public Sub New(ByRef ParentForm As frmDummy, Optional ByVal lMoskmID As Long = 0) ' New() 内にコードを追加しないでください。

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        Dim _cMoskm As New clsDataTable("MSD")

        ' InitializeComponent() の呼び出しの後で初期化を追加します。
        _bFormLoadFinish = False
        _bSave = False
        _bPrint = False
        _lMoskmID = lMoskmID
        _bUpdate = True
        ' The ID alone decides the mode: 0 means a new record, any other value means update.
        If _lMoskmID = 0 Then _bUpdate = False

        '更新モード時は堅固、堅固外字情報を取得
        '更新モード時は初期値を_dicInputValueに格納
        '新規時でも後からオペレータにより入力されたものを後から更新メソッドで必要なので，空を入れておく
        _dicInputValue(0) = New Dictionary(Of String, String)
        ' Both sides get an empty dictionary even for a new record, so later code can index either
        ' side without a Nothing check.
        _dicInputValue(1) = New Dictionary(Of String, String)
        Dim lGenkoID As Long
        If _bUpdate And _lMoskmID <> 0 Then
            _cMoskm.DBSelect("lMoskmID=" & _lMoskmID)
            Dim _dicData As New Dictionary(Of String, String)
            Dim _listKey As New List(Of String)
            ' Only the first row of the select result is used.
            Dim rows As DataRow = _cMoskm.GetRow(0)

            '全項目を辞書に格納
            For Each col As DataColumn In rows.Table.Columns
                _dicData.Add(col.ColumnName, gf_DataRow_GetData(rows, col.ColumnName))
                _listKey.Add(col.ColumnName)
            Next

            ' Each column without the ura_ prefix is spread to both sides. For example, with sName
            ' and ura_sName, the front gets sName's value and the back gets ura_sName's. A column
            ' such as sTel, with no ura_ partner, goes to both sides, and ura_ columns never
            ' become keys of their own.
            For i As Integer = 0 To _listKey.Count - 1
                If _listKey(i).Substring(0, 4) <> "ura_" Then
                    If _dicData.ContainsKey("ura_" & _listKey(i)) Then
                        _dicInputValue(0).Add(_listKey(i), _dicData.Item(_listKey(i)))
                        '裏と合体項目（画面上・裏項目の値があれば取得）
                        _dicInputValue(1).Add(_listKey(i), _dicData.Item("ura_" & _listKey(i)))
                    Else
                        _dicInputValue(0).Add(_listKey(i), _dicData.Item(_listKey(i)))
                        _dicInputValue(1).Add(_listKey(i), _dicData.Item(_listKey(i)))
                    End If

                End If
            Next

            Dim strMain As String = ""
            Dim strSub As String = ""

            ' When the column is empty, lGenkoID keeps its default of 0 and the select below uses
            ' that value.
            If gf_DataRow_GetData(rows, "lGenkoID") <> "" Then lGenkoID = gf_DataRow_GetData(rows, "lGenkoID")

            ' The sort order means each side's rows reach SetGaijiString in lNo order, since that
            ' call accumulates into the string passed ByRef.
            _cGenkoGaiji.DBSelect("lGenkoID=" & lGenkoID, "lPrintSide,lNo")
            For Each rowGaiji As DataRow In _cGenkoGaiji.GetAllRows()
                ' Rows with lPrintSide "0" build the front string; any other value builds the back
                ' string.
                If rowGaiji.Item("lPrintSide") = "0" Then
                    SetGaijiString(strMain, rowGaiji.Item("sCol"), rowGaiji.Item("lCharIndex"), rowGaiji.Item("sGaiji"))
                Else
                    SetGaijiString(strSub, rowGaiji.Item("sCol"), rowGaiji.Item("lCharIndex"), rowGaiji.Item("sGaiji"))
                End If
            Next

            ' The key is added only for a side that produced text, so a missing key means that
            ' side had no Gaiji rows.
            If strMain <> "" Then _dicInputValue(0).Add("sGenkoGaiji", strMain)
            If strSub <> "" Then _dicInputValue(1).Add("sGenkoGaiji", strSub)

            ' When the record's lPrintSide is "0", the back side's lNameOut is forced to "1".
            ' Assigning through Item adds the key if it is absent.
            If _dicData.ContainsKey("lPrintSide") Then
                If _dicData.Item("lPrintSide") = "0" Then
                    _dicInputValue(1).Item("lNameOut") = "1"
                End If
            End If
        End If

        _cBunrui1.DBSelect()
        _cZip.DBSelect()

        'コントロールの制御クラス
        _cControlEnable = New clsControlEnable
        _cControlEnable.Add(tsmiSaveOtherData) '他のフォームと違うため戻す

        ' Keeps the parent form passed ByRef.
        fDummy = ParentForm

    End Sub

    Private Sub frmGenkoInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Logs whether the form opened in update or new mode.
        clsLog.info("編集画面 Load " & "モード：" & IIf(_bUpdate, "更新", "新規"))
        Me.Cursor = Cursors.WaitCursor

        '初期表示データセット
        If gf_Config_Get(ConfigKeys.Norrarix_DeliveryType) <> "" Then
            lblDeliveryType.Visible = True
            cbDeliveryType.Visible = True
            cbDeliveryType.DBColumn = "lDeliveryType"
            Dim dicDeliveryType As New Dictionary(Of String, String)
            dicDeliveryType = gf_Get_DeliveryType()
            cbDeliveryType.SetValue_Dictionary(dicDeliveryType)

        End If

        ' With this setting at "1", the ID and name fields are hidden and replaced by five bound
        ' fields that take their place. If txtSeikyuID.Top is 100, code sits at 100, Name1 and
        ' Name2 at 127, and Name3 and Contact at 154.
        If gf_Config_Get(ConfigKeys.Norrarix_Seikyu) = "1" Then
            lblSeikyuID.Visible = False
            txtSeikyuID.Visible = False
            lblSeikyuName.Visible = False
            txtSeikyuName.Visible = False

            lblSeikyuCode.Visible = True
            lblSeikyuName1.Visible = True
            lblSeikyuName2.Visible = True
            lblSeikyuName3.Visible = True
            lblSeikyuContact.Visible = True
            txtSeikyuCode.Visible = True
            txtSeikyuName1.Visible = True
            txtSeikyuName2.Visible = True
            txtSeikyuName3.Visible = True
            txtSeikyuContact.Visible = True
            txtSeikyuCode.DBColumn = "sSeikyuCodeK"
            txtSeikyuName1.DBColumn = "sSeikyuName1"
            txtSeikyuName2.DBColumn = "sSeikyuName2"
            txtSeikyuName3.DBColumn = "sSeikyuName3"
            txtSeikyuContact.DBColumn = "sSeikyuContact"

            lblSeikyuCode.Top = lblSeikyuID.Top
            txtSeikyuCode.Top = txtSeikyuID.Top

            lblSeikyuName1.Top = lblSeikyuCode.Top + 27
            txtSeikyuName1.Top = txtSeikyuCode.Top + 27

            lblSeikyuName2.Top = lblSeikyuName1.Top
            txtSeikyuName2.Top = txtSeikyuName1.Top

            lblSeikyuName3.Top = lblSeikyuName1.Top + 27
            txtSeikyuName3.Top = txtSeikyuName1.Top + 27

            lblSeikyuContact.Top = lblSeikyuName3.Top
            txtSeikyuContact.Top = txtSeikyuName3.Top
        End If

        ' Called with the default side 0, so the front values fill the controls on first display.
        Form_Init()
        Form_HeightSizeChange(Me)

        ''PODボタン非表示
        btnPBS.Visible = False
        ' The button shows only when this setting is "1" and an existing record is open.
        If gf_Config_Get(ConfigKeys.PBS) = "1" Then
            If _bUpdate And _lMoskmID <> 0 Then btnPBS.Visible = True
        End If

        '先頭にカーソル移動(下から)
        tcGenkoInput.SelectedIndex = 1
        ' Selects every tab page once before returning to the first, so each page has been shown
        ' before the user starts typing.
        tcGenkoInput.SelectedIndex = 2
        tcGenkoInput.SelectedIndex = 3
        tcGenkoInput.SelectedIndex = 4
        tcGenkoInput.SelectedIndex = 5
        tcGenkoInput.SelectedIndex = 0

        ' Set only after every load-time change, including the tab switching above.
        _bFormLoadFinish = True
        Me.Cursor = Cursors.Default

    End Sub

#Region "初期処理"
    ''' <summary>
    ''' iPrintSide picks which dictionary and side settings are applied: 0 for front, 1 for back.
    ''' </summary>
    Private Sub Form_Init(Optional ByVal iPrintSide As Integer = 0)
        Dim dicBox As New Dictionary(Of String, String)

        'コンボボックス作成
        ComboBox_Set(cbBunrui1, "tblBunrui1")
        ComboBox_Set(cbSeisakuTanto, "tblSeisakuTanto")

        '印刷物区分制御
        If gf_Config_Get(ConfigKeys.NonDTF) = "1" Then
            btnEdit.Visible = False
        End If

        ' The one-time setup runs only while _bLoadFirst is set, and the flag is cleared right
        ' after.
        If _bLoadFirst Then
            SetFormControlInitValue()

            '印鑑画面　コントロール部分初期設定処理
            Form_Init_Inyo(iPrintSide)
            _bLoadFirst = False
        End If

        't_実行画面経由の場合は使用不可の切り分け処理をしない
        If Not _bUpdate Then
            If Not _cControlEnable Is Nothing Then
                _cControlEnable.CheckControlEnable()
            End If
        End If

        ' One dictionary is reused for each combo, so it must be cleared before each refill.
        dicBox.Clear()
        dicBox.Add("1", My.Resources.Column_RubiType_Normal)
        dicBox.Add("2", My.Resources.Column_RubiType_Mono)
        dicBox.Add("3", My.Resources.Column_RubiType_Center)
        dicBox.Add("4", My.Resources.Column_RubiType_EachCenter)
        dicBox.Add("5", My.Resources.Column_RubiType_EachTop)
        cbRubiType.SetValue_Dictionary(dicBox)

        dicBox.Clear()
        Dim strHaisoType0 As String = My.Resources.Column_HaisoType_Type0
        Dim strHaisoType1 As String = My.Resources.Column_HaisoType_Type1
        Dim strHaisoType2 As String = My.Resources.Column_HaisoType_Type2

        ' A non-empty configuration value replaces the resource label for that delivery type.
        If gf_Config_Get(ConfigKeys.GenkoList_HaisoType_Type0).Length > 0 Then strHaisoType0 = gf_Config_Get(ConfigKeys.GenkoList_HaisoType_Type0)
        If gf_Config_Get(ConfigKeys.GenkoList_HaisoType_Type1).Length > 0 Then strHaisoType1 = gf_Config_Get(ConfigKeys.GenkoList_HaisoType_Type1)
        If gf_Config_Get(ConfigKeys.GenkoList_HaisoType_Type2).Length > 0 Then strHaisoType2 = gf_Config_Get(ConfigKeys.GenkoList_HaisoType_Type2)

        ' Lists only the types named in a "|"-separated setting, in the given order; for example,
        ' "2|0" yields 2 then 0. Unknown tokens are skipped, and a repeated token makes
        ' Dictionary.Add throw.
        If gf_Config_Get(ConfigKeys.EnableHaisoType) <> "" Then
            Dim config As String = gf_Config_Get(ConfigKeys.EnableHaisoType)
            Dim ss() As String = config.Split("|")

            For i As Integer = 0 To ss.Count - 1
                Select Case ss(i)
                    Case "0"
                        dicBox.Add("0", strHaisoType0)
                    Case "1"
                        dicBox.Add("1", strHaisoType1)
                    Case "2"
                        dicBox.Add("2", strHaisoType2)
                End Select
            Next
            cbHaisoType.SetValue_Dictionary(dicBox)
        Else
            dicBox.Add("0", strHaisoType0)
            dicBox.Add("1", strHaisoType1)
            dicBox.Add("2", strHaisoType2)
            cbHaisoType.SetValue_Dictionary(dicBox)
        End If

        cbGaiji_Set(cbGaiji1)
        cbGaiji_Set(cbGaiji2)
        cbGaiji_Set(cbGaiji3)
        cbGaiji_Set(cbGaiji4)
        cbGaiji_Set(cbGaiji5)
        cbGaiji_Set(cbGaiji6)
        cbGaiji_Set(cbGaiji7)
        cbGaiji_Set(cbGaiji8)
        cbGaiji_Set(cbGaiji9)
        cbGaiji_Set(cbGaiji10)

        '選択画像初期処理
        Form_Init_SentakuImage(iPrintSide)

        'チェック項目初期選択
        '表裏合体同時印刷チェック
        chkNameOut.Checked = True

        'ふりがな幅
        txtRubiWidth.Text = "70"

        '表示項目線引き追加対応
        txtOrderDate.Text = Now.Date

        txtHasoDate.Text = Now.Date

        ' Runs after the defaults above, so stored values override them; for a new record the
        ' dictionary is empty and the defaults stay.
        SetFormControl(_dicInputValue(iPrintSide))
        ' Always reads the front dictionary, whatever iPrintSide is; a stored lPrintSide of 1
        ' selects rbRyomen.
        If Not _dicInputValue(0) Is Nothing Then
            If _dicInputValue(0).ContainsKey("lPrintSide") Then
                If _dicInputValue(0).Item("lPrintSide") = 1 Then
                    rbRyomen.Checked = True
                End If
            End If
        End If


        'ふりがな操作処理
        Form_Init_Rubi()

        '外字制御(外字常用辞書・内俺辞書を一本化したため、外字の部分以外をIME制御するように変更)
        '外字制御項目色をパターン毎に分ける処理
        Form_Init_Gaiji(iPrintSide)

        '入力制御項目色をパターン毎に分ける処理
        Form_Init_InputColumnChangeColor(gf_GetLof_fromPatternCombo(cbPattern, iPrintSide), iPrintSide)

    End Sub
#End Region

    Private Sub cbPattern_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPattern.SelectedIndexChanged
        ' The side comes from rbOmote: 0 when it is checked, otherwise 1.
        Dim iPrintSide As Integer = IIf(rbOmote.Checked, 0, 1) '表0 裏1
        '入力制御項目色をパターン毎に分ける処理
        Form_Init_InputColumnChangeColor(gf_GetLof_fromPatternCombo(cbPattern, iPrintSide), iPrintSide)
    End Sub

End Class
