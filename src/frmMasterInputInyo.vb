''' <summary>
''' Shows an entry form for one record of the tblInyo table, either creating a new record or editing
''' an existing one. The constructor stores the record ID and a mode flag. Load runs Form_Init,
''' which resets the controls and fills the column list. In update mode Form_Init also reads the
''' matching row and copies its values into the controls. Saving checks the input, builds a
''' dictionary of control values, validates it with gf_Data_Check, converts it into the table
''' object, and then inserts or updates depending on the same flag.
''' </summary>
Public Class frmMasterInputInyo : Inherits AsysExtendControl.AefBase
    ''' <summary>
    ''' Record identifier. It is only turned into a where clause in update mode, but it is logged on
    ''' every load.
    ''' </summary>
    Private _sID As String
    ''' <summary>
    ''' Selects both the load path and the save path. It is fixed at construction and False by
    ''' default, which means a new record.
    ''' </summary>
    Private _bUpdate As Boolean

    Public Sub New(ByVal sID As String, Optional ByVal bUpdate As Boolean = False)
        InitializeComponent()
        _sID = sID
        _bUpdate = bUpdate
    End Sub

    Private Sub frmMasterInput_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The log line records the ID and the mode text chosen by _bUpdate, so a new-record load
        ' logs whatever ID was passed.
        clsLog.info("引用データ入力画面　Load　ID:" & _sID & "　画面モード:" & IIf(_bUpdate, "更新", "新規"))
        Call Form_Init()
    End Sub
    ''' <summary>
    ''' 画面を初期化
    ''' </summary>
    Private Sub Form_Init()
        ' Resets the controls before anything else, so in update mode the values from
        ' SetFormControl further down overwrite the initial values rather than the other way
        ' round.
        SetFormControlInitValue()
        ' Clearing first keeps the column list from doubling if the form is initialised again.
        cbColumn.Items.Clear()
        cbColumn.Items.Add(My.Resources.Column_Name_KaisyaNm)
        cbColumn.Items.Add(My.Resources.Column_Name_SoshikiNm)
        cbColumn.Items.Add(My.Resources.Column_Name_BusyoNm1)
        cbColumn.Items.Add(My.Resources.Column_Name_BusyoNm2)
        cbColumn.Items.Add(My.Resources.Column_Name_BusyoNm3)
        cbColumn.Items.Add(My.Resources.Column_Name_YakuNm1)
        cbColumn.Items.Add(My.Resources.Column_Name_YakuNm2)
        cbColumn.Items.Add(My.Resources.Column_Name_ShikakuNm1)
        cbColumn.Items.Add(My.Resources.Column_Name_ShikakuNm2)
        cbColumn.Items.Add(My.Resources.Column_Name_URL)

        cbColumn.Items.Add(My.Resources.Column_Name_Email1)    'メール
        cbColumn.Items.Add(My.Resources.Column_Name_Email2)    '業務メール
        cbColumn.Items.Add(My.Resources.Column_Name_Email3)    '重要メール
        cbColumn.Items.Add(My.Resources.Column_Name_Keitai1)    '携帯TEL
        cbColumn.Items.Add(My.Resources.Column_Name_Keitai2)    '携帯FAX
        cbColumn.Items.Add(My.Resources.Column_Name_Keitai3)    '携帯その他
        cbColumn.Items.Add(My.Resources.Column_Name_PasoID)    'パソコン通信ID

        cbColumn.Items.Add(My.Resources.Column_Name_VoiceMail)   'ボイスメール
        cbColumn.Items.Add(My.Resources.Column_Name_AddressNm1)
        cbColumn.Items.Add(My.Resources.Column_Name_Yubin1)
        cbColumn.Items.Add(My.Resources.Column_Name_Address1_1)
        cbColumn.Items.Add(My.Resources.Column_Name_Address1_2)
        cbColumn.Items.Add(My.Resources.Column_Name_Address1_3)
        cbColumn.Items.Add(My.Resources.Column_Name_TELFAX1_1)
        cbColumn.Items.Add(My.Resources.Column_Name_TELFAX1_2)
        cbColumn.Items.Add(My.Resources.Column_Name_TELFAX1_3)
        cbColumn.Items.Add(My.Resources.Column_Name_TELFAX1_4)
        cbColumn.Items.Add(My.Resources.Column_Name_TELFAX1_5)
        cbColumn.Items.Add(My.Resources.Column_Name_TELFAX1_6)
        cbColumn.Items.Add(My.Resources.Column_Name_AddressNm2)
        cbColumn.Items.Add(My.Resources.Column_Name_Yubin2)
        cbColumn.Items.Add(My.Resources.Column_Name_Address2_1)
        cbColumn.Items.Add(My.Resources.Column_Name_Address2_2)
        cbColumn.Items.Add(My.Resources.Column_Name_Address2_3)
        cbColumn.Items.Add(My.Resources.Column_Name_TELFAX2_1)
        cbColumn.Items.Add(My.Resources.Column_Name_TELFAX2_2)
        cbColumn.Items.Add(My.Resources.Column_Name_TELFAX2_3)
        cbColumn.Items.Add(My.Resources.Column_Name_TELFAX2_4)
        cbColumn.Items.Add(My.Resources.Column_Name_TELFAX2_5)
        cbColumn.Items.Add(My.Resources.Column_Name_TELFAX2_6)
        cbColumn.Items.Add(My.Resources.Column_Name_AddressNm3)
        cbColumn.Items.Add(My.Resources.Column_Name_Yubin3)
        cbColumn.Items.Add(My.Resources.Column_Name_Address3_1)
        cbColumn.Items.Add(My.Resources.Column_Name_Address3_2)
        cbColumn.Items.Add(My.Resources.Column_Name_Address3_3)
        cbColumn.Items.Add(My.Resources.Column_Name_TELFAX3_1)
        cbColumn.Items.Add(My.Resources.Column_Name_TELFAX3_2)
        cbColumn.Items.Add(My.Resources.Column_Name_TELFAX3_3)
        cbColumn.Items.Add(My.Resources.Column_Name_TELFAX3_4)
        cbColumn.Items.Add(My.Resources.Column_Name_TELFAX3_5)
        cbColumn.Items.Add(My.Resources.Column_Name_TELFAX3_6)
        cbColumn.Items.Add(My.Resources.Column_Name_Free1)
        cbColumn.Items.Add(My.Resources.Column_Name_Free2)
        cbColumn.Items.Add(My.Resources.Column_Name_Free3)
        cbColumn.Items.Add(My.Resources.Column_Name_Free4)
        cbColumn.Items.Add(My.Resources.Column_Name_Free5)
        cbColumn.Items.Add(My.Resources.Column_Name_Free6)
        cbColumn.Items.Add(My.Resources.Column_Name_Free7)
        cbColumn.Items.Add(My.Resources.Column_Name_Free8)
        cbColumn.Items.Add(My.Resources.Column_Name_Free9)
        cbColumn.Items.Add(My.Resources.Column_Name_Free10)

        ' In new mode no row is read and the controls keep their initial values.
        If _bUpdate Then
            '更新時、対象データ取得
            Dim clsIP As New clsDataTable("tblInyo", Nothing)
            Dim sWhere As String = GetIDToWhere(_sID)
            clsIP.DBSelect(sWhere, "", Nothing, 0, False)

            ' Takes the first selected row, so the where clause built from _sID is expected to
            ' match exactly one record.
            Dim dr As DataRow = clsIP.GetRow(0)
            'テーブルキーリストを取得
            Dim listTableKey As List(Of String) = GetTableKey("tblInyo")
            'コントロールに値をセットする
            SetFormControl(dr, listTableKey)
        End If

    End Sub
    ''' <summary>
    ''' 保存ボタンが押されたとき
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' A fresh table object is created for each save, independent of the one used in Form_Init.
        Dim clsIP As New clsDataTable("tblInyo", Nothing)
        Dim sErr As String = ""
        'Insert・Update
        'カーソル
        Cursor = Cursors.WaitCursor
        '入力チェック
        If ExistInputErrorAllControl(sErr) Then
            ShowMessage("E", My.Resources.Msg_E_Message, sErr)
            Cursor = Cursors.Default
            Exit Sub
        End If

        Dim dicValue As Dictionary(Of String, String) = GetFormControlValue()
        ' Reads the print-side value by key, so the dictionary must contain "lPrintSide". A value
        ' of 1 gives the string "lPrintSide=1", which is passed on to TableDataConv.
        Dim strPrintSide As String = "lPrintSide=" & dicValue("lPrintSide")

        'データ入力チェック
        'OracleのTRIM処理と押された場合データを作り変える(TRIM処理)
        sErr = gf_Data_Check(clsIP, dicValue, ViewListType.Inyo)
        ' An empty string from gf_Data_Check means the data passed. Any other text is the error
        ' message to show.
        If Not sErr = "" Then
            'エラーメッセージを表示し抜ける
            ShowMessage("E", My.Resources.Msg_E_Message, sErr)
            Cursor = Cursors.Default
            Exit Sub
        End If
        'テーブルに取り込む
        clsIP.TableDataConv(dicValue, IIf(_bUpdate = False, True, False), strPrintSide)
        'DBに追加、更新
        Dim bRes As Boolean
        ' Update writes over the record loaded in Form_Init, while new mode inserts a row. Either
        ' call returns True on success.
        If _bUpdate = True Then
            clsLog.info("引用マスタ更新")
            bRes = clsIP.DBUpdate(True, False)
        Else
            clsLog.info("引用マスタ追加")
            bRes = clsIP.DBInsert(True)
        End If
        If bRes Then
            clsLog.info("引用マスタ保存　成功")
            ShowMessage("I", My.Resources.Msg_I_Save_Success, "")
        Else
            clsLog.info("引用マスタ保存　失敗")
            ShowMessage("E", My.Resources.Msg_E_Save_Fail, "")
        End If
        ' The cursor is restored and the form then closes after both success and failure, so a
        ' failed save still returns to the list.
        Cursor = Cursors.Default

        '一覧画面に戻る
        Me.Close()


    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to btnClose and simply closes without saving.
    ''' </summary>
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    '''<summary>' コントロールKeyPress[文字列(|'%)]
    ''' </summary>
    Private Sub txtAddName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAddName.KeyPress
        ' Drops the typed characters |, ' and %, so they never reach the field through the
        ' keyboard.
        If e.KeyChar = "|" Or e.KeyChar = "'" Or e.KeyChar = "%" Then
            e.Handled = True
        End If
    End Sub
End Class
