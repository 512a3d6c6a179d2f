''' <summary>
''' A dialog that turns the pattern search inputs into a filter string and an empty sort string,
''' returned through public fields. The caller reads _bOK, _sMakeSearchStr and _sMakeSortStr after
''' the form closes. On Load, the first category list is filled, _bOK is cleared and any control
''' values saved in Search.xml under the _sType key are restored. Clicking Search builds the
''' strings, sets _bOK, saves the current control values back to that file and closes. Closing any
''' other way leaves _bOK False.
''' </summary>
Public Class frmSearch_Pattern
    Public _sMakeSearchStr As String
    Public _sMakeSortStr As String

    Public _bOK As Boolean
    ''' <summary>
    ''' Key for this form's section in Search.xml. It is set in the constructor, so it is ready
    ''' before Load reads the file.
    ''' </summary>
    Public _sType As String

    Sub New(ByVal sType As String)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _sType = sType
    End Sub


    Private Sub btnAllClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllClear.Click
        SetFormControlInitValue()

    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    Private Sub cbPatternBunrui1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPatternBunrui1.SelectedIndexChanged
        mdControlCommon.ComboBox_Bunrui1_Selected(cbPatternBunrui1, cbPatternBunrui2, Nothing, 0, True)
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim sSearchStr As String = ""
        Dim sSortStr As String = ""

        ' The strings are built before _bOK is set and the values are saved, so a caller that sees
        ' _bOK True always gets the strings from this click.
        MakeSearchStr(sSearchStr, sSortStr)

        _sMakeSearchStr = sSearchStr
        _sMakeSortStr = sSortStr

        _bOK = True

        '検索条件を保存
        SaveSearchStringToXML()

        Me.Close()
    End Sub

    Private Sub SaveSearchStringToXML()
        Dim myDic As New Dictionary(Of String, String)
        myDic = GetFormControlValue()

        ' The control values are stored under the "Search" element with _sType as the key, which
        ' is the key GetSearchStringFromXML reads back.
        clsXML.WriteXML("Search.xml", "Search", _sType, myDic)
    End Sub

    Private Sub GetSearchStringFromXML()
        ' If the file does not exist, the controls keep their designer defaults.
        If System.IO.File.Exists("Search.xml") = True Then
            Dim myDic As Dictionary(Of String, String) = clsXML.ReadXML("Search.xml", _sType)
            SetFormControl(myDic, Nothing)
        End If
    End Sub
    Private Sub frmSearch_Pattern_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The first category list is filled before the saved values are restored, so the restore
        ' has items to select.
        mdControlCommon.ComboBox_Set(cbPatternBunrui1, "tblBunrui1", "", Nothing, True)

        _bOK = False

        GetSearchStringFromXML()
    End Sub

    Private Sub MakeSearchStr(ByRef sSearchStr As String, ByRef sSortStr As String)

        ' Both parameters are ByRef, so they are reset here rather than relying on what the caller
        ' passed in.
        sSearchStr = ""

        '区分
        Dim sSearchHin As String = ""

        Dim sFindStrValue As String
        Dim sFindHin As String
        Dim tempCatalog As KeyValuePair(Of String, String)

        ' Each filled input adds one condition, and SearchString_CombineAnd is called before each
        ' one. For example, choosing a first category and typing a name gives two joined
        ' conditions.
        If cbPatternBunrui1.Text <> "" Then
            ' Items are key/value pairs, and the Key is used as the category ID value.
            tempCatalog = cbPatternBunrui1.SelectedItem

            sSearchHin = tempCatalog.Key
            SearchString_CombineAnd(sSearchStr)
            SearchString_Txt(sSearchStr, "lBunrui1ID", "=", sSearchHin, True, False)
        End If

        If cbPatternBunrui2.Text <> "" Then
            tempCatalog = cbPatternBunrui2.SelectedItem

            sSearchHin = tempCatalog.Key
            SearchString_CombineAnd(sSearchStr)
            SearchString_Txt(sSearchStr, "lBunrui2ID", "=", sSearchHin, True, False)
        End If

        'ID
        If txtPatternID.Text <> "" Then
            sFindStrValue = txtPatternID.Text

            SearchString_CombineAnd(sSearchStr)
            ' ID, name and file name use "like" rather than "=".
            SearchString_Txt(sSearchStr, "lID", "like", sFindStrValue, True, False)
        End If

        '名称
        If txtPatternName.Text <> "" Then
            sFindStrValue = txtPatternName.Text

            SearchString_CombineAnd(sSearchStr)
            SearchString_Txt(sSearchStr, "sData", "like", sFindStrValue, True, False)
        End If

        'ファイル名
        If txtPatternFileName.Text <> "" Then
            sFindStrValue = txtPatternFileName.Text

            SearchString_CombineAnd(sSearchStr)
            SearchString_Txt(sSearchStr, "sFileName", "like", sFindStrValue, True, False)
        End If

        '編集面
        sFindHin = "lPrintSide"
        ' Front maps to 0 and back maps to 1. With neither checked, no print-side condition is
        ' added.
        If rbOmote.Checked = True Then
            sFindStrValue = "0"
            SearchString_CombineAnd(sSearchStr)
            SearchString_Txt(sSearchStr, sFindHin, "=", sFindStrValue, True, False)
        ElseIf rbUra.Checked = True Then
            sFindStrValue = "1"
            SearchString_CombineAnd(sSearchStr)
            SearchString_Txt(sSearchStr, sFindHin, "=", sFindStrValue, True, False)
        End If

        '印字方向
        sFindHin = "lWayOfWrite"
        ' Here the mapping is reversed from the order above: horizontal is 1 and vertical is 0.
        If rbYoko.Checked = True Then
            sFindStrValue = "1"
            SearchString_CombineAnd(sSearchStr)
            SearchString_Txt(sSearchStr, sFindHin, "=", sFindStrValue, True, False)
        ElseIf rbTate.Checked = True Then
            sFindStrValue = "0"
            SearchString_CombineAnd(sSearchStr)
            SearchString_Txt(sSearchStr, sFindHin, "=", sFindStrValue, True, False)
        End If


        '検索条件のソート区分
        sSortStr = ""
    End Sub

End Class
