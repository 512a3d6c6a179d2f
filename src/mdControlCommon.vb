' Shared helpers for list and search screens, built around grids and combo boxes filled from
' database tables through clsDataTable. A list is filled in a fixed chain:
' DataGridView_ListDisplay counts the hits and applies the list limit. It then calls
' gf_Get_ViewHeaderColumn, which reads the column layout for one view type from tblViewList. After
' querying the target table, it hands both tables to DataGridView_SetData. That method builds a
' layout of checkbox column, data columns and a hidden key column, and
' DataGridView_SaveHeaderWidth writes widths back assuming that same layout. Combo boxes take a
' similar path: ComboBox_Set maps a table name to its ID, text and sort columns and passes the
' rows to ComboBox_SetDBData, and the category handlers reuse it to refill dependent lists. The
' remaining helpers move selected grid rows, fit a form to the screen and walk a control tree.
Imports AsysExtendControl

Module mdControlCommon

    '#######################################################################################################
    '　　定数定義
    '#######################################################################################################

    Public Const C_VIEWLIST_ID As String = "lID"
    ''' <summary>
    ''' Column names of tblViewList rows as read by the grid builders, the width saver and the combo
    ''' mapping; lID also serves as the ID column of every combo source table in ComboBox_Set.
    ''' </summary>
    Public Const C_VIEWLIST_OUTPUT As String = "lOutput"
    Public Const C_VIEWLIST_DBCOLNAME As String = "sDBColName"
    Public Const C_VIEWLIST_LISTTITLE As String = "sListTitle"
    Public Const C_VIEWLIST_TYPE As String = "lType"
    Public Const C_VIEWLIST_LISTWIDTH As String = "lListWidth"
    Public Const C_VIEWLIST_LISTNUMBER As String = "lListNumber"
    Public Const C_VIEWLIST_ALIGN As String = "lAlign"

    Public dicLof As New Dictionary(Of String, String)
    Public dicLofRev As New Dictionary(Of String, String)

    ''' <summary>
    ''' 検索画面の種類
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum SearchType
        ''' <summary>
        ''' 原稿一覧検索
        ''' </summary>
        ''' <remarks></remarks>
        GenkoList = 0

        ''' <summary>
        ''' 印刷規則使用履歴検索
        ''' </summary>
        ''' <remarks></remarks>
        PrintRireki = 1

        ''' <summary>
        ''' パターン一覧検索
        ''' </summary>
        ''' <remarks></remarks>
        Pattern = 2

        'Normal系追加

        ''' <summary>
        ''' 置き換え設定
        ''' </summary>
        ''' <remarks></remarks>
        Replace = 10

        ''' <summary>
        ''' 通常
        ''' </summary>
        ''' <remarks></remarks>
        Normal_Text = 20

        ''' <summary>
        ''' 通常(コンボボックス入力)
        ''' </summary>
        ''' <remarks></remarks>
        Normal_Combo = 21

        ''' <summary>
        ''' 通常(日付入力)
        ''' </summary>
        ''' <remarks></remarks>
        Normal_Date = 22

        ''' <summary>
        ''' ソート用テーブル
        ''' </summary>
        ''' <remarks></remarks>
        Sort = 25

    End Enum

    ''' <summary>
    ''' ViewList表示タイプ
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum ViewListType
        ''' <summary>
        ''' 原稿一覧
        ''' </summary>
        ''' <remarks></remarks>
        GenkoMain = 1

        ''' <summary>
        ''' 印刷履歴検索(未使用)
        ''' </summary>
        ''' <remarks></remarks>
        PrintRireki = 2

        ''' <summary>
        ''' 文類
        ''' </summary>
        ''' <remarks></remarks>
        Bunrui1 = 3

        ''' <summary>
        ''' 小分類
        ''' </summary>
        ''' <remarks></remarks>
        Bunrui2 = 4

        ''' <summary>
        ''' パターン
        ''' </summary>
        ''' <remarks></remarks>
        Pattern = 5

        ''' <summary>
        ''' 制作担当
        ''' </summary>
        ''' <remarks></remarks>
        SeisakuTanto = 6

        ''' <summary>
        ''' 面付け
        ''' </summary>
        ''' <remarks></remarks>
        Mentsuke = 7

        ''' <summary>
        ''' 一覧テーブル編集
        ''' </summary>
        ''' <remarks></remarks>
        ViewList = 8

        ''' <summary>
        ''' 自動取込画面
        ''' </summary>
        ''' <remarks></remarks>
        Jidori = 9

        ''' <summary>
        ''' フォント組み合わせテーブル一覧
        ''' </summary>
        ''' <remarks></remarks>
        FontRuleView = 10

        ''' <summary>
        ''' フォント差し替えテーブル
        ''' </summary>
        ''' <remarks></remarks>
        FontRule = 11

        ''' <summary>
        ''' 印鑑マスター
        ''' </summary>
        ''' <remarks></remarks>
        Inyo = 12

        ''' <summary>
        ''' 外字マスター
        ''' </summary>
        ''' <remarks></remarks>
        Gaiji = 13

        ''' <summary>
        ''' CSV制作―メニュー
        ''' </summary>
        ''' <remarks></remarks>
        CSVSeisaku = 14


        ''' <summary>
        ''' ラベル置き換え
        ''' </summary>
        ''' <remarks></remarks>
        LabelReplace = 15

        ''' <summary>
        ''' 代紙表示
        ''' </summary>
        ''' <remarks></remarks>
        Daishi = 16

        ''' <summary>
        ''' フォント名代替図
        ''' （　Font　）
        ''' </summary>
        ''' <remarks>WG-46</remarks>
        Font = 17

        ''' <summary>
        ''' フォント組み合わせルール
        ''' (FontCombi)
        ''' </summary>
        ''' <remarks>WG-46</remarks>
        FontCombi = 18

        ''' <summary>
        ''' 発送単価管理テーブル
        ''' </summary>
        ''' <remarks></remarks>
        SendPrice = 28

        ''' <summary>
        ''' 価格表マスター
        ''' </summary>
        ''' <remarks></remarks>
        PriceTable = 29

        ''' <summary>
        ''' 簡易、間接集計用原稿一覧
        ''' </summary>
        ''' <remarks></remarks>
        GenkoMain_Easy = 30

        ''' <summary>
        ''' 案件集計一覧連携
        ''' </summary>
        ''' <remarks></remarks>
        GenkoMain_Associa = 31

        ''' <summary>
        ''' 案件名一覧
        ''' </summary>
        ''' <remarks></remarks>
        JobName = 100

    End Enum

    ' 検索列の種類の定義です。
    Public Enum emSearchColType As Integer
        ''' <summary>
        ''' Only the first member has an explicit value and the rest count up by one, so esText is
        ''' 4, esNumber is 11 and esDisabledSort is 13; inserting a member in the middle shifts the
        ''' value of every member after it.
        ''' </summary>
        esDropDown = 0
        esDropDownList
        esLastPrintDate
        esDate
        esText
        esBunrui1Omote
        esBunrui2Omote
        esPatternOmote
        esBunrui1Ura
        esBunrui2Ura
        esPatternUra
        esNumber
        esHankaku
        esDisabledSort

    End Enum

    ''' <summary>
    ''' DataGridViewコンボボックス作成用列挙体
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum DataGridViewComboBoxType
        ''' <summary>
        ''' AND/OR列
        ''' </summary>
        ''' <remarks></remarks>
        AndOr = 1

        ''' <summary>
        ''' ソート列
        ''' </summary>
        ''' <remarks></remarks>
        Sort = 2

        ''' <summary>
        ''' CSV変換ルール（大文字・小文字変換列）
        ''' </summary>
        ''' <remarks></remarks>
        ConvBigSmall = 3

        ''' <summary>
        ''' CSV変換ルール（半角⇔全角変換列）
        ''' </summary>
        ''' <remarks></remarks>
        ConvHanZen = 4

        ''' <summary>
        ''' CSV変換ルール（平仮名⇔片仮名変換列）
        ''' </summary>
        ''' <remarks></remarks>
        ConvHiraKana = 5

        ''' <summary>
        ''' CSV変換ルール（全角数字⇔数字漢字）
        ''' </summary>
        ''' <remarks></remarks>
        ConvNumKanji = 6

        ''' <summary>
        ''' 検索対象列（CSV制作で使用）
        ''' </summary>
        ''' <remarks></remarks>
        SearchCol = 7

        ''' <summary>
        ''' その他のコンボボックス作成方法
        ''' </summary>
        ''' <remarks></remarks>
        Other = 8
    End Enum

    '#######################################################################################################
    '　　検索画面コントロール作成用
    '#######################################################################################################

    Public Function DataGridView_ListDisplay(ByRef dgvList As AecDataGridView, ByVal sTableName As String, ByVal iViewListType As Integer,
                               ByVal sWhere As String, ByVal sOrderby As String, ByRef progbar As ProgressBar, ByVal iSize As Integer,
                               ByVal lListMax As Long, Optional ByVal sWhereAutoVerification As String = "", Optional ByVal sSortAutoVerification As String = "") As Long

        ' The hit count, the list limit and the column set are resolved first; the grid is filled
        ' only after the rows are fetched. The return value is either the hit count (when the
        ' search is stopped by the limit) or the number of rows placed in the grid.
        Dim dbmast As New clsDataTable(sTableName)                      '対象データ
        Dim dbView As New clsDataTable("tblViewList")                   '項目ビューリスト
        Dim lCount As Long
        Dim lListCount As Long = lListMax
        Dim iListMaxChk As Integer                                      'リスト上限チェック設定

        Dim dicColum As New Dictionary(Of Integer, String)              '項目名用
        Dim lstHeader As New List(Of String)

        ' An empty table name returns 0 before any database access and leaves the grid untouched.
        If sTableName = "" Then Return 0

        'ヒット件数確認
        lCount = dbmast.DBSelectCount(sWhere)
        ' Mode 1 means an over-limit search is refused outright; any other value means the first
        ' lListMax rows are shown. The config text must convert to an integer or CType throws.
        iListMaxChk = CType(gf_Config_Get(ConfigKeys.ListMaxSearchMode), Integer)


        ' Example with lListMax=500: 800 hits in mode 1 show the message and return 800 with the
        ' grid unchanged; 800 hits in another mode fetch 500 rows; 300 hits set lListCount to 0,
        ' which is passed to DBSelect as the all-rows case. The count uses the caller's sWhere,
        ' before the auto-verification rewrite below.
        If lCount > lListMax Then
            If iListMaxChk = 1 Then
                mdMessage.ShowMessage("I", My.Resources.Msg_I_Search_MaxOver)
                Return lCount
            Else
                lListCount = lListMax
            End If
        Else
            lListCount = 0  'すべて取得
        End If

        '項目一覧を取得（フィールド名だけ）
        lstHeader = gf_Get_ViewHeaderColumn(iViewListType, dbView)

        '自動検証モード時は対象データを絞り込む
        If gf_Config_Get(ConfigKeys.AutoVerificationMode) = "1" And sTableName = "MSD" Then
            ' In auto-verification mode on MSD, the caller's sWhere and sOrderby are discarded and
            ' rebuilt, so the fetched rows can differ from the count taken above.
            Dim sMoskmID As String = ""

            ' The Select has only Case Else, so every view type takes this path.
            Select Case iViewListType
                Case Else
                    'パターン側は検証モードに対象JTFが有れば対象。
                    Dim dbMsdControl As New clsDataTable("MSD")
                    Dim sSelect As String
                    Dim sGroup As String
                    Dim sField As String

                    ' Groups MSD by front and back pattern and keeps the largest lMoskmID of each
                    ' pair. Only pairs are kept whose front pattern is a PTM row with
                    ' lPrintSide=0, or whose record is two-sided and whose back pattern is a PTM
                    ' row with lPrintSide=1.
                    sSelect = "max(lMoskmID) as lMoskmID,lPatternID,ura_lPatternID,0 as lPrintSide,0 as lGenkoID"
                    sWhere = "(lPatternID in (select lID from PTM where lPrintSide=0) Or ( lPrintSide=1 And ura_lPatternID in (select lID from PTM where lPrintSide=1)))"
                    ' The configured extra condition is appended as raw SQL text joined with AND.
                    If gf_Config_Get(ConfigKeys.AutoVerificationAddWhere) <> "" Then
                        sWhere = sWhere & " and " & gf_Config_Get(ConfigKeys.AutoVerificationAddWhere)
                    End If

                    sGroup = "lPatternID, ura_lPatternID"
                    sOrderby = "lPatternID, ura_lPatternID"
                    sField = "lMoskmID,lPatternID,ura_lPatternID,lPrintSide,lGenkoID"

                    '一旦対象を取得する
                    Call dbMsdControl.DBSelect(sSelect, sWhere, sGroup, sOrderby, sField)
                    ' Builds a comma list of the representative IDs; for rows with IDs 12 and 40
                    ' the filter becomes lMoskmID in (12,40).
                    For Each dRow As DataRow In dbMsdControl.TableValue.Rows
                        If sMoskmID <> "" Then sMoskmID = sMoskmID & ","
                        sMoskmID = sMoskmID & dRow("lMoskmID")
                    Next

                    ' With no matching rows the list would be empty and "in ()" is invalid SQL;
                    ' "in (NULL)" stays valid and matches nothing.
                    If sMoskmID = "" Then sMoskmID = "NULL"
                    sWhere = "lMoskmID in (" & sMoskmID & ")"

                    ' The caller's extra filter is ANDed on, and the caller's sort is placed ahead
                    ' of the newest-first order. For example, sSortAutoVerification "sDate" gives
                    ' "sDate,lMoskmID desc".
                    If sWhereAutoVerification <> "" Then sWhere = sWhere & " and " & sWhereAutoVerification
                    sOrderby = "lMoskmID desc"
                    If sSortAutoVerification <> "" Then sOrderby = sSortAutoVerification & "," & sOrderby

            End Select

        End If

        '通番を項目一覧から外す。
        If iViewListType = ViewListType.GenkoMain_Associa Then
            ' iNo is not read from the table for this view type; DataGridView_SetData writes a
            ' running number into that column instead.
            If lstHeader.Contains("iNo") Then
                lstHeader.Remove("iNo")
            End If
        End If

        'テーブルに存在しない項目を除く（JobName検索対応）
        Dim lstDeleteCol As New List(Of String)
        ' Names to drop are gathered in a second list first, because removing items from lstHeader
        ' while a For Each is enumerating it would throw.
        For Each sCol As String In lstHeader
            If Not dbmast.TableValue.Columns.Contains(sCol) Then
                lstDeleteCol.Add(sCol)
            End If
        Next
        For Each sCol As String In lstDeleteCol
            lstHeader.Remove(sCol)
        Next

        'Select文作成
        Call dbmast.DBSelect(sWhere, sOrderby, lstHeader, CInt(lListCount), True)

        ' Logs the IDs actually fetched so the auto-verification filter can be checked.
        If gf_Config_Get(ConfigKeys.AutoVerificationMode) = "1" And sTableName = "MSD" Then
            Dim sMoskmID As String = ""
            For Each reg As DataRow In dbmast.TableValue.Rows
                If sMoskmID <> "" Then sMoskmID = sMoskmID & ","
                sMoskmID = sMoskmID & reg("lMoskmID")
            Next
            clsLog.Debug("ヒットしたデータ：" & sMoskmID)
        End If

        'グリッド項目設定
        Dim iFontSizeNo As Integer = 9
        ' Base layout is 9 pt text on 21 px rows; each extra point adds 2 px. For example, iSize
        ' 12 gives a 12 pt font on 27 px rows, and any size of 9 or less keeps 9 pt on 21 px.
        Dim iFontRowHight As Integer = 21

        If iSize > 9 Then
            iFontRowHight = iFontRowHight + ((iSize - iFontSizeNo) * 2)
            iFontSizeNo = iSize
        End If
        dgvList.Font = New System.Drawing.Font(dgvList.Font.Name, iFontSizeNo)
        dgvList.RowTemplate.Height = iFontRowHight

        'グリッドデータセット

        If Not progbar Is Nothing Then progbar.Visible = True
        ' lCount is replaced by the number of rows actually placed in the grid, which is what the
        ' caller gets back.
        lCount = DataGridView_SetData(dgvList, dbView, dbmast, lListMax, progbar)
        If Not progbar Is Nothing Then progbar.Visible = False

        Return lCount
    End Function

    ''' <summary>
    ''' Also replaces the caller's cListView with the freshly queried view-list rows, so
    ''' DataGridView_SetData later works from exactly the rows these names came from.
    ''' </summary>
    Public Function gf_Get_ViewHeaderColumn(iViewListType As Integer, ByRef cListView As clsDataTable) As List(Of String)
        Dim lstHeader As New List(Of String)
        Dim sDBColName As String

        ' ByRef lets this new table reach the caller; whatever object the caller passed in is
        ' dropped.
        cListView = New clsDataTable("tblViewList")

        'ヘッダー情報取得
        Call cListView.DBSelect("lType=" & CStr(iViewListType) & " and (lOutput <> 0 and lHiddenCol = 0 or lHiddenCol=1)", C_VIEWLIST_LISTNUMBER)
        For Each reg As DataRow In cListView.GetAllRows

            sDBColName = gf_DataRow_GetData(reg, C_VIEWLIST_DBCOLNAME)
            If sDBColName <> "" Then
                ' Column names are kept once in first-seen order, and rows with an empty column
                ' name are skipped, so the list is a distinct set of fetch columns.
                If Not lstHeader.Contains(sDBColName) Then
                    lstHeader.Add(sDBColName)
                End If
            End If

        Next

        Return lstHeader
    End Function


    ''' <summary>
    ''' DataGridViewコントロールにデータをセット
    ''' </summary>
    ''' <param name="dgrid">対象夕グリッドビューコントロール</param>
    ''' <param name="cListView">ビューリスト設定</param>
    ''' <param name="dbreg">対象レコード</param>
    ''' <param name="lListMax">リスト上限</param>
    ''' <param name="progBar">プログレスバー</param>
    ''' <remarks>選択されたデータをリスト（AecDataGridView）にセットする。</remarks>
    Public Function DataGridView_SetData(ByRef dgrid As AecDataGridView, ByRef cListView As clsDataTable, ByRef dbreg As clsDataTable, ByVal lListMax As Long, Optional ByRef progBar As ProgressBar = Nothing) As Long
        ' Builds the grid as column 0 for the selection checkbox, then one read-only column for
        ' each output view-list row whose column exists in dbreg, then one hidden column holding
        ' each row's key condition. It fills one grid row per data row and returns the number of
        ' rows kept.
        Dim asCol As New List(Of String)
        Dim i, j As Integer
        Dim sTitle, sDataType As String
        Dim iType As Integer
        Dim sValue, sGenkoNonyu, sGenkoSeikyu As String
        Dim key As List(Of String)
        Dim bGyoumu As Boolean = False
        Dim bAddCol As Boolean
        Dim iCount As Integer
        Dim lRowcount As Long
        Dim bProgress As Boolean
        Dim dtLView As DataTable

        '外字・エラー行の色分けを行うかの設定
        If CType(gf_Config_Get(ConfigKeys.PBS), String) = "1" Then
            If dbreg.TableName = "MSD" Then
                bGyoumu = True
            End If
        End If

        'グリッドクリア
        dgrid.Rows.Clear()
        dgrid.Columns.Clear()

        ' The checkbox column is the only typed column; setting ColumnCount below adds the others
        ' as plain text columns.
        dgrid.Columns.Add(New DataGridViewCheckBoxColumn())

        dgrid.RowHeadersVisible = False
        ' All rows are allocated up front and then filled by index in the main loop.
        dgrid.RowCount = dbreg.GetAllRows.Count
        lRowcount = dbreg.GetAllRows.Count

        dgrid.RowsDefaultCellStyle.BackColor = Color.White
        dgrid.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke

        '一覧ヘッダー作成
        i = 1
        ' i starts at 1 for the checkbox column and grows once per accepted column. iType is
        ' overwritten on every row and ends as the lType of the last view-list row; the later
        ' GenkoMain_Associa and PrintRireki checks rely on all rows sharing one lType, as they do
        ' when gf_Get_ViewHeaderColumn fetched them.
        For Each reg As DataRow In cListView.GetAllRows
            iType = CInt(gf_DataRow_GetData(reg, C_VIEWLIST_TYPE))
            bAddCol = False

            ' Rows fetched only because lHiddenCol=1 but with lOutput other than 1 are skipped, so
            ' they are fetched but get no column.
            If CInt(gf_DataRow_GetData(reg, C_VIEWLIST_OUTPUT)) = 1 Then
                sTitle = gf_DataRow_GetData(reg, C_VIEWLIST_DBCOLNAME)

                'クエリWhere文作成用のデータも含める号数以外は、DBにない列はカットする。
                If iType = ViewListType.GenkoMain_Associa And sTitle = "iNo" Then
                    bAddCol = True
                End If

                If dbreg.TableValue.Columns.Contains(sTitle) Then
                    bAddCol = True
                End If

                If bAddCol Then
                    i = i + 1
                    asCol.Add(sTitle)
                End If
            End If
        Next


        ' With three accepted columns i is 4 and ColumnCount becomes 5: 0 is the checkbox, 1 to 3
        ' are data and 4 is the key column.
        dgrid.ColumnCount = i + 1

        '一般列セット
        dgrid.Columns(0).HeaderText = My.Resources.Column_DGVHeader_Select
        dgrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgrid.Columns(0).Width = 60
        dgrid.Columns(0).SortMode = DataGridViewColumnSortMode.Automatic
        i = 1

        'ヘッダー部分作成
        dtLView = cListView.TableValue.Copy
        ' Each chosen column takes its title, width and alignment from the first matching
        ' view-list row in a copy of the settings table, so cListView itself is never altered.
        For Each col As String In asCol
            sTitle = col
            For Each rowlist As DataRow In dtLView.Rows
                If rowlist.Item(C_VIEWLIST_DBCOLNAME).ToString = col Then
                    sTitle = gf_DataRow_GetData(rowlist, C_VIEWLIST_LISTTITLE)
                    'リストを表示するか？
                    If CType(gf_DataRow_GetData(rowlist, C_VIEWLIST_LISTWIDTH), Integer) = 0 Then
                        dgrid.Columns(i).Visible = False
                    Else
                        dgrid.Columns(i).Width = CType(gf_DataRow_GetData(rowlist, C_VIEWLIST_LISTWIDTH), Integer)
                    End If
                    '表示位置（1：中央　2：右揃　3：左揃）
                    Select Case CInt(Val(gf_DataRow_GetData(rowlist, C_VIEWLIST_ALIGN)))
                        Case 1
                            ' Alignment value 1 centres and 2 right-aligns; every other value, not
                            ' just 3, left-aligns.
                            dgrid.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        Case 2
                            dgrid.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        Case Else
                            dgrid.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    End Select

                    '順番項目作成
                    If col = "iNo" And iType = ViewListType.GenkoMain_Associa Then
                        ' Columns named NumSort hold integers: the generated iNo and any Int32 or
                        ' Int64 table column.
                        dgrid.Columns(i).Name = "NumSort"
                    Else
                        'NumberSort用セット
                        sDataType = dbreg.TableValue.Columns(col).DataType.ToString
                        Select Case sDataType
                            Case "System.Int32", "System.Int64"
                                dgrid.Columns(i).Name = "NumSort"
                        End Select
                    End If

                    '出力してから除く
                    rowlist.Item(C_VIEWLIST_DBCOLNAME) = ""
                    Exit For
                End If
            Next
            ' If no settings row matched, the header falls back to the database column name.
            dgrid.Columns(i).HeaderText = sTitle
            dgrid.Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgrid.Columns(i).ReadOnly = True

            i = i + 1
        Next

        'キー列は非表示
        dgrid.Columns(i).Visible = False

        'プログレスバー設定
        bProgress = False
        ' Maximum is RowCount-1 so the bar reaches its end when the loop sets Value to the last
        ' zero-based row index; with no rows Maximum is left as it was.
        If Not progBar Is Nothing Then

            progBar.Minimum = 0
            If dgrid.RowCount > 0 Then
                progBar.Maximum = dgrid.RowCount - 1
            End If

            bProgress = True
        End If


        '##################################################################################
        'グリッドリストの対象は行
        '##################################################################################

        key = GetTableKey(dbreg.TableName)

        ' Finds the grid index of sSeikyu, counting from 1 to skip the checkbox column; for asCol
        ' = iNo, sNonyu, sSeikyu it ends at 3.
        Dim iCol As Integer = 1

        If iType = ViewListType.GenkoMain_Associa Then
            For Each Col1 As String In asCol
                If Col1 = "sSeikyu" Then
                    Exit For
                End If
                iCol = iCol + 1
            Next
        End If

        '一覧データ作成
        iCount = 1
        ' lcol is the zero-based index shared by the grid row and the data row.
        For lcol As Integer = 0 To dgrid.RowCount - 1
            If bProgress Then progBar.Value = lcol

            Dim reg As DataRow = dbreg.GetRow(lcol)

            sGenkoNonyu = ""
            sGenkoSeikyu = ""

            i = 1
            For Each col As String In asCol
                ' The running number is not reset per row, so rows read 1, 2, 3 and so on down the
                ' grid.
                If col = "iNo" And iType = ViewListType.GenkoMain_Associa Then
                    sValue = CStr(iCount)
                    iCount = iCount + 1
                ElseIf col = "lReprint" And iType = ViewListType.PrintRireki Then
                    sValue = gf_DataRow_GetData(reg, col)
                    If sValue = "0" Then
                        sValue = ""
                    End If
                Else
                    sValue = gf_DataRow_GetData(reg, col)
                End If
                ' The stored cell value is the display text returned by GetColumnConvertName for
                ' this column and view type, not the raw database value.
                dgrid(i, lcol).Value = GetColumnConvertName(col, sValue, iType)
                i = i + 1

                '　原稿一覧 - 案件集計時、納入日と請求日を保持
                If iType = ViewListType.GenkoMain_Associa Then
                    ' The raw values are kept here, before conversion, for the comparison after
                    ' the row is filled.
                    If col = "sNonyu" Then sGenkoNonyu = sValue
                    If col = "sSeikyu" Then sGenkoSeikyu = sValue
                End If
            Next

            '　原稿一覧 - 案件集計時、納入と請求が同じなら請求日付を削除
            If iType = ViewListType.GenkoMain_Associa Then
                ' When delivery and billing values are equal strings, including both empty, the
                ' billing cell is cleared so only one is shown.
                If sGenkoNonyu = sGenkoSeikyu Then
                    dgrid(iCol, lcol).Value = ""
                End If
            End If

            '選択SQL文作成用キー文字列作成
            sValue = ""
            ' Joins one "name=SQL literal" pair per key column from GetTableKey, separated by
            ' commas in key order; for a single key lID this gives lID= followed by whatever
            ' GetColumnSQL returns for that value.
            For iKey As Integer = 0 To key.Count - 1
                If Not iKey = 0 Then sValue = sValue & ","
                sValue = sValue & key(iKey).ToString & "=" & dbreg.GetColumnSQL(key(iKey), reg(key(iKey)), False)
            Next

            '列の最後に選択SQL文作成用キー列を作成し、非表示にする
            dgrid(i, lcol).Value = sValue
            dgrid.Columns(i).Visible = False

            Select Case dbreg.TableName
                ' For the view-list and CSV export setting tables, the checkbox mirrors each row's
                ' lOutput flag.
                Case "tblViewList", "tblCSVExportDef"
                    '項目一覧、CSV設定
                    'チェックボックスに出力の状態を反映させる。
                    If gf_DataRow_GetData(reg, C_VIEWLIST_OUTPUT) = "1" Then
                        dgrid(0, lcol).Value = True
                    Else
                        dgrid(0, lcol).Value = False
                    End If

            End Select

            '行の背景色設定
            If bGyoumu Then
                ' The error colour is applied after the special-character colour, so a row with
                ' both flags ends up red.
                If gf_DataRow_GetData(reg, "iGaijiFlg") = "1" Then
                    dgrid.Rows(lcol).DefaultCellStyle.BackColor = Color.Yellow
                End If
                If gf_DataRow_GetData(reg, "iErrorFlg") = "1" Then
                    dgrid.Rows(lcol).DefaultCellStyle.BackColor = Color.Red
                End If
            End If


            ' lcol is zero-based, so the check fires on the row at index lListMax. RowCount is
            ' then cut to lListMax and that extra row is discarded. Because
            ' DataGridView_ListDisplay already caps the fetch at lListMax, this fires only when
            ' more rows than that were passed in.
            If lcol >= lListMax Then
                dgrid.RowCount = CInt(lListMax)
                lRowcount = lListMax
                Exit For
            End If
        Next

        '先頭列を固定する
        If dgrid.ColumnCount > 0 Then
            ' Keeps the checkbox column in place during horizontal scrolling.
            dgrid.Columns(0).Frozen = True
        End If

        'メモリーリーク対策
        dtLView.Dispose()

        Return lRowcount

    End Function


    ''' <summary>
    ''' 履歴データグリッドビュー用：データグリッドビュー上でチェックされた数を取得する
    ''' </summary>
    ''' <param name="dgv">データグリッドビュー</param>
    ''' <param name="lListMax">検索上限数</param>
    ''' <returns>チェック数文字列</returns>
    ''' <remarks></remarks>
    Public Function DataGridView_GetCheckCount(ByRef dgv As AecDataGridView, ByVal lListMax As Long) As String
        ' Reports the number of rows in the grid, not checked boxes. With lListMax 500 and 500
        ' rows the text says the limit was exceeded and the top 500 are shown; with 120 rows it is
        ' just the count.
        Dim sRtn As String = ""

        If lListMax = dgv.RowCount Then
            sRtn = "上限を超えたため上位 "
        End If
        sRtn = sRtn & dgv.RowCount & " 件"
        If lListMax = dgv.RowCount Then
            sRtn = sRtn & " 表示"
        End If

        Return sRtn
    End Function

    ''' <summary>
    ''' Widths come from the grid's own header list, and the view-list rows come from the table with
    ''' lOutput=1 in lListNumber order. The method returns True whether or not the updates succeed.
    ''' </summary>
    Public Function DataGridView_SaveHeaderWidth(ByRef dgvList As AecDataGridView, iListType As Integer) As Boolean
        Dim lstHeaderSize As List(Of String)
        Dim dbHeader As New clsDataTable("tblViewList")
        Dim cnt As Integer
        Dim row As String
        Dim where As String
        Dim chk As Boolean

        ' The returned list is read from index 1 onward, so entry 0 is taken to be the checkbox
        ' column and entry n to be the n-th saved row.
        lstHeaderSize = dgvList.GetHeaderWidth

        If lstHeaderSize.Count > 0 Then
            Call dbHeader.DBSelect("lType=" & CStr(iListType) & " and lOutput=1", C_VIEWLIST_LISTNUMBER)

            '保存
            For cnt = 1 To dbHeader.TableValue.Rows.Count

                row = "lListWidth=" & lstHeaderSize(cnt)
                where = "lID=" & dbHeader.TableValue.Rows(cnt - 1).Item(C_VIEWLIST_ID)

                ' Each update targets one row by its lID. The loop stops at the first failed
                ' update, so later columns keep their old widths. The width list must have more
                ' entries than there are rows, or the index goes out of range.
                chk = dbHeader.DBUpdate(row, where, False)

                '障害No.25 定型文の保存が反映されないことがあります。
                If chk = False Then Exit For
            Next
        End If

        Return True
    End Function

    ''' <summary>
    ''' DataGridView用のコンボボックスセル作成関数
    ''' </summary>
    ''' <param name="iType">コンボボックスのタイプ</param>
    ''' <param name="lstList">表示するリスト(DataGridViewComboBoxType.Otherの時)</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DataGridView_SetComboBoxCell(iType As DataGridViewComboBoxType, Optional lstList As List(Of String) = Nothing,
                                                Optional cSearch As clsDataTable = Nothing) As DataGridViewComboBoxCell
        ' Returns a new cell each call. Fixed types get their captions as plain strings; SearchCol
        ' needs cSearch and Other needs lstList, and each throws if that argument is left as
        ' Nothing.
        Dim cmbCol As DataGridViewComboBoxCell
        Dim lstText As New List(Of String)

        '検索列コンボボックス用
        Dim tSearch As T_SEARCH

        cmbCol = New DataGridViewComboBoxCell
        cmbCol.DisplayStyle = DataGridViewComboBoxDisplayStyle.ComboBox
        cmbCol.FlatStyle = FlatStyle.Popup

        Select Case iType
            Case DataGridViewComboBoxType.AndOr
                lstText.Add("AND")
                lstText.Add("OR")

            Case DataGridViewComboBoxType.Sort
                'ソート用コンボボックス
                lstText.Add(My.Resources.Column_Sort_Descending)
                lstText.Add(My.Resources.Column_Sort_Ascending)

            Case DataGridViewComboBoxType.ConvBigSmall
                '大文字小文字変換ルール
                lstText.Add(My.Resources.Column_CSVConvert_BigSmall_BigToSmall)
                lstText.Add(My.Resources.Column_CSVConvert_BigSmall_SmallToBig)

            Case DataGridViewComboBoxType.ConvHanZen
                '半角全角変換ルール
                lstText.Add(My.Resources.Column_CSVConvert_HanZen_HanToZen)
                lstText.Add(My.Resources.Column_CSVConvert_HanZen_ZenToHan)
                lstText.Add(My.Resources.Column_CSVConvert_HanZen_HanToZen_NotKana)
                lstText.Add(My.Resources.Column_CSVConvert_HanZen_ZenToHan_NotKana)

            Case DataGridViewComboBoxType.ConvHiraKana
                'ひらがなカタカナ変換ルール
                lstText.Add(My.Resources.Column_CSVConvert_HiraKana_HiraToKana)
                lstText.Add(My.Resources.Column_CSVConvert_HiraKana_KanaToHira)

            Case DataGridViewComboBoxType.ConvNumKanji
                '数字漢字変換ルール
                lstText.Add(My.Resources.Column_CSVConvert_ZenNum_NumKanji)
                lstText.Add(My.Resources.Column_CSVConvert_ZenNum_NumKanjiFigure)

                '**************************************************************
                '検索列プルダウン
            Case DataGridViewComboBoxType.SearchCol
                ' Each search definition row becomes a T_SEARCH item; CStr and CInt throw on a
                ' DBNull in any of these columns.
                For Each reg As DataRow In cSearch.GetAllRows
                    tSearch = New T_SEARCH
                    With tSearch
                        .sColName = CStr(reg("sColumn"))
                        .sDBName = CStr(reg("sDBName"))
                        .iType = CInt(reg(C_VIEWLIST_TYPE))
                        .sList = CStr(reg("sComboList"))

                    End With
                    cmbCol.Items.Add(tSearch)
                Next
                ' Display and value members are set only for SearchCol, the one case that adds
                ' objects rather than strings.
                cmbCol.ValueMember = "ID"
                cmbCol.DisplayMember = "Value"
                '**************************************************************
            Case DataGridViewComboBoxType.Other
                '引数で渡された文字列をセットする
                For cnt As Integer = 0 To lstList.Count - 1
                    lstText.Add(lstList(cnt))
                Next
        End Select

        '作成済みの項目をリストに追加
        For i As Integer = 0 To lstText.Count - 1
            ' For SearchCol lstText stays empty, so this loop adds nothing after the T_SEARCH
            ' items.
            cmbCol.Items.Add(lstText(i))
        Next

        Return cmbCol
    End Function

    ''' <summary>
    ''' Moves every selected row one place up or down while keeping blocks of adjacent selected rows
    ''' together. lstRowNoNext collects each row's final index so the selection can be restored at
    ''' the end.
    ''' </summary>
    Public Sub DataGridView_SelectedRowUpDown(ByRef dgv As AecDataGridView, bUp As Boolean)
        Dim before, start, iAdd As Integer

        Dim row As DataGridViewRow

        '上下移動時に移動先に選択された行がある場合の処理
        Dim lstRowNoNext As New List(Of Integer)

        With dgv
            If bUp Then
                '上に移動する
                start = 0
                iAdd = -1
                ' Rows are handled from the top down. OrderBy buffers the whole selection before
                ' the first step, so removing and reinserting rows inside the loop does not
                ' disturb the enumeration.
                For Each row In .SelectedRows.Cast(Of Object).Select(Function(r) DirectCast(r, DataGridViewRow)).OrderBy(Function(r) r.Index)
                    before = row.Index

                    '一番上にある場合か、下に隣接する行が選択されている場合
                    If before = start Then
                        ' A row already at the edge stays put; its index is recorded so the rows
                        ' next to it see that the space ahead is taken.
                        lstRowNoNext.Add(before)
                    Else
                        '下に隣接する行が既に選択されている場合
                        If lstRowNoNext.Contains(before + iAdd) Then
                            ' The row ahead stayed or moved into this row's target, so this row
                            ' stays as well. For example, with rows 0 and 1 selected neither
                            ' moves, while with rows 2 and 3 selected they move to 1 and 2.
                            lstRowNoNext.Add(before)
                        Else
                            '上に移動
                            lstRowNoNext.Add(before + iAdd)
                            ' Moving is done by removing the row and inserting it one place ahead,
                            ' which pushes the displaced row back into the gap.
                            .Rows.Remove(row)
                            .Rows.Insert(before + iAdd, row)
                        End If
                    End If

                Next

            Else
                '下に移動する
                start = .Rows.Count - 1
                iAdd = 1
                ' The downward case mirrors the upward one, handling rows from the bottom up so
                ' lower rows move before the rows above them look at their target.
                For Each row In .SelectedRows.Cast(Of Object).Select(Function(r) DirectCast(r, DataGridViewRow)).OrderByDescending(Function(r) r.Index)
                    before = row.Index

                    '一番下にある場合か、上に隣接する行が選択されている場合
                    If before = start Then
                        lstRowNoNext.Add(before)
                    Else
                        '上に隣接する行が既に選択されている場合
                        If lstRowNoNext.Contains(before + iAdd) Then
                            lstRowNoNext.Add(before)
                        Else
                            '下に移動
                            lstRowNoNext.Add(before + iAdd)
                            .Rows.Remove(row)
                            .Rows.Insert(before + iAdd, row)
                        End If
                    End If

                Next
            End If

            '選択をクリア
            .ClearSelection()

            '上下移動時に移動先に選択された行がある場合の処理
            For Each cnt As Integer In lstRowNoNext
                ' Reselects the rows at their final positions, since moving rows does not carry
                ' the selection reliably.
                .Rows(cnt).Selected = True
            Next
        End With
    End Sub
    ''' <summary>
    ''' Items are KeyValuePair(ID, text), matching the Key and Value members set by ComboBox_Set.
    ''' BeginUpdate and EndUpdate stop repainting while the list is rebuilt.
    ''' </summary>
    Public Sub ComboBox_SetDBData(ByRef cCombo As AecComboBox, ByRef cData As clsDataTable, ByVal sID As String,
                                   ByVal sValue As String, ByVal oSel As Object, Optional ByVal bFirstIsEmpty As Boolean = True, Optional ByVal bJTF As Boolean = False)
        Dim sTmpText As String

        Call cCombo.BeginUpdate()
        cCombo.Items.Clear()
        cCombo.Text = ""

        For Each reg As DataRow In cData.GetAllRows
            sTmpText = reg(sValue).ToString

            If bJTF Then
                ' Only the exact forms .lof and .LOF are removed; other casings stay in the text.
                sTmpText = sTmpText.Replace(".lof", "")
                sTmpText = sTmpText.Replace(".LOF", "")
            End If

            cCombo.Items.Add(New KeyValuePair(Of String, String)(reg(sID).ToString, sTmpText))
        Next

        '最初に空の行を追加するかを判断する
        If bFirstIsEmpty = True Then
            ' The blank entry has key "0" and goes at index 0, so an integer oSel counts it as a
            ' position.
            cCombo.Items.Insert(0, New KeyValuePair(Of String, String)("0", ""))
        End If

        ' oSel picks the selection by type: a non-empty String sets SelectedText, a non-zero
        ' Integer is an item index, and anything else is matched as an item. A Long or other
        ' numeric type is not Integer and falls into that last branch.
        If TypeOf oSel Is String Then
            If CStr(oSel) <> "" Then
                cCombo.SelectedText = CStr(oSel)
            End If
        ElseIf TypeOf oSel Is Integer Then
            If CInt(oSel) <> 0 Then
                cCombo.SelectedIndex = CInt(oSel)
            End If
        Else
            cCombo.SelectedItem = oSel
        End If

        ' When nothing ended up selected, the first item is chosen; an empty list keeps no
        ' selection.
        If cCombo.Items.Count > 0 And cCombo.SelectedIndex < 0 Then cCombo.SelectedIndex = 0
        Call cCombo.EndUpdate()
    End Sub

    ''' <summary>
    ''' DBからコンボボックスに設定する。
    ''' </summary>
    ''' <param name="cbCombo">設定対象のコンボボックスコントロール</param>
    ''' <param name="sTableName">設定するデータが入っているテーブル</param>
    ''' <param name="sWhere">設定するデータの抽出条件</param>
    ''' <param name="oSel">表示・選択されているデータ</param>
    ''' <remarks></remarks>
    Public Sub ComboBox_Set(ByRef cbCombo As AecComboBox, ByVal sTableName As String, Optional ByVal sWhere As String = "", Optional ByRef oSel As Object = Nothing, Optional ByVal bFirstIsEmpty As Boolean = True)

        ' The three lookup tables map each supported source to its ID column, display column and
        ' sort column. They are rebuilt on every call, and an unlisted table name throws
        ' KeyNotFoundException at the lookup.
        Dim dicIDColumn, dicValColumn, dicSort As New Dictionary(Of String, String)
        Dim dbCombo As clsDataTable
        Dim sTable As String
        Dim bJTF As Boolean = False

        dicIDColumn.Add("tblInyo", C_VIEWLIST_ID)
        dicValColumn.Add("tblInyo", "sData")
        dicSort.Add("tblInyo", C_VIEWLIST_ID)

        dicIDColumn.Add("tblBunrui1", C_VIEWLIST_ID)
        dicValColumn.Add("tblBunrui1", "sData")
        dicSort.Add("tblBunrui1", C_VIEWLIST_ID)

        dicIDColumn.Add("tblBunrui2", C_VIEWLIST_ID)
        dicValColumn.Add("tblBunrui2", "sData")
        dicSort.Add("tblBunrui2", C_VIEWLIST_ID)

        dicIDColumn.Add("tblPattern", C_VIEWLIST_ID)
        dicValColumn.Add("tblPattern", "sData")
        dicSort.Add("tblPattern", C_VIEWLIST_ID)

        dicIDColumn.Add("JTF", C_VIEWLIST_ID)
        dicValColumn.Add("JTF", "sFileName")
        dicSort.Add("JTF", C_VIEWLIST_ID)

        '代紙マスター用
        dicIDColumn.Add("tblDaishi", C_VIEWLIST_ID)
        dicValColumn.Add("tblDaishi", "sName")
        dicSort.Add("tblDaishi", "lSort")

        dicIDColumn.Add("tblSeisakuTanto", C_VIEWLIST_ID)
        dicValColumn.Add("tblSeisakuTanto", "sData")
        dicSort.Add("tblSeisakuTanto", C_VIEWLIST_ID)

        dicIDColumn.Add("tblMentsuke", C_VIEWLIST_ID)
        dicValColumn.Add("tblMentsuke", "sData")
        dicSort.Add("tblMentsuke", C_VIEWLIST_ID)

        'CSVインポート設定用追加
        dicIDColumn.Add("tblCSVImportDef", C_VIEWLIST_ID)
        dicValColumn.Add("tblCSVImportDef", "sName")
        dicSort.Add("tblCSVImportDef", C_VIEWLIST_ID)

        'オフセット作業台帳(WG66)
        dicIDColumn.Add("tblOffset", C_VIEWLIST_ID)
        dicValColumn.Add("tblOffset", "sName")
        dicSort.Add("tblOffset", C_VIEWLIST_ID)

        ' These names are the properties of the KeyValuePair items added by ComboBox_SetDBData.
        cbCombo.DisplayMember = "Value"
        cbCombo.ValueMember = "Key"

        sTable = sTableName
        Select Case sTable
            ' JTF is not a table of its own: rows come from tblPattern, showing sFileName with the
            ' .lof extension stripped. The lookups below still use the name JTF.
            Case "JTF"
                bJTF = True
                sTable = "tblPattern"
        End Select

        dbCombo = New clsDataTable(sTable)
        ' sWhere is passed through unchanged, so an empty string selects every row of the table.
        Call dbCombo.DBSelect(sWhere, dicSort(sTableName))

        Call ComboBox_SetDBData(cbCombo, dbCombo, dicIDColumn(sTableName), dicValColumn(sTableName), oSel, bFirstIsEmpty, bJTF)
    End Sub

    ''' <summary>
    ''' Parses text of the form key:value|key:value. Each piece must split into exactly two parts,
    ''' so "1:A|2:B|bad|3:C:D" adds only 1/A and 2/B. Items are appended to the list without
    ''' clearing it first.
    ''' </summary>
    Public Sub ComboBox_Set(ByRef cbCombo As AecComboBox, ByVal sComboList As String, ByVal bFirstEmptyRow As Boolean)

        Dim asList() As String
        Dim asColumn() As String
        Dim kvp As KeyValuePair(Of String, String)

        asList = Split(sComboList, "|")
        If bFirstEmptyRow Then
            cbCombo.Items.Add(New KeyValuePair(Of String, String)("", ""))
        End If

        For i As Integer = 0 To asList.Count - 1
            asColumn = Split(asList(i), ":")
            If asColumn.Count = 2 Then
                kvp = New KeyValuePair(Of String, String)(asColumn(0), asColumn(1))

                cbCombo.Items.Add(kvp)
            End If
        Next

        cbCombo.DisplayMember = "Value"
        cbCombo.ValueMember = "Key"
    End Sub

    ''' <summary>
    ''' When the first-level category changes, the second-level list is refilled with entries for
    ''' that category and no blank line. The pattern list is then refilled with patterns attached
    ''' directly to the category (lBunrui2ID=0).
    ''' </summary>
    Public Sub ComboBox_Bunrui1_Selected(ByRef cbBunrui1 As AecComboBox, ByRef cbBunrui2 As AecComboBox, ByRef cbPattern As AecComboBox,
                                         iPrintSide As Integer, bPatternFirstIsEmpty As Boolean)
        Dim sKey, sWhere As String

        '選択されている文類を取得
        sKey = cbBunrui1.GetSelectedItem_KVP_Key

        If sKey = "" Then Exit Sub

        ' The key is put into the SQL unquoted, so it must be a numeric ID.
        sWhere = "lBunrui1ID=" & sKey
        Call ComboBox_Set(cbBunrui2, "tblBunrui2", sWhere, Nothing, False)

        'パターンコンボボックスの設定
        If Not cbPattern Is Nothing Then
            sWhere = "lBunrui1ID=" & sKey
            SearchString_CombineAnd(sWhere)
            sWhere = sWhere & "lBunrui2ID=0"

            '表か裏かを考慮する
            If iPrintSide <> -1 Then
                SearchString_CombineAnd(sWhere)
                sWhere = sWhere & "lPrintSide=" & CStr(iPrintSide)
            End If
            Call ComboBox_Set(cbPattern, "tblPattern", sWhere, Nothing, bPatternFirstIsEmpty)
        End If
    End Sub

    ''' <summary>
    ''' Refills the pattern list for the chosen first- and second-level categories, treating no
    ''' second-level selection as 0.
    ''' </summary>
    Public Sub ComboBox_Bunrui2_Selected(ByRef cbBunrui1 As AecComboBox, ByRef cbBunrui2 As AecComboBox, ByRef cbPattern As AecComboBox,
                                         iPrintSide As Integer, bPatternFirstIsEmpty As Boolean)
        Dim sKey1, sKey2, sWhere As String

        '選択されている文類を取得
        sKey1 = cbBunrui1.GetSelectedItem_KVP_Key
        sKey2 = cbBunrui2.GetSelectedItem_KVP_Key

        If sKey1 = "" Then Exit Sub

        sWhere = "lBunrui1ID=" & sKey1
        SearchString_CombineAnd(sWhere)
        sWhere = sWhere & "lBunrui2ID=" & IIf(sKey2 <> "", sKey2, "0")
        SearchString_CombineAnd(sWhere)
        ' The print side condition is always added here, whatever value is passed.
        sWhere = sWhere & "lPrintSide=" & CStr(iPrintSide)
        Call ComboBox_Set(cbPattern, "tblPattern", sWhere, Nothing, bPatternFirstIsEmpty)

    End Sub

    ''' <summary>
    ''' Fills the combo with T_SEARCH items built from tblSearch rows for the given search type in
    ''' lSort order, optionally after a blank item. Index 0 is selected at the end, which throws if
    ''' no item was added.
    ''' </summary>
    Public Sub ComboBox_GenkoColumnSet(ByRef cbCombo As AecComboBox, ByVal lSearchType As Long, ByVal bFirstEmptyRow As Boolean)
        Dim dbSearch As New clsDataTable("tblSearch")
        Dim tSearch As T_SEARCH

        Call dbSearch.DBSelect("lSearchType=" & CStr(lSearchType), "lSort")

        'コンボボックスに項目を追加
        cbCombo.Items.Clear()

        '最初に空行を追加する
        If bFirstEmptyRow Then
            Dim T_Search_Blank As New T_SEARCH
            T_Search_Blank.sColName = ""
            tSearch.sDBName = ""
            tSearch.iType = 0
            tSearch.sList = ""
            tSearch.sTableName = ""

            cbCombo.Items.Add(T_Search_Blank)
        End If

        For Each reg As DataRow In dbSearch.GetAllRows
            tSearch = New T_SEARCH
            With tSearch
                .sColName = CStr(reg("sColumn"))
                .sDBName = CStr(reg("sDBName"))
                .iType = CInt(reg(C_VIEWLIST_TYPE))
                .sList = CStr(reg("sComboList"))
                .sTableName = CStr(reg("sTableName"))

            End With
            cbCombo.Items.Add(tSearch)
        Next
        ' Index 0 is the blank item when bFirstEmptyRow is True, otherwise the first search
        ' definition.
        cbCombo.SelectedIndex = 0

    End Sub

    '******************************************************************************
    '引数　：fForm 対象フォーム
    '戻り値：無し
    '機能　：フォームの高さをディスプレイサイズに変換する
    '備考　：
    '作成日：2023/08/26
    '******************************************************************************
    Public Sub Form_HeightSizeChange(ByRef fForm As Form)
        ' WorkingArea is the primary display minus the taskbar; the form is only ever made
        ' shorter, and its width and position stay as they are.
        Dim dispHeight As Integer = SystemInformation.WorkingArea.Height   'タスクバー領域を除く
        Dim nowHeight As Integer = fForm.Height

        If dispHeight < nowHeight Then '現在のフォームサイズが大きければ修正
            fForm.Height = dispHeight
        End If

    End Sub

    '******************************************************************************
    '引数　：parent 対象コントロール
    '戻り値：配下の全コントロール（子孫を含む）
    '機能　：コントロール配下のコントロールを再帰的に取得する
    '******************************************************************************
    Public Function GetAllControls(ByVal parent As Control) As Control()
        ' Depth-first: each child is followed by all of its descendants before its next sibling,
        ' and the parent itself is not included. A form holding a panel that contains one button
        ' gives the panel, then the button.
        Dim lstControl As New List(Of Control)
        For Each ctl As Control In parent.Controls
            lstControl.Add(ctl)
            lstControl.AddRange(GetAllControls(ctl))
        Next
        Return lstControl.ToArray()
    End Function

End Module
