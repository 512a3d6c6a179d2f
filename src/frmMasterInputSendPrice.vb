' Form for entering a new shipping-fee record in table tblSendPrice, or editing an existing one,
' keyed by an organization ID. The constructor stores the ID and the mode. Load logs them and, in
' update mode, reads the matching row and fills the controls. Save checks the input in stages,
' stopping at the first failure, then copies control values into the table, inserts or updates the
' record, reports the outcome and closes the form.
Option Strict Off
Option Explicit On

#Region "Imports"
#End Region

Public Class frmMasterInputSendPrice
	Inherits AsysExtendControl.AefBase

#Region "宣言"
    Private _sOrgaID As String
    ''' <summary>
    ''' True means update mode: Form_Init loads the existing row, save calls DBUpdate and skips the
    ''' duplicate-ID check. False means new entry.
    ''' </summary>
    Private _bUpdate As Boolean
#End Region

#Region "Load"
    ''' <summary>
    ''' constructor
    ''' </summary>
    ''' <param name="sID">ID</param>
    ''' <param name="bUpdate">登録、更新モード</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal sID As String, Optional ByVal bUpdate As Boolean = False)
        InitializeComponent()
        _sOrgaID = sID
        _bUpdate = bUpdate
    End Sub

    ''' <summary>
    ''' フォームLoad
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmMasterInput_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call clsLog.info("送料入力画面　Load　ID:" & _sOrgaID & "　画面モード:" & IIf(_bUpdate, "更新", "新規"))

        Form_Init()

    End Sub

    ''' <summary>
    ''' 初期化
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Form_Init()
        Dim tbl As New clsDataTable("tblSendPrice", Nothing)

        '--------------------
        'コントロールの初期化
        '--------------------
        '全てのコントロールの初期値をプロパティに設定する
        Call SetFormControlInitValue()

        'IDを元にマスタデータを取得し、画面に値をセットする
        If _bUpdate Then
            ' The update-mode read uses the stored constructor ID, not the text typed on screen.
            Dim swhere As String = mdCommon.GetIDToWhere(_sOrgaID)
            'データ読込
            Call tbl.DBSelect(swhere)

            ' Only the first row returned for the ID condition is used to fill the controls.
            Dim _row As DataRow = tbl.GetRow(0)
            Dim lstKey As List(Of String) = GetTableKey("tblSendPrice")
            '全てのコントロールに値をセット
            Call SetFormControl(_row, lstKey)
        End If
    End Sub
#End Region

#Region "登録更新"
    ''' <summary>
    ''' フッタ登録、更新ボタン押下
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        '未入力チェック
        Dim sMsg As String = ""
        If ExistInputErrorAllControl(sMsg) Then
            Call mdMessage.ShowMessage("E", My.Resources.Msg_E_Message, sMsg)
            Exit Sub
        End If

        'フォームの入力値を取得
        Dim _tbl As New clsDataTable("tblSendPrice", Nothing)
        Dim _dicControl As Dictionary(Of String, String) = GetFormControlValue()

        'データ整合性チェック
        sMsg = mdCommon.gf_Data_Check(_tbl, _dicControl, ViewListType.SendPrice)
        If sMsg <> "" Then
            Call mdMessage.ShowMessage("E", My.Resources.Msg_E_Message, sMsg)
            Exit Sub
        End If

        Dim bRet As Boolean

        ' The duplicate check runs only for new entries. It counts rows whose sOrgaID equals the
        ' typed ID, wrapped in single quotes, and any count above zero blocks the save.
        If Not _bUpdate Then
            Dim sWhere As String = "sOrgaID=" & mdSearchString.Add_SingleQuotes(txtOrgaID.Text)
            If _tbl.DBSelectCount(sWhere) > 0 Then
                sMsg = "入力された企業IDは登録済です。別の企業IDを入力して下さい。"
                Call mdMessage.ShowMessage("E", My.Resources.Msg_E_Message, sMsg)
                Exit Sub
            End If
        End If

        ' Runs after the data consistency check. For example, "300" passes, while "0" or "-5"
        ' shows the error and stops.
        If CInt(txtPrice.Text) <= 0 Then
            sMsg = "送料には0より大きい数値を入力して下さい。"
            Call mdMessage.ShowMessage("E", My.Resources.Msg_E_Message, sMsg)
            Exit Sub
        End If

        ' Loads the control values into _tbl, which DBInsert or DBUpdate then writes.
        Call _tbl.TableDataConv(_dicControl)
        If (_bUpdate) Then
            bRet = _tbl.DBUpdate()
        Else
            bRet = _tbl.DBInsert()
        End If

        If bRet Then
            'メッセージを表示(登録、更新成功)
            Call mdMessage.ShowMessage("I", My.Resources.Msg_I_Save_Success)
        Else
            Call mdMessage.ShowMessage("E", My.Resources.Msg_E_Save_Fail)
        End If

        ' The form closes whether the save succeeded or failed.
        Me.Close()

    End Sub

#End Region

#Region "閉じる"
    ''' <summary>
    ''' フッタ閉じるボタン押下
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
#End Region
End Class
