' A data-entry form for a single price-table row, keyed by an order quantity, that works in either
' new or update mode. The constructor stores the quantity and the mode. On load, the form logs
' both values, resets its controls and, in update mode only, fills them from the matching row.
' Saving runs the checks in a fixed order: required fields, table-level data check, positive
' values, then duplicate quantity for new rows only. It then converts the inputs into the table,
' inserts or updates, reports the result and closes the form.
Imports AsysExtendControl
Public Class frmMasterInputPriceTable
    Inherits AefBase

    ''' <summary>
    ''' 注文数
    ''' </summary>
    ''' <remarks></remarks>
    Private _sMoskmNum As String

    ''' <summary>
    ''' 更新モード
    ''' </summary>
    ''' <remarks></remarks>
    Private _bUpdate As Boolean

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal sMoskmNum As String, Optional ByVal bUpdate As Boolean = False)

        InitializeComponent()
        ' コントロールの初期化を追加します
        _sMoskmNum = sMoskmNum
        ' Defaults to False (new entry). The mode decides whether Form_Init loads existing data
        ' and whether saving updates or inserts.
        _bUpdate = bUpdate

    End Sub

    ''' <summary>
    ''' フォームのLoad
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmMasterInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'ログ出力
        clsLog.info("価格入力画面　Load　ID:" & _sMoskmNum & "　画面モード:" & IIf(_bUpdate, "更新", "新規"))

        '画面コントロールの初期化
        Call Form_Init()

    End Sub

    ''' <summary>
    ''' 画面コントロールの初期化処理を行います
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Form_Init()

        Dim objTable As New clsDataTable("tblPriceTable")

        '====================================================
        '画面コントロールの初期化
        '====================================================
        Call SetFormControlInitValue()

        '====================================================
        '既存データの表示
        '====================================================
        If _bUpdate = True Then

            ' The row is selected by the quantity passed to the constructor, and only row 0 of the
            ' result is shown.
            Call objTable.DBSelect(GetIDToWhere(_sMoskmNum))
            Call SetFormControl(objTable.GetRow(0), GetTableKey("tblPriceTable"))

        End If

    End Sub

    ''' <summary>
    ''' 保存ボタンを押下された処理を行います。
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' This one instance is used for validation and for the duplicate count, then carries the
        ' converted values into DBUpdate or DBInsert.
        Dim objTable As New clsDataTable("tblPriceTable")
        Dim dicValue As Dictionary(Of String, String)
        Dim strErr As String = ""
        Dim bRet As Boolean

        '====================================================
        '必須チェック
        '====================================================
        If ExistInputErrorAllControl(strErr) = True Then

            Call ShowMessage("E", My.Resources.Msg_E_Message, strErr)
            Exit Sub

        End If

        '====================================================
        '入力データのチェック
        '====================================================
        dicValue = GetFormControlValue()
        ' A non-empty result means at least one input failed the price-table rules, and the save
        ' stops there.
        strErr = gf_Data_Check(objTable, dicValue, ViewListType.PriceTable)

        If strErr <> "" Then
            Call ShowMessage("E", My.Resources.Msg_E_Message, strErr)
            Exit Sub
        End If

        '個別チェック
        If CInt(txtMoskmNum.Text) <= 0 Then
            strErr = "注文数には0より大きい数値を入力して下さい。"
            Call ShowMessage("E", My.Resources.Msg_E_Message, strErr)
            Exit Sub
        End If

        ' Each price check rejects zero and negatives; for example, a one-sided price of 0 stops
        ' the save with its own message. Only the first failing check is reported.
        If CInt(txtPriceKatamen.Text) <= 0 Then
            strErr = "片面料金には0より大きい数値を入力して下さい。"
            Call ShowMessage("E", My.Resources.Msg_E_Message, strErr)
            Exit Sub
        End If

        If CInt(txtPriceRyomen.Text) <= 0 Then
            strErr = "両面料金には0より大きい数値を入力して下さい。"
            Call ShowMessage("E", My.Resources.Msg_E_Message, strErr)
            Exit Sub
        End If

        If _bUpdate = False Then
            ' The check applies only to new entries, since in update mode the quantity already
            ' exists. For example, typing 100 when a row for 100 exists blocks the insert.
            Dim strWhere As String = "lMoskmNum=" & txtMoskmNum.Text
            Dim nCnt As Integer = objTable.DBSelectCount(strWhere)
            If nCnt > 0 Then
                strErr = "入力された注文数は登録済です。別の注文数を入力して下さい。"
                Call ShowMessage("E", My.Resources.Msg_E_Message, strErr)
                Exit Sub
            End If
        End If


        '====================================================
        'データの格納
        '====================================================
        Call objTable.TableDataConv(dicValue)

        '====================================================
        '登録処理
        '====================================================
        If _bUpdate = True Then
            ' Writes the values that TableDataConv just stored into objTable, so that conversion
            ' must come first.
            bRet = objTable.DBUpdate()
        Else
            bRet = objTable.DBInsert()
        End If

        '====================================================
        'メッセージの表示
        '====================================================
        If bRet Then
            Call ShowMessage("I", My.Resources.Msg_I_Save_Success)
        Else
            ' The form still closes after this message, so the entered values are lost when saving
            ' fails.
            Call ShowMessage("E", My.Resources.Msg_E_Save_Fail)
        End If

        '閉じる
        Me.Close()

    End Sub

    ''' <summary>
    ''' 戻るボタンを押下された処理を行います。
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        ' Closes without running any check or saving.
        Me.Close()

    End Sub
End Class
