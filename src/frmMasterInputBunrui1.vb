''' <summary>
''' Entry form for one tblBunrui1 record, opened as a new record or, when the update flag is set, to
''' edit the record matching the ID passed to the constructor. On load the controls are reset, and
''' in update mode they are filled from the row selected by that ID. Saving runs the control-level
''' checks, then the data check, then a 1–99 range check on txtGaijiType, and then converts the
''' values and updates or inserts. A new record also gets one default tblBunrui2 row linked by the
''' returned ID.
''' </summary>
Public Class frmMasterInputBunrui1

    Private _sID As String
    Private _bUpdate As Boolean
    Public Sub New(sID As String, Optional bUpdate As Boolean = False)
        InitializeComponent()
        _sID = sID
        _bUpdate = bUpdate
    End Sub

    Private Sub frmMasterInput_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        clsLog.info("分類１入力画面　Load　ID:" + _sID + "　画面モード:" + IIf(_bUpdate, "更新", "新規"))
        Form_Init()
    End Sub
    Private Sub Form_Init()
        Me.SetFormControlInitValue()
        If _bUpdate Then
            Dim dt As New clsDataTable("tblBunrui1")
            Dim sWhere As String = mdCommon.GetIDToWhere(_sID)
            dt.DBSelect(sWhere)
            Dim dr As DataRow = dt.GetRow(0)
            Dim ListColumn As List(Of String) = mdCommon.GetTableKey("tblBunrui1")
            Me.SetFormControl(dr, ListColumn)
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim dt As New clsDataTable("tblBunrui1")

        'エラーチェック
        Dim sErrControl As String = ""
        If Me.ExistInputErrorAllControl(sErrControl) = True Then
            mdMessage.ShowMessage("E", My.Resources.Msg_E_Message, sErrControl)
            Exit Sub
        End If
        Dim TextValue As Dictionary(Of String, String) = Me.GetFormControlValue()
        Dim msg As String
        msg = mdCommon.gf_Data_Check(dt, TextValue, mdControlCommon.ViewListType.Bunrui1)
        If msg <> "" Then
            mdMessage.ShowMessage("E", My.Resources.Msg_E_Message, msg)
            Exit Sub
        End If

        '外字種別は1～99の間のチェック
        If Me.txtGaijiType.Text <> "" Then
            ' A value of 100 or 0 is rejected, while 5 passes; the check is skipped when the box
            ' is empty.
            If CInt(Me.txtGaijiType.Text) >= 100 Or CInt(Me.txtGaijiType.Text) <= 0 Then
                mdMessage.ShowMessage("E", My.Resources.Msg_E_Message, "外字種別は1～99の間を指定して下さい。")
                Exit Sub
            End If
        End If

        ' The second argument is True only for a new record; the returned ID becomes the parent
        ' key of the default detail row below.
        Dim lID As Long = dt.TableDataConv(TextValue, IIf(_bUpdate = False, True, False)) '値設定
        Dim bRet As Boolean

        If _bUpdate Then
            clsLog.info("分類１更新")
            bRet = dt.DBUpdate(True)
        Else
            clsLog.info("分類１追加")
            bRet = dt.DBInsert(True)
        End If

        ' Runs only after a successful parent insert; bRet then takes the detail insert's result,
        ' so the success message needs both inserts.
        If bRet And _bUpdate = False Then   '新規の場合は明細行を追加
            Dim dtDetail As New clsDataTable("tblBunrui2")
            dtDetail.TableValue.Rows.Clear()    '明細１行追加
            Dim drDetail As DataRow = dtDetail.TableValue.NewRow
            drDetail("lBunrui1ID") = lID
            drDetail("lID") = 0
            drDetail("sData") = ""
            dtDetail.TableValue.Rows.Add(drDetail)
            bRet = dtDetail.DBInsert(True)  'デフォルトのレコードを追加
        End If
        If bRet = True Then
            clsLog.info("分類１登録　成功")
            mdMessage.ShowMessage("I", My.Resources.Msg_I_Save_Success)
        Else
            clsLog.info("分類１登録　失敗")
            mdMessage.ShowMessage("E", My.Resources.Msg_E_Save_Fail)
        End If

        ' Closes whether the save succeeded or failed; only the validation exits above keep the
        ' form open.
        Me.Close()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
