' A search dialog that turns its text boxes into a filter string and a sort key for the calling
' form, which reads them from public fields. On load it clears the OK flag and restores earlier
' inputs from Search.xml when that file exists. A search validates every control, builds the
' strings, sets the OK flag, saves the inputs back to the XML and closes. Closing any other way
' leaves the flag False.
Imports AsysExtendControl
Public Class frmSearch_Gaiji

    Public _sMakeSearchStr As String    'Call元form用　検索文字
    Public _sMakeSortStr As String      'Call元form用　ソート文字
    ''' <summary>
    ''' Set False on each load and True only after a search passes validation.
    ''' </summary>
    Public _bOK As Boolean              '検索OK？

    ''' <summary>
    ''' 閉じるボタンイベント
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' クリアボタンイベント
    ''' </summary>
    Private Sub btnAllClear_Click(sender As Object, e As EventArgs) Handles btnAllClear.Click
        Call SetFormControlInitValue()


    End Sub

    ''' <summary>
    ''' 検索ボタンイベント
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Dim sMsg As String = ""
        Dim sSearchStr As String
        Dim sSortStr As String

        ' A validation error returns before any field or the XML file changes, so earlier results
        ' and saved inputs stay as they were.
        If Me.ExistInputErrorAllControl(sMsg) = True Then
            ShowMessage("E", My.Resources.Msg_E_Message, sMsg)
            Return
        End If

        sSearchStr = ""
        sSortStr = ""

        Call MakeSearchStr(sSearchStr, sSortStr)

        _sMakeSearchStr = sSearchStr
        _sMakeSortStr = sSortStr

        _bOK = True
        ' Runs only on a successful search, so inputs from a dialog closed without searching are
        ' never written.
        Call SaveSearchStringToXML()

        Me.Close()

    End Sub

#Region "入力内容保存処理"

    ''' <summary>
    ''' 入力内容保存
    ''' </summary>
    Private Sub SaveSearchStringToXML()
        Dim dicData As New Dictionary(Of String, String)

        dicData = Me.GetFormControlValue

        'XMLを書き込む
        clsXML.WriteXML("Search.xml", "Search", "Gaiji", dicData)

    End Sub
    Private Sub GetSearchStringFromXML()
        Dim dicData As Dictionary(Of String, String)

        ' With no saved file, the controls keep the values they had at load.
        If IO.File.Exists("Search.xml") = True Then

            dicData = clsXML.ReadXML("Search.xml", "Gaiji", "", "")
            Call Me.SetFormControl(dicData, Nothing)
        End If

    End Sub
#End Region

#Region "フォームロードイベント"
    ''' <summary>
    ''' フォームロードイベント
    ''' </summary>
    Private Sub frmSearch_Gaiji_Load(sender As Object, e As EventArgs) Handles Me.Load
        _bOK = False

        'XMLを読み込む
        Call GetSearchStringFromXML()

    End Sub
#End Region

    ''' <summary>
    ''' 検索文字生成
    ''' </summary>
    ''' <param name="sSearchStr"></param>
    ''' <param name="sSortStr"></param>
    Private Sub MakeSearchStr(ByRef sSearchStr As String, ByRef sSortStr As String)
        Dim sValue As String

        ' SearchString_CombineAnd is called before each condition is added, so filling reading and
        ' char code gives two conditions joined by AND.
        sSearchStr = ""

        sValue = ""
        If txtOyamoji.Text <> "" Then
            sValue = Me.txtOyamoji.Text
            Call SearchString_CombineAnd(sSearchStr)
            Call SearchString_Txt(sSearchStr, "sOyamoji", "like", sValue, True, False)
        End If
        If txtYomi.Text <> "" Then
            sValue = Me.txtYomi.Text
            Call SearchString_CombineAnd(sSearchStr)
            Call SearchString_Txt(sSearchStr, "sYomi", "like", sValue, True, False)
        End If
        ' Both stroke bounds give a between condition, only From gives SearchString_More, and only
        ' To gives SearchString_Less. For example, From 5 with To empty adds a lower bound of "5",
        ' and neither filled adds nothing.
        If txtKakusuFrom.Text <> "" And txtKakusuTo.Text <> "" Then
            Call SearchString_CombineAnd(sSearchStr)
            Call SearchString_Between(sSearchStr, "lKakuNum", txtKakusuFrom.Text, txtKakusuTo.Text, False)
        ElseIf txtKakusuFrom.Text <> "" And txtKakusuTo.Text = "" Then
            Call SearchString_CombineAnd(sSearchStr)
            Call SearchString_More(sSearchStr, "lKakuNum", txtKakusuFrom.Text)
        ElseIf txtKakusuFrom.Text = "" And txtKakusuTo.Text <> "" Then
            Call SearchString_CombineAnd(sSearchStr)
            Call SearchString_Less(sSearchStr, "lKakuNum", txtKakusuTo.Text)
        End If
        If txtGaijiType.Text <> "" Then
            sValue = Me.txtGaijiType.Text
            Call SearchString_CombineAnd(sSearchStr)
            Call SearchString_Txt(sSearchStr, "lGaijiType", "=", sValue, False, False)
        End If
        If txtCharCode.Text <> "" Then
            sValue = Me.txtCharCode.Text
            Call SearchString_CombineAnd(sSearchStr)
            Call SearchString_Txt(sSearchStr, "sConvFontCode", "like", sValue, True, False)
        End If


        ' The sort key is lID whatever was entered.
        sSortStr = "lID"

    End Sub

End Class
