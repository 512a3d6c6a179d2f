' Form for entering or editing one tblBunrui2 record. The constructor stores the record ID and the
' mode, and Load runs Form_Init. Form_Init fills the combo box from tblBunrui1 and, in update
' mode, loads the row selected by the ID into the controls. Save checks the controls, then the
' data, converts the values and either updates or inserts. It then reports the result and closes
' the form.
Imports AsysExtendControl
Public Class frmMasterInputBunrui2

    Private _sID As String
    Private _bUpdate As Boolean

    Sub New(ByVal sID As String, Optional ByVal bUpdate As Boolean = False)

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _sID = sID
        _bUpdate = bUpdate

    End Sub

    'ロード処理
    Private Sub frmMasterInput_Load(sender As Object, e As EventArgs) Handles Me.Load
        clsLog.info("分類２入力画面　Load　ID:" & _sID & "　画面モード:" & IIf(_bUpdate, "更新", "新規"))

        Form_Init()
    End Sub

    '画面初期処理
    Private Sub Form_Init()

        SetFormControlInitValue()

        'コンボボックス設定
        ComboBox_Set(cbBun2Bunrui1, "tblBunrui1")

        ' Defaults the ID to "0" for a new record; in update mode the loaded row's values are set
        ' afterwards.
        txtBunrui2ID.Text = "0"

        If _bUpdate = True Then
            '更新モードだった場合
            Dim tbl As clsDataTable
            Dim columns As List(Of String)
            Dim sWhere As String

            tbl = New clsDataTable("tblBunrui2")
            sWhere = GetIDToWhere(_sID)
            tbl.DBSelect(sWhere)

            '画面に値をセット
            columns = GetTableKey("tblBunrui2")
            ' Only the first row of the selection is shown on the form.
            SetFormControl(tbl.GetRow(0), columns)

        End If

    End Sub

    '保存ボタン押下処理
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim tbl As clsDataTable
        Dim sMessage As String = ""
        Dim dic As Dictionary(Of String, String)
        Dim bResult As Boolean
        Dim sCheckWhere As String

        tbl = New clsDataTable("tblBunrui2")

        '入力チェック
        If ExistInputErrorAllControl(sMessage) = True Then
            ShowMessage("E", My.Resources.Msg_E_Message, sMessage)
            Return
        End If

        dic = GetFormControlValue()
        ' Reading dic("lBunrui1ID") throws KeyNotFoundException if the form values lack that key.
        sCheckWhere = "lBunrui1ID=" & dic("lBunrui1ID")

        sMessage = gf_Data_Check(tbl, dic, ViewListType.Bunrui2)
        If sMessage <> "" Then
            ShowMessage("E", My.Resources.Msg_E_Message, sMessage)
            Return
        End If

        'テーブルへ保管
        tbl.TableDataConv(dic, IIf(_bUpdate = True, False, True), sCheckWhere)

        If _bUpdate = True Then
            '更新モードだった場合
            clsLog.info("分類２更新")
            bResult = tbl.DBUpdate(True)
        Else
            '新規追加だった場合
            clsLog.info("分類２追加")
            bResult = tbl.DBInsert(True)
        End If

        If bResult = True Then
            clsLog.info("分類２登録　成功")
            ShowMessage("I", My.Resources.Msg_I_Save_Success)
        Else
            clsLog.info("分類２登録　失敗")
            ShowMessage("E", My.Resources.Msg_E_Save_Fail)
        End If

        ' The form closes whether or not the save succeeded.
        Me.Close()
    End Sub

    '戻るボタン押下処理
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
