' Shows an entry form for a font combination record, which pairs a Japanese, a European and a
' numeric font from the ft2 tables under one ID and name. The constructor stores the ID and mode,
' and Load then runs Form_Init, which fills the three combo boxes and, in update mode, loads the
' existing record into the controls. Saving runs btnSave_Click, then FontSave, then AddFontItem,
' which reads the controls back into a record and passes it with the mode flag to SaveFontItem.
' Combo entries use the same "000 : name" text both when filled and when parsed back, so the two
' formats must change together.
Imports DTCTBL2

Public Class frmMasterInputFontCombi
    Inherits AsysExtendControl.AefBase

    ''' <summary>
    ''' Holds the combination ID after GetIDValue. In update mode it is the key looked up in
    ''' Form_Init, and in new mode it is shown as the ID.
    ''' </summary>
    Private _sID As String
    ''' <summary>
    ''' True selects update mode. The same flag is also passed to SaveFontItem on save.
    ''' </summary>
    Private _bUpdate As Boolean
    Public Sub New(ByVal sID As String, Optional bUpdate As Boolean = False)

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        _sID = sID
        ' ＩＤ中の1つ目の'_'を削除する
        If _sID <> "" Then
            _sID = GetIDValue(_sID)
        End If
        _bUpdate = bUpdate

    End Sub

    Private Sub frmMasterInput_Load(sender As Object, e As EventArgs) Handles Me.Load

        clsLog.info("フォント（組み合わせ）入力画面　Load　ID:" & _sID & "　画面モード:" & IIf(_bUpdate, "更新", "新規"))

        Form_Init()
    End Sub

    Private Sub Form_Init()
        SetFormControlInitValue()

        Dim i As Integer
        Dim sTemp() As String
        ' No.1
        Dim iRetCD As Integer = 0
        ' No.1
        ' フォントテーブルアイテム変数
        Dim tFontTblJWork As FontTbl.tFontTbl = New FontTbl.tFontTbl
        Dim tFontTblWork As FontTbl.tFontTbl = New FontTbl.tFontTbl
        sTemp = Nothing

        cbFontWabun.Items.Clear()
        cbFontObun.Items.Clear()
        cbFontNum.Items.Clear()

        ' No.1
        ' フォントテーブルをコンボボックスに書き込む
        For i = LBound(ft2.gtFontTblJ) To UBound(ft2.gtFontTblJ)
            ' Each entry is the ID padded to three digits, then " : " and the name, so ID 5
            ' becomes "005 : name". AddFontItem later takes the number back from the part before "
            ' : ".
            cbFontWabun.Items.Add(Format(ft2.gtFontTblJ(i).lID, "#000") & " : " & ft2.gtFontTblJ(i).sName)
        Next

        For i = LBound(ft2.gtFontTblE) To UBound(ft2.gtFontTblE)
            cbFontObun.Items.Add(Format(ft2.gtFontTblE(i).lID, "#000") & " : " & ft2.gtFontTblE(i).sName)
        Next

        For i = LBound(ft2.gtFontTblN) To UBound(ft2.gtFontTblN)
            cbFontNum.Items.Add(Format(ft2.gtFontTblN(i).lID, "#000") & " : " & ft2.gtFontTblN(i).sName)
        Next
        ' No.1
        ' フォントテーブルをソートする
        With cbFontWabun
            ' Turning Sorted on after the items are added sorts them as text. The zero padding
            ' makes that order match numeric ID order for IDs below 1000.
            .Sorted = True
        End With
        With cbFontObun
            .Sorted = True
        End With
        With cbFontNum
            .Sorted = True
        End With

        If _bUpdate Then

            ' 更新の場合、選択されたフォント情報を各コントロールに表示

            Dim iFontNo = -1
            ' The first argument is a type code: -1 here for the combination record, and 0, 1 and
            ' 2 below for the fonts it refers to.
            iRetCD = ft2.GetFontItem(iFontNo, _sID, tFontTblJWork)

            txtCombiID.Text = tFontTblJWork.lID
            txtCombiName.Text = tFontTblJWork.sName
            ' No.1
            ' 和文のフォントをセットする
            iRetCD = ft2.GetFontItem(0, tFontTblJWork.lJFontNo, tFontTblWork)
            ' The text is built in the list's format so it matches an added item. tFontTblWork is
            ' reused for all three lookups.
            cbFontWabun.Text = Format(tFontTblWork.lID, "#000") & " : " & tFontTblWork.sName

            ' 欧文のフォントをセットする
            iRetCD = ft2.GetFontItem(1, tFontTblJWork.lEFontNo, tFontTblWork)
            cbFontObun.Text = Format(tFontTblWork.lID, "#000") & " : " & tFontTblWork.sName

            ' 数字のフォントをセットする
            iRetCD = ft2.GetFontItem(2, tFontTblJWork.lNFontNo, tFontTblWork)
            cbFontNum.Text = Format(tFontTblWork.lID, "#000") & " : " & tFontTblWork.sName
            ' No.1
        Else
            ' In new mode only the ID is filled, and the name and font selections stay as
            ' initialised.
            txtCombiID.Text = _sID

        End If

    End Sub

    'ボタンをおしたら、フォント組み合わせデータを登録する。
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim sError As String = ""

        ' On a validation error the message includes sError, and the form stays open without
        ' saving.
        If ExistInputErrorAllControl(sError) Then
            ShowMessage("E", My.Resources.Msg_E_Message, sError)
            Exit Sub
        End If

        Dim bRet As Boolean

        clsLog.info("フォント組み合わせ登録　開始")
        bRet = FontSave()
        clsLog.info("フォント組み合わせ登録　終了：" & bRet)


        If bRet Then
            clsLog.info("フォント組み合わせ登録　成功")
            ShowMessage("I", My.Resources.Msg_I_Save_Success, "")
        Else
            clsLog.info("フォント組み合わせ登録　失敗")
            ShowMessage("E", My.Resources.Msg_E_Save_Fail, "")
        End If
        ' The form closes after both success and failure.
        Me.Close()

    End Sub

    'ボタンをおしたら、メニュウポップアップフォームに戻り
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ' ********************************************************************************
    '　機能：フォントテーブルをデータベースに登録する
    '　戻値： 　True:正常　False:異常
    '　機能説明：フォント組み合わせをフォントテーブルに登録する
    ' ********************************************************************************
    Private Function FontSave() As Boolean
        FontSave = False
        Dim iRet As Integer
        ' フォントテーブルの保存

        iRet = AddFontItem(-1, _bUpdate)

        ' Only a return of 0 leaves FontSave False, and any other value counts as success.
        If iRet = 0 Then

            Exit Function
        End If

        FontSave = True

    End Function

    ' ********************************************************************************
    '　機能：フォントテーブルアイテム追加
    '　戻値： 　1:正常　0:異常
    '　機能説明：フォントテーブルにアイテムを追加する
    '
    '　備考：フォントテーブルはシステムのグローバル変数
    '　　　　このファンクションを使って追加することで、フォント名称の重複を許さず、
    '　　　　アドレス帳で使わなくなったフォント番号を新規追加時に再利用する
    '
    ' ********************************************************************************
    Public Function AddFontItem(iFontType As Integer, Optional bUpdate As Boolean = False) As Integer
        ' The ID is converted with CInt, which throws if the ID text is not numeric.
        Dim tFontTblRec As FontTbl.tFontTbl = New FontTbl.tFontTbl

        ' レコードにデータを埋める
        tFontTblRec.lID = CInt(txtCombiID.Text)
        tFontTblRec.sName = txtCombiName.Text

        ' Each font number is the text before " : " run through Val, so "012 : name" gives 12 and
        ' an empty combo text gives 0.
        Dim sTemp() As String

        ' 和文フォント
        sTemp = Split(cbFontWabun.Text, " : ")
        tFontTblRec.lJFontNo = CLng(Val(sTemp(0)))
        ' 欧文フォント
        sTemp = Split(cbFontObun.Text, " : ")
        tFontTblRec.lEFontNo = CLng(Val(sTemp(0)))
        ' 数字フォント
        sTemp = Split(cbFontNum.Text, " : ")
        tFontTblRec.lNFontNo = CLng(Val(sTemp(0)))


        ' フォントテーブルのアイテムを追加
        Return SaveFontItem(tFontTblRec, iFontType, bUpdate)

    End Function

End Class
