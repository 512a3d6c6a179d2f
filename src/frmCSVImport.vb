' Imports a CSV file and maps its fields onto a fixed list of database columns before registering
' every record. The mapping grid is filled once from the lType=1 column table. The CSV preview
' shows one record at a time. The pairing between the two lives in _dicRelation, and per-row
' conversion options live in _lstConvertSetting. ViewImportCSV rebuilds both grids from that
' shared state, so every button that changes a mapping or a setting ends by calling it. A CSV must
' be loaded before the grouped buttons are enabled. Named mappings can be saved to, loaded from
' and deleted in tblCSVImportDef, and the import builds reordered, converted copies of the records
' before checking and registering them.
Imports System.IO


Public Class frmCSVImport

#Region "定数（列挙型）"

    ''' <summary>
    ''' Column indexes of the CSV preview grid: a mapped marker, the 1-based field number, and the
    ''' field text of the record currently shown.
    ''' </summary>
    Public Enum emCSV
        eAsterisk
        eNo
        eReadCol
    End Enum

    ''' <summary>
    ''' Column indexes of the mapping grid: the row number, the database column name, the
    ''' conversion-setting marker, and the mapped CSV field shown as "NNN|text".
    ''' </summary>
    Public Enum emRelation
        eNo
        eGenkoCol
        eSetting
        eReadCol
    End Enum

#End Region

#Region "変数"

    ''' <summary>CSVデータ格納Dic（行Noは0スタート）</summary>
    Dim _lstImportCSV As List(Of Dictionary(Of Integer, String))

    ''' <summary>現在表示中のCSV行No</summary>
    Dim _iNowCSVRow As Integer

    ''' <summary>現画面の関連付けコレクション(Keyは現画面dgvRelationの行No　値はCSVの行No)</summary>
    Dim _dicRelation As Dictionary(Of Integer, Integer)

    ''' <summary>データベースの列表示順序変換用コレクション(Keyはtbl_CsvImportColumnのlID　値はdgvRelationの行No)</summary>
    Dim _dicRowNoDBColExchange As Dictionary(Of Integer, Integer)

    '変換設定保存用
    ''' <summary>変換設定</summary>
    Dim _lstConvertSetting As List(Of mdImport.T_CSVConvertSetting)

    ''' <summary>変換設定が不可のカラムの行Noを保持</summary>
    Dim _lstDisableConvert As List(Of String)

    '関連付け設定保存用
    ''' <summary>CSVインポート定義</summary>
    Dim _cCSVImportDef As clsDataTable

    ''' <summary>CSVインポート項目</summary>
    Dim _cCsvImportColumn As clsDataTable

    ''' <summary>コントロール有効無効化クラス</summary>
    Dim _cControlEnable As clsControlEnable

    ''' <summary>
    ''' Becomes True only after gf_MSD_REGIST succeeds, so whoever opened the form can read Import
    ''' after it closes to see whether records were added.
    ''' </summary>
    Dim _bImport As Boolean

    ''' <summary>
    ''' MSD列順に自身のヘッダーを格納するためのコレクション
    ''' </summary>
    Dim _lstMSDHeader As List(Of String)

#End Region

    ''' <summary>
    ''' Both accessors go straight to _bImport; the setter parameter shadows the field, which is why
    ''' the field is reached through Me.
    ''' </summary>
    Public Property Import As Boolean
        Set(ByVal _bImport As Boolean)
            Me._bImport = _bImport
        End Set
        Get
            Return _bImport
        End Get
    End Property

#Region "コンストラクタ"

    ''' <summary>
    ''' Builds the empty collections that the rest of the form fills. It also registers the controls
    ''' that must stay disabled until a CSV is loaded, so that one CheckControlEnable call switches
    ''' them all together.
    ''' </summary>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        '変換設定関連
        _lstConvertSetting = New List(Of mdImport.T_CSVConvertSetting)
        ' Holds three-digit row numbers such as "005", not indexes, because it is compared against
        ' the text in the mapping grid's number column.
        _lstDisableConvert = New List(Of String)()

        '関連付け設定関連
        _cCSVImportDef = New clsDataTable("tblCSVImportDef", Nothing)
        ' Filled in grid-row order by Form_Init, so position n holds the database column name of
        ' mapping-grid row n.
        _lstMSDHeader = New List(Of String)

        '関連付けデータGet用Dic
        _dicRelation = New Dictionary(Of Integer, Integer)
        ' Maps a column lID to its grid row because the grid is ordered by lID and row positions
        ' are what _dicRelation and the conversion settings store.
        _dicRowNoDBColExchange = New Dictionary(Of Integer, Integer)

        _cCsvImportColumn = New clsDataTable("tblCSVImportColumn", Nothing)

        'ポジション制御
        _cControlEnable = New clsControlEnable
        ' Every control added here is disabled by Form_Init and enabled by btnReference_Click
        ' after a CSV opens successfully.
        _cControlEnable.Add(btnSaveImportDef)
        _cControlEnable.Add(btnDeleteImportDef)
        _cControlEnable.Add(btnSetting)
        _cControlEnable.Add(btnConfigCopy)
        _cControlEnable.Add(btnRelease)
        _cControlEnable.Add(btnAllSetting)
        _cControlEnable.Add(btnAllRelease)
        _cControlEnable.Add(btnConfig)
        _cControlEnable.Add(btnPrev)
        _cControlEnable.Add(btnNext)
        _cControlEnable.Add(cbImportDef)
        _cControlEnable.Add(btnAllSettingHeaderCheck)

        ' No import has happened yet; btnImport_Click sets this to True after a successful
        ' registration.
        _bImport = False
    End Sub

#End Region


#Region "フォームイベント"

    Private Sub frmCSVImport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Initialisation must finish before the form is sized, because Form_Init sets the grid row
        ' counts.
        clsLog.info("CSV取り込み画面 Load")

        '初期設定
        Call Form_Init()

        'フォームのサイズ設定
        Call Form_HeightSizeChange(Me)

        'マウスカーソルを元に戻す
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

#End Region

#Region "Form_Init"

    ''' <summary>
    ''' 初期設定
    ''' </summary>
    Private Sub Form_Init()
        '初期値を退避します。
        Call SetFormControlInitValue()


        'CSVインポートカラムFetch
        _cCsvImportColumn.DBSelect("lType=1", "lID", Nothing, 0, False)
        ' Keeps every saved import definition in memory; LoadCSVImportDef reads mappings from this
        ' copy when a definition is chosen.
        _cCSVImportDef.DBSelect("", "lID", Nothing, 0, False)

        'グリッド設定
        With dgvRelation
            ' One mapping row per lType=1 column, in lID order, so grid row index and column order
            ' stay aligned with the two exchange collections.
            .RowCount = _cCsvImportColumn.TableValue.Rows.Count
            ' Column positions follow emRelation, which the rest of the form uses to address
            ' cells.
            .ColumnCount = 4
            .RowHeadersVisible = False

            .Columns(0).HeaderText = ""
            .Columns(1).HeaderText = My.Resources.Resources.Column_DGVHeader_DBColumn
            .Columns(2).HeaderText = My.Resources.Resources.Column_DGVHeader_Config
            .Columns(3).HeaderText = My.Resources.Resources.Column_DGVHeader_CSVColumn


            .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns(0).Width = 50
            .Columns(1).Width = 200
            .Columns(2).Width = 50
            .Columns(3).Width = 290
        End With

        Dim iIndex As Integer = 0

        '列表示順でグリッドに設定
        For Each dr As DataRow In _cCsvImportColumn.TableValue.Rows
            ' Row numbers are 1-based and zero-padded, so index 4 becomes "005"; the same format
            ' is stored in _lstDisableConvert.
            dgvRelation(emRelation.eNo, iIndex).Value = Format(iIndex + 1, "000")
            dgvRelation(emRelation.eGenkoCol, iIndex).Value = dr("sName")

            ' Columns flagged with lDisableConvert = "1" are recorded by row number so that the
            ' conversion-setting handlers can refuse them.
            If dr("lDisableConvert") = "1" Then
                _lstDisableConvert.Add(Format(iIndex + 1, "000"))
            End If

            '列の表示順位置と列の並び順が異なるための置換えコレクション
            _dicRowNoDBColExchange.Add(dr("lID"), iIndex)
            _lstMSDHeader.Add(dr("sDBColName"))
            ' Incremented after both collections are written so they share the same row index.
            iIndex += 1
        Next

        'グリッド設定
        With dgvCSVList
            ' Ten empty placeholder rows until a record is shown; ViewImportCSV replaces the count
            ' with the field count of the current record.
            .RowCount = 10
            ' Column positions follow emCSV.
            .ColumnCount = 3
            .RowHeadersVisible = False

            .Columns(0).HeaderText = ""
            .Columns(1).HeaderText = My.Resources.Resources.Column_DGVHeader_No
            .Columns(2).HeaderText = My.Resources.Resources.Column_DGVHeader_CSVColumn

            .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns(0).Width = 20
            .Columns(1).Width = 60
            .Columns(2).Width = 220
        End With

        '分類セット
        ComboBox_Set(cbBunrui1O, "tblBunrui1", "", Nothing, True)

        '分類セット
        ComboBox_Set(cbBunrui1U, "tblBunrui1", "", Nothing, True)

        '制作担当者セット
        ComboBox_Set(cbSeisakuTanto, "tblSeisakuTanto", "", Nothing, True)

        'インポート定義セット
        ComboBox_Set(cbImportDef, "tblCSVImportDef", "lSubNo=1", Nothing, True)

        ' The default order date is today; btnImport_Click fills a blank date later anyway.
        txtOrderDate.Text = Date.Today
        chkHeader1Row.Checked = True

        ' Sorting is turned off because row positions in both grids are the keys and values of
        ' _dicRelation; a sort would break the mapping.
        dgvCSVList.NotSortable()
        dgvRelation.NotSortable()

        'ポジション制御
        _cControlEnable.CheckControlEnable(False)

    End Sub

#End Region


#Region "連動コンボボックス"


    ''' <summary>
    ''' 分類１選択変更 > 分類２を絞込み
    ''' </summary>
    Private Sub cbOBunrui1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBunrui1O.SelectedIndexChanged

        ' The O and U combobox sets share the same filtering helpers and differ only in the
        ' controls passed and the 0 or 1 argument.
        Call ComboBox_Bunrui1_Selected(cbBunrui1O, cbBunrui2O, cbPatternO, 0, False)

    End Sub

    ''' <summary>
    ''' 分類2選択変更 > 分類1を絞込み
    ''' </summary>
    Private Sub cbOBunrui2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBunrui2O.SelectedIndexChanged

        Call ComboBox_Bunrui2_Selected(cbBunrui1O, cbBunrui2O, cbPatternO, 0, False)

    End Sub


    ''' <summary>
    ''' 分類１選択変更 > 分類２を絞込み
    ''' </summary>
    Private Sub cbUBunrui1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBunrui1U.SelectedIndexChanged

        ' Same filtering as the O set, applied to the U controls with 1 instead of 0.
        Call ComboBox_Bunrui1_Selected(cbBunrui1U, cbBunrui2U, cbPatternU, 1, False)

    End Sub

    ''' <summary>
    ''' 分類2選択変更 > 分類1を絞込み
    ''' </summary>
    Private Sub cbUBunrui2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBunrui2U.SelectedIndexChanged

        Call ComboBox_Bunrui2_Selected(cbBunrui1U, cbBunrui2U, cbPatternU, 1, False)

    End Sub


#End Region




#Region "ボタン"

    ''' <summary>
    ''' 閉じるボタン処理
    ''' </summary>
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Closing here does not change _bImport, so the caller sees no import.
        Me.Close()

    End Sub

    ''' <summary>
    ''' 参照ボタン処理
    ''' </summary>
    Private Sub btnReference_Click(sender As Object, e As EventArgs) Handles btnReference.Click

        'Configファイルから初期フォルダ取得
        Dim sFolder As String = gf_FileFolder_Get("BCPInstallPath", False)
        'csvフォルダまでの初期フォルダ設定
        GetInitFolderFromConfig(sFolder, "CSV")

        'ファイル選択ダイアログ
        Call gf_Dialog_FileSelect(txtCSVFilePath, 2, sFolder)


        ' Every record of the file is read into memory here; later steps work on that list.
        Dim cCSV As New clsCSV
        ' Cancelling the file dialog leaves the path empty, and then nothing is reloaded.
        If txtCSVFilePath.Text <> "" Then
            If cCSV.CSVFileOpen(txtCSVFilePath.Text, False, False) Then
                'CSVファイルが選択されていればデータを格納
                _lstImportCSV = cCSV.csv

                '１行目を表示
                _iNowCSVRow = 0
                ' The view starts at record 0, which the header-check button also treats as the
                ' header row.
                Call ViewImportCSV(_iNowCSVRow)

                'インポート定義セット
                ComboBox_Set(cbImportDef, "tblCSVImportDef", "lSubNo=1", Nothing, True)

                'ポジション制御
                _cControlEnable.CheckControlEnable(True)

                '前回設定読込み
                Call SetDisplayValueFromXML()

            Else
                ShowMessage("E", My.Resources.Resources.Msg_E_File_Read, "")
                ' Clearing the path stops a later Reference click from treating the failed file as
                ' loaded.
                txtCSVFilePath.Text = ""
            End If
        End If

    End Sub

#End Region

#Region "注文日クリック"

    ''' <summary>
    ''' 注文日クリック処理
    ''' </summary>
    Private Sub txtOrderDate_Click(sender As Object, e As EventArgs) Handles txtOrderDate.Click

        'datepickerを表示
        gs_Calender_DateSet(txtOrderDate)

    End Sub

#End Region

#Region "インポート定義"

    ''' <summary>
    ''' インポート定義の追加/編集ボタン処理
    ''' </summary>
    Private Sub btnSaveImportDef_Click(sender As Object, e As EventArgs) Handles btnSaveImportDef.Click
        ' One connection serves both the delete and the insert, so an update replaces the old rows
        ' inside a single transaction.
        Dim cCSVImportDef As New clsDBConnection
        Dim cCsv_Import_DefTbl As New clsDataTable("tblCSVImportDef", cCSVImportDef)
        Dim drImportDef As DataRow
        Dim msgResult As DialogResult
        Dim lImportDefID As Long
        Dim iSubNo As Integer
        Dim sTemp() As String
        Dim bUpdate As Boolean = False
        Dim bResult As Boolean


        '未入力なら処理しない
        If cbImportDef.Text = "" Then
            Return
        Else

            Dim cCSVImportDef_new = New clsDataTable("tblCSVImportDef", cCSVImportDef)
            Dim lRecordCount As Long = 0
            Dim dtTemp As DataTable
            ' Single quotes are doubled before the name goes into the filter, so a name like
            ' O'Neil becomes 'O''Neil' in the condition.
            lRecordCount = cCSVImportDef_new.DBSelectCount("sName='" & Replace(cbImportDef.Text, "'", "''") & "'")
            If lRecordCount <> 0 Then
                '同じ名前があるとき
                msgResult = ShowMessage("C", My.Resources.Resources.Msg_C_CSVImport_Update, "")
                If msgResult = System.Windows.Forms.DialogResult.Cancel Then Return
                bUpdate = True
                ' An existing name keeps its lID; its old rows are deleted before the new rows are
                ' inserted under the same ID.
                dtTemp = cCSVImportDef_new.DBSelect("sName='" & Replace(cbImportDef.Text, "'", "''") & "'", "", Nothing, 0, False)
                lImportDefID = dtTemp.Rows(0)("lID")

            Else
                '同じ名前がないとき
                msgResult = ShowMessage("C", My.Resources.Resources.Msg_C_CSVImport_New, "")
                If msgResult = System.Windows.Forms.DialogResult.Cancel Then Return
                ' A new definition takes the highest lID among lSubNo=1 rows plus one; with a
                ' maximum of 7 the new ID is 8.
                lImportDefID = cCsv_Import_DefTbl.DBGetMax("lID", "lSubNo=1") + 1
            End If

            'DB関連付け項目レコード取得
            _cCsvImportColumn.DBSelect("lType=1", "lID", Nothing, 0, False)

            ' Sub numbers count only mapped rows: if grid rows 0, 3 and 5 are mapped, they are
            ' saved with lSubNo 1, 2 and 3.
            iSubNo = 1
            For i As Integer = 0 To dgvRelation.Rows.Count - 1
                ' ViewImportCSV writes "" into every unmapped row, so only paired rows produce a
                ' record.
                If dgvRelation(emRelation.eReadCol, i).Value.ToString <> "" Then
                    'レコード設定
                    drImportDef = cCsv_Import_DefTbl.TableValue.NewRow
                    drImportDef("lID") = lImportDefID
                    drImportDef("lSubNo") = iSubNo
                    drImportDef("sName") = cbImportDef.Text
                    'ここで名寄せ先DB列とマッチング
                    For Each drDBCol As DataRow In _cCsvImportColumn.GetAllRows
                        ' The grid shows only the column name, so the lID stored in lDBCol is
                        ' found by matching that name.
                        If drDBCol("sName") = dgvRelation(emRelation.eGenkoCol, i).Value Then
                            drImportDef("lDBCol") = drDBCol("lID")
                            Exit For
                        End If
                    Next
                    ' The cell holds "NNN|text"; only the number before the first "|" is used, so
                    ' "003|abc" is stored as CSV column 2.
                    sTemp = Split(dgvRelation(emRelation.eReadCol, i).Value, "|")
                    drImportDef("lCSVCol") = Val(sTemp(0)) - 1
                    ' A conversion setting's lDBCol is a grid row index, not a column lID, so it
                    ' is compared with the row counter.
                    For Each ConvSet As mdImport.T_CSVConvertSetting In _lstConvertSetting
                        If ConvSet.lDBCol = i Then
                            drImportDef("lBigToSmall") = ConvSet.lBigToSmall
                            drImportDef("lHanToZen") = ConvSet.lHanToZen
                            drImportDef("lKanaToHira") = ConvSet.lKanaToHira
                            drImportDef("lNumToKanji") = ConvSet.lNumToKanji

                            drImportDef("lBigToSmallOrder") = ConvSet.lBigToSmallOrder
                            drImportDef("lHanToZenOrder") = ConvSet.lHanToZenOrder
                            drImportDef("lKanaToHiraOrder") = ConvSet.lKanaToHiraOrder
                            drImportDef("lNumToKanjiOrder") = ConvSet.lNumToKanjiOrder

                            drImportDef("sInit") = ConvSet.sInit
                            Exit For
                        End If
                    Next
                    iSubNo = iSubNo + 1
                    ' Rows are added to the in-memory table only; DBInsert writes them all at once
                    ' below.
                    cCsv_Import_DefTbl.TableValue.Rows.Add(drImportDef)
                End If
            Next

            bResult = True
            ' Delete and insert either both commit or both roll back.
            cCSVImportDef.DBBeginTransaction()
            If bUpdate Then
                clsLog.info("インポート定義追加 削除ID：" & lImportDefID & "　削除")
                bResult = cCsv_Import_DefTbl.DBDelete("lID = " & lImportDefID, True)
            End If
            If bResult Then
                clsLog.info("インポート定義追加　Insert")
                '追加
                bResult = cCsv_Import_DefTbl.DBInsert(True)
            End If
            '追加
            If bResult Then
                clsLog.info("インポート定義追加　成功")
                cCSVImportDef.DBCommit()
                ShowMessage("I", My.Resources.Resources.Msg_I_Save_Success, "")
                ' The cached definitions and the combobox are refreshed so the saved name can be
                ' picked again straight away.
                _cCSVImportDef.DBSelect("", "lID", Nothing, 0, False)
                'インポート定義セット
                ComboBox_Set(cbImportDef, "tblCSVImportDef", "lSubNo=1", Nothing, True)
            Else
                clsLog.info("インポート定義追加　失敗")
                cCSVImportDef.DBRollBack()
                ShowMessage("E", My.Resources.Resources.Msg_E_Save_Fail, "")
            End If
            ' The connection is closed after both commit and rollback.
            cCSVImportDef.DBClose()

        End If

    End Sub

    ''' <summary>
    ''' インポート定義の選択
    ''' </summary>
    Private Sub cbImportDef_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbImportDef.SelectedIndexChanged

        ' A definition is applied only while a record is on screen; the placeholder cells hold
        ' Nothing, and Nothing <> "" is False in Visual Basic, so selections made before loading a
        ' CSV are ignored.
        If dgvCSVList(1, 0).Value <> "" Then

            'インポート定義IDクリア
            txtImportDefID.Text = ""
            If Not cbImportDef.SelectedItem Is Nothing Then
                Dim sKey As String = cbImportDef.GetSelectedItem_KVP_Key
                ' A key of "0" leaves the mapping untouched.
                If sKey <> "0" Then
                    'インポート定義IDセット
                    txtImportDefID.Text = sKey
                    'インポート定義変更により、関連付け、変換設定、CSV表示行をフォーム設定
                    LoadCSVImportDef(_cCSVImportDef, _lstConvertSetting, _dicRelation, _dicRowNoDBColExchange, sKey)

                    ' Redraws the current record with the definition's mapping instead of going
                    ' back to the first record.
                    ViewImportCSV(_iNowCSVRow)
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' インポート定義の削除
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDeleteImportDef.Click
        Dim cCsv_Import_DefTbl As New clsDataTable("tblCSVImportDef", Nothing)
        Dim msgResult As DialogResult
        Dim bDelete As Boolean = False
        ' The ID text is set only by the definition selection handler, so a definition must be
        ' chosen before it can be deleted.
        If txtImportDefID.Text <> "" And txtImportDefID.Text <> "0" Then
            bDelete = True
        End If

        '削除時
        If bDelete Then
            '削除確認アラート表示
            msgResult = ShowMessage("C", My.Resources.Resources.Msg_C_Delete, "")
            'OK以外の場合、処理を終了
            If msgResult = System.Windows.Forms.DialogResult.OK Then

                clsLog.info("インポート定義削除 ID：" & txtImportDefID.Text)

                'データ削除処理
                If cCsv_Import_DefTbl.DBDelete("lID=" & txtImportDefID.Text, True) Then
                    'データ削除成功の場合、成功メッセージを表示
                    Call ShowMessage("I", My.Resources.Resources.Msg_I_Delete_Success, "")
                    ' The cache and combobox are reloaded so the deleted definition disappears
                    ' from the list.
                    _cCSVImportDef.DBSelect("", "lID", Nothing, 0, False)
                    'インポート定義セット
                    ComboBox_Set(cbImportDef, "tblCSVImportDef", "lSubNo=1", Nothing, True)

                    '成功ログ
                    clsLog.info("インポート定義の削除に成功")
                Else
                    'データ削除失敗の場合、失敗メッセージを表示
                    Call ShowMessage("E", My.Resources.Resources.Msg_E_Delete_Fail, "")
                    clsLog.info("インポート定義の削除に失敗")
                End If

            End If

        End If

    End Sub


#End Region

#Region "前へ次へボタン"

    ''' <summary>
    ''' CSV表示行を前後に移動する
    ''' </summary>
    Private Sub btnCSVNextPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click, btnNext.Click
        ' One handler serves both buttons, told apart by control name.
        If CType(sender, AsysExtendControl.AecButton).Name = "btnNext" Then
            If _lstImportCSV Is Nothing Then Exit Sub

            ' The index stops at the last record; Next on the final record just redraws it.
            If _iNowCSVRow < _lstImportCSV.Count - 1 Then
                _iNowCSVRow += 1
            End If
        Else
            ' Prev stops at 0; when no CSV is loaded, ViewImportCSV returns at once.
            If _iNowCSVRow > 0 Then
                _iNowCSVRow -= 1
            End If
        End If
        Call ViewImportCSV(_iNowCSVRow)
    End Sub

#End Region

#Region "CSV表示"

    ''' <summary>
    ''' CSV内容を表示するサブルーチン
    ''' </summary>
    ''' <param name="iRow">CSVのiRow行を表示</param>
    Private Sub ViewImportCSV(ByVal iRow As Integer)
        Dim iDBCol As Integer
        Dim iGenkoCol As Integer
        If _lstImportCSV Is Nothing Then Return

        ' The scroll position is remembered because the preview rows are rebuilt below, and it is
        ' restored at the end.
        Dim iTopShow As Integer = dgvCSVList.FirstDisplayedScrollingRowIndex


        dgvCSVList.Rows.Clear()

        Dim dic As Dictionary(Of Integer, String)
        dic = _lstImportCSV(iRow)

        ' One preview row per field of this record, so records with different field counts change
        ' the row count.
        dgvCSVList.RowCount = dic.Count
        dgvCSVList.ColumnCount = 3

        '項目設定されているか判断するためにすべて空にする
        Dim iIndex As Integer = 0
        Dim sTemp As String
        For Each s As String In dic.Values
            sTemp = s
            dgvCSVList(emCSV.eAsterisk, iIndex).Value = ""
            '行No
            dgvCSVList(emCSV.eNo, iIndex).Value = Format(iIndex + 1, "000")
            '列
            dgvCSVList(emCSV.eReadCol, iIndex).Value = sTemp
            iIndex += 1
        Next
        '初期化
        For i As Integer = 0 To dgvRelation.Rows.Count - 1
            dgvRelation(emRelation.eReadCol, i).Value = ""
            dgvRelation(emRelation.eSetting, i).Value = ""
        Next
        For i As Integer = 0 To dgvCSVList.Rows.Count - 1
            dgvCSVList(emCSV.eAsterisk, i).Value = ""
        Next


        'dgvRelationにDBカラム列,設定,読込みカラム
        For Each iDBCol In _dicRelation.Keys

            iGenkoCol = _dicRelation(iDBCol)

            ' A pairing is shown only when its CSV index exists in this record: a mapping to field
            ' 12 on a 10-field record leaves that grid row blank.
            If iGenkoCol <= dgvCSVList.RowCount - 1 And iGenkoCol >= 0 And iDBCol <= dgvRelation.RowCount - 1 Then
                ' Writes the "NNN|text" form that the save and convert handlers read back.
                dgvRelation(emRelation.eReadCol, iDBCol).Value = dgvCSVList(emCSV.eNo, iGenkoCol).Value & "|" & dgvCSVList(emCSV.eReadCol, iGenkoCol).Value
                ' The asterisk marks which CSV fields are already used by a mapping.
                dgvCSVList(emCSV.eAsterisk, _dicRelation(iDBCol)).Value = "*"
            End If
        Next

        'CSV件数ラベル処理
        lblCSVCount.Text = iRow + 1 & " / " & _lstImportCSV.Count


        '変換設定
        Dim eDBCol As Integer
        ' Marks every grid row that has a conversion setting; the row index comes from lDBCol.
        For i As Integer = 0 To _lstConvertSetting.Count - 1
            eDBCol = _lstConvertSetting(i).lDBCol
            dgvRelation(emRelation.eSetting, eDBCol).Value = "有"
        Next

        ' The saved scroll row is clamped to the new row count, and an empty grid (-1) skips the
        ' restore.
        If iTopShow > dgvCSVList.RowCount - 1 Then iTopShow = dgvCSVList.RowCount - 1
        If iTopShow >= 0 Then dgvCSVList.FirstDisplayedScrollingRowIndex = iTopShow

    End Sub

#End Region

#Region "項目対応"

    ''' <summary>
    ''' 設定、解除ボタン処理
    ''' </summary>
    Private Sub btnCSVSetting(sender As Object, e As EventArgs) Handles btnSetting.Click, btnRelease.Click, btnAllSetting.Click, btnAllRelease.Click, btnAllSettingHeaderCheck.Click

        ' One handler serves five buttons, chosen by control name.
        If CType(sender, AsysExtendControl.AecButton).Name = "btnSetting" Then

            Dim iRelation As Integer = dgvRelation.GetSelectRowIndex
            Dim iCSV As Integer = dgvCSVList.GetSelectRowIndex

            ' An already mapped row is left unchanged; it must be released before it can be paired
            ' again.
            If Not _dicRelation.ContainsKey(iRelation) Then
                _dicRelation.Add(iRelation, iCSV)
            End If
            ViewImportCSV(_iNowCSVRow)

            dgvCSVList.NextRowSelect(iCSV, 20)
            dgvRelation.NextRowSelect(iRelation, 20)

        ElseIf CType(sender, AsysExtendControl.AecButton).Name = "btnRelease" Then

            Dim iRelation As Integer = dgvRelation.GetSelectRowIndex

            Dim iCSV As Integer = dgvCSVList.GetSelectRowIndex
            ' Releasing a row also drops its conversion setting, so no stale setting is left
            ' behind.
            If (_dicRelation.ContainsKey(iRelation)) Then
                '変換設定があればそれ削除
                For i As Integer = 0 To _lstConvertSetting.Count - 1
                    If _lstConvertSetting(i).lDBCol = iRelation Then
                        _lstConvertSetting.RemoveAt(i)
                        Exit For
                    End If
                Next
                _dicRelation.Remove(iRelation)
            End If
            ViewImportCSV(_iNowCSVRow)
            dgvRelation.Rows(iRelation).Selected = True
            dgvCSVList.Rows(iCSV).Selected = True

        ElseIf CType(sender, AsysExtendControl.AecButton).Name = "btnAllSetting" Then

            Dim iCount As Integer

            ' Pairs by position up to the shorter list: 30 database rows and 12 fields map rows
            ' 0–11 to fields 0–11.
            If dgvRelation.Rows.Count < dgvCSVList.Rows.Count Then
                iCount = dgvRelation.Rows.Count
            Else
                iCount = dgvCSVList.Rows.Count
            End If

            ' Existing pairings are replaced, but conversion settings are kept.
            _dicRelation.Clear()
            For i As Integer = 0 To iCount - 1
                _dicRelation.Add(i, i)
            Next

            ViewImportCSV(_iNowCSVRow)

        ElseIf CType(sender, AsysExtendControl.AecButton).Name = "btnAllRelease" Then
            _dicRelation.Clear()
            ' Conversion settings are cleared as well, since no row stays mapped.
            _lstConvertSetting.Clear()
            ViewImportCSV(_iNowCSVRow)

        ElseIf CType(sender, AsysExtendControl.AecButton).Name = "btnAllSettingHeaderCheck" Then

            Dim dRelOnly As New List(Of Integer)
            Dim iCount As Integer
            Dim bIsFind As Boolean

            dRelOnly.Clear()

            _dicRelation.Clear()
            ' The first record is treated as the header row, and its field texts are matched
            ' against the database column names.
            iCount = _lstImportCSV(0).Count

            For i As Integer = 0 To iCount - 1
                bIsFind = False
                For y As Integer = 0 To dgvRelation.Rows.Count - 1
                    ' First pass: exact match of a name. A header maps only to the first grid row
                    ' with that name; if that row is already taken, the header waits for the
                    ' second pass.
                    If dgvRelation(emRelation.eGenkoCol, y).Value = _lstImportCSV(0)(i) Then
                        If Not _dicRelation.ContainsKey(y) Then
                            _dicRelation.Add(y, i)
                            bIsFind = True
                        End If
                        Exit For
                    End If
                Next y

                If Not bIsFind Then
                    dRelOnly.Add(i)
                End If
            Next

            ' Second pass: a leftover header goes to the first free row whose name contains it, so
            ' "Tel" can land on a row named "Tel2". An empty header text matches at index 0, so it
            ' takes the first free row.
            For i As Integer = 0 To dRelOnly.Count - 1
                For x As Integer = 0 To dgvRelation.Rows.Count - 1
                    If Not dgvRelation(emRelation.eGenkoCol, x).Value.ToString.IndexOf(_lstImportCSV(0)(dRelOnly(i))) = -1 Then
                        If Not _dicRelation.ContainsKey(x) Then
                            _dicRelation.Add(x, dRelOnly(i))
                            Exit For
                        End If
                    End If
                Next x
            Next

            ViewImportCSV(_iNowCSVRow)

        End If

    End Sub

#End Region

#Region "ボタン"

    ''' <summary>
    ''' インポートボタン処理
    ''' </summary>
    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        Dim bResult As Boolean

        '入力チェック
        If rbRyomen.Checked Then
            cbBunrui1U.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.eNG
            cbPatternU.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.eNG
        Else
            cbBunrui1U.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.eOK
            cbPatternU.Required_Input = AsysExtendControl.AecComboBox.emRequiredInput.eOK
        End If

        Dim sErrMsg As String = ""
        ' Stops before any copying or conversion if a control fails its input check.
        If ExistInputErrorAllControl(sErrMsg) Then
            ShowMessage("E", My.Resources.Resources.Msg_E_Message, sErrMsg)
            Exit Sub
        End If

        '関連付けレコードがない場合確認
        If _dicRelation.Count <= 0 Then
            ShowMessage("E", My.Resources.Resources.Msg_E_CSVImport_NoRelation, "")
            Exit Sub
        End If

        '設定保存
        If chkUseBeforeSetting.Checked Then
            Call SaveDisplayValueToXML()
        End If


        '_lstImportCSV（CSV情報）はdgvRelationの並び順ではないため、
        'dgvRelationの並び順で新しいCSV情報を作成する
        Dim dicNewRow As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)()
        Dim lstNewRow As List(Of Dictionary(Of Integer, String)) = New List(Of Dictionary(Of Integer, String))()
        Dim dicTemp As Dictionary(Of Integer, String)
        ' Each record dictionary is copied into a new Dictionary, so header insertion and
        ' conversions work on the copies and the preview list stays as read.
        For iIndex As Integer = 0 To _lstImportCSV.Count - 1
            dicTemp = New Dictionary(Of Integer, String)(_lstImportCSV(iIndex))
            lstNewRow.Add(dicTemp)
        Next

        'CSVのヘッダー行をMSDのものに合わせて作成（作ったヘッダーからも読めるように行頭挿入）
        Call MakeCSVHeader(lstNewRow, dicNewRow, _dicRelation, _lstMSDHeader)

        Call SetCSVHeader(lstNewRow, dicNewRow, chkHeader1Row.Checked)

        '注文日、注文時間未設定時設定
        If txtOrderDate.Text = "" Then
            txtOrderDate.Text = Format(Now, "yyyy/MM/dd")
        End If
        If txtOrderTime.Text = "" Then
            txtOrderTime.Text = "00:00"
        End If

        Dim sPaternO As String
        Dim sPaternU As String
        ' Pattern keys are read from the selected key-value items, not from the displayed text.
        sPaternO = cbPatternO.GetSelectedItem_KVP_Key
        sPaternU = cbPatternU.GetSelectedItem_KVP_Key

        '1枚目の設定を全件に等しく設定
        SetDisplayValueToCSV(lstNewRow, txtOrgaID.Text, txtOrderDate.Text, txtOrderTime.Text, cbSeisakuTanto.Text, txtOrderTantoSei.Text, txtOrderTantoMei.Text, CStr(IIf(rbKatamen.Checked, "0", "1")), sPaternO, sPaternU)


        'CSVの値を変換
        Call CSVConvert(lstNewRow, _lstConvertSetting, _dicRelation)

        'CSV取込時、名前・ふりがな文字チェック(スペース前後削除、数字一律「0」置き換え)
        Call CSVImportNameRubiSpaceCheck("sNameSei", "sNameMei", lstNewRow)
        Call CSVImportNameRubiSpaceCheck("sRubiSei", "sRubiMei", lstNewRow)
        Call CSVImportNameRubiSpaceCheck("ura_sNameSei", "ura_sNameMei", lstNewRow)
        Call CSVImportNameRubiSpaceCheck("ura_sRubiSei", "ura_sRubiMei", lstNewRow)

        ' Runs after the name and reading checks, on the same converted records.
        CSVImportGaijiFormatConvert(lstNewRow)

        CSVImportMonoRubiFormatConvert(lstNewRow)

        Dim lstErrMsg As New List(Of String)

        ' A True result means at least one error was collected; all messages are shown together
        ' and nothing is registered.
        If gf_Import_CheckSaveDataValue("", lstNewRow, lstErrMsg, False, False, False) Then
            'TRUEは何らかのエラー発生なのでエラーMsgを表示
            ShowMessage(My.Resources.Resources.Msg_E_Message, lstErrMsg)
            Exit Sub
        End If

        ' Import is refused while an owner of type frmGenkoList reports that mail is being
        ' received.
        If Me.Owner IsNot Nothing Then
            If Me.Owner.Name = "frmGenkoList" Then
                If DirectCast(Me.Owner, frmGenkoList).NowMailRecieving() Then
                    ShowMessage("E", My.Resources.Resources.Msg_E_MailRecieving_Fail, "")
                    Exit Sub
                End If
            End If
        End If

        clsLog.info("CSVインポート開始")
        Me.Cursor = Cursors.WaitCursor

        Dim lSeqNo As Long = 0
        ' Registration works on the prepared copies, not on the raw CSV list.
        bResult = gf_MSD_REGIST(lstNewRow, lSeqNo, False, False, False, True)

        Me.Cursor = Cursors.Default

        If bResult Then
            clsLog.info("CSVインポート　成功")

            ' The flag is set before closing so the caller can tell the import succeeded.
            Me._bImport = True
            ' Saved again on success whether or not reuse is ticked; with reuse off the stored
            ' values are blanked.
            Call SaveDisplayValueToXML()
            ShowMessage("I", My.Resources.Resources.Msg_I_Import_Success, "")
            Me.Close()
        Else
            clsLog.info("CSVインポート　失敗")
            ' On failure the form stays open with the mapping intact so the import can be retried.
            ShowMessage("E", My.Resources.Resources.Msg_E_Import_Fail, "")
        End If

    End Sub
#End Region

#Region "設定の保存、復元"

    ''' <summary>
    ''' 前回設定読込み
    ''' </summary>
    Private Sub SetDisplayValueFromXML()
        Dim dic As Dictionary(Of String, String)

        Dim sErrMsg As String = ""

        ' The settings file is looked up by a relative name, so it resolves against the current
        ' working directory.
        If System.IO.File.Exists("CSVImport.xml") Then

            dic = clsXML.ReadXML("CSVImport.xml", "ImportSetting", "", sErrMsg)

            '前回の設定使用有りなら、設定を読込む
            If chkUseBeforeSetting.DBColumn <> "" Then
                If dic.ContainsKey(chkUseBeforeSetting.DBColumn) Then
                    If dic(chkUseBeforeSetting.DBColumn) = "1" Then
                        SetFormControl(dic, Nothing)
                    End If
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' 設定を保存
    ''' </summary>
    Private Sub SaveDisplayValueToXML()
        Dim dic As New Dictionary(Of String, String)
        Dim dicNull As Dictionary(Of String, String)

        dic = GetFormControlValue()

        ' With reuse off, every key is kept but its value is blanked, so the next load finds no
        ' "1" and restores nothing.
        If Not chkUseBeforeSetting.Checked Then
            dicNull = New Dictionary(Of String, String)
            For Each sKey As String In dic.Keys
                dicNull.Add(sKey, "")
            Next
            dic = dicNull
        End If

        'データ保存
        clsXML.WriteXML("CSVImport.xml", "CSVImport", "ImportSetting", dic)

    End Sub

#End Region

#Region "変換設定"

    ''' <summary>
    ''' 変換設定ボタン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnConvSetting_Click(sender As Object, e As EventArgs) Handles btnConfig.Click
        ' Same action as double-clicking a mapping row.
        ConvSetting()
    End Sub

    ''' <summary>
    ''' 関連付けグリッドのダブルクリックで変換設定
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub dgvFontRule_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvRelation.CellDoubleClick
        ' A double-click on the header row (index -1) is ignored.
        If e.RowIndex >= 0 Then
            ConvSetting()
        End If
    End Sub

    ''' <summary>
    ''' 変換設定処理
    ''' </summary>
    Private Sub ConvSetting()

        Dim ConvSetSetting As New mdImport.T_CSVConvertSetting
        ConvSetSetting = New mdImport.T_CSVConvertSetting

        Dim ConvSetRtn As New mdImport.T_CSVConvertSetting
        ConvSetRtn = New mdImport.T_CSVConvertSetting

        Dim iDBCol As Integer
        Dim frmConvSetting As New frmCSVImportConvertSetting

        '選択行にチェックをすると、変換設定がすでに設定されている行を探し、
        'その設定があればフォームに初期設定としてセット、OKならすでに設定されているのを削除し、
        '追加するiRowに対して変換設定を設定する

        Dim lSelectRowIndex As New List(Of Integer)
        ' Several rows can be selected; they are sorted so the lowest row opens the dialog and its
        ' result is applied to the rest.
        For Each dgvR As DataGridViewRow In dgvRelation.SelectedRows
            lSelectRowIndex.Add(dgvR.Index)
        Next
        '選択行をソートしておく
        lSelectRowIndex.Sort()

        Dim bExist As Boolean
        Dim bOK As Boolean = False
        For i1 As Integer = 0 To lSelectRowIndex.Count - 1
            iDBCol = lSelectRowIndex(i1)
            bExist = False
            ' Column 0 is compared here because emCSV.eAsterisk equals 0, which is the mapping
            ' grid's number column holding "NNN", the same format stored in _lstDisableConvert.
            If Not dgvRelation(emRelation.eReadCol, iDBCol).Value Is Nothing Then
                '変換不可の項目はエラー
                If _lstDisableConvert.Contains(dgvRelation(emCSV.eAsterisk, iDBCol).Value) Then
                    ShowMessage("E", My.Resources.Resources.Msg_E_CSVConvert_Fail, "")
                    Exit For
                End If
                '関連付け無いところだと選択しても何も行われないようにする
                If dgvRelation(emRelation.eReadCol, iDBCol).Value.ToString <> "" Then
                    '選択行がすでに設定されていればその設定を初期設定として設定する為
                    '設定があるかどうか探し、あればそれを初期値としてフォームにセット
                    '、存在する変換設定を一度消して保存する
                    For i As Integer = 0 To _lstConvertSetting.Count - 1
                        ConvSetSetting = _lstConvertSetting(i)
                        If iDBCol = ConvSetSetting.lDBCol Then
                            frmConvSetting._lBigToSmall = ConvSetSetting.lBigToSmall
                            frmConvSetting._lHanToZen = ConvSetSetting.lHanToZen
                            frmConvSetting._lKanaToHira = ConvSetSetting.lKanaToHira
                            frmConvSetting._lNumToKanji = ConvSetSetting.lNumToKanji

                            frmConvSetting._lBigToSmallOrder = ConvSetSetting.lBigToSmallOrder
                            frmConvSetting._lHanToZenOrder = ConvSetSetting.lHanToZenOrder
                            frmConvSetting._lKanaToHiraOrder = ConvSetSetting.lKanaToHiraOrder
                            frmConvSetting._lNumToKanjiOrder = ConvSetSetting.lNumToKanjiOrder

                            frmConvSetting._sInit = ConvSetSetting.sInit

                            bExist = True
                        End If
                    Next
                    '表示する変換設定対象行がリストの先頭にある場合は画面を表示し、
                    'それ以外の行には先頭行の結果を適用する
                    If i1 = 0 Then
                        '変換設定画面表示
                        frmConvSetting.ShowDialog()
                        bOK = frmConvSetting._bOK
                        '変換設定OK時
                        If bOK Then
                            ConvSetRtn.lDBCol = iDBCol
                            ConvSetRtn.lBigToSmall = frmConvSetting._lBigToSmall
                            ConvSetRtn.lHanToZen = frmConvSetting._lHanToZen
                            ConvSetRtn.lKanaToHira = frmConvSetting._lKanaToHira
                            ConvSetRtn.lNumToKanji = frmConvSetting._lNumToKanji

                            ConvSetRtn.lBigToSmallOrder = frmConvSetting._lBigToSmallOrder
                            ConvSetRtn.lHanToZenOrder = frmConvSetting._lHanToZenOrder
                            ConvSetRtn.lKanaToHiraOrder = frmConvSetting._lKanaToHiraOrder
                            ConvSetRtn.lNumToKanjiOrder = frmConvSetting._lNumToKanjiOrder

                            ConvSetRtn.sInit = frmConvSetting._sInit
                        End If
                    Else
                        If bOK Then ConvSetRtn.lDBCol = iDBCol
                    End If

                    If bOK Then
                        ' At most one setting per row: the old one is removed before the new one
                        ' is added.
                        If bExist Then
                            For i As Integer = 0 To _lstConvertSetting.Count - 1
                                ConvSetSetting = _lstConvertSetting(i)
                                If ConvSetSetting.lDBCol = iDBCol Then
                                    _lstConvertSetting.RemoveAt(i)
                                    Exit For
                                End If
                            Next
                        End If
                        _lstConvertSetting.Add(ConvSetRtn)
                    End If
                End If
            End If
        Next

        ' Redraws so the setting marker appears on the rows that changed.
        Call ViewImportCSV(_iNowCSVRow)

        ' The dialog form is created once per call and disposed here after all selected rows are
        ' handled.
        frmConvSetting.Dispose()


    End Sub

    ''' <summary>
    ''' Copies the conversion setting of the selected mapped row to every mapped row that allows
    ''' conversion, replacing all existing settings once the user confirms.
    ''' </summary>
    Private Sub btnConfigCopy_Click(sender As Object, e As EventArgs) Handles btnConfigCopy.Click

        Dim ConvSetSetting As New mdImport.T_CSVConvertSetting
        ConvSetSetting = New mdImport.T_CSVConvertSetting

        Dim ConvSetCopy As New mdImport.T_CSVConvertSetting
        ConvSetCopy = New mdImport.T_CSVConvertSetting

        Dim iDBCol As Integer

        Dim bExist As Boolean

        Dim lSelectRowIndex As New List(Of Integer)
        For Each dgvR As DataGridViewRow In dgvRelation.SelectedRows
            lSelectRowIndex.Add(dgvR.Index)
        Next
        '選択行をソートしておく
        lSelectRowIndex.Sort()

        ' Selected rows are visited in ascending order; the first unmapped one ends the loop.
        For i1 As Integer = 0 To lSelectRowIndex.Count - 1
            iDBCol = lSelectRowIndex(i1)

            '関連付け無いところだと選択しても何も行われないようにする
            If Not dgvRelation(emRelation.eReadCol, iDBCol).Value Is Nothing AndAlso _
               dgvRelation(emRelation.eReadCol, iDBCol).Value.ToString <> "" Then
                '設定があるかどうか探し、あればそれをコピーする

                bExist = False
                ' Only the first setting found for the row is copied.
                For i As Integer = 0 To _lstConvertSetting.Count - 1
                    ConvSetSetting = _lstConvertSetting(i)
                    If iDBCol = ConvSetSetting.lDBCol Then
                        ConvSetCopy.lDBCol = iDBCol
                        ConvSetCopy.lBigToSmall = ConvSetSetting.lBigToSmall
                        ConvSetCopy.lHanToZen = ConvSetSetting.lHanToZen
                        ConvSetCopy.lKanaToHira = ConvSetSetting.lKanaToHira
                        ConvSetCopy.lNumToKanji = ConvSetSetting.lNumToKanji

                        ConvSetCopy.lBigToSmallOrder = ConvSetSetting.lBigToSmallOrder
                        ConvSetCopy.lHanToZenOrder = ConvSetSetting.lHanToZenOrder
                        ConvSetCopy.lKanaToHiraOrder = ConvSetSetting.lKanaToHiraOrder
                        ConvSetCopy.lNumToKanjiOrder = ConvSetSetting.lNumToKanjiOrder

                        ConvSetCopy.sInit = ConvSetSetting.sInit

                        bExist = True
                        Exit For
                    End If
                Next

                ' A selected row with no setting of its own copies nothing.
                If bExist Then
                    Dim msgResult As DialogResult
                    msgResult = ShowMessage("C", My.Resources.Resources.Msg_C_DataConvert_Copy, "")
                    If msgResult = System.Windows.Forms.DialogResult.OK Then
                        ' All settings are cleared first, so rows that are unmapped or disabled
                        ' end up with no setting at all.
                        _lstConvertSetting.Clear()
                        For i As Integer = 0 To dgvRelation.Rows.Count - 1
                            If dgvRelation(emRelation.eReadCol, i).Value.ToString <> "" Then
                                ' Rows whose number is in _lstDisableConvert are skipped, as in
                                ' ConvSetting.
                                If _lstDisableConvert.Contains(dgvRelation(emCSV.eAsterisk, i).Value) Then
                                    Continue For
                                End If
                                ConvSetCopy.lDBCol = i
                                _lstConvertSetting.Add(ConvSetCopy)
                            End If
                        Next
                        ' Redraws so every row that received the copy shows the setting marker.
                        Call ViewImportCSV(_iNowCSVRow)
                    End If
                End If

            Else
                Exit For
            End If
        Next

    End Sub


#End Region

End Class
