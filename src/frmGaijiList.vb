''' <summary>
''' Lists gaiji records from tblGaiji, each with its image, and lets the user choose one. The
''' constructor stores a font ID and an oyamoji. The Load handler turns them into the first filter.
''' The search button rebuilds the filter from the text boxes. Both paths go through GaijiList,
''' which fills the grid and then adds the image column. The confirm button puts the first checked
''' row's code in _sConvFontCode, sets _bOK and closes the form, so the caller reads these public
''' fields after the form has closed.
''' </summary>
Public Class frmGaijiList
    ''' <summary>
    ''' Both the first load and every search sort by lID in descending order.
    ''' </summary>
    Private Const C_SORT As String = "lID desc"

    Private _sWhere As String
    Private _sOyamoji As String
    Private _iGaijiFontID As Integer
    ''' <summary>
    ''' Stays empty unless the confirm button finds a checked row.
    ''' </summary>
    Public _sConvFontCode As String
    Public _bOK As Boolean

    Public Sub New(iGaijiFontID As Integer, sOyamoji As String)
        InitializeComponent()
        _sOyamoji = sOyamoji
        _iGaijiFontID = iGaijiFontID
        _bOK = False
        _sConvFontCode = ""
    End Sub

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Form_Init()
    End Sub

    Private Sub Form_Init()
        Dim sWhere As String

        sWhere = ""
        ' A font ID of zero adds no font condition, so records of every gaiji type are listed.
        If Not _iGaijiFontID = 0 Then
            SearchString_CombineAnd(sWhere)
            SearchString_Txt(sWhere, "lGaijiType", "=", _iGaijiFontID.ToString, False, False)
        End If
        If Not _sOyamoji = "" Then
            txtOyamoji.Text = _sOyamoji
            SearchString_CombineAnd(sWhere)
            SearchString_Txt(sWhere, "sOyamoji", "=", _sOyamoji, True, False)
        End If
        ' The search button does not use this value; it builds a new filter from the text boxes
        ' each time.
        _sWhere = sWhere
        GaijiList(_sWhere, C_SORT)
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        Me.Close()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Dim sWhere As String
        Dim sError As String
        sError = ""
        ' If any control has an input error, the message is shown and the grid is left as it was.
        If ExistInputErrorAllControl(sError) Then
            mdMessage.ShowMessage("E", My.Resources.Msg_E_Message, sError)
            Return
        End If
        sWhere = ""
        If Not _iGaijiFontID = 0 Then
            SearchString_CombineAnd(sWhere)
            SearchString_Txt(sWhere, "lGaijiType", "=", _iGaijiFontID.ToString, False, False)
        End If
        ' This reads the text box and not _sOyamoji, so the user's edit replaces the oyamoji given
        ' to the constructor.
        If Not txtOyamoji.Text = "" Then
            SearchString_CombineAnd(sWhere)
            SearchString_Txt(sWhere, "sOyamoji", "=", txtOyamoji.Text, True, False)
        End If
        If Not txtYomi.Text = "" Then
            SearchString_CombineAnd(sWhere)
            SearchString_Txt(sWhere, "sYomi", "=", txtYomi.Text, True, False)
        End If
        ' With only From filled, this adds lKakuNum >= From; with only To filled, lKakuNum <= To;
        ' with both filled, for example 5 and 10, it adds lKakuNum >= 5 and lKakuNum <= 10. With
        ' neither filled, there is no stroke condition.
        If Not txtKakuFrom.Text = "" And txtKakuTo.Text = "" Then
            SearchString_CombineAnd(sWhere)
            SearchString_Txt(sWhere, "lKakuNum", ">=", txtKakuFrom.Text, False, False)
        Else
            If txtKakuFrom.Text = "" And Not txtKakuTo.Text = "" Then
                SearchString_CombineAnd(sWhere)
                SearchString_Txt(sWhere, "lKakuNum", "<=", txtKakuTo.Text, False, False)
            Else
                If Not txtKakuFrom.Text = "" And Not txtKakuTo.Text = "" Then
                    SearchString_CombineAnd(sWhere)
                    SearchString_Txt(sWhere, "lKakuNum", ">=", txtKakuFrom.Text, False, False)
                    SearchString_CombineAnd(sWhere)
                    SearchString_Txt(sWhere, "lKakuNum", "<=", txtKakuTo.Text, False, False)

                End If
            End If
        End If
        GaijiList(sWhere, C_SORT)
    End Sub
    Private Sub GaijiList(ByVal sWhere As String, ByVal sOrderby As String)
        ' A non-empty ListMaxMasterList replaces GenkoListMax. CLng throws if the value is not
        ' numeric.
        Dim lMAxdisp As Long = CLng(gf_Config_Get(ConfigKeys.GenkoListMax))
        If Not gf_Config_Get(ConfigKeys.ListMaxMasterList) = "" Then
            lMAxdisp = CLng(gf_Config_Get(ConfigKeys.ListMaxMasterList))
        End If

        ' These are set before the grid is filled so that the new rows are 50 pixels tall and the
        ' images have room.
        Me.dgvGaiji.RowTemplate.Height = 50
        Me.dgvGaiji.RowTemplate.MinimumHeight = 50
        Dim imgCol As DataGridViewImageColumn
        DataGridView_ListDisplay(dgvGaiji, "tblGaiji",
                                     13, sWhere, sOrderby, Nothing,
                                      0, lMAxdisp, "", "")

        ' The image column is added after the grid is filled, so it is the last column, and
        ' btnConfig counts its columns from the end with this column included.
        imgCol = New DataGridViewImageColumn()
        imgCol.Name = "Image"
        imgCol.ValuesAreIcons = False
        imgCol.ImageLayout = DataGridViewImageCellLayout.Zoom
        imgCol.Description = "イメージ"
        Dim sDefaultImagePath As String
        ' Rows that get no gaiji file keep this default picture, if the file exists.
        sDefaultImagePath = gf_FileFolder_Get("NON.jpg", False)
        If System.IO.File.Exists(sDefaultImagePath) Then
            ' Mono の Bitmap はパスの "\" 区切りを解釈しないため、実行環境の区切り文字にする
            imgCol.Image = New Bitmap(sDefaultImagePath.Replace("\"c, IO.Path.DirectorySeparatorChar))
        End If
        dgvGaiji.Columns.Add(imgCol)

        Dim sDispID As String
        Dim sTargetDir As String
        For i As Integer = 0 To dgvGaiji.RowCount - 1
            ' Column 7 holds the display ID; with the font ID it finds the image file, and an
            ' empty path keeps the default.
            sDispID = CStr(dgvGaiji.Item(7, i).Value)
            sTargetDir = gf_Gaiji_GetFilePath(CStr(_iGaijiFontID), sDispID)
            If Not sTargetDir = "" Then
                dgvGaiji.Item(imgCol.Name, i).Value = New Bitmap(sTargetDir.Replace("\"c, IO.Path.DirectorySeparatorChar))
            End If
        Next

        '件数部分
        lblCount.Text = DataGridView_GetCheckCount(dgvGaiji, lMAxdisp)

    End Sub

    Private Sub btnConfig_Click(sender As Object, e As EventArgs) Handles btnConfig.Click
        ' Only the first checked row is used: if three rows are checked, al(0) comes from the
        ' first row in the list.
        Dim al As List(Of String) = dgvGaiji.CheckedRowsGetColumn(dgvGaiji.ColumnCount - 3)
        If al.Count < 1 Then
            mdMessage.ShowMessage("E", My.Resources.Msg_E_GaijiSelect_Fail, "")
            Exit Sub
        Else
            _sConvFontCode = al(0)
            _bOK = True
        End If
        Me.Close()
    End Sub
End Class
