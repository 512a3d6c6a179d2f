''' <summary>
''' Form for adding or updating one row of tblSeisakuTanto. The constructor stores the ID and the
''' mode, and Load logs both before calling Form_Init. Form_Init resets the controls and, only in
''' update mode, reads the row for that ID and fills the controls from it. Save runs two checks,
''' first on the controls and then on the collected values against the table, before it updates or
''' inserts. The form closes after any save attempt that passes both checks.
''' </summary>
Public Class frmMasterInputSeisakuTanto
    Inherits ZendaroExtendControl.AefBase

    ''' <summary>
    ''' Used to build the where clause in update mode and written to the log on load.
    ''' </summary>
    Private _sID As String                      'ID
    ''' <summary>
    ''' Chooses between reading the existing row on load and DBUpdate or DBInsert on save.
    ''' </summary>
    Private _bUpdate As Boolean                 '更新モード(True：更新, False：追加)

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="sID">マスタ登録ID</param>
    ''' <param name="bUpdate">更新：True 新規：False</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal sID As String, Optional bUpdate As Boolean = False)

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _sID = sID
        _bUpdate = bUpdate
    End Sub

    ''' <summary>
    ''' 担当者入力画面 Load
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmMasterInput_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim sMessage As String

        'ログ
        sMessage = "制作担当入力画面　Load　ID:" & _sID & "　画面モード:" & IIf(_bUpdate, "更新", "新規")
        clsLog.info(sMessage)

        Call Form_Init()
    End Sub

    ''' <summary>
    ''' 画面初期処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Form_Init()
        Dim oDataTable As New clsDataTable("tblSeisakuTanto", Nothing)

        ' Controls are reset first, so in update mode the loaded row overwrites the defaults.
        Call SetFormControlInitValue()

        If _bUpdate = True Then
            '-- 該当マスターの情報を取得する --
            '-- Where文 --
            Dim sWhere As String = mdCommon.GetIDToWhere(_sID)
            '-- 取得 --
            oDataTable.DBSelect(sWhere, "", Nothing, 0, False)

            '-- 画面に表示 --
            Dim Row As System.Data.DataRow = oDataTable.GetRow(0)
            '-- キー項目リスト --
            Dim oKeyListTmp As List(Of String) = mdCommon.GetTableKey("tblSeisakuTanto")
            ' Only the row at index 0 is shown, so the where clause built from the ID is expected
            ' to match a single row. The table's key column list is passed in with it.
            Call SetFormControl(Row, oKeyListTmp)
        End If

    End Sub


    ''' <summary>
    ''' 保存ボタン クリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim sErrorMessage As String = ""

        '入力チェック
        If ExistInputErrorAllControl(sErrorMessage) = True Then
            'エラーがある
            ShowMessage("E", My.Resources.Msg_E_Message, sErrorMessage)
            ' Returning here leaves the form open, so the user can correct the input.
            Exit Sub
        End If

        '■新規登録■
        Dim dtTanto As New clsDataTable("tblSeisakuTanto", Nothing)

        Dim dicTantoData As Dictionary(Of String, String)
        dicTantoData = GetFormControlValue()
        'データチェック
        sErrorMessage = mdCommon.gf_Data_Check(dtTanto, dicTantoData, mdControlCommon.ViewListType.SeisakuTanto)

        ' This check runs on the collected values rather than on the controls.
        If sErrorMessage <> "" Then
            'エラーがある
            ShowMessage("E", My.Resources.Msg_E_Message, sErrorMessage)
            Exit Sub
        End If

        ' The second argument is True only in add mode, which is the inverse of _bUpdate.
        dtTanto.TableDataConv(dicTantoData, IIf(_bUpdate = False, True, False), "")

        Dim bRet As Boolean
        If _bUpdate = True Then
            clsLog.info("制作担当者更新")
            bRet = dtTanto.DBUpdate(True, False)
        Else
            clsLog.info("制作担当者追加")
            bRet = dtTanto.DBInsert(True)
        End If

        '登録結果
        If bRet = True Then
            clsLog.info("制作担当者登録　成功")
            ShowMessage("I", My.Resources.Msg_I_Save_Success, "")
        Else
            clsLog.info("制作担当者登録　失敗")
            ' The form still closes after this failure message, so the entered values are not
            ' kept.
            ShowMessage("E", My.Resources.Msg_E_Save_Fail, "")
        End If

        'ウィンドウを閉じる
        Me.Close()

    End Sub

    ''' <summary>
    ''' 戻るボタン クリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        '---------------------------
        '-- ウィンドウを閉じる --
        '---------------------------
        Me.Close()

    End Sub


End Class
