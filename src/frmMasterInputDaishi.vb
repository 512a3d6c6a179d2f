''' <summary>
''' Lets the user add or edit one tblDaishi record, chosen by the ID and mode given to the
''' constructor. On load, the controls get their initial values and, in update mode only, are then
''' filled from the row selected by that ID. Saving runs the control input check, then a data check,
''' converts the control values for the table, and calls update or insert according to the mode. The
''' result is shown as a message and the form closes.
''' </summary>
Public Class frmMasterInputDaishi : Inherits AsysExtendControl.AefBase

    Private _sID As String
    Private _bUpdate As Boolean

    ''' <summary>
    ''' コンストラドラ
    ''' </summary>
    ''' <param name="sID">ID　</param>
    ''' <param name="bUpdate">True :変更、False :追加</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal sID As String, Optional ByVal bUpdate As Boolean = False)
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        _sID = sID
        _bUpdate = bUpdate
    End Sub

    ''' <summary>
    ''' ロード処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmMasterInput_Load(sender As Object, e As EventArgs) Handles Me.Load
        clsLog.info("台紙入力画面　Load　ID:" & _sID & "　画面モード:" & IIf(_bUpdate, "更新", "新規"))
        Form_Init()
    End Sub

    ''' <summary>
    ''' 画面初期処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Form_Init()
        Dim Table As New clsDataTable("tblDaishi")

        '初期値をセットする
        Call SetFormControlInitValue()
        ' Initial values are set first so that update mode overwrites them with the stored row,
        ' while add mode keeps them.
        If _bUpdate Then
            'データをセットする
            Dim where As String = mdCommon.GetIDToWhere(_sID)
            Call Table.DBSelect(where)
            ' Only the first row selected by the ID is used to fill the controls.
            Call SetFormControl(Table.GetRow(0), mdCommon.GetTableKey("tblDaishi"))
        End If

    End Sub

    ''' <summary>
    ''' 保存処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim sUpdInfo As String
        '入力チェック
        Dim item As String = ""
        ' The item text from the check goes into the error message, and nothing is saved.
        If ExistInputErrorAllControl(item) Then
            Call ShowMessage("E", My.Resources.Msg_E_Message, item)
            Exit Sub
        End If

        Dim Table As New clsDataTable("tblDaishi")
        '画面データをテーブル型に変換
        Dim values As Dictionary(Of String, String) = GetFormControlValue()
        'データチェック
        sUpdInfo = mdCommon.gf_Data_Check(Table, values, ViewListType.Daishi)
        ' A non-empty result is the error text from the data check, and the save stops before any
        ' database write.
        If sUpdInfo <> "" Then
            Call ShowMessage("E", My.Resources.Msg_E_Message, sUpdInfo)
            Exit Sub
        End If

        'DB操作用のテーブル項目をセット
        Call Table.TableDataConv(values, IIf(_bUpdate = False, True, False))

        If _bUpdate Then
            clsLog.info("台紙マスタ更新")
            '更新の場合
            sUpdInfo = Table.DBUpdate
        Else
            clsLog.info("台紙マスタ追加")
            '追加の場合
            sUpdInfo = Table.DBInsert
        End If
        If sUpdInfo Then
            clsLog.info("台紙マスタ登録　成功")
            Call ShowMessage("I", My.Resources.Msg_I_Save_Success)
        Else
            clsLog.info("台紙マスタ登録　失敗")
            Call ShowMessage("E", My.Resources.Msg_E_Save_Fail)
        End If

        ' The form closes after a failed save as well as after a successful one.
        Me.Close()
    End Sub

    ''' <summary>
    ''' 戻る
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
