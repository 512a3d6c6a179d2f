' Shared helpers for card records: they import, replace, delete and archive records across the
' linked tblMoskm, tblGenko, tblAddress and tblPartsFile tables and their related tables, build
' CSV files from definitions in tblCSVExportDef, and turn stored column values into display text.
' Each write routine opens one clsDBConnection transaction, stages or issues its changes through
' clsDataTable objects bound to that connection, and commits only when every step returned True;
' otherwise it rolls back. Incoming text passes through SetColumnValue and DBColumnTypeCheck,
' which turn empty or invalid input into type defaults such as "0" or 1980-01-01, a date that
' later code reads as "not set". Back-side columns use an "ura_" prefix produced by gf_Get_DBCol,
' and import, history copy and export all follow that naming. Lock rows in tblLock, folder lookup,
' rubi parsing and small string and arithmetic utilities complete the module.
Imports System.Text.RegularExpressions
Imports BizCardPro.mdControlCommon

Module mdCommon
    Public Const C_DATAGRIDVIEW_LISTREFRESH As Integer = 1 'データリフレッシュ
    ''' <summary>
    ''' CSV column type codes read by pf_CsvExport_GetEachTypeColumn. NUMBER is written bare, and an
    ''' empty value becomes "0". DATE and STRING are both written double-quoted. Any other code is
    ''' written as raw text.
    ''' </summary>
    Public Const C_CSVExport_TYPE_NUMBER As Integer = 1
    Public Const C_CSVExport_TYPE_DATE As Integer = 2
    Public Const C_CSVExport_TYPE_STRING As Integer = 3

    ''' <summary>
    ''' Describes one searchable column: sColName is the title shown to the user and sDBName is the
    ''' database column. ToString returns sColName, so list and combo controls that display objects
    ''' show the title.
    ''' </summary>
    Public Structure T_SEARCH
        ''' <summary>
        ''' The getter returns sDBName. The setter is empty, so assigning ID has no effect; set
        ''' sDBName directly instead.
        ''' </summary>
        Public Property ID As String
            Get
                Return sDBName
            End Get
            Set(ByVal value As String)

            End Set
        End Property

        ''' <summary>
        ''' The getter returns sColName. As with ID, the setter discards the assigned value, so
        ''' callers must set the sColName field.
        ''' </summary>
        Public Property Value As String
            Get
                Return sColName
            End Get
            Set(ByVal value As String)

            End Set
        End Property

        Public Overrides Function ToString() As String

            Return sColName

        End Function

        Public sColName As String
        Public sDBName As String
        Public iType As Integer
        Public sList As String
        Public sSearchStr As String
        Public sTableName As String

        '検索タイプ（tblViewList/tblSearch の lType）
        Public Const C_SEARCH_TYPE_DATE As Integer = 1
        Public Const C_SEARCH_TYPE_DATE_BLANK As Integer = 2
        Public Const C_SEARCH_TYPE_COMBO As Integer = 3
        Public Const C_SEARCH_TYPE_START As Integer = 4
        Public Const C_SEARCH_TYPE_SEARCH_MULTI As Integer = 6
        Public Const C_SEARCH_TYPE_SEARCH_MULTI_BLANK As Integer = 7
        Public Const C_SEARCH_TYPE_EDIT_MULTI As Integer = 8
        Public Const C_SEARCH_TYPE_EDIT_MULTI_BLANK As Integer = 9
        Public Const C_SEARCH_TYPE_SEND As Integer = 10
        Public Const C_SEARCH_TYPE_EXIST As Integer = 11
        Public Const C_SEARCH_TYPE_NOTEXIST As Integer = 12
        Public Const C_SEARCH_TYPE_BLANK As Integer = 13
    End Structure

    '検索条件の保存ファイル
    Public Const Xml_FileName As String = "Search.xml"

    ''' <summary>
    ''' Every setting read in this module goes through this call. Values come back as strings, and
    ''' callers test them against "1" or "" or pass them through Val.
    ''' </summary>
    Public Function gf_Config_Get(ByVal sKey As String) As String
        Return clsXML._dcXMLValue(sKey)
    End Function

    Public Enum StrKPrintMode
        AllChange = 1   '全置換
        TargetChange = 2    '指定箇所置換
    End Enum

    ''' <summary>
    ''' These values match the codes DBColumnTypeCheck returns: 2 for an over-long string, 3 for a
    ''' bad date and 4 for a bad integer. GetDataErrorType has text only for 2, 3 and 4, so MaxOver
    ''' (1) maps to an empty string there.
    ''' </summary>
    Public Enum DataErrorType
        ''' <summary>最大値オーバー</summary>
        MaxOver = 1
        ''' <summary>文字列MAXオーバー</summary>
        StringMaxOver = 2
        ''' <summary>不正な日付</summary>
        NonDate = 3
        ''' <summary>不正な数値</summary>
        NonNumber = 4
    End Enum

    ''' <summary>
    ''' Turns a comma-joined key list into a where clause, so "lMoskmID=5,lPrintSide=0" becomes
    ''' "lMoskmID=5 and lPrintSide=0". Every comma is replaced, including any comma inside a value.
    ''' </summary>
    Public Function GetIDToWhere(ByVal sID As String) As String
        sID = Replace(sID, ",", " and ")
        Return sID
    End Function


    ''' <summary>
    ''' Maps a column to its back-side name. Any nonzero side adds the "ura_" prefix, so ("sName",
    ''' 1) gives "ura_sName" and ("sName", 0) gives "sName". Import headers, history copies, checks
    ''' and exports all rely on this convention.
    ''' </summary>
    Public Function gf_Get_DBCol(ByVal sCol As String, ByVal iPrintSide As Integer) As String
        Dim sTrn As String = sCol
        If iPrintSide <> 0 Then
            sTrn = "ura_" & sCol
        End If
        Return sTrn
    End Function
    ''' <summary>
    ''' Deletes every record in lstDel in one transaction. Each entry is reduced to its ID with
    ''' GetIDValue. With bRRK set, the four history tables keyed by lID are cleared. Otherwise the
    ''' record's lGenkoID is looked up from tblMoskm and the live tables are cleared, plus tblEPOCH
    ''' when bUnicorn and tblDaicho when bLordara are set. The first failed delete ends the loop,
    ''' and the commit happens only when the last result is True.
    ''' </summary>
    Public Function gf_MSD_DELETE(ByRef lstDel As List(Of String), ByVal bRRK As Boolean, ByVal bUnicorn As Boolean, ByVal bLordara As Boolean) As Boolean
        Dim cConnection As New clsDBConnection
        Dim cTableGenko As clsDataTable
        Dim cTableMoskm As clsDataTable
        Dim cTableMoskm_View As New clsDataTable("tblMoskm", Nothing)
        Dim cTableAddress As clsDataTable
        Dim cTablePartsFile As clsDataTable
        Dim cTableGaiji As clsDataTable
        Dim cTableEPOCH As clsDataTable = Nothing
        Dim cTableDaicho As clsDataTable = Nothing
        Dim bRtn As Boolean
        Dim sID As String
        Dim sGenkoID As String
        Dim lstWhere As New List(Of String)

        ' lstWhere is positional. Entries 0 to 2 key Genko, Address and PartsFile, entry 3 keys
        ' Moskm, entry 4 keys the gaiji table, entry 5 keys EPOCH by lMoskmID and entry 6 keys
        ' Daicho by lGenkoID. Its order must match the DBDelete calls below, and history mode
        ' fills only entries 0 to 3.
        lstWhere.Clear()
        ' The transaction starts before any table is bound to cConnection, so every DBDelete below
        ' runs inside it.
        cConnection.DBBeginTransaction()

        If Not bRRK Then
            cTableGenko = New clsDataTable("tblGenko", cConnection)
            cTableMoskm = New clsDataTable("tblMoskm", cConnection)
            cTableAddress = New clsDataTable("tblAddress", cConnection)
            cTablePartsFile = New clsDataTable("tblPartsFile", cConnection)
            cTableGaiji = New clsDataTable("tblGenkoGaiji", cConnection)
            If bUnicorn Then
                cTableEPOCH = New clsDataTable("tblEPOCH", cConnection)
            End If
            If bLordara Then
                cTableDaicho = New clsDataTable("tblDaicho", cConnection)
            End If

            lstWhere.Add("lGenkoID=")
            lstWhere.Add("lGenkoID=")
            lstWhere.Add("lGenkoID=")
            lstWhere.Add("lMoskmID=")
            lstWhere.Add("lGenkoID=")
            lstWhere.Add("lMoskmID=")
            lstWhere.Add("lGenkoID=")
        Else
            cTableGenko = New clsDataTable("tblRirekiGenko", cConnection)
            cTableMoskm = New clsDataTable("tblRirekiMoskm", cConnection)
            cTableAddress = New clsDataTable("tblRirekiAddress", cConnection)
            cTablePartsFile = New clsDataTable("tblRirekiPartsFile", cConnection)
            ' History mode has no gaiji, EPOCH or Daicho tables. Those objects are used only in
            ' the branch where bRRK is False.
            cTableGaiji = Nothing
            cTableEPOCH = Nothing

            lstWhere.Add("lID=")
            lstWhere.Add("lID=")
            lstWhere.Add("lID=")
            lstWhere.Add("lID=")
        End If

        'データ削除

        For i As Integer = 0 To lstDel.Count - 1    'リスト取得データ分をループ
            If bRRK Then
                ' In history mode the extracted value is the history lID, and the same value keys
                ' all four history tables.
                sID = GetIDValue(lstDel.Item(i))
                clsLog.info("データ削除　ID：" & sID)
                bRtn = cTableGenko.DBDelete(lstWhere(0) & sID, True)
                clsLog.info("データ削除　tblRirekiGenko ：" & bRtn)
                If bRtn = False Then
                    Exit For
                End If
                bRtn = cTableAddress.DBDelete(lstWhere(1) & sID, True)
                clsLog.info("データ削除　tblRirekiAddress ：" & bRtn)
                If bRtn = False Then
                    Exit For
                End If
                bRtn = cTablePartsFile.DBDelete(lstWhere(2) & sID, True)
                clsLog.info("データ削除　tblRirekiPartsFile ：" & bRtn)
                If bRtn = False Then
                    Exit For
                End If

                bRtn = cTableMoskm.DBDelete(lstWhere(3) & sID, True)
                clsLog.info("データ削除　tblRirekiMoskm ：" & bRtn)
                If bRtn = False Then
                    Exit For
                End If

            Else
                sID = GetIDValue(lstDel.Item(i))
                clsLog.info("データ削除　ID：" & sID)

                ' The lookup table is built without cConnection. Rows(0) requires the lMoskmID to
                ' exist; if no row matches, Rows(0) throws inside the loop, and no commit or
                ' rollback is reached in this method.
                cTableMoskm_View.DBSelect("lMoskmID=" & sID, "", Nothing, 0, False)
                sGenkoID = gf_DataRow_GetData(cTableMoskm_View.TableValue.Rows(0), "lGenkoID")

                bRtn = cTableGenko.DBDelete(lstWhere(0) & sGenkoID, True)
                clsLog.info("データ削除　tblGenko ：" & bRtn)
                If bRtn = False Then
                    Exit For
                End If
                bRtn = cTableAddress.DBDelete(lstWhere(1) & sGenkoID, True)
                clsLog.info("データ削除　tblAddress ：" & bRtn)
                If bRtn = False Then
                    Exit For
                End If
                bRtn = cTablePartsFile.DBDelete(lstWhere(2) & sGenkoID, True)
                clsLog.info("データ削除　tblPartsFile ：" & bRtn)
                If bRtn = False Then
                    Exit For
                End If

                ' tblMoskm is keyed by the card ID itself. The other live tables use the lGenkoID
                ' found above.
                bRtn = cTableMoskm.DBDelete(lstWhere(3) & sID, True)
                clsLog.info("データ削除　tblMoskm ：" & bRtn)
                If bRtn = False Then
                    Exit For
                End If

                bRtn = cTableGaiji.DBDelete(lstWhere(4) & sGenkoID, True)
                clsLog.info("データ削除　tblGenkoGaiji ：" & bRtn)
                If bRtn = False Then
                    Exit For
                End If
                If bUnicorn Then
                    bRtn = cTableEPOCH.DBDelete(lstWhere(5) & sID, True)
                    clsLog.info("データ削除　tblEPOCH ：" & bRtn)
                    If bRtn = False Then
                        Exit For
                    End If

                End If

                If bLordara Then
                    bRtn = cTableDaicho.DBDelete(lstWhere(6) & sGenkoID, True)
                    clsLog.info("データ削除　tblDaicho ：" & bRtn)
                    If bRtn = False Then
                        Exit For
                    End If

                End If
            End If
        Next

        ' bRtn holds the result of the last step attempted. A failed delete exits with False. An
        ' empty lstDel leaves bRtn at its default False, so an empty call also rolls back and
        ' returns False.
        If bRtn Then
            cConnection.DBCommit()
            clsLog.info("データ削除　コミット")
        Else
            cConnection.DBRollBack()
            clsLog.info("データ削除　ロールバック")
        End If

        cConnection.DBClose()

        Return bRtn

    End Function

    ''' <summary>
    ''' Sets one column to sReplaceStr for every listed record in one transaction. A "ura_" prefix
    ''' on sDBName selects the back side. tblMoskm rows are matched by lMoskmID; other tables are
    ''' matched by lPrintSide and the record's lGenkoID. Each record gets a lock row through
    ''' gf_Lock_Insert before its update, and gf_Lock_Release(0) at the end removes every lock row
    ''' held by this computer.
    ''' </summary>
    Public Function gf_MSD_REPLACE(ByRef lstReplace As List(Of String), ByVal sTableName As String, ByVal sDBName As String, ByVal sReplaceStr As String) As Boolean
        Dim cConnection As New clsDBConnection
        Dim cTable As clsDataTable
        Dim cTableView As New clsDataTable("tblMoskm", Nothing)
        Dim bRtn As Boolean
        Dim lstWhere As String
        Dim sColName As String
        Dim sColValue As String
        Dim sID As String
        Dim iPrintSide As Integer = 0
        Dim sDBNamTrn As String

        cConnection.DBBeginTransaction()

        cTable = New clsDataTable(sTableName, cConnection)

        ' Only a prefix at position 0 marks the back side. For example, "ura_sName" gives
        ' iPrintSide 1 and column "sName". Replace then removes every "ura_" in the name, not just
        ' the leading one.
        If sDBName.IndexOf("ura_") = 0 Then
            iPrintSide = 1
            sDBName = sDBName.Replace("ura_", "")
        End If

        sColName = sDBName

        ' Single quotes in the new text are doubled before Add_SingleQuotes, and the result
        ' carries an N prefix, so a name containing an apostrophe stays a single literal.
        sColValue = "N" & Add_SingleQuotes(sReplaceStr.Replace("'", "''"))

        ' For tblMoskm the clause ends in " lMoskmID = " followed by the ID. For other tables it
        ' becomes, for example, " lPrintSide = 1 and lGenkoID = " followed by the ID, so only the
        ' rows for the edited side change.
        lstWhere = " lMoskmID = "

        If Not sTableName = "tblMoskm" Then
            lstWhere = " lPrintSide = " & iPrintSide
            lstWhere &= " and lGenkoID = "
        End If

        For i As Integer = 0 To lstReplace.Count - 1    'リスト取得データ分をループ
            sDBNamTrn = ""

            ' The lock is added through gf_Lock_Insert's own tblLock object, not cConnection. It
            ' is removed by the host-wide gf_Lock_Release(0) after the commit or rollback.
            sID = GetIDValue(lstReplace.Item(i))
            'ロック登録
            gf_Lock_Insert(sID, 0)

            If Not sTableName = "tblMoskm" Then
                cTableView.DBSelect("lMoskmID=" & sID, "", Nothing, 0, False)
                ' A listed card with no tblMoskm row ends the loop with False, which rolls back
                ' every update already made.
                If cTableView.TableValue.Rows.Count = 0 Then
                    bRtn = False
                    Exit For
                End If
                sDBNamTrn = gf_DataRow_GetData(cTableView.TableValue.Rows(0), "lGenkoID")
                sID = sDBNamTrn
            End If
            clsLog.info("データ置換　ID：" & sID)
            ' sID now holds the lGenkoID for child tables, so the same concatenation serves both
            ' where-clause forms built above.
            bRtn = cTable.DBUpdate(sColName & "=" & sColValue, lstWhere & sID, True)

            If bRtn = False Then
                Exit For
            End If
        Next

        ' With an empty lstReplace, bRtn keeps its default False, so the empty transaction is
        ' rolled back and False is returned.
        If bRtn Then
            cConnection.DBCommit()
            clsLog.info("データ置換　コミット")
        Else
            cConnection.DBRollBack()
            clsLog.info("データ置換　ロールバック")
        End If
        cConnection.DBClose()

        gf_Lock_Release(0)

        Return bRtn

    End Function

    ''' <summary>
    ''' Imports the cards in lstData. Item 0 is the header row, mapping position to column name, and
    ''' each later item is one card. Rows are staged for tblMoskm, tblGenko, tblAddress,
    ''' tblPartsFile and tblGenkoGaiji, plus tblEPOCH when bUnicorn is set or tblDaicho and
    ''' tblDenpyoNo when bLordara is set. Old rows of reused cards are deleted, then everything is
    ''' inserted, all in one transaction. lMoskmID returns the last card's ID. bPreview stores cards
    ''' with ID 0. Any exception rolls back and is rethrown.
    ''' </summary>
    Public Function gf_MSD_REGIST(ByRef lstData As List(Of Dictionary(Of Integer, String)), ByRef lMoskmID As Long, ByVal bPreview As Boolean, Optional ByVal bUnicorn As Boolean = False, Optional ByVal bLordara As Boolean = False, Optional ByVal bWebImport As Boolean = True) As Boolean
        Dim bRtn As Boolean
        Dim cConnection As New clsDBConnection
        ' The transaction starts before the Try block, so the Catch rollback and the Finally close
        ' always have an opened connection to work on.
        cConnection.DBBeginTransaction()
        Try

        Dim cTableGenko As New clsDataTable("tblGenko", cConnection)
        Dim cTableMoskm As New clsDataTable("tblMoskm", cConnection)
        Dim cTableAddress As New clsDataTable("tblAddress", cConnection)
        Dim cTablePartsFile As New clsDataTable("tblPartsFile", cConnection)
        Dim cTableGaiji As New clsDataTable("tblGenkoGaiji", cConnection)

        ' Used only to look up existing cards. It is built without cConnection.
        Dim cTableMoskm_View As New clsDataTable("tblMoskm", Nothing)

        Dim cTableEPOCH As clsDataTable = Nothing
        Dim cTablePattern As clsDataTable = Nothing
        Dim cTableDaicho As clsDataTable = Nothing
        Dim cTableDenpyoNo As clsDataTable = Nothing
        Dim cTableView As clsDataTable = Nothing
        Dim iMaxDenpyoNo As Long

        Dim dicHeader As Dictionary(Of String, Integer)

        Dim dicRow As Dictionary(Of Integer, String)
        Dim sKey As String

        Dim iIndex As Integer
        Dim lstCol As New List(Of DataColumn)

        Dim lMoskmIDTrn As Long
        Dim lGenkoIDTrn As Long
        Dim bWriteFlg As Boolean
        Dim iLoopCnt As Integer

        Dim lSeisakuPatternID As Long

        Dim lstMoskmID As New List(Of Long)
        Dim lstGenkoID As New List(Of Long)
        Dim lstDelMoskmID As New List(Of Long)
        Dim lstDelGenkoID As New List(Of Long)

        Dim sGenkoGaiji_F As String = ""
        Dim sGaiji As String = ""
        Dim sGaiji_Col As String = ""
        Dim sSubNo As String = ""
        Dim iGaiji_LastColumn As Integer

        Dim sWebOrderNoTrn As String = ""
        Dim sWebOrderNo_Check As String = ""
        Dim sNonyu_Check As String = ""
        Dim sSeikyu_Check As String = ""
        Dim sNewDenpyoNo As String = ""

        Dim lstGaiji As String() = Nothing
        Dim iGaijiIndex As Integer
        Dim lGaijiNo As Integer

        Dim lstWhere As String
        Dim rowView As DataRow

        If bUnicorn Then
            cTableEPOCH = New clsDataTable("tblEPOCH", cConnection)
        End If

        If bLordara Then
            ' The whole pattern table is read once, so the Daicho pass can find a pattern's
            ' lWayOfWrite with an in-memory Select instead of one query per card.
            cTablePattern = New clsDataTable("tblPattern", Nothing)
            cTablePattern.DBSelect("", "", Nothing, 0, False)
            cTableDaicho = New clsDataTable("tblDaicho", cConnection)
            cTableDenpyoNo = New clsDataTable("tblDenpyoNo", cConnection)
            cTableView = New clsDataTable("tblDenpyoNo", Nothing)
            ' Slip numbers restart each year. The counter starts one past the largest lDenpyoNo
            ' among slips whose dMakeDate falls in the current calendar year, so a maximum of 41
            ' makes the first new slip 42.
            lstWhere = "dMakeDate between '" & Format(Now(), "yyyy") & "/01/01 0:00:00' and '" & Format(Now(), "yyyy") & "/12/31 23:59:59'"
            iMaxDenpyoNo = cTableView.DBGetMax("lDenpyoNo", lstWhere) + 1

        End If


        Dim iStart As Long

        Dim rowNew As DataRow
        Dim iListCnt As Long

        sGaiji_Col = ""
        sSubNo = ""
        sGaiji = ""
        iGaiji_LastColumn = 4
        If bUnicorn Then
            iGaiji_LastColumn = 5
        End If
        If bLordara Then
            iGaiji_LastColumn = 5
        End If

        bWriteFlg = True
        lMoskmIDTrn = 0
        sGenkoGaiji_F = ""

        rowNew = Nothing
        ' iListCnt is 1 for the first data row and rises by one per row, so a new ID is the
        ' current maximum plus the row's position. With a maximum lMoskmID of 100, the third data
        ' row gets 103. The maximum does not move during the loop because nothing is inserted
        ' until the end.
        iListCnt = 1

        ' The header row becomes dicHeader, which maps a column name to its position. A repeated
        ' header name makes Dictionary.Add throw ArgumentException, which the Catch block turns
        ' into a rollback and a rethrow.
        dicRow = lstData.Item(0)
        dicHeader = New Dictionary(Of String, Integer)
        For i As Integer = 0 To dicRow.Count - 1
            dicHeader.Add(dicRow.Item(i), i)
        Next

        For i As Integer = 1 To lstData.Count - 1
            dicRow = lstData.Item(i)
            iStart = 0

            ' An lPrintSide of "1" means one row carries both sides: the front in plain columns
            ' and the back in "ura_" columns. Sides 0 and 1 are then both processed.
            If dicHeader.ContainsKey("lPrintSide") Then
                If dicRow.Item(dicHeader.Item("lPrintSide")) = "1" Then
                    '１行で表裏の場合
                    iStart = 1
                End If
            End If

            lSeisakuPatternID = 0

            For iPrintSide As Long = 0 To iStart
                ' On the back side iLoopCnt is 1, which skips type 0. Each card therefore gets
                ' exactly one tblMoskm row, while the child tables get one row per side.
                iLoopCnt = 0
                If iPrintSide = 1 Then
                    iLoopCnt = 1
                End If

                ' Types 0-3 are the four base tables, 4 is the special-character rows and 5 is the
                ' EPOCH or Daicho row. Type 5 is reached only when bUnicorn or bLordara raised
                ' the last type to 5.
                For iDBType As Integer = iLoopCnt To iGaiji_LastColumn
                    Select Case iDBType
                        Case 0
                            '名刺マスタ
                            lstCol = cTableMoskm.GetDataColumns
                            rowNew = cTableMoskm.TableValue.NewRow
                        Case 1
                            '現工系マスタ
                            lstCol = cTableGenko.GetDataColumns
                            rowNew = cTableGenko.TableValue.NewRow
                        Case 2
                            '住所マスタ
                            lstCol = cTableAddress.GetDataColumns
                            rowNew = cTableAddress.TableValue.NewRow
                        Case 3
                            'パーツファイル
                            lstCol = cTablePartsFile.GetDataColumns
                            rowNew = cTablePartsFile.TableValue.NewRow
                    End Select

                    If iDBType >= 0 And iDBType <= 3 Then
                        For iIndex = 0 To lstCol.Count - 1
                            ' On side 1 each column is read from its "ura_" header. A column with
                            ' no header still goes through SetColumnValue with "", so it receives
                            ' its type default: "0", 1980-01-01 or an empty string.
                            sKey = gf_Get_DBCol(lstCol(iIndex).ColumnName, iPrintSide)

                            If dicHeader.ContainsKey(sKey) Then
                                SetColumnValue(rowNew, lstCol(iIndex).ColumnName, dicRow.Item(dicHeader.Item(sKey)), lstCol(iIndex))
                            Else
                                SetColumnValue(rowNew, lstCol(iIndex).ColumnName, "", lstCol(iIndex))
                            End If
                        Next
                    ElseIf iDBType = 4 Then
                        '現工外字マスタ
                        sGenkoGaiji_F = GetGenkoGaiji(dicHeader, dicRow, iPrintSide)
                    End If


                    ' sGenkoGaiji_F is set only during the type 4 pass above and is consumed by
                    ' case 4 below, in the same iteration.
                    Select Case iDBType
                        Case 0
                            '名刺マスタ
                            lMoskmIDTrn = 0

                            If Not bPreview Then
                                If dicHeader.ContainsKey("lMoskmID") Then
                                    ' Val returns 0 for empty or non-numeric text, so such rows
                                    ' are treated as new cards and get fresh IDs.
                                    lMoskmIDTrn = Val(dicRow.Item(dicHeader.Item("lMoskmID")))
                                End If

                                If lMoskmIDTrn = 0 Then
                                    ' The new lGenkoID uses the same iListCnt offset from its own
                                    ' table's maximum. IDs in the two tables therefore advance
                                    ' together but are equal only when both maximums were equal.
                                    lMoskmIDTrn = cTableMoskm.DBGetMax("lMoskmID", "") + iListCnt
                                    lGenkoIDTrn = cTableGenko.DBGetMax("lGenkoID", "") + iListCnt

                                Else
                                    ' If the card already exists, its lGenkoID is reused and both
                                    ' old IDs are queued for deletion, so the staged rows replace
                                    ' the stored ones. If the supplied lMoskmID is not found, it
                                    ' is kept and paired with a fresh lGenkoID.
                                    cTableMoskm_View.DBSelect("lMoskmID=" & lMoskmIDTrn, "", Nothing, 0, False)
                                    If cTableMoskm_View.TableValue.Rows.Count > 0 Then
                                        lGenkoIDTrn = gf_DataRow_GetData(cTableMoskm_View.TableValue.Rows(0), "lGenkoID")
                                        lstDelMoskmID.Add(lMoskmIDTrn)
                                        lstDelGenkoID.Add(lGenkoIDTrn)
                                    Else
                                        lGenkoIDTrn = cTableGenko.DBGetMax("lGenkoID", "") + iListCnt
                                    End If

                                End If

                            Else

                                ' In preview, lMoskmIDTrn stays 0 and lGenkoIDTrn is never
                                ' assigned, so it keeps its default 0. Preview rows therefore
                                ' carry IDs 0, and these queued zeros delete earlier preview rows
                                ' before the insert. SearchData_SetWhere can exclude these rows
                                ' with its lMoskmID <> 0 filter.
                                lstDelMoskmID.Add(0)
                                lstDelGenkoID.Add(0)

                            End If

                            bWriteFlg = True

                            ' If the same lMoskmID appears twice in one import, only the first
                            ' row's data is added; later rows are built but never added to the
                            ' tables. In preview every card has ID 0, so only the first preview
                            ' card is kept.
                            If Not lstMoskmID.Contains(lMoskmIDTrn) Then
                                lstMoskmID.Add(lMoskmIDTrn)
                                lstGenkoID.Add(lGenkoIDTrn)
                            Else
                                bWriteFlg = False
                            End If

                            ' This is the tblMoskm row. Its lPrintSide stores iStart, which says
                            ' whether the card is two-sided. Child rows below store iPrintSide,
                            ' which says which side they hold.
                            rowNew.Item("lMoskmID") = lMoskmIDTrn
                            rowNew.Item("lGenkoID") = lGenkoIDTrn

                            lMoskmID = lMoskmIDTrn

                            rowNew.Item("lPrintSide") = iStart

                            ' With the PBS setting "1", iGaijiFlg is 1 when either side has gaiji
                            ' text. iErrorFlg comes from CheckError, which searches the generated
                            ' pattern text for the configured error markers.
                            If gf_Config_Get(ConfigKeys.PBS) = "1" Then
                                '外字フラグ,エラーフラグ設定
                                Dim sGenkoGaiji As String = ""
                                Dim sGenkoGaijiUra As String = ""

                                sGenkoGaiji = GetGenkoGaiji(dicHeader, dicRow, 0)
                                If iStart = 1 Then
                                    sGenkoGaijiUra = GetGenkoGaiji(dicHeader, dicRow, 1)
                                End If

                                If Not sGenkoGaiji = "" Or Not sGenkoGaijiUra = "" Then
                                    rowNew.Item("iGaijiFlg") = 1
                                Else
                                    rowNew.Item("iGaijiFlg") = 0
                                End If

                                If CheckError(dicHeader, dicRow, iStart) Then
                                    rowNew.Item("iErrorFlg") = 1
                                Else
                                    rowNew.Item("iErrorFlg") = 0
                                End If
                            End If

                            If bWriteFlg Then
                                cTableMoskm.TableValue.Rows.Add(rowNew)
                            End If

                        Case 1
                            '現工系マスタ
                            rowNew.Item("lGenkoID") = lGenkoIDTrn
                            rowNew.Item("lPrintSide") = iPrintSide

                            If bLordara Then
                                ' lPatternID was filled from this side's columns above. Case 5
                                ' runs only on side 0, after side 0's type 1, so the Daicho suffix
                                ' uses the front pattern.
                                lSeisakuPatternID = rowNew.Item("lPatternID")
                            End If
                            If bWriteFlg Then
                                cTableGenko.TableValue.Rows.Add(rowNew)
                            End If
                        Case 2
                            '住所マスタ
                            rowNew.Item("lGenkoID") = lGenkoIDTrn
                            rowNew.Item("lPrintSide") = iPrintSide
                            If bWriteFlg Then
                                cTableAddress.TableValue.Rows.Add(rowNew)
                            End If
                        Case 3
                            'パーツファイル
                            rowNew.Item("lGenkoID") = lGenkoIDTrn
                            rowNew.Item("lPrintSide") = iPrintSide
                            If bWriteFlg Then
                                cTablePartsFile.TableValue.Rows.Add(rowNew)
                            End If
                        Case 4
                            '現工外字マスタ
                            If Not sGenkoGaiji_F = "" Then

                                ' Gaiji numbering restarts at 1 for each card and side. An entry
                                ' that yields an empty sGaiji is skipped without using a number,
                                ' so "a|b|c" with b empty produces lNo 1 and 2.
                                lGaijiNo = 1

                                lstGaiji = sGenkoGaiji_F.Split("|"c)

                                For iGaijiIndex = 0 To lstGaiji.Count - 1
                                    ' After this call, sGaiji_Col, sSubNo and sGaiji are stored as
                                    ' the column, the character index (Val gives 0 for non-numeric
                                    ' text) and the character.
                                    mdGaiji.GetGaijiValue(lstGaiji(iGaijiIndex), sGaiji_Col, sSubNo, sGaiji)

                                    If Not sGaiji = "" Then
                                        rowNew = cTableGaiji.TableValue.NewRow

                                        rowNew.Item("lGenkoID") = lGenkoIDTrn
                                        rowNew.Item("lNo") = lGaijiNo
                                        rowNew.Item("lPrintSide") = iPrintSide
                                        rowNew.Item("sCol") = sGaiji_Col
                                        rowNew.Item("lCharIndex") = Val(sSubNo)
                                        rowNew.Item("sGaiji") = sGaiji

                                        If bWriteFlg Then
                                            cTableGaiji.TableValue.Rows.Add(rowNew)
                                        End If

                                        lGaijiNo += 1
                                    End If
                                Next

                            End If
                        Case 5

                            ' EPOCH and Daicho hold one row per card, so only the front-side pass
                            ' builds them.
                            If iPrintSide = 0 Then
                                If bUnicorn Then

                                    rowNew = cTableEPOCH.TableValue.NewRow
                                    rowNew.Item("lMoskmID") = lMoskmIDTrn
                                    ' dicHeader.Item throws KeyNotFoundException when a header is
                                    ' absent, so an import with bUnicorn needs every column read
                                    ' here. The Catch block then rolls back.
                                    rowNew.Item("lOrderNo") = dicRow.Item(dicHeader.Item("sUnicornOrderNo"))
                                    rowNew.Item("sReserve4") = dicRow.Item(dicHeader.Item("sSupplierPartID"))
                                    sWebOrderNoTrn = dicRow.Item(dicHeader.Item("sOrderNo"))
                                    If Not sWebOrderNoTrn = "" Then
                                        If sWebOrderNoTrn.Contains("|") Then
                                            ' Only the text before the first "|" is kept, so
                                            ' "A100|B200" becomes "A100". An empty value stays
                                            ' empty.
                                            sWebOrderNoTrn = sWebOrderNoTrn.Substring(0, sWebOrderNoTrn.IndexOf("|"))
                                        End If
                                    End If
                                    rowNew.Item("sReserve5") = sWebOrderNoTrn
                                    rowNew.Item("sNonyuAreaCode") = dicRow.Item(dicHeader.Item("sShipTo_District"))
                                    rowNew.Item("sNonyuBoxNo") = ""
                                    rowNew.Item("sNonyuYubin") = dicRow.Item(dicHeader.Item("sShipTo_PostalCode"))
                                    rowNew.Item("sNonyuAdd1") = dicRow.Item(dicHeader.Item("sShipTo_Region"))
                                    rowNew.Item("sNonyuAdd2") = ""
                                    rowNew.Item("sNonyuAdd3") = ""
                                    rowNew.Item("sNonyuBusho") = dicRow.Item(dicHeader.Item("sShipTo_CompanyName1"))
                                    rowNew.Item("sNonyuTanto") = dicRow.Item(dicHeader.Item("sShipTo_CoName"))
                                    rowNew.Item("sKonyuJigyoba") = dicRow.Item(dicHeader.Item("sOrder_CompanyName1"))
                                    rowNew.Item("sKonyuYosanTani") = ""
                                    rowNew.Item("sKonyuName") = dicRow.Item(dicHeader.Item("sOrder_FirstName"))

                                    rowNew.Item("sShohinName") = dicRow.Item(dicHeader.Item("sShohinName"))
                                    rowNew.Item("lOrderNum") = dicRow.Item(dicHeader.Item("lMoskmNum"))
                                    rowNew.Item("lGaijiKubun") = 0

                                    ' lUraKubun copies iStart: 0 for a one-sided card and 1 for a
                                    ' two-sided card.
                                    rowNew.Item("lUraKubun") = iStart
                                    If bWriteFlg Then
                                        cTableEPOCH.TableValue.Rows.Add(rowNew)
                                    End If

                                End If

                                If bLordara Then

                                    lstCol = cTableDaicho.GetDataColumns

                                    rowNew = cTableDaicho.TableValue.NewRow

                                    For iIndex = 0 To lstCol.Count - 1
                                        ' Daicho values come from headers prefixed "Daicho_", such
                                        ' as "Daicho_sOrder". gf_Get_DBCol with side 0 leaves the
                                        ' column name unchanged.
                                        sKey = "Daicho_" & gf_Get_DBCol(lstCol(iIndex).ColumnName, 0)
                                        sWebOrderNoTrn = ""
                                        If dicHeader.ContainsKey(sKey) Then
                                            sWebOrderNoTrn = dicRow.Item(dicHeader.Item(sKey))
                                        End If

                                        SetColumnValue(rowNew, lstCol(iIndex).ColumnName, sWebOrderNoTrn, lstCol(iIndex))
                                    Next

                                    If lSeisakuPatternID <> 0 Then

                                        ' The filter runs against the pattern table loaded at the
                                        ' start. An lWayOfWrite of "1" appends "_Y" to sOrder and
                                        ' any other value appends "_T". If no pattern row matches,
                                        ' sOrder stays unchanged.
                                        Dim sFieldvalue As String = "lPrintSide=" & iPrintSide & " and lID=" & lSeisakuPatternID
                                        Dim rowV() As DataRow = cTablePattern.TableValue.Select(sFieldvalue)

                                        If rowV.Count > 0 Then
                                            If rowV(0).Item("lWayOfWrite") = "1" Then
                                                rowNew.Item("sOrder") = rowNew.Item("sOrder") & "_Y"
                                            Else
                                                rowNew.Item("sOrder") = rowNew.Item("sOrder") & "_T"
                                            End If
                                        End If

                                    End If

                                    ' The print and check dates below are set to 1980-01-01, the
                                    ' module's "not done" value. DBColumnTypeCheck uses the same
                                    ' value for empty dates, and GetColumnConvertName shows it as
                                    ' blank.
                                    rowNew.Item("lGenkoID") = lGenkoIDTrn
                                    rowNew.Item("dImportDate") = Now
                                    rowNew.Item("sDenpyoNo") = ""
                                    '時間初期化
                                    rowNew.Item("dMeishiPrint") = CDate("1980-01-01")
                                    rowNew.Item("dNohinListPrint") = CDate("1980-01-01")
                                    rowNew.Item("dNohinPrint") = CDate("1980-01-01")
                                    rowNew.Item("dSeikyuPrint") = CDate("1980-01-01")
                                    rowNew.Item("dAtenaPrint") = CDate("1980-01-01")

                                    sWebOrderNoTrn = rowNew.Item("sOmoteColor")
                                    Select Case sWebOrderNoTrn
                                        ' Only the exact texts "４色" and "１色" set lOmoteColor. Any
                                        ' other text leaves the value that SetColumnValue gave it,
                                        ' from a matching "Daicho_" header or the type default.
                                        ' lUraColor follows the same rule below.
                                        Case "４色"
                                            rowNew.Item("lOmoteColor") = 4
                                        Case "１色"
                                            rowNew.Item("lOmoteColor") = 1
                                    End Select

                                    sWebOrderNoTrn = rowNew.Item("sUraColor")
                                    Select Case sWebOrderNoTrn
                                        Case "×４色"
                                            rowNew.Item("lUraColor") = 4
                                        Case "×１色"
                                            rowNew.Item("lUraColor") = 1
                                        Case "（片面）"
                                            rowNew.Item("lUraColor") = 0
                                    End Select

                                    Dim sOrderNo As String = rowNew.Item("sOrderNo")
                                    Dim sNonyu As String = rowNew.Item("sNonyu")
                                    Dim sSeikyu As String = rowNew.Item("sSeikyu")
                                    Dim bNewDenpyo As Boolean = False

                                    ' A new slip starts when the order number differs from the
                                    ' previous card's. With bWebImport, a change of delivery or
                                    ' billing target also starts one. Only the previous card is
                                    ' compared, so cards of one order must be adjacent to share a
                                    ' slip.
                                    If bWebImport Then
                                        '請求先、納品先毎に伝票作成。それ以外は注文書毎に伝票作成
                                        If sWebOrderNo_Check = "" Or sWebOrderNo_Check <> sOrderNo Or sNonyu_Check <> sNonyu Or sSeikyu_Check <> sSeikyu Then
                                            bNewDenpyo = True
                                        End If
                                    Else
                                        If sWebOrderNo_Check = "" Or sWebOrderNo_Check <> sOrderNo Then
                                            bNewDenpyo = True
                                        End If
                                    End If

                                    If bNewDenpyo Then

                                        ' The slip text is "m", then the two-digit year, then the
                                        ' counter padded to four digits, so counter 42 gives "m",
                                        ' the year digits and "0042". Format "0000" sets only a
                                        ' minimum width, so a counter above 9999 prints all its
                                        ' digits.
                                        sNewDenpyoNo = "m" & Format(Now(), "yy") & Format(iMaxDenpyoNo, "0000")

                                        rowView = cTableDenpyoNo.TableValue.NewRow

                                        rowView.Item("lDenpyoNo") = iMaxDenpyoNo
                                        rowView.Item("dMakeDate") = Now
                                        rowView.Item("sOrderNo") = sOrderNo

                                        ' When bWriteFlg is False, the counter still advances and
                                        ' the number is still assigned to the card, but no
                                        ' tblDenpyoNo row is staged.
                                        If bWriteFlg Then
                                            cTableDenpyoNo.TableValue.Rows.Add(rowView)
                                        End If
                                        iMaxDenpyoNo = iMaxDenpyoNo + 1

                                        sWebOrderNo_Check = sOrderNo
                                        sNonyu_Check = sNonyu
                                        sSeikyu_Check = sSeikyu

                                    End If

                                    ' sNewDenpyoNo keeps its value between cards, so a card that
                                    ' does not start a slip gets the current slip's number.
                                    rowNew.Item("sDenpyoNo") = sNewDenpyoNo
                                    rowNew.Item("nDenpyoRowNo") = 0

                                    rowNew.Item("lPrintSide") = iStart
                                    rowNew.Item("dKenpin") = CDate("1980-01-01")

                                    If bWriteFlg Then
                                        cTableDaicho.TableValue.Rows.Add(rowNew)
                                    End If
                                End If
                            End If
                    End Select
                Next
            Next

            ' The counter advances for every data row, including rows that reuse an existing ID,
            ' so newly assigned IDs can skip numbers.
            iListCnt = iListCnt + 1

        Next

        '新規登録データを削除
        bRtn = True
        ' Replacement is delete-then-insert inside the same transaction. Old rows of every reused
        ' card are removed from each table before the staged rows go in. Once a step returns
        ' False, all later steps are skipped.
        For i As Integer = 0 To lstDelGenkoID.Count - 1
            clsLog.info("データ削除　ID：" & lstDelMoskmID(i))
            If bRtn Then
                bRtn = cTableMoskm.DBDelete("lMoskmID=" & lstDelMoskmID(i), True)
                clsLog.info("データ削除　tblMoskm Delete：" & bRtn)
            End If
            If bRtn Then
                bRtn = cTableGenko.DBDelete("lGenkoID=" & lstDelGenkoID(i), True)
                clsLog.info("データ削除　tblGenko Delete：" & bRtn)
            End If
            If bRtn Then
                bRtn = cTableAddress.DBDelete("lGenkoID=" & lstDelGenkoID(i), True)
                clsLog.info("データ削除　tblAddress Delete：" & bRtn)
            End If
            If bRtn Then
                bRtn = cTablePartsFile.DBDelete("lGenkoID=" & lstDelGenkoID(i), True)
                clsLog.info("データ削除　tblPartsFile Delete：" & bRtn)
            End If
            If bRtn Then
                bRtn = cTableGaiji.DBDelete("lGenkoID=" & lstDelGenkoID(i), True)
                clsLog.info("データ削除　tblGenkoGaiji Delete：" & bRtn)
            End If
            If bRtn And bUnicorn Then
                bRtn = cTableEPOCH.DBDelete("lMoskmID=" & lstDelMoskmID(i), True)
                clsLog.info("データ削除　tblEPOCH Delete：" & bRtn)
            End If
            If bRtn And bLordara Then
                bRtn = cTableDaicho.DBDelete("lGenkoID=" & lstDelGenkoID(i), True)
                clsLog.info("データ削除　tblDaicho Delete：" & bRtn)
            End If
        Next
        clsLog.info("データ削除　結果：" & bRtn)

        ' Inserts run master table first, then child tables. Any False stops the chain and leads
        ' to the rollback below. The EPOCH, Daicho and slip tables are inserted only when their
        ' flag created them.
        If bRtn Then
            bRtn = cTableMoskm.DBInsert(True)
            clsLog.info("データ登録　tblMoskm　Insert：" & bRtn)
        End If
        If bRtn Then
            bRtn = cTableGenko.DBInsert(True)
            clsLog.info("データ登録　tblGenko　Insert：" & bRtn)
        End If

        If bRtn Then
            bRtn = cTableAddress.DBInsert(True)
            clsLog.info("データ登録　tblAddress　Insert：" & bRtn)
        End If
        If bRtn Then
            bRtn = cTablePartsFile.DBInsert(True)
            clsLog.info("データ登録　tblPartsFile　Insert：" & bRtn)
        End If
        If bRtn Then
            bRtn = cTableGaiji.DBInsert(True)
            clsLog.info("データ登録　tblGenkoGaiji　Insert：" & bRtn)
        End If
        If bRtn And bUnicorn Then
            bRtn = cTableEPOCH.DBInsert(True)
            clsLog.info("データ登録　tblEPOCH　Insert：" & bRtn)
        End If
        If bRtn And bLordara Then
            bRtn = cTableDaicho.DBInsert(True)
            clsLog.info("データ登録　tblDaicho　Insert：" & bRtn)
        End If
        If bRtn And bLordara Then
            bRtn = cTableDenpyoNo.DBInsert(True)
            clsLog.info("データ登録　tblDenpyoNo  Insert：" & bRtn)
        End If

        If bRtn Then
            gf_MSD_REGIST = True
            cConnection.DBCommit()
            clsLog.info("データ登録　コミット")
        Else
            gf_MSD_REGIST = False
            cConnection.DBRollBack()
            clsLog.info("データ登録　ロールバック")
        End If

        Catch
            ' Any exception rolls back, logs and is rethrown to the caller. Finally closes the
            ' connection on every path, including a normal return.
            gf_MSD_REGIST = False
            cConnection.DBRollBack()
            clsLog.info("データ登録　ロールバック")
            Throw
        Finally
            cConnection.DBClose()
        End Try

    End Function
    ''' <summary>
    ''' Returns a side's gaiji list. The sGenkoGaiji header (its "ura_" form for side 1) is
    ''' preferred, sGaiji is the fallback, and "" is returned when neither header exists.
    ''' </summary>
    Public Function GetGenkoGaiji(ByRef dicHeader As Dictionary(Of String, Integer), ByRef dicRow As Dictionary(Of Integer, String), ByVal iPrintSide As Integer) As String
        Dim sKey_GenkoGaiji As String = gf_Get_DBCol("sGenkoGaiji", iPrintSide)
        Dim sKey_Gaiji As String = gf_Get_DBCol("sGaiji", iPrintSide)
        Dim sRtn As String = ""

        If dicHeader.ContainsKey(sKey_GenkoGaiji) Then
            sRtn = dicRow.Item(dicHeader.Item(sKey_GenkoGaiji))
        Else
            '外字タグが無い時は外字のタグから値を取得
            If dicHeader.ContainsKey(sKey_Gaiji) Then
                sRtn = dicRow.Item(dicHeader.Item(sKey_Gaiji))
            End If
        End If
        Return sRtn
    End Function


    ''' <summary>
    ''' Decides a card's error flag. Header values are turned into a temporary MSD row. The front
    ''' pattern's generated text is always built, and the back pattern's only when iPrintSide is 1.
    ''' The result is True when any marker from the PBS_ErrorPatternString setting occurs in either
    ''' text. The setting is "|"-separated and defaults to エラー.
    ''' </summary>
    Public Function CheckError(ByRef dicHeader As Dictionary(Of String, Integer), ByRef dicRow As Dictionary(Of Integer, String), ByVal iPrintSide As Integer) As Boolean
        Dim bRtn As Boolean

        Dim sExtendOmote As String = ""
        Dim sExtendUra As String = ""
        Dim sKey As String
        Dim iPatternid As String
        Dim iPatternidUra As String
        Dim sErrorExtendValue As String = "エラー"
        Dim lstErrorValues As String()
        Dim rowTmp As DataRow
        ' The temporary row receives only the header values whose names match MSD columns. They
        ' are normalised through SetColumnValue and passed to gf_Pattern_FileGet_FromPatternID as
        ' the record data.
        Dim cTable_MSD As New clsDataTable("MSD", Nothing)
        rowTmp = cTable_MSD.TableValue.NewRow

        For Each strKey As String In dicHeader.Keys

            If rowTmp.Table.Columns.Contains(strKey) Then
                SetColumnValue(rowTmp, strKey, dicRow.Item(dicHeader.Item(strKey)), rowTmp.Table.Columns.Item(strKey))
            End If
        Next

        bRtn = False
        '表面
        sKey = gf_Get_DBCol("lPatternID", 0)

        If dicHeader.ContainsKey(sKey) Then

            iPatternid = dicRow.Item(dicHeader.Item(sKey))

            If Not iPatternid = "" Then
                ' CInt throws when the pattern ID text is not numeric. An empty ID skips the side,
                ' leaving its text "", which the marker search below ignores.
                sExtendOmote = gf_Pattern_FileGet_FromPatternID(CInt(iPatternid), 0, rowTmp, Nothing, Nothing, False, 0)

            End If
        End If

        '裏面
        If iPrintSide = 1 Then
            sKey = gf_Get_DBCol("lPatternID", 1)

            If dicHeader.ContainsKey(sKey) Then

                iPatternidUra = dicRow.Item(dicHeader.Item(sKey))

                If Not iPatternidUra = "" Then
                    sExtendUra = gf_Pattern_FileGet_FromPatternID(CInt(iPatternidUra), 1, rowTmp, Nothing, Nothing, False, 0)

                End If

            End If

        End If

        If Not gf_Config_Get(ConfigKeys.PBS_ErrorPatternString) = "" Then
            sErrorExtendValue = gf_Config_Get(ConfigKeys.PBS_ErrorPatternString)
        End If

        ' An empty segment, such as the one a trailing "|" produces, matches any non-empty pattern
        ' text, because IndexOf of an empty string returns 0.
        lstErrorValues = sErrorExtendValue.Split("|"c)

        For iindex As Integer = 0 To lstErrorValues.Count - 1
            If sExtendOmote <> "" Then
                If Not sExtendOmote.IndexOf(lstErrorValues(iindex)) = -1 Then
                    bRtn = True
                    Exit For
                End If
            End If

            If sExtendUra <> "" Then
                If Not sExtendUra.IndexOf(lstErrorValues(iindex)) = -1 Then
                    bRtn = True
                    Exit For
                End If
            End If
        Next

        Return bRtn

    End Function

    ''' <summary>
    ''' Copies printed records into the history tables. Each lstPrintID entry selects a row of cData
    ''' through GetRow(CInt(entry)). Each record gets one new lID, shared by its history rows and
    ''' counted up from the current maximum lID of tblRirekiMoskm. Two-sided records also get
    ''' back-side rows in the Genko, Address and PartsFile history tables. The result is True only
    ''' when all four inserts succeed.
    ''' </summary>
    Public Function INSERT_RIREKI(ByRef cData As clsDataTable, ByRef lstPrintID As List(Of String), ByVal iOutSide As Integer) As Boolean
        Dim bRtn As Boolean

        Dim cCon As New clsDBConnection
        cCon.DBBeginTransaction()

        Dim cTableGenko As New clsDataTable("tblRirekiGenko", cCon)
        Dim cTableMoskm As New clsDataTable("tblRirekiMoskm", cCon)
        Dim cTableAddress As New clsDataTable("tblRirekiAddress", cCon)
        Dim cTablePartsFile As New clsDataTable("tblRirekiPartsFile", cCon)

        Dim sColName As String
        Dim rowNew As DataRow
        Dim rowTarget As DataRow
        Dim iListCnt As Long
        Dim lGenkoID As Long
        Dim sColValue As String

        Dim lstColMoskm As New List(Of DataColumn)
        Dim lstColGenko As New List(Of DataColumn)
        Dim lstColAddress As New List(Of DataColumn)
        Dim lstColPartsFile As New List(Of DataColumn)

        Dim ix As Integer

        Dim lstCol As List(Of DataColumn)

        bRtn = True

        lstColMoskm = cTableMoskm.GetDataColumns
        lstColGenko = cTableGenko.GetDataColumns
        lstColAddress = cTableAddress.GetDataColumns
        lstColPartsFile = cTablePartsFile.GetDataColumns

        ' With a maximum lID of 250 and three entries, the records get history IDs 251, 252 and
        ' 253.
        iListCnt = cTableMoskm.DBGetMax("lID", "")

        For i As Integer = 0 To lstPrintID.Count - 1
            rowTarget = cData.GetRow(CInt(lstPrintID(i)))
            lGenkoID = 0

            iListCnt = iListCnt + 1
            For iType As Integer = 0 To 3

                If iType = 0 Then
                    lstCol = lstColMoskm
                    rowNew = cTableMoskm.TableValue.NewRow
                ElseIf iType = 1 Then
                    lstCol = lstColGenko
                    rowNew = cTableGenko.TableValue.NewRow
                ElseIf iType = 2 Then
                    lstCol = lstColAddress
                    rowNew = cTableAddress.TableValue.NewRow
                Else
                    lstCol = lstColPartsFile
                    rowNew = cTablePartsFile.TableValue.NewRow
                End If

                For ix = 0 To lstCol.Count - 1
                    sColName = lstCol(ix).ColumnName

                    sColValue = ""
                    ' A history column missing from the source row gets "" and therefore its type
                    ' default through SetColumnValue.
                    If rowTarget.Table.Columns.Contains(sColName) Then
                        sColValue = gf_DataRow_GetData(rowTarget, sColName)
                    End If


                    SetColumnValue(rowNew, sColName, sColValue, lstCol(ix))

                Next
                rowNew.Item("lID") = iListCnt

                If iType = 0 Then
                    ' Only the master history row records the copy time in dLastPrintDate and the
                    ' caller's iOutSide value.
                    rowNew.Item("dLastPrintDate") = Now
                    rowNew.Item("lOutSide") = iOutSide

                    ' lReprint is set to "1" when tblRirekiMoskm already holds a row for the same
                    ' lMoskmID. A schema without lReprint skips this check.
                    If rowNew.Table.Columns.Contains("lReprint") Then
                        Dim cTable As New clsDataTable("tblRirekiMoskm", Nothing)
                        If cTable.DBSelectCount("lMoskmID=" & rowNew.Item("lMoskmID")) > 0 Then
                            rowNew.Item("lReprint") = "1"
                        End If
                    End If

                    cTableMoskm.TableValue.Rows.Add(rowNew)
                ElseIf iType = 1 Then
                    ' The lGenkoID is taken from the Genko history row. Types are handled in the
                    ' order 0 to 3, so it is set before the Address and PartsFile back rows need
                    ' it.
                    lGenkoID = rowNew.Item("lGenkoID")
                    rowNew.Item("lPrintSide") = 0
                    cTableGenko.TableValue.Rows.Add(rowNew)
                ElseIf iType = 2 Then
                    rowNew.Item("lPrintSide") = 0
                    cTableAddress.TableValue.Rows.Add(rowNew)
                Else
                    rowNew.Item("lPrintSide") = 0
                    cTablePartsFile.TableValue.Rows.Add(rowNew)
                End If

                ' Back-side rows are added only for the child tables. The master history row is
                ' written once per record.
                If gf_Data_Ryomen(rowTarget) Then
                    If Not iType = 0 Then
                        If iType = 1 Then
                            rowNew = cTableGenko.TableValue.NewRow
                        ElseIf iType = 2 Then
                            rowNew = cTableAddress.TableValue.NewRow
                        ElseIf iType = 3 Then
                            rowNew = cTablePartsFile.TableValue.NewRow
                        End If
                        For ix = 0 To lstCol.Count - 1
                            ' Back values are read from the "ura_" columns but written under the
                            ' plain column names; lPrintSide 1 is what tells the rows apart.
                            sColName = gf_Get_DBCol(lstCol(ix).ColumnName, 1)

                            sColValue = ""
                            If rowTarget.Table.Columns.Contains(sColName) Then
                                sColValue = gf_DataRow_GetData(rowTarget, sColName)
                            End If

                            sColName = lstCol(ix).ColumnName
                            SetColumnValue(rowNew, sColName, sColValue, lstCol(ix))

                        Next

                        rowNew.Item("lID") = iListCnt
                        rowNew.Item("lGenkoID") = lGenkoID
                        rowNew.Item("lPrintSide") = 1
                        If iType = 1 Then
                            cTableGenko.TableValue.Rows.Add(rowNew)
                        ElseIf iType = 2 Then
                            cTableAddress.TableValue.Rows.Add(rowNew)
                        ElseIf iType = 3 Then
                            cTablePartsFile.TableValue.Rows.Add(rowNew)
                        End If

                    End If
                End If
            Next

        Next

        ' The four inserts run in a fixed order. The first failure skips the rest, and the
        ' rollback undoes all four tables.
        bRtn = True

        If bRtn Then
            If Not cTableMoskm.DBInsert(True) Then
                bRtn = False
            End If
        End If

        If bRtn Then
            If Not cTableGenko.DBInsert(True) Then
                bRtn = False
            End If
        End If

        If bRtn Then
            If Not cTableAddress.DBInsert(True) Then
                bRtn = False
            End If
        End If

        If bRtn Then
            If Not cTablePartsFile.DBInsert(True) Then
                bRtn = False
            End If
        End If

        If bRtn Then
            'コミット
            INSERT_RIREKI = True
            cCon.DBCommit()
            clsLog.info("履歴登録　コミット")
        Else
            INSERT_RIREKI = False
            cCon.DBRollBack()
            clsLog.info("履歴登録　ロールバック")
        End If

        cCon.DBClose()

        Return bRtn

    End Function

    ''' <summary>
    ''' Writes a normalised value only when the row has the column. The error code from
    ''' DBColumnTypeCheck is not used here, so invalid input is stored as the default; for example,
    ''' "abc" sent to an Int32 column becomes 0.
    ''' </summary>
    Public Sub SetColumnValue(ByRef dRow As DataRow, ByVal sKey As String, ByVal sValue As String, ByRef dCol As DataColumn)
        Dim sRegistValue As String = ""


        If dRow.Table.Columns.Contains(sKey) Then

            DBColumnTypeCheck(dCol, sValue, sRegistValue)
            dRow.Item(sKey) = sRegistValue

        End If

    End Sub


    Public Function gf_Data_Check(ByRef cTable As clsDataTable, ByRef dicValue As Dictionary(Of String, String), iViewType As ViewListType) As String
        Dim rowWk As DataRow
        Dim sColTitle As String
        Dim sValueChange As String
        Dim dbTypeCheck As Integer
        Dim sErrorText As String = ""
        Dim cTable_View As New clsDataTable("tblViewList", Nothing)

        sColTitle = ""
        sValueChange = ""

        gf_Data_Check = ""

        If Not iViewType = 0 Then

            cTable_View.DBSelect("lType=" & iViewType, "", Nothing, 0, False)

        End If

        For Each column As DataColumn In cTable.TableValue.Columns

            If dicValue.ContainsKey(column.ColumnName) Then

                sValueChange = dicValue.Item(column.ColumnName)
                ' A literal "" is passed for the ByRef output, so the normalised value is thrown
                ' away and only the returned error code matters.
                dbTypeCheck = DBColumnTypeCheck(column, sValueChange, "")
                If dbTypeCheck > 0 Then
                    sColTitle = column.ColumnName

                    For Each rowWk In cTable_View.TableValue.Rows
                        If rowWk.Item("sDBColName") = column.ColumnName Then
                            sColTitle = rowWk.Item("sListTitle")
                            Exit For
                        End If
                    Next

                    sErrorText &= sColTitle & "：　" & GetDataErrorType(dbTypeCheck) & vbCrLf

                End If
            End If
        Next

        gf_Data_Check = sErrorText

    End Function

    ''' <summary>
    ''' Normalises text for a column's type and returns 0 when valid, 2 for an over-long string, 3
    ''' for a bad date or 4 for a bad integer. sRegistValue receives the text to store. The type is
    ''' chosen by the DataType's full name, and types not listed leave the text unchanged.
    ''' </summary>
    Public Function DBColumnTypeCheck(ByRef dColumn As DataColumn, sValue As String, ByRef sRegistValue As String) As Integer

        Dim sTypeName As String
        Dim iRtn As Integer = 0
        Dim dateData As DateTime
        Dim iNumberValue As Int16
        Dim iNumberValue32 As Int32
        Dim lNumberValue64 As Int64
        Dim sValueTrn As String
        Dim sb As Text.StringBuilder

        sRegistValue = sValue

        sTypeName = dColumn.DataType.ToString

        Select Case sTypeName
            Case "System.String"

                If sValue <> "" Then
                    ' An over-long value is emptied, not truncated. With MaxLength 10, a
                    ' 12-character value returns code 2 and stores "".
                    If dColumn.MaxLength < sValue.Length Then
                        iRtn = 2
                        sRegistValue = ""
                        sValue = ""
                    End If
                    ' Zero-width spaces are removed, and every control character such as tab, CR
                    ' or LF is dropped, so "A", a tab and "B" become "AB".
                    sValueTrn = Regex.Replace(sValue, "\u200B", "")

                    sb = New System.Text.StringBuilder(sValueTrn.Length)

                    For Each c As Char In sValueTrn
                        If Not Char.IsControl(c) Then
                            sb.Append(c)
                        End If
                    Next
                    sRegistValue = sb.ToString()

                End If


            Case "System.DateTime"

                If sValue <> "" Then
                    If DateTime.TryParse(sValue, dateData) = False Then
                        iRtn = 3
                        sRegistValue = "1980-01-01"
                    Else
                        ' Dates before 1980-01-01 are raised to it, so that date is both the empty
                        ' marker and the lowest stored date. Unparsable text also stores
                        ' 1980-01-01, with code 3.
                        If CDate("1980-01-01") > CDate(sValue) Then
                            sRegistValue = "1980-01-01"
                        End If
                    End If
                Else
                    sRegistValue = "1980-01-01"

                End If

            Case "System.Int16"


                If sValue <> "" Then

                    ' The range depends on the column type. "40000" fails Int16.TryParse, giving
                    ' code 4 and "0", although it would fit an Int32 column.
                    If Int16.TryParse(sValue, iNumberValue) = False Then
                        iRtn = 4
                        sRegistValue = "0"
                    End If
                Else
                    sRegistValue = "0"

                End If

            Case "System.Int32"


                If sValue <> "" Then

                    If Int32.TryParse(sValue, iNumberValue32) = False Then
                        iRtn = 4
                        sRegistValue = "0"
                    End If
                Else
                    sRegistValue = "0"

                End If

            Case "System.Int64"


                If sValue <> "" Then

                    If Int64.TryParse(sValue, lNumberValue64) = False Then
                        iRtn = 4
                        sRegistValue = "0"
                    End If
                Else
                    sRegistValue = "0"

                End If

            ' Decimal columns only turn empty text into "0". Non-numeric text passes through
            ' unchanged and no error code is returned.
            Case "System.Decimal"
                If sValue = "" Then
                    sRegistValue = "0"
                End If

            Case Else

        End Select

        Return iRtn


    End Function

    ''' <summary>
    ''' Codes 2, 3 and 4 get message text. Code 1 and any unknown code return "".
    ''' </summary>
    Public Function GetDataErrorType(iErrorType As Integer) As String
        Dim sErrorText As String = ""
        Select Case iErrorType
            Case DataErrorType.StringMaxOver    '文字列MAXオーバー
                sErrorText = "最大値オーバー"
            Case DataErrorType.NonDate  '不正な日付
                sErrorText = "不正な日付"
            Case DataErrorType.NonNumber    '不正な数値
                sErrorText = "不正な数値"
        End Select

        Return sErrorText

    End Function

    ''' <summary>
    ''' DBNull becomes "". Other values are converted with VB's implicit String conversion. A column
    ''' name the row does not have makes the DataRow indexer throw.
    ''' </summary>
    Public Function gf_DataRow_GetData(ByRef dRow As DataRow, sColumn As String) As String

        Dim sRtn As String = ""
        If Not IsDBNull(dRow.Item(sColumn)) Then
            sRtn = dRow.Item(sColumn)
        End If
        Return sRtn
    End Function
    ''' <summary>
    ''' Swaps ".pdf" for ".png" in the parts selection columns (plain, "ura_" and "omote_" names),
    ''' so "logo.pdf" becomes "logo.png". Replace is case-sensitive and changes every occurrence, so
    ''' ".PDF" stays. Other columns are returned unchanged.
    ''' </summary>
    Public Function gf_ReplaceImageExt(ByVal sDBCol As String, ByVal sValue As String) As String
        Dim sRtn As String = sValue
        Select Case sDBCol
            Case "sPartsSentaku1", "sPartsSentaku2", "sPartsSentaku3", "sPartsSentaku4", "ura_sPartsSentaku1", "ura_sPartsSentaku2", "ura_sPartsSentaku3", "ura_sPartsSentaku4", "omote_sPartsSentaku1", "omote_sPartsSentaku2", "omote_sPartsSentaku3", "omote_sPartsSentaku4"
                sRtn = sRtn.Replace(".pdf", ".png")
        End Select
        Return sRtn

    End Function
    ''' <summary>
    ''' The dialog starts from the textbox's current text. The textbox changes only when the dialog
    ''' returns a non-empty date, and the dialog is disposed afterwards.
    ''' </summary>
    Public Sub gs_Calender_DateSet(ByRef txtDate As AsysExtendControl.AecTextBox)
        Dim dlgCalender As New frmCalender
        Dim sDate As String = ""

        sDate = txtDate.Text
        dlgCalender.CalenderDate = sDate
        dlgCalender.ShowDialog()

        sDate = dlgCalender.CalenderDate

        If Not sDate = "" Then
            txtDate.Text = sDate
        End If
        dlgCalender.Dispose()

    End Sub

    ''' <summary>
    ''' The name is joined to the pattern folder from gf_FileFolder_Get, and the extension test
    ''' ignores case. A .jtf file opens frmAutoPatternSelect modally. A .lof file starts DTF through
    ''' DTFRun, which swaps the extension to .dtf. Other extensions do nothing.
    ''' </summary>
    Public Sub gf_Pattern_Edit(ByVal sFileName As String, ByVal iBunrui1ID As Integer, ByVal iBunrui2ID As Integer, ByVal iPrintSide As Integer)
        Dim sExt As String

        sFileName = gf_FileFolder_Get("pattern\", False) & sFileName

        sExt = IO.Path.GetExtension(sFileName)

        If sExt.ToUpper = ".jtf".ToUpper Then
            Using dlg As New frmAutoPatternSelect(sFileName, iBunrui1ID, iBunrui2ID, iPrintSide)
                dlg.ShowDialog()

            End Using
        ElseIf sExt.ToUpper = ".LOF".ToUpper Then
            DTFRun(sFileName)
        End If

    End Sub

    ''' <summary>
    ''' Compares the exact main window title of every running process. Processes without a window
    ''' have an empty title, so they match only an empty sName.
    ''' </summary>
    Public Function gf_CheckProcessExist(ByVal sName As String) As Boolean

        'Check名前検索
        gf_CheckProcessExist = False

        Dim ps() As Process = Process.GetProcesses()
        'すべてのプロセスを列挙する
        For Each p As Process In ps


            If sName = p.MainWindowTitle Then
                '１つでも見つかれば
                gf_CheckProcessExist = True
                Exit For
            End If
        Next

    End Function

    ''' <summary>
    ''' Starts DTF.exe for a pattern file or brings an open DTF window to the front. The exe is
    ''' found by relative name against the current directory. The result is True only when a new
    ''' process was started; activating an existing window, or a missing exe or file, returns False.
    ''' </summary>
    Public Function DTFRun(ByVal sFileName As String) As Boolean
        Dim sTitle As String = ""
        DTFRun = False
        Dim sExeName As String = "DTF.exe"
        'EXE存在チェック
        If IO.File.Exists(sExeName) = False Then
            ShowMessage("E", My.Resources.Msg_E_File_NotExist, sExeName)
            clsLog.info("DTF.exeが見つかりません。")
            Exit Function
        End If

        If Not sFileName = "" Then
            sFileName = System.IO.Path.ChangeExtension(sFileName, ".dtf")
            'File存在チェック
            If IO.File.Exists(sFileName) = False Then
                ShowMessage("E", My.Resources.Msg_E_File_NotExist, sFileName)
                clsLog.info(sFileName & "が見つかりません。")
                Exit Function
            End If
        End If

        ' The title is built from the file name without extension, so "C:\p\card.dtf" gives "Dtf -
        ' [card]". It must equal DTF's window title exactly for the running check to find it.
        sTitle = "Dtf - [" & System.IO.Path.GetFileNameWithoutExtension(sFileName) & "]"

        If gf_CheckProcessExist(sTitle) Then
            'すでに起動している場合
            AppActivate(sTitle)
        Else

            If Not sFileName = "" Then
                ' The quotes keep a path with spaces as one argument. ProcessStart is told not to
                ' check the exe again because it was checked above.
                sFileName = Chr(34) & sFileName & Chr(34)
            End If
            'DTF起動　引数─パタン名
            clsLog.info("DTF.exe起動：" & sFileName)
            ProcessStart(sExeName, sFileName, False, False, True)
            DTFRun = True
        End If


    End Function

    ''' <summary>
    ''' Starts a program without a window and without the shell. With bWaitForExit, the calling
    ''' thread blocks until the program ends. Start failures are logged and return False.
    ''' </summary>
    Public Function ProcessStart(ByVal sProgramName As String, ByVal sArguments As String, ByVal bRunas As Boolean, ByVal bWaitForExit As Boolean, Optional ByVal bCheckExeExist As Boolean = True) As Boolean
        ProcessStart = False
        Dim psi As New System.Diagnostics.ProcessStartInfo()
        Dim p As System.Diagnostics.Process = Nothing

        If bCheckExeExist Then
            'EXE存在チェック
            If IO.File.Exists(sProgramName) = False Then
                ShowMessage("E", My.Resources.Msg_E_File_NotExist, sProgramName)
                Exit Function
            End If
        End If

        psi.FileName = sProgramName
        psi.CreateNoWindow = True
        psi.UseShellExecute = False
        psi.Arguments = sArguments
        '管理者権限で実行
        If bRunas Then
            ' The runas verb needs UseShellExecute, so elevation switches it back on. If the user
            ' refuses the elevation prompt, Process.Start throws, and the Catch below logs it.
            psi.UseShellExecute = True
            psi.Verb = "runas"
        End If


        Try
            'アプリケーションを起動する
            p = System.Diagnostics.Process.Start(psi)
            If bWaitForExit Then
                'プロセスが終了するまで待機
                p.WaitForExit()
            End If
        Catch ex As Exception

            clsLog.Err(ex.ToString, Nothing)
            clsLog.Err("Err.Number" & Err.Number, Nothing)
            Exit Function
        End Try

        ProcessStart = True

    End Function

    ''' <summary>
    ''' Returns False when the save dialog gives no file name or the file is not written.
    ''' </summary>
    Public Function CSVExport(ByRef cData As clsDataTable, ByVal iCSVType As Integer, Optional sSepChar As String = ",", Optional bSetCSVOutputDate As Boolean = True, Optional bHeaderDoubleQuotation As Boolean = False, Optional ByVal sCharCode As String = "") As Boolean
        Dim sSaveFile As String
        CSVExport = False

        ' An empty name from the save dialog returns False without writing anything.
        sSaveFile = gf_Dialog_FileSave(".csv", "")

        If Not sSaveFile = "" Then
            clsLog.info("CSV出力 出力ファイル名：" & sSaveFile)

            CSVExport = CSVExportToFile(iCSVType, sSaveFile, cData, sSepChar, bSetCSVOutputDate, bHeaderDoubleQuotation, sCharCode)
        End If

    End Function

    ''' <summary>
    ''' チェックデータ出力処理（一覧チェック選択行）
    ''' </summary>
    ''' <param name="lstCheckID"></param>
    ''' <param name="cData"></param>
    ''' <param name="sSort"></param>
    Public Sub gs_Table_DataExtractCheckData(ByRef lstCheckID As List(Of String), ByRef cData As clsDataTable, ByVal sSort As String)
        ' Each checked entry is a key list such as "lMoskmID=5,lPrintSide=0", rewritten as an
        ' "and" clause. One entry runs a single select. Several entries clear cData and import the
        ' first row matching each key; Rows(0) throws if a key matches nothing.
        Dim lstWhere As String = ""
        'チェックデータ出力処理（一覧チェック選択行）
        If Not lstCheckID Is Nothing Then   'チェック行がある場合
            If lstCheckID.Count = 1 Then   '１行のみ選択されている場合
                lstWhere = lstCheckID(0).Replace(",", " and ")
                cData.DBSelect(lstWhere, "", Nothing, 0, True)

            ElseIf lstCheckID.Count > 1 Then 'チェック行が複数の場合
                Dim cListTmp As New clsDataTable(cData.TableName, Nothing)
                cData.TableValue.Clear()
                'メイン検索データ行をループ
                For iRowIndex As Integer = 0 To lstCheckID.Count - 1
                    lstWhere = lstCheckID(iRowIndex).Replace(",", " and ")

                    cListTmp.DBSelect(lstWhere, "", Nothing, 0, False)

                    cData.TableValue.ImportRow(cListTmp.TableValue.Rows(0))

                Next
            End If
        End If

    End Sub
    ''' <summary>
    ''' Like gs_Table_DataExtractCheckData, but for several entries the list is loaded once with
    ''' sListWhere and sSort, capped at lListMax rows, and filtered in memory with DataTable.Select.
    ''' False means fewer rows were found than entries, for example when a checked row lies beyond
    ''' the cap. The single-entry path always returns True.
    ''' </summary>
    Public Function gf_Table_DataExtractCheckData_Improved(ByRef lstCheckID As List(Of String), ByRef cData As clsDataTable, ByVal lListMax As Long, ByVal sListWhere As String, ByVal sSort As String) As Boolean
        'lstCheckID（起動の一覧表示の検索条件）
        'cData（次の処理の検索条件）
        Dim lstWhere As String = ""

        gf_Table_DataExtractCheckData_Improved = True

        If Not lstCheckID Is Nothing Then   'チェック行がある場合
            If lstCheckID.Count = 1 Then   '１行のみ選択されている場合
                lstWhere = lstCheckID(0).Replace(",", " and ")
                cData.DBSelect(lstWhere, "", Nothing, 0, True)

            ElseIf lstCheckID.Count > 1 Then 'チェック行が複数の場合
                Dim lRowcnt As Long = 0
                Dim cListTmp As New clsDataTable(cData.TableName, Nothing)

                Dim rowList() As DataRow
                cData.TableValue.Clear()
                cListTmp.DBSelect(sListWhere, sSort, Nothing, CInt(lListMax), False)
                'メイン検索データ行をループ
                For iRowIndex As Integer = 0 To lstCheckID.Count - 1
                    lstWhere = lstCheckID(iRowIndex).Replace(",", " and ")
                    rowList = cListTmp.TableValue.Select(lstWhere)

                    If Not rowList.Count = 0 Then
                        cData.TableValue.ImportRow(rowList(0))
                        lRowcnt = lRowcnt + 1
                    End If
                Next

                If Not lstCheckID.Count = lRowcnt Then
                    gf_Table_DataExtractCheckData_Improved = False
                End If

            End If
        End If

    End Function

    ''' <summary>
    ''' Rebuilds the table in a new order: the schema is cloned, rows are imported in sorted order,
    ''' and TableValue is replaced by a copy. sGenkoSort becomes a secondary key, so "lMoskmID" plus
    ''' "lPrintSide" sorts by "lMoskmID,lPrintSide".
    ''' </summary>
    Public Sub gs_Table_ReSort(ByRef cPrintData As clsDataTable, ByVal sGenkoSort As String, sSort As String)
        Dim dtTrn As New DataTable
        Dim rowWk As DataRow

        dtTrn = cPrintData.TableValue.Clone

        If Not sGenkoSort = "" Then
            sSort = sSort & "," & sGenkoSort
        End If

        For Each rowWk In cPrintData.TableValue.Select("", sSort)
            dtTrn.ImportRow(rowWk)
        Next

        cPrintData.TableValue = dtTrn.Copy

    End Sub

    ''' <summary>
    ''' Writes a CSV file for export type lExportType. The header comes from tblCSVExportDef rows
    ''' with that lType and lOutput 1, ordered by lSort; each row gives the header text, the source
    ''' column and the CSV type code. Type 2 writes a line per side, type 4 writes pattern data,
    ''' types 6, 20, 30, 40 and 41 use the pf_ line builders, and any other type copies columns
    ''' directly. Afterwards dLastCSVDate can be stamped on each exported record.
    ''' </summary>
    Public Function CSVExportToFile(ByVal lExportType As Long, ByVal sSaveFile As String, ByVal cData As clsDataTable, Optional sSepChar As String = ",", Optional bSetCSVOutputDate As Boolean = True, Optional bHeaderDoubleQuotation As Boolean = False, Optional ByVal sCharCode As String = "") As Boolean

        Dim cTableCSVExportDef As New clsDataTable("tblCSVExportDef", Nothing)
        Dim dtDef As DataTable
        Dim rowWk As DataRow
        Dim sValue As String
        Dim sHeaderTrn As String
        Dim lstRows As New List(Of String)
        Dim lstCol As New List(Of String)
        Dim lstColType As New List(Of Integer)
        Dim sColCheck As String
        Dim sColName_Ura As String
        Dim sColValue As String

        Dim cTablePriceTable As clsDataTable = Nothing
        Dim cTablePattern As clsDataTable

        ' The price table is loaded only when Selralin_RirekiShukei is "1". The lCost column of
        ' types 40 and 41 reads it.
        If gf_Config_Get(ConfigKeys.Selralin_RirekiShukei) = "1" Then
            cTablePriceTable = New clsDataTable("tblPriceTable", Nothing)
            cTablePriceTable.DBSelect("", "", Nothing, 0, False)
        End If

        'CSV出力定義データをテーブルから取得
        cTableCSVExportDef.DBSelect("lType=" & lExportType & " and lOutput=1", "lSort", Nothing, 0, False)
        dtDef = cTableCSVExportDef.TableValue

        'ヘッダ読込

        sHeaderTrn = ""

        For iColIndex As Integer = 0 To dtDef.Rows.Count - 1
            rowWk = dtDef.Rows(iColIndex)
            If Not iColIndex = 0 Then
                sHeaderTrn = sHeaderTrn & sSepChar
            End If
            ' bHeaderDoubleQuotation only wraps each header name in quotes; quotes inside a name
            ' are not doubled.
            sValue = rowWk.Item("sHeaderColName")
            If bHeaderDoubleQuotation Then
                sValue = Chr(34) & sValue & Chr(34)
            End If
            sHeaderTrn = sHeaderTrn & sValue
            lstCol.Add(rowWk.Item("sDBColName"))
            lstColType.Add(rowWk.Item("lDBColType"))
        Next
        ' A type 2 file always ends in an lPAPR_MODE column. When the definitions lack it, an
        ' extra field is added to the header and to every line, holding 0 for one-sided cards and
        ' 1 for two-sided cards.
        If lExportType = 2 Then
            If Not lstCol.Contains("lPAPR_MODE") Then
                sHeaderTrn = sHeaderTrn & sSepChar
                sHeaderTrn = sHeaderTrn & "lPAPR_MODE"
            End If
        End If

        lstRows.Add(sHeaderTrn)
        ' Pattern rows are read only for type 4. Other types leave this object unfilled.
        cTablePattern = New clsDataTable("tblPattern", Nothing)
        If lExportType = 4 Then
            'パターンデータ
            cTablePattern.DBSelect("", "lID", Nothing, 0, False)
        End If

        For iRowIndex As Integer = 0 To cData.TableValue.Rows.Count - 1

            If lExportType = 2 Then

                rowWk = cData.TableValue.Rows(iRowIndex)

                '行データ表裏を処理 片面は0、両面は1
                Dim iMax As Integer = 0
                ' A two-sided row sets iMax to 1, which adds a second line for the back side.
                If gf_Data_Ryomen(rowWk) Then
                    iMax = 1
                End If

                ' lSeisakuPatternID is renamed to lPatternID in lstCol, so values come from the
                ' row's lPatternID while the header keeps the definition's text. The rename stays
                ' in the list for later rows.
                If lstCol.Contains("lSeisakuPatternID") Then

                    Dim iColumnIndex As Integer
                    iColumnIndex = lstCol.FindIndex(Function(col) col = "lSeisakuPatternID")

                    If Not iColumnIndex < 0 Then
                        lstCol.Item(iColumnIndex) = "lPatternID"
                    End If


                End If

                For iMax_No As Integer = 0 To iMax

                    sHeaderTrn = ""

                    For Index As Integer = 0 To lstCol.Count - 1    'ヘッダーの数分列をループ

                        If Not Index = 0 Then
                            sHeaderTrn = sHeaderTrn & sSepChar
                        End If

                        sColCheck = lstCol.Item(Index)
                        If iMax_No = 0 Then

                            If rowWk.Table.Columns.Contains(sColCheck) Then
                                ' The front line always writes lPrintSide as "0", whatever the
                                ' stored value.
                                If lstCol.Item(Index) = "lPrintSide" Then
                                    sHeaderTrn = sHeaderTrn & "0"
                                Else
                                    sColValue = gf_DataRow_GetData(rowWk, sColCheck)
                                    sColValue = gf_ReplaceImageExt(sColCheck, sColValue)
                                    sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(lstColType.Item(Index), sColValue)
                                End If
                            Else
                                If sColCheck = "sGenkoGaiji" Or sColCheck = "sGaiji" Then
                                    sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, gf_GenkoGaiji_MakeLine(CLng(Val(gf_DataRow_GetData(rowWk, "lGenkoID"))), 0))
                                Else
                                    sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(lstColType.Item(Index), "")
                                End If
                            End If
                        Else
                            ' The back line reads the "ura_" column and falls back to the front
                            ' column when no back column exists. Gaiji columns are built as the
                            ' side-1 list from gf_GenkoGaiji_MakeLine.
                            sColName_Ura = gf_Get_DBCol(sColCheck, 1)


                            If rowWk.Table.Columns.Contains(sColName_Ura) Then
                                sColValue = gf_DataRow_GetData(rowWk, sColName_Ura)
                                sColValue = gf_ReplaceImageExt(sColName_Ura, sColValue)
                                sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(lstColType.Item(Index), sColValue)

                            ElseIf Not rowWk.Table.Columns.Contains(sColName_Ura) And rowWk.Table.Columns.Contains(sColCheck) Then
                                sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(lstColType.Item(Index), gf_DataRow_GetData(rowWk, sColCheck))
                            Else
                                If sColCheck = "sGenkoGaiji" Or sColCheck = "sGaiji" Then
                                    sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, gf_GenkoGaiji_MakeLine(CLng(Val(gf_DataRow_GetData(rowWk, "lGenkoID"))), 1))

                                Else
                                    sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(lstColType.Item(Index), "")
                                End If

                            End If

                        End If

                    Next

                    If Not lstCol.Contains("lPAPR_MODE") Then
                        sHeaderTrn = sHeaderTrn & sSepChar
                        sHeaderTrn = sHeaderTrn & CStr(iMax)
                    End If

                    lstRows.Add(sHeaderTrn)
                Next
            ElseIf lExportType = 6 Then

                'Web1行表示
                rowWk = cData.TableValue.Rows(iRowIndex)
                sHeaderTrn = pf_CSVMakeLine_Web1Row(rowWk, lstCol, lstColType, sSepChar)
                lstRows.Add(sHeaderTrn)

            ElseIf lExportType = 4 Then
                sHeaderTrn = ""
                rowWk = cData.TableValue.Rows(iRowIndex)

                For iCol As Integer = 0 To lstCol.Count - 1

                    'サンプルオーダーを配列に入れる
                    Dim sDeliveryTo As String = gf_DataRow_GetData(rowWk, "sDeliveryTo")
                    ' sDeliveryTo is split on "|": part 0 is the sample order number and part 1
                    ' the order number. The Try blocks below turn a missing part into an empty
                    ' quoted field.
                    Dim sSample As String() = Nothing

                    If Len(gf_DataRow_GetData(rowWk, "sDeliveryTo")) > 0 Then
                        sSample = sDeliveryTo.Split("|"c)
                    End If

                    If iCol <> 0 Then
                        sHeaderTrn = sHeaderTrn & sSepChar

                    End If

                    sColCheck = lstCol.Item(iCol)

                    If rowWk.Table.Columns.Contains(sColCheck) Then
                        ' sOrderNo always comes from part 1 of sDeliveryTo, even when the row has
                        ' its own sOrderNo column.
                        If Not sColCheck = "sOrderNo" Then
                            sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(lstColType.Item(iCol), gf_DataRow_GetData(rowWk, sColCheck))
                        Else
                            Try
                                sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, sSample(1))
                            Catch ew As Exception
                                sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, "")
                            End Try
                        End If

                    Else
                        '外字系
                        If sColCheck = "sGenkoGaiji" Then
                            sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, gf_GenkoGaiji_MakeLine(CLng(Val(gf_DataRow_GetData(rowWk, "lGenkoID"))), 0))

                        ElseIf sColCheck = gf_Get_DBCol("sGenkoGaiji", 1) Then

                            sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, gf_GenkoGaiji_MakeLine(CLng(Val(gf_DataRow_GetData(rowWk, "lGenkoID"))), 1))

                        ElseIf sColCheck = "lSide" Then
                            ' lSide is derived from lPrintSide: "0" gives 片面 and anything else
                            ' gives 両面.
                            sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, IIf(gf_DataRow_GetData(rowWk, "lPrintSide") = "0", "片面", "両面"))
                        ElseIf sColCheck = "sTmpOrderNo" Then
                            'サンプルオーダナンバー
                            Try
                                sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, sSample(0))
                            Catch ew As Exception
                                sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, "")
                            End Try
                        ElseIf sColCheck = "sOrderNo" Then
                            '受注No
                            Try
                                sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, sSample(1))
                            Catch ew As Exception
                                sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, "")
                            End Try
                        ElseIf sColCheck = "sOPattern" Then
                            ' The front pattern is the first tblPattern row with the card's
                            ' lPatternID on side 0. With no match nothing is appended, leaving the
                            ' field empty between separators, whereas sUPattern below writes an
                            ' empty quoted field.
                            For iPtnWayCnt As Integer = 0 To cTablePattern.TableValue.Rows.Count - 1
                                If cTablePattern.TableValue.Rows(iPtnWayCnt)("lID") = gf_DataRow_GetData(rowWk, "lPatternID") And cTablePattern.TableValue.Rows(iPtnWayCnt)("lPrintSide") = "0" Then
                                    sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, cTablePattern.TableValue.Rows(iPtnWayCnt)("sData"))
                                    Exit For
                                End If
                            Next
                        ElseIf sColCheck = "sUPattern" Then
                            Dim bExist As Boolean = False
                            For iPtnWayCnt As Integer = 0 To cTablePattern.TableValue.Rows.Count - 1
                                If cTablePattern.TableValue.Rows(iPtnWayCnt)("lID").ToString = gf_DataRow_GetData(rowWk, "ura_lPatternID") And cTablePattern.TableValue.Rows(iPtnWayCnt)("lPrintSide").ToString = "1" Then
                                    sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, cTablePattern.TableValue.Rows(iPtnWayCnt)("sData"))
                                    bExist = True
                                    Exit For
                                End If
                            Next
                            ' Two quote characters are written, giving an empty quoted field when
                            ' the card has no back pattern.
                            If bExist = False Then sHeaderTrn = sHeaderTrn & Chr(34) & Chr(34)

                        Else
                            sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(lstColType.Item(iCol), "")
                        End If
                    End If
                Next


                lstRows.Add(sHeaderTrn)
            ElseIf lExportType = 20 Then

                rowWk = cData.TableValue.Rows(iRowIndex)
                sHeaderTrn = pf_CSVMakeLine_Lordara(rowWk, lstCol, lstColType, sSepChar)
                lstRows.Add(sHeaderTrn)

            ElseIf lExportType = 30 Then

                'SeikyuLorsara
                rowWk = cData.TableValue.Rows(iRowIndex)
                sHeaderTrn = pf_CSVMakeLine_SeikyuLorsara(rowWk, lstCol, lstColType, sSepChar)
                lstRows.Add(sHeaderTrn)
            ElseIf lExportType = 40 Or lExportType = 41 Then

                'Selralin集計
                rowWk = cData.TableValue.Rows(iRowIndex)
                sHeaderTrn = pf_CSVMakeLine_Selralin_Shukei(rowWk, lstCol, lstColType, sSepChar, iRowIndex, cTablePriceTable)
                lstRows.Add(sHeaderTrn)
            Else

                sHeaderTrn = ""
                rowWk = cData.TableValue.Rows(iRowIndex)

                For iColIndex As Integer = 0 To lstCol.Count - 1

                    If Not iColIndex = 0 Then
                        sHeaderTrn = sHeaderTrn & sSepChar
                    End If

                    'DBのカラム取得ループ内処理
                    sColCheck = lstCol.Item(iColIndex)

                    If rowWk.Table.Columns.Contains(sColCheck) Then

                        '名刺テーブルのカラムと同じ場合、そのままCSV出力

                        sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(lstColType.Item(iColIndex), gf_DataRow_GetData(rowWk, sColCheck))
                    Else

                        If sColCheck = "sGenkoGaiji" Then
                            sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, gf_GenkoGaiji_MakeLine(CLng(Val(gf_DataRow_GetData(rowWk, "lGenkoID"))), 0))
                        ElseIf sColCheck = gf_Get_DBCol("sGenkoGaiji", 1) Then

                            sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, gf_GenkoGaiji_MakeLine(CLng(Val(gf_DataRow_GetData(rowWk, "lGenkoID"))), 1))

                        Else
                            sHeaderTrn = sHeaderTrn & pf_CsvExport_GetEachTypeColumn(lstColType.Item(iColIndex), "")
                        End If

                    End If
                Next

                lstRows.Add(sHeaderTrn)

            End If

        Next


        Dim sCharCodeTrn As String
        ' The CharCode setting is the default encoding name. A non-empty sCharCode overrides it.
        sCharCodeTrn = gf_Config_Get(ConfigKeys.CharCode)
        If Not sCharCode = "" Then
            sCharCodeTrn = sCharCode
        End If

        ' The return value is the save result. The date stamp below runs whether or not the save
        ' succeeded.
        CSVExportToFile = gf_TextFile_Save(sSaveFile, lstRows, False, sCharCodeTrn, True)

        ' CSV出力する際に、エクスポート処理時に出力日時　を更新
        If bSetCSVOutputDate Then

            Dim cTableUpdate As New clsDataTable("tblMoskm", Nothing)

            For iIndex As Integer = 0 To cData.TableValue.Rows.Count - 1
                rowWk = cData.TableValue.Rows(iIndex)

                ' Each exported record's lMoskmID row gets dLastCSVDate set to now, formatted
                ' "yyyy/MM/dd HH:mm:ss". This issues one update per exported row, so a two-sided
                ' row is stamped once even though type 2 wrote two lines for it.
                cTableUpdate.DBUpdate("dLastCSVDate=" & Add_SingleQuotes(Format(Now(), "yyyy/MM/dd HH:mm:ss")), "lMoskmID=" & gf_DataRow_GetData(rowWk, "lMoskmID"), True)
            Next

        End If

    End Function

    ''' <summary>
    ''' Builds one type 6 line from one row using plain column names. lstDBCol is the caller's list,
    ''' so renaming lSeisakuPatternID to lPatternID changes it for every later row too.
    ''' </summary>
    Private Function pf_CSVMakeLine_Web1Row(ByRef dRow As DataRow, ByRef lstDBCol As List(Of String), ByRef lstDBColType As List(Of Integer), sSepChar As String) As String

        Dim sValue As String
        Dim sLine As String
        Dim sDBColName As String

        If lstDBCol.Contains("lSeisakuPatternID") Then

            Dim iColumnIndex As Integer
            iColumnIndex = lstDBCol.FindIndex(Function(col) col = "lSeisakuPatternID")

            If Not iColumnIndex < 0 Then
                lstDBCol.Item(iColumnIndex) = "lPatternID"
            End If


        End If

        sLine = ""

        For i As Integer = 0 To lstDBCol.Count - 1

            If Not i = 0 Then
                sLine = sLine & sSepChar
            End If

            sDBColName = lstDBCol(i)

            If dRow.Table.Columns.Contains(sDBColName) Then
                sValue = gf_DataRow_GetData(dRow, sDBColName)
                sValue = gf_ReplaceImageExt(sDBColName, sValue)
                sLine = sLine & pf_CsvExport_GetEachTypeColumn(lstDBColType(i), sValue)
            Else
                Select Case sDBColName
                    ' Gaiji columns are built from gf_GenkoGaiji_MakeLine for the record's
                    ' lGenkoID: side 0 for sGaiji and side 1 for ura_sGaiji. Val and CLng turn a
                    ' missing lGenkoID into 0.
                    Case "sGaiji", "ura_sGaiji"

                        If sDBColName = "sGaiji" Then
                            sLine = sLine & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, gf_GenkoGaiji_MakeLine(CLng(Val(gf_DataRow_GetData(dRow, "lGenkoID"))), 0))
                        Else
                            sLine = sLine & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, gf_GenkoGaiji_MakeLine(CLng(Val(gf_DataRow_GetData(dRow, "lGenkoID"))), 1))
                        End If
                    ' When the row lacks lOrderStatus or lKigawari, these columns are written as
                    ' "0" under their definition type, not left empty.
                    Case "lOrderStatus", "lKigawari"

                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(lstDBColType(i), "0")

                    Case Else
                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(lstDBColType(i), "")


                End Select

            End If

        Next

        Return sLine

    End Function

    ''' <summary>
    ''' Builds one type 20 line. Stored columns are rewritten: date flags become marks, the side and
    ''' lJidori become words, and rubi becomes plain reading text. Columns the row lacks are
    ''' computed: full name, billing or order target, amount, tax, total, unit and shipping block.
    ''' </summary>
    Private Function pf_CSVMakeLine_Lordara(ByRef dRow As DataRow, ByRef lstDBCol As List(Of String), ByRef lstDBColType As List(Of Integer), sSepChar As String) As String

        Dim sValue As String
        Dim sLine As String
        Dim sDBColName As String
        Dim sSeiRubi As String
        Dim sMeiRubi As String
        Dim iValue As Integer

        sLine = ""

        For i As Integer = 0 To lstDBCol.Count - 1

            If Not i = 0 Then
                sLine = sLine & sSepChar
            End If

            sDBColName = lstDBCol(i)

            If dRow.Table.Columns.Contains(sDBColName) Then

                Select Case sDBColName
                    Case "dKenpin", "dMeishiPrint"
                        sValue = ""
                        ' The mark ○ is written whenever the text is not exactly "1980/01/01", the
                        ' not-done date.
                        If Not gf_DataRow_GetData(dRow, sDBColName) = "1980/01/01" Then
                            sValue = "○"

                        End If
                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, sValue)
                    Case "lPrintSide"

                        If gf_DataRow_GetData(dRow, sDBColName) = "0" Then
                            sValue = "片面"
                        Else
                            sValue = "両面"
                        End If
                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, sValue)
                    Case "lJidori", "ura_lJidori"

                        If gf_DataRow_GetData(dRow, sDBColName) = "1" Then
                            sValue = "無効"
                        Else
                            sValue = "有効"
                        End If
                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, sValue)
                    Case "sRubiSei", "sRubiMei"
                        'ルビ形式を除いて出力
                        sValue = gf_DataRow_GetData(dRow, sDBColName)
                        sSeiRubi = sValue

                        If Not sValue = "" Then
                            ' A "@\" value loses the marker and every comma, so "@\やま,だ" becomes
                            ' "やまだ". Any other format goes through gf_Rubi_TypeCheck, and its
                            ' reading output is written.
                            If sValue.Contains("@\") Then
                                sValue = sValue.Replace("@\", "")
                                sValue = sValue.Replace(",", "")
                                sSeiRubi = sValue
                            Else
                                Dim sRubiSei As String = ""
                                Dim sRubiMei As String = ""
                                Dim sRubiWidth As String = CStr(0)
                                gf_Rubi_TypeCheck(sValue, sValue, sRubiSei, sRubiMei, sRubiWidth)
                                sSeiRubi = sRubiSei
                            End If
                        End If
                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, sSeiRubi)

                    Case Else

                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(lstDBColType(i), gf_DataRow_GetData(dRow, sDBColName))
                End Select
            Else
                Select Case sDBColName

                    Case "sName"
                        sSeiRubi = gf_DataRow_GetData(dRow, "Daicho_sNameSei")
                        sMeiRubi = gf_DataRow_GetData(dRow, "Daicho_sNameMei")

                        ' Surname and given name are joined with one space, so "山田" and "太郎" give
                        ' "山田 太郎". A blank given name leaves the surname alone.
                        If Trim(sMeiRubi) = "" Then
                            sValue = sSeiRubi
                        Else
                            sValue = sSeiRubi & " " & sMeiRubi
                        End If

                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(lstDBColType(i), sValue)
                    Case "sSeikyuOrder"

                        sSeiRubi = gf_DataRow_GetData(dRow, "sSeikyu")
                        sMeiRubi = gf_DataRow_GetData(dRow, "sOrder")
                        sValue = sSeiRubi
                        If sValue = "" Then
                            sValue = sMeiRubi
                        End If
                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(lstDBColType(i), sValue)
                    Case "lTankaTimesMoskmNum"
                        sSeiRubi = gf_DataRow_GetData(dRow, "lTanka")
                        sMeiRubi = gf_DataRow_GetData(dRow, "lMoskmNum")

                        ' Val makes missing or non-numeric text 0, and CInt rounds the product to
                        ' the nearest whole number, with halves going to the even neighbour.
                        iValue = CInt(Val(sSeiRubi) * Val(sMeiRubi))
                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(lstDBColType(i), CStr(iValue))
                    Case "lTax"

                        sSeiRubi = gf_DataRow_GetData(dRow, "lTanka")
                        sMeiRubi = gf_DataRow_GetData(dRow, "lMoskmNum")
                        ' Tax is the amount times the Lordara_Tax setting: 3000 × 0.1 = 300.
                        iValue = CInt(Val(sSeiRubi) * Val(sMeiRubi) * Val(gf_Config_Get(ConfigKeys.Lordara_Tax)))
                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(lstDBColType(i), CStr(iValue))

                    Case "lPriceSum"

                        sSeiRubi = gf_DataRow_GetData(dRow, "lTanka")
                        sMeiRubi = gf_DataRow_GetData(dRow, "lMoskmNum")
                        ' The total adds the amount and the tax, each rounded on its own: a unit
                        ' price of 1500 with quantity 2 gives 3000, tax 300 at a rate of 0.1, and
                        ' a total of 3300.
                        Dim iTtltax As Integer = CInt(Val(sSeiRubi) * Val(sMeiRubi))
                        Dim iTtltax1 As Integer = CInt(Val(sSeiRubi) * Val(sMeiRubi) * Val(gf_Config_Get(ConfigKeys.Lordara_Tax)))
                        Dim lSum As Integer = iTtltax + iTtltax1
                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(lstDBColType(i), CStr(lSum))
                    Case "sTanni"

                        sValue = "箱"
                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, sValue)
                    Case "sHaiso"
                        sValue = ""
                        ' The eight shipping fields are joined with tabs inside one quoted CSV
                        ' field. Missing values leave empty slots, so the tab count stays fixed.
                        sValue = sValue & gf_DataRow_GetData(dRow, "sHaisoID") & vbTab
                        sValue = sValue & gf_DataRow_GetData(dRow, "sHaisoName") & vbTab
                        sValue = sValue & gf_DataRow_GetData(dRow, "sHaisoSendName") & vbTab
                        sValue = sValue & gf_DataRow_GetData(dRow, "sHaisoYubin") & vbTab
                        sValue = sValue & gf_DataRow_GetData(dRow, "sHaisoAdd1") & vbTab
                        sValue = sValue & gf_DataRow_GetData(dRow, "sHaisoAdd2") & vbTab
                        sValue = sValue & gf_DataRow_GetData(dRow, "sHaisoAdd3") & vbTab
                        sValue = sValue & gf_DataRow_GetData(dRow, "sHaisoContact")

                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, sValue)
                    Case Else
                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(lstDBColType(i), "")
                End Select

            End If
        Next
        Return sLine
    End Function

    ''' <summary>
    ''' Builds one line for export type 30. Fixed codes and texts come from the Lorsara_SeikyuCSV
    ''' settings.
    ''' </summary>
    Private Function pf_CSVMakeLine_SeikyuLorsara(ByRef dRow As DataRow, ByRef lstDBCol As List(Of String), ByRef lstDBColType As List(Of Integer), sSepChar As String) As String

        ' Columns present in the row are copied with their definition type. Missing columns are
        ' filled by name from the settings or from other row columns, and unknown names are
        ' written empty.
        Dim sValue As String
        Dim sLine As String
        Dim lValue As Long
        Dim sDBColName As String

        sLine = ""

        For i As Integer = 0 To lstDBCol.Count - 1

            If Not i = 0 Then
                sLine = sLine & sSepChar
            End If

            sDBColName = lstDBCol(i)

            If dRow.Table.Columns.Contains(sDBColName) Then

                sLine = sLine & pf_CsvExport_GetEachTypeColumn(lstDBColType(i), gf_DataRow_GetData(dRow, sDBColName))

            Else

                Select Case sDBColName

                    Case "sCostCode"
                        sValue = gf_Config_Get(ConfigKeys.Lorsara_SeikyuCSV_GenkaCode)
                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(lstDBColType(i), sValue)
                    Case "sTransactionClass"
                        sValue = gf_Config_Get(ConfigKeys.Lorsara_SeikyuCSV_TransactionCode)
                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(lstDBColType(i), sValue)
                    Case "sStorageCode"
                        sValue = gf_Config_Get(ConfigKeys.Lorsara_SeikyuCSV_StorageCode)
                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(lstDBColType(i), sValue)

                    Case "sCustomerCode"

                        sValue = gf_DataRow_GetData(dRow, "sGenkaCode")
                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(lstDBColType(i), sValue)
                    Case "sProductCode"

                        ' The product code is sHinmeiCode followed by the quantity padded to three
                        ' digits: "AB" with 5 gives "AB005", and 1234 gives "AB1234".
                        sValue = gf_DataRow_GetData(dRow, "sHinmeiCode")
                        lValue = CLng(Val(gf_DataRow_GetData(dRow, "lMoskmNum")))
                        sValue = sValue & Format(lValue, "000")
                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(lstDBColType(i), sValue)

                    Case "sProductDetail"

                        ' The detail text is surname and given name with no space between them,
                        ' falling back to sFree1 when both are empty. It then gets the ship date
                        ' plus " 発送", or " ----- 発送" when the date text is the not-done value.
                        sValue = gf_DataRow_GetData(dRow, "sNameSei") & gf_DataRow_GetData(dRow, "sNameMei")
                        If sValue = "" Then
                            sValue = gf_DataRow_GetData(dRow, "sFree1")
                        End If
                        If Not gf_DataRow_GetData(dRow, "dLastPrintDate") = "1980/01/01" Then

                            sValue = sValue & " " & Format(CDate(gf_DataRow_GetData(dRow, "dLastPrintDate")), "yyyy/MM/dd") & " 発送"
                        Else
                            sValue = sValue & " ----- 発送"
                        End If

                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(lstDBColType(i), sValue)
                    Case "sQuantity"

                        sValue = gf_Config_Get(ConfigKeys.Lorsara_SeikyuCSV_Quantity)
                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(lstDBColType(i), sValue)

                    Case "sShippingDate"
                        sValue = gf_Config_Get(ConfigKeys.Lorsara_SeikyuCSV_ShippingDate)
                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(lstDBColType(i), sValue)
                    Case "sDeadline"

                        sValue = gf_Config_Get(ConfigKeys.Lorsara_SeikyuCSV_Deadline)
                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(lstDBColType(i), sValue)

                    Case Else
                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(lstDBColType(i), "")
                End Select
            End If
        Next


        Return sLine
    End Function

    ''' <summary>
    ''' Builds one line for export types 40 and 41. Text fields are quoted only when
    ''' Selralin_RirekiShukei_DoubleQuotation is "1"; lMoskmNum and lCost are always bare numbers.
    ''' iNo is the 0-based row index.
    ''' </summary>
    Private Function pf_CSVMakeLine_Selralin_Shukei(ByRef dRow As DataRow, ByRef lstDBCol As List(Of String), ByRef lstDBColType As List(Of Integer), sSepChar As String, iNo As Integer, ByRef cPriceTable As clsDataTable) As String

        Dim sValue As String
        Dim sLine As String
        Dim sDBColName As String
        Dim sDouble As Boolean = False
        ' With the DoubleQuotation setting at "1", text fields below are quoted through
        ' pf_CsvExport_GetEachTypeColumn; otherwise raw text is appended.
        If gf_Config_Get(ConfigKeys.Selralin_RirekiShukei_DoubleQuotation) = "1" Then
            sDouble = True
        End If

        sLine = ""

        For i As Integer = 0 To lstDBCol.Count - 1

            If Not i = 0 Then
                sLine = sLine & sSepChar
            End If

            sDBColName = lstDBCol(i)

            If dRow.Table.Columns.Contains(sDBColName) Then
                Select Case sDBColName

                    Case "lPrintSide"
                        ' Sides are numbered from 1 here: a stored lPrintSide of "0" gives "1" and
                        ' any other value gives "2".
                        If gf_DataRow_GetData(dRow, sDBColName) = "0" Then
                            sValue = "1"
                        Else
                            sValue = "2"
                        End If
                        If sDouble Then
                            sLine = sLine & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, sValue)
                        Else
                            sLine = sLine & sValue
                        End If
                    Case "dLastPrintDate"
                        ' Format is applied to the raw stored value, giving dots between year,
                        ' month and day instead of slashes.
                        sValue = Format(dRow.Item(sDBColName), "yyyy.MM.dd")
                        If sDouble Then
                            sLine = sLine & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, sValue)
                        Else
                            sLine = sLine & sValue
                        End If


                    Case "lMoskmNum"
                        sValue = CStr(dRow.Item(sDBColName))
                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_NUMBER, sValue)

                    Case Else
                        If sDouble Then
                            sLine = sLine & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, gf_DataRow_GetData(dRow, sDBColName))
                        Else
                            sLine = sLine & gf_DataRow_GetData(dRow, sDBColName)
                        End If

                End Select

            Else
                'SELRALIN 集計
                Select Case sDBColName

                    Case "iNo"

                        ' iNo is the 0-based row index, so the first row writes "1".
                        sValue = CStr(iNo + 1)
                        If sDouble Then
                            sLine = sLine & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, sValue)
                        Else
                            sLine = sLine & sValue
                        End If


                    Case "iNo_sSyainNo"
                        ' A row index of 4 with sSyainNo "A77" gives "0005-A77".
                        sValue = Format(iNo + 1, "0000") & "-" & gf_DataRow_GetData(dRow, "sSyainNo")
                        If sDouble Then
                            sLine = sLine & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_STRING, sValue)
                        Else
                            sLine = sLine & sValue
                        End If

                    Case "lCost"

                        sValue = ""

                        ' Uses the first price row whose lMoskmNum equals the card's, taking
                        ' lPriceKatamen for one-sided cards and lPriceRyomen otherwise. With no
                        ' match the value stays "", which the NUMBER type writes as "0".
                        For Each rowWk As DataRow In cPriceTable.TableValue.Rows
                            If rowWk.Item("lMoskmNum") = gf_DataRow_GetData(dRow, "lMoskmNum") Then
                                If gf_DataRow_GetData(dRow, "lPrintSide") = "0" Then
                                    sValue = rowWk.Item("lPriceKatamen")
                                Else
                                    sValue = rowWk.Item("lPriceRyomen")
                                End If
                                Exit For
                            End If
                        Next

                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(C_CSVExport_TYPE_NUMBER, sValue)
                    Case Else

                        sLine = sLine & pf_CsvExport_GetEachTypeColumn(lstDBColType(i), "")

                End Select

            End If
        Next
        Return sLine

    End Function


    ''' <summary>
    ''' CSVの１項目を引数の値を条件に出力
    ''' </summary>
    ''' <param name="iType"></param>
    ''' <param name="sValue"></param>
    Private Function pf_CsvExport_GetEachTypeColumn(ByVal iType As Integer, ByVal sValue As String) As String
        ' NUMBER writes empty text as "0" and anything else raw. DATE and STRING are quoted with
        ' inner quotes doubled, so He said "hi" becomes "He said ""hi""". Other codes write raw
        ' text.
        Dim sRtn As String = ""

        Select Case iType
            Case C_CSVExport_TYPE_NUMBER    '数値

                If sValue = "" Then
                    sRtn = "0"
                Else
                    sRtn = sValue
                End If
            Case C_CSVExport_TYPE_DATE, C_CSVExport_TYPE_STRING '日付、文字列
                sRtn = Chr(34) & sValue.Replace(Chr(34), Chr(34) & Chr(34)) & Chr(34)
            Case Else
                sRtn = sValue
        End Select


        Return sRtn
    End Function


    ''' <summary>
    ''' Returns the key columns for a table or list name. Both database table names and list names
    ''' such as "MSD" or "PTM" are accepted, and an unknown name returns an empty list.
    ''' </summary>
    Public Function GetTableKey(ByVal sTableName As String) As List(Of String)
        GetTableKey = New List(Of String)

        Select Case sTableName
            Case "tblAddress"
                GetTableKey.Add("lGenkoID")
            Case "tblBunrui1"
                GetTableKey.Add("lID")
            Case "tblBunrui2"
                GetTableKey.Add("lID")
                GetTableKey.Add("lBunrui1ID")
            Case "tblCSVImportDef"
                GetTableKey.Add("lID")
                GetTableKey.Add("lSubNo")
            Case "tblCSVExportDef"
                GetTableKey.Add("lID")
            Case "tblDaishi"
                GetTableKey.Add("lID")
            Case "tblFont"
                GetTableKey.Add("lID")
            Case "tblFontCombi"
                GetTableKey.Add("lID")
            Case "tblFontRule"
                GetTableKey.Add("lRowNo")
            Case "tblGaiji"
                GetTableKey.Add("lID")
            Case "tblGenko"
                GetTableKey.Add("lGenkoID")
            Case "tblJidori"
                GetTableKey.Add("lID")
            Case "tblInyo"
                GetTableKey.Add("lID")
                GetTableKey.Add("lPrintSide")
            Case "tblMentsuke"
                GetTableKey.Add("lID")
            Case "tblMoskm"
                GetTableKey.Add("lMoskmID")
            Case "tblOffset"
                GetTableKey.Add("lID")
            Case "tblPartsFile"
                GetTableKey.Add("lGenkoID")
            Case "tblPattern"
                GetTableKey.Add("lID")
                GetTableKey.Add("lPrintSide")
            Case "tblSeisakuTanto"
                GetTableKey.Add("lID")
            Case "tblSendPrice"
                GetTableKey.Add("sOrgaID")
            Case "tblPriceTable"
                GetTableKey.Add("lMoskmNum")
            Case "tblViewList"
                GetTableKey.Add("lID")
            Case "MSD"
                GetTableKey.Add("lMoskmID")
            Case "BUNRUI2"
                GetTableKey.Add("lID")
                GetTableKey.Add("lBunrui1ID")
            Case "DAICHO_MSD"
                GetTableKey.Add("lMoskmID")
            Case "PTM"
                GetTableKey.Add("lID")
                GetTableKey.Add("lPrintSide")
            Case "MENTSUKE"
                GetTableKey.Add("sMentsukeID")
            Case "FONTRULE"
                GetTableKey.Add("lID")
                GetTableKey.Add("lPrintSide")
            Case "RRK"
                GetTableKey.Add("lID")

        End Select

    End Function

    ''' <summary>
    ''' Clears the caller's dictionaries, then loads one section of Search.xml into them. The
    ''' optional dictionaries are cleared only when supplied. The combo then lists the preset names
    ''' in the dictionary's key order.
    ''' </summary>
    Public Sub PresetLoadAndSetComboBox(ByRef cbCombo As AsysExtendControl.AecComboBox, ByVal sXMLFile As String, ByVal sSection As String, ByRef dicPreset As Dictionary(Of String, String), ByRef dicSort As Dictionary(Of String, String), Optional ByRef dicPresetWhere As Dictionary(Of String, String) = Nothing, Optional ByRef dicPresetSort As Dictionary(Of String, String) = Nothing)

        dicPreset.Clear()
        dicSort.Clear()
        If dicPresetWhere IsNot Nothing Then
            dicPresetWhere.Clear()
        End If
        If dicPresetSort IsNot Nothing Then
            dicPresetSort.Clear()
        End If

        clsXML.LoadPreset("Search.xml", sSection, dicPreset, dicSort, dicPresetWhere, dicPresetSort)

        With cbCombo
            .Items.Clear()

            For Each keyValue As String In dicPreset.Keys
                .Items.Add(keyValue)
            Next

        End With


    End Sub

    ''' <summary>
    ''' Shows the colour dialog with custom colours taken from the CustomColor setting. On OK it
    ''' returns True, sets cSelColor and saves the dialog's custom colours back to the settings; on
    ''' Cancel it returns False and saves nothing.
    ''' </summary>
    Public Function gf_Dialog_ColorSetting(ByRef cSelColor As System.Drawing.Color) As Boolean
        Dim cdg As New System.Windows.Forms.ColorDialog()
        Dim sWk() As String
        Dim iWk() As Integer
        Dim sColor As String
        Dim dicWrite As New Dictionary(Of String, String)

        gf_Dialog_ColorSetting = False

        '色の初期設定
        cdg.Color = Color.Black

        '[作成したカスタムカラー]も開くようにする
        cdg.AllowFullOpen = True
        cdg.SolidColorOnly = False

        'カスタムカラーを設定から読込
        If Not gf_Config_Get(ConfigKeys.CustomColor) = "" Then
            ' The setting holds comma-separated integers. Each item is converted implicitly to
            ' Integer, so a non-numeric item throws.
            sWk = Split(gf_Config_Get(ConfigKeys.CustomColor), ",")
            ReDim iWk(0 To sWk.Count - 1)

            For iIndex As Integer = 0 To sWk.Count - 1
                iWk(iIndex) = sWk(iIndex)
            Next
            cdg.CustomColors = iWk

        End If

        If cdg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            gf_Dialog_ColorSetting = True
            cSelColor = cdg.Color

            iWk = cdg.CustomColors
            sColor = ""

            For iIndex As Integer = 0 To iWk.Count - 1

                If Not sColor = "" Then
                    sColor = sColor & ","
                End If
                sColor = sColor & iWk(iIndex)

            Next
            dicWrite.Add("CustomColor", sColor)
            ' The colours are written to config\BCPConfig.xml under the application base
            ' directory, in section Config and key Color, and then clsXML.LoadConfig is called.
            clsXML.WriteXML(AppDomain.CurrentDomain.BaseDirectory & "config\BCPConfig.xml", "Config", "Color", dicWrite)
            clsXML.LoadConfig()

        End If

    End Function

    ''' <summary>
    ''' Returns "" for an absent key instead of throwing.
    ''' </summary>
    Public Function gf_Dictionary_GetValue(ByRef dic As Dictionary(Of String, String), ByVal sKey As String) As String
        gf_Dictionary_GetValue = ""

        If dic.ContainsKey(sKey) Then
            gf_Dictionary_GetValue = dic.Item(sKey)

        End If

    End Function
    ''' <summary>
    ''' Overwrites an existing key instead of throwing on a duplicate.
    ''' </summary>
    Public Sub gf_Dictionary_Add(ByRef dic As Dictionary(Of String, String), ByVal sKey As String, ByVal sValue As String)
        If dic.ContainsKey(sKey) Then
            dic.Item(sKey) = sValue
        Else
            dic.Add(sKey, sValue)
        End If
    End Sub

    ''' <summary>
    ''' Converts a stored value to display text chosen by column name. Columns not listed are
    ''' returned unchanged. The function has no As clause, so it returns an Object that holds the
    ''' String.
    ''' </summary>
    Public Function GetColumnConvertName(ByVal sDBColName As String, ByVal sValue As String, ByVal iType As Integer)
        'iType 0:画面表示用変換　1:CSV出力用変換

        Dim sRtn As String = sValue
        Dim sExtendValue As String

        Select Case sDBColName
            Case "dMoskmDate", "dLastPrintDate", "dLastCSVDate", "dHasoDate"
                If Not sValue = "" Then
                    ' The 1980-01-01 not-set date shows as blank. Other dates are formatted
                    ' "yyyy/MM/dd HH:mm:ss", and a midnight time is dropped, leaving only the
                    ' date.
                    If CDate(sValue) = CDate("1980-01-01") Then
                        sRtn = ""
                    Else
                        sRtn = Format(DateTime.Parse(sValue), "yyyy/MM/dd HH:mm:ss")
                        sRtn = sRtn.Replace(" 00:00:00", "")
                    End If
                Else
                    sRtn = ""
                End If

            Case "sRubiSei", "sRubiMei", "ura_sRubiSei", "ura_sRubiMei"
                'ルビ形式
                If Not sValue = "" Then
                    sExtendValue = ""
                    Dim sRubiWidth As String = ""
                    ' The label from gf_Rubi_TypeCheck is followed by the width and the reading,
                    ' so "{80}やまだ" shows as the label, then "（80%）", then "【やまだ】".
                    sRtn = gf_Rubi_TypeCheck(sRtn, "", sExtendValue, "", sRubiWidth)

                    If Not sRubiWidth = "" Then
                        sRtn = sRtn & "（" & sRubiWidth & "%）"
                    End If

                    If Not sExtendValue = "" Then
                        sRtn = sRtn & "【" & sExtendValue & "】"
                    End If

                End If
            Case "lPrintSide"
                '片面、両面／表面、裏面
                If iType = C_DEF_PRINT Or iType = C_DEF_EXPORTTYPE_NENGA Or iType = C_DEF_EXPORTTYPE_HASOEXCEL Or iType = C_DEF_EXPORTTYPE_VIEWER Or iType = C_DEF_EXPORT_JTF Then
                    sRtn = My.Resources.Column_PrintSide_Katamen
                    If Not sValue = C_DEF_OMOTE Then
                        sRtn = My.Resources.Column_PrintSide_Ryomen
                    End If
                Else

                    sRtn = My.Resources.Column_PrintSide_Omote

                    If Not sValue = C_DEF_OMOTE Then
                        sRtn = My.Resources.Column_PrintSide_Ura
                    End If
                End If
            Case "lWayOfWrite"
                '横書き、縦書き
                sRtn = My.Resources.Column_Lotate_Yoko
                If Not sValue = "1" Then
                    sRtn = My.Resources.Column_Lotate_Tate
                End If
            Case "lFontType"

                'フォント種類 1:和文 , 2:欧文 , 3:数字
                If sValue = "1" Then
                    sRtn = My.Resources.Column_Font_Wabun
                ElseIf sValue = "2" Then
                    sRtn = My.Resources.Column_Font_Obun
                ElseIf sValue = "3" Then
                    sRtn = My.Resources.Column_Font_Number
                End If

            Case "lHaisoType"

                sRtn = My.Resources.Column_HaisoType_Type0
                ' For each delivery type 0, 1 and 2, a non-empty setting replaces the built-in
                ' resource label. Values other than "1" and "2" get the type 0 label.
                If gf_Config_Get(ConfigKeys.GenkoList_HaisoType_Type0).Length > 0 Then
                    sRtn = gf_Config_Get(ConfigKeys.GenkoList_HaisoType_Type0)
                End If

                If sValue = "1" Then
                    sRtn = My.Resources.Column_HaisoType_Type1
                    If gf_Config_Get(ConfigKeys.GenkoList_HaisoType_Type1).Length > 0 Then
                        sRtn = gf_Config_Get(ConfigKeys.GenkoList_HaisoType_Type1)
                    End If
                ElseIf sValue = "2" Then
                    sRtn = My.Resources.Column_HaisoType_Type2
                    If gf_Config_Get(ConfigKeys.GenkoList_HaisoType_Type2).Length > 0 Then
                        sRtn = gf_Config_Get(ConfigKeys.GenkoList_HaisoType_Type2)
                    End If

                End If
            Case "RULE1CNT", "RULE2CNT", "RULE3CNT", "RULE4CNT", "RULE5CNT", "RULE6CNT", "RULE7CNT", "RULE8CNT", "RULE9CNT", "RULE10CNT"
                If Val(sValue) > 0 Then
                    sRtn = My.Resources.Column_FontRule_Exist
                End If
            ' Stored rule numbers start at 0, so 0 shows as ルール１ and 9 as ルール１０ with full-width
            ' digits. Non-numeric text reads as 0 through Val.
            Case "lRuleNo"
                ' フォントルールのルール番号 0～9 は一覧（FONTRULE）の ルール１～ルール１０
                sRtn = "ルール" & StrConv(CStr(Val(sValue) + 1), VbStrConv.Wide)


            Case "sColumn", "sHenkei"

                ' A value found as a key in dicLof is replaced by its entry; any other value is
                ' shown as stored.
                If dicLof.ContainsKey(sValue) Then
                    sRtn = dicLof.Item(sValue)
                Else
                    sRtn = sValue

                End If

            Case "lSort"

                If sRtn = "0" Then
                    sRtn = ""
                End If
            Case "iOrderSheetPrint"
                If sRtn = "0" Then
                    sRtn = ""
                End If

                If sRtn = "1" Then
                    sRtn = "●"
                End If
            Case "lDeliveryType"
                '納品場所

                If Not gf_Config_Get(ConfigKeys.Norrarix_DeliveryType) = "" Then
                    Dim dic As Dictionary(Of String, String) = New Dictionary(Of String, String)

                    ' Codes come from gf_Get_DeliveryType. Codes not in that map stay as stored.
                    dic = gf_Get_DeliveryType()

                    If dic.ContainsKey(sRtn) Then
                        sRtn = dic.Item(sRtn)
                    End If
                End If


            Case "sDeliveryTo"
                '納品場所　|区切りの先頭を取得

                If clsXML._dcXMLValue(ConfigKeys.Paspo_CSV) = "1" Then
                    ' With Paspo_CSV at "1", only the text before the first "|" is shown.
                    Dim sDeliveryto As String() = Nothing
                    Try
                        sDeliveryto = sValue.Split("|"c)
                        sRtn = sDeliveryto(0)
                    Catch e As Exception
                    End Try
                End If
            Case "sUraColor"
                If sRtn = "（片面）" Then
                    sRtn = "ー"
                End If

            Case "dMeishiPrint", "dKenpin"
                ' CDate throws on empty or non-date text, so these columns need a stored date.
                ' 1980-01-01 and earlier show blank.
                If CDate(sValue) > CDate("1980-01-01") Then
                    sRtn = "○"
                Else
                    sRtn = ""
                End If
            Case Else

        End Select

        Return sRtn

    End Function


    ''' <summary>
    ''' Parses Norrarix_DeliveryType as "key,label|key,label", so "1,本社|2,支店" maps "1" to 本社. Each
    ''' entry needs a comma and every key must be unique; otherwise this throws.
    ''' </summary>
    Public Function gf_Get_DeliveryType() As Dictionary(Of String, String)
        gf_Get_DeliveryType = New Dictionary(Of String, String)
        Dim sDelivery As String = gf_Config_Get(ConfigKeys.Norrarix_DeliveryType)
        Dim sSplit As String() = sDelivery.Split("|"c)
        Dim sDetail As String()

        For iCnt As Integer = 0 To sSplit.Count - 1

            sDetail = sSplit(iCnt).Split(","c)
            gf_Get_DeliveryType.Add(sDetail(0), sDetail(1))

        Next
    End Function


    ''' <summary>
    ''' Works out which rubi format a surname and given-name value use. The delimiter pairs, by
    ''' index, are {} for 0, [] for 1, &lt;&gt; for 2 and @\ for 3. The format's label is returned,
    ''' and the reading and width outputs are filled. Unequal or unknown formats return the Normal
    ''' label.
    ''' </summary>
    Public Function gf_Rubi_TypeCheck(ByVal sFormatRubiSei As String, ByVal sFormatRubiMei As String, ByRef sRubiSei As String, ByRef sRubiMei As String, ByRef sRubiWidth As String) As String
        Dim lstLineCharStart As New List(Of String)
        Dim lstLineCharEnd As New List(Of String)
        Dim iEndIndex As Integer
        Dim sLineChar As String = ""
        Dim iSeiStartIndex As Integer = -1
        Dim iMeiStartIndex As Integer = -1
        Dim sFormat As String
        Dim iCharStartType As Integer = -1
        Dim iCharEndType As Integer = -1
        Dim iTarget As Integer
        Dim iColStartIndex As Integer
        Dim iColEndIndex As Integer

        gf_Rubi_TypeCheck = ""

        lstLineCharStart.Add("{")
        lstLineCharEnd.Add("}")
        lstLineCharStart.Add("[")
        lstLineCharEnd.Add("]")
        lstLineCharStart.Add("<")
        lstLineCharEnd.Add(">")
        lstLineCharStart.Add("@")
        lstLineCharEnd.Add("\")

        'ルビ形式
        For iSeiMeiCnt As Integer = 0 To 1
            If iSeiMeiCnt = 0 Then
                sFormat = sFormatRubiSei
            Else
                sFormat = sFormatRubiMei
            End If
            If Not sFormat = "" Then

                For iCnt As Integer = 0 To lstLineCharStart.Count - 1
                    ' Start characters are tried in list order, not text order. The first that
                    ' occurs anywhere sets the start type, and the end character must then appear
                    ' after its position.
                    iColStartIndex = sFormat.IndexOf(lstLineCharStart(iCnt))
                    If iColStartIndex > -1 Then
                        iCharStartType = iCnt
                        Exit For
                    End If
                Next

                For iCnt As Integer = 0 To lstLineCharEnd.Count - 1
                    iColEndIndex = sFormat.IndexOf(lstLineCharEnd(iCnt))

                    If iColEndIndex > -1 And iColStartIndex < iColEndIndex Then
                        iCharEndType = iCnt
                        Exit For
                    End If

                Next
            End If

            ' A format counts only when its start and end characters belong to the same pair.
            ' iCharStartType and iCharEndType are not reset between the two passes, so an empty
            ' given-name format repeats the surname's types.
            If iCharStartType = iCharEndType And Not iCharStartType = -1 Then
                If iSeiMeiCnt = 0 Then
                    iSeiStartIndex = iCharStartType
                Else
                    iMeiStartIndex = iCharStartType
                End If
            End If

        Next

        iTarget = -1

        ' One recognised side decides the type, and two equal types agree on it. Two different
        ' types leave iTarget at -1. When neither side has a format, the raw texts are copied into
        ' the reading outputs.
        If iSeiStartIndex = -1 And Not iMeiStartIndex = -1 Then
            iTarget = iMeiStartIndex
        ElseIf Not iSeiStartIndex = -1 And iMeiStartIndex = -1 Then
            iTarget = iSeiStartIndex
        ElseIf Not iSeiStartIndex = -1 And Not iMeiStartIndex = -1 Then
            If iSeiStartIndex = iMeiStartIndex Then
                iTarget = iSeiStartIndex
            End If
        ElseIf iSeiStartIndex = -1 And iMeiStartIndex = -1 Then
            If Not sFormatRubiSei = "" Then
                sRubiSei = sFormatRubiSei
            End If

            If Not sFormatRubiMei = "" Then
                sRubiMei = sFormatRubiMei
            End If

        End If

        If iTarget = -1 Then
            gf_Rubi_TypeCheck = My.Resources.Column_RubiType_Normal

        Else
            Select Case iTarget
                Case 0
                    sLineChar = My.Resources.Column_RubiType_Center
                Case 1
                    sLineChar = My.Resources.Column_RubiType_EachCenter
                Case 2
                    sLineChar = My.Resources.Column_RubiType_EachTop
                Case 3
                    sLineChar = My.Resources.Column_RubiType_Mono
            End Select
            gf_Rubi_TypeCheck = sLineChar
            If Not sLineChar = "" Then


                ' With "{80}やまだ", "}" sits at index 3. The width is "{80" with "{" removed, giving
                ' "80", and the reading is "やまだ". The surname's width is kept, and the given name
                ' supplies one only when the surname gave none.
                iEndIndex = sFormatRubiSei.IndexOf(lstLineCharEnd(iTarget))
                If iEndIndex > -1 Then
                    sRubiWidth = sFormatRubiSei.Substring(0, iEndIndex)
                    sRubiWidth = sRubiWidth.Replace(lstLineCharStart(iTarget), "")

                    sRubiSei = sFormatRubiSei.Substring(iEndIndex + 1)
                End If

                iEndIndex = sFormatRubiMei.IndexOf(lstLineCharEnd(iTarget))
                If iEndIndex > -1 Then
                    If sRubiWidth = "" Then
                        sRubiWidth = sFormatRubiMei.Substring(0, iEndIndex)
                        sRubiWidth = sRubiWidth.Replace(lstLineCharStart(iTarget), "")

                    End If

                    sRubiMei = sFormatRubiMei.Substring(iEndIndex + 1)
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Returns the leading format marker: "{80}やまだ" gives "{80}", "[90]..." gives "[90]",
    ''' "&lt;&gt;..." gives "&lt;&gt;" and "@\..." gives "@\". Any other start gives "". A value
    ''' beginning with "&lt;" or "@" needs at least two characters, or Substring throws.
    ''' </summary>
    Public Function gf_Rubi_GetFormat(ByVal sRubi As String) As String
        gf_Rubi_GetFormat = ""

        If Not sRubi = "" Then
            Dim sRubiFirct As String = ""
            Dim sRubith As String = ""
            Dim iIndexRubi As Integer = -1

            sRubiFirct = sRubi.Substring(0, 1)
            Select Case sRubiFirct
                Case "{"
                    iIndexRubi = sRubi.IndexOf("}")
                    If iIndexRubi > -1 Then
                        gf_Rubi_GetFormat = sRubi.Substring(0, iIndexRubi + 1)
                    End If
                Case "["
                    iIndexRubi = sRubi.IndexOf("]")
                    If iIndexRubi > -1 Then
                        gf_Rubi_GetFormat = sRubi.Substring(0, iIndexRubi + 1)
                    End If
                Case "<"
                    sRubith = sRubi.Substring(1, 1)
                    If sRubith = ">" Then
                        gf_Rubi_GetFormat = "<>"
                    End If
                Case "@"
                    sRubith = sRubi.Substring(1, 1)
                    If sRubith = "\" Then
                        gf_Rubi_GetFormat = "@\"
                    End If
            End Select

        End If

    End Function

    ''' <summary>
    ''' Returns the value after "=" with single quotes removed, so "lMoskmID='12'" gives "12". Text
    ''' without "=" is returned whole. Only the part between the first and second "=" is returned.
    ''' </summary>
    Public Function GetIDValue(ByVal sID As String) As String
        Dim stemp() As String
        Dim sBlank As String
        stemp = Split(sID, "=")

        If stemp.Count = 1 Then
            Return stemp(0)
        Else
            sBlank = stemp(1)
            Return sBlank.Replace("'", "")
        End If

    End Function

    ''' <summary>
    ''' Returns the lLockMode of the first lock row for the card, or -1 when it has none.
    ''' </summary>
    Public Function gf_Lock_Check(ByVal lMoskmID As Long) As Integer
        Dim cTable As New clsDataTable("tblLock", Nothing)
        Dim rowView As DataRow
        gf_Lock_Check = -1

        cTable.DBSelect("lMoskmID=" & lMoskmID, "", Nothing, 0, False)
        For Each rowView In cTable.GetAllRows
            gf_Lock_Check = rowView.Item("lLockMode")
            Exit For
        Next

    End Function

    ''' <summary>
    ''' ID 0 returns True without writing a row. Otherwise the new lID is the current maximum plus
    ''' 1, and the row records the host name and the signed-in user. The function returns True in
    ''' both branches.
    ''' </summary>
    Public Function gf_Lock_Insert(ByVal lMoskmID As Long, Optional iLockMode As Integer = 0) As Boolean
        Dim cTable As New clsDataTable("tblLock", Nothing)
        Dim rowNew As DataRow
        Dim lMax As Long

        gf_Lock_Insert = False
        If lMoskmID = 0 Then
            gf_Lock_Insert = True
        Else
            lMax = cTable.DBGetMax("lID", "")
            rowNew = cTable.TableValue.NewRow

            rowNew.Item("lID") = lMax + 1
            rowNew.Item("lMoskmID") = lMoskmID
            rowNew.Item("lLockMode") = iLockMode
            rowNew.Item("sComputer") = System.Net.Dns.GetHostName
            rowNew.Item("sUser") = My.User.Name

            cTable.TableValue.Rows.Add(rowNew)

            cTable.DBInsert(True)
            gf_Lock_Insert = True
        End If

    End Function

    ''' <summary>
    ''' A nonzero ID removes that card's lock rows. Zero removes every lock row carrying this
    ''' computer's host name, which is how gf_MSD_REPLACE clears all the locks it added.
    ''' </summary>
    Public Function gf_Lock_Release(ByVal lMoskmID As Long) As Boolean
        Dim cTable As New clsDataTable("tblLock", Nothing)
        Dim sWhere As String
        Dim bRtn As Boolean

        gf_Lock_Release = False

        sWhere = ""
        If Not lMoskmID = 0 Then
            sWhere = "lMoskmID=" & lMoskmID
        Else
            sWhere = "sComputer=" & Add_SingleQuotes(System.Net.Dns.GetHostName)
        End If

        bRtn = cTable.DBDelete(sWhere, True)

        If bRtn Then
            gf_Lock_Release = True
        End If

    End Function

    ''' <summary>
    ''' The setting's text only decides whether anything runs. PowerShell starts FontCache.bat with
    ''' elevation, and Finally always schedules a forced restart in 30 seconds (/r restart, /f
    ''' force, /t 30), even when the script launch fails.
    ''' </summary>
    Public Sub gs_FontCache_Delete()

        Dim sCommand As String = gf_Config_Get(ConfigKeys.Font_CacheDeleteCommand)

        If Not sCommand = "" Then
            Try
                clsLog.info("フォントキャッシュ削除 START")
                ProcessStart("powershell.exe", "start-process FontCache.bat -verb runas", True, False, False)
                clsLog.info("フォントキャッシュ削除 E N D")
            Catch ex As Exception
                clsLog.Err("フォントキャッシュ削除エラー", Nothing)
                clsLog.Err(ex.ToString, Nothing)
                clsLog.Err("Err.Number" & Err.Number, Nothing)

            Finally
                clsLog.info("再起動 START")
                ProcessStart("shutdown.exe", "/r /f /t 30", True, False, False)

            End Try

        End If

    End Sub


    ''' <summary>
    ''' Fills the grid for a table and where clause. A where clause still containing the "%DATE%"
    ''' placeholder is only logged and not searched. Character size and row cap come from the
    ''' setting keys the caller names, with GenkoListMax as the default cap. The "no data" message
    ''' appears unless bHiddenMessage is set or sWhere is "0=1".
    ''' </summary>
    Public Sub gs_List_DisplayList(ByRef dgvList As AsysExtendControl.AecDataGridView, ByVal sTable As String, ByVal iViewListType As Integer, ByVal sWhere As String, ByVal sSort As String, ByVal sListCharSize As String, ByVal sListMax As String, ByRef lblCount As AsysExtendControl.AecLabel, ByRef progBar As ProgressBar, Optional ByVal sWhereAutoVerification As String = "", Optional ByVal sSortAutoverification As String = "", Optional ByVal bHiddenMessage As Boolean = False)
        '一覧表示処理
        Dim bCheckWhere As Boolean
        Dim lCount As Long
        Dim bData As Boolean = False
        Dim iCharSize As Integer = 0

        bCheckWhere = False

        '日付指定の文言チェック
        If sWhere.IndexOf("%DATE%") = -1 Then
            bCheckWhere = True
        End If

        If Not bCheckWhere Then
            clsLog.info("検索条件の中に日付指定の文言が含まれたままなので、検索を中止:" & sWhere)
        Else

            If Not gf_Config_Get(sListCharSize) = "" Then
                iCharSize = Val(gf_Config_Get(sListCharSize))
            End If

            ' The setting is converted implicitly to Long, so an empty or non-numeric GenkoListMax
            ' throws.
            Dim sListMaxNum As Long = gf_Config_Get(ConfigKeys.GenkoListMax)

            If Not sListMax = "" Then
                If Not gf_Config_Get(sListMax) = "" Then
                    sListMaxNum = gf_Config_Get(sListMax)
                End If
            End If

            lCount = DataGridView_ListDisplay(dgvList, sTable, iViewListType, sWhere, sSort, progBar, iCharSize, sListMaxNum, sWhereAutoVerification, sSortAutoverification)
            lblCount.Text = DataGridView_GetCheckCount(dgvList, sListMaxNum)

            ' "0=1" is a where clause that returns no rows, so an empty result is expected and no
            ' message is shown.
            If sWhere = "0=1" Then
                bData = True
            End If

            If lCount = 0 And bData = False Then

                If bHiddenMessage = False Then

                    clsLog.info("検索条件に該当するデータなし")
                    ShowMessage("I", My.Resources.Msg_I_Search_NonExist, "")

                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds the suffix only when missing: "C:\BCP" becomes "C:\BCP\". An empty string stays empty,
    ''' so an unset setting can still be detected.
    ''' </summary>
    Public Function gf_Path_EndsWith(ByVal sStr As String, ByVal sEndsWith As String) As String

        If Not sStr = "" Then
            If Not sStr.EndsWith(sEndsWith) Then
                sStr = sStr & sEndsWith
            End If
        End If
        Return sStr
    End Function

    ''' <summary>
    ''' Resolves a file or folder name to a path. The shared folder is BASE_PATH when set, otherwise
    ''' the install path. Shared items such as image, pattern and rule come from the shared folder,
    ''' while per-machine items come from the install folder. An unknown sType returns "".
    ''' </summary>
    Public Function gf_FileFolder_Get(ByVal sType As String, Optional bSave As Boolean = False) As String
        Dim sBasePath As String = ""
        Dim sRtn As String = ""
        Dim sBizcardPath As String = ""
        Dim sBizCardInstallPath As String = ""

        gf_FileFolder_Get = ""

        '保存用共通フォルダ
        sBasePath = gf_Config_Get(ConfigKeys.BASE_PATH)
        sBizCardInstallPath = gf_Config_Get(ConfigKeys.BizCardInstallPath)

        sBasePath = gf_Path_EndsWith(sBasePath, "\")
        sBizCardInstallPath = gf_Path_EndsWith(sBizCardInstallPath, "\")

        ' A configured BASE_PATH always wins as the shared folder. The install path is the shared
        ' folder only when BASE_PATH is empty.
        If Not sBasePath = "" Then
            sBizcardPath = sBasePath
        Else
            sBizcardPath = sBizCardInstallPath
        End If

        Select Case sType
            '共通フォルダ
            Case "image\", "pattern\", "rule\", "CODE128.xml", "ExImpConvHDA.def", "ExImpItemHDA.def", "FontNameList.txt"
                sRtn = sBizcardPath & sType

            '個別フォルダ
            Case "BCPMail\Mail\", "BCPMail\MailImport\", "BCPMail\Attach\", "PrintInfodat\", "PrinterDriverSetting\", "utf\", "work\", "納品書.xlsx", "受領書.xlsx", "内訳明細書.xlsx", "受領書兼確認書.xlsx", "請求書.xlsx", "名刺印刷管理簿.xlsx", "NameCard.ini", "BizCardPro.dat", "送付票納品書.xlsx", "宛名印刷.xlsx", "納品一覧表.xlsx", "出力納品リスト.xlsx", "ラベル印刷.xlsx", "注文書.xlsx", "納品書quavelin.xlsx", "受領書quavelin.xlsx"
                sRtn = sBizCardInstallPath & sType

            Case "systemdef\"
                ' Saves write to the shared folder. Reads use install\systemdef\ without
                ' BASE_PATH, and install\work\systemdef\ when BASE_PATH is set.
                If bSave Then
                    sRtn = sBizcardPath & sType

                Else
                    If sBasePath = "" Then
                        sRtn = sBizCardInstallPath & sType
                    Else
                        sRtn = sBizCardInstallPath & "work\" & sType
                    End If
                End If

            ' FontType always lives under the shared folder's systemdef, for both reading and
            ' saving.
            Case "FontType"
                sRtn = sBizcardPath & "systemdef\" & sType

            Case "NameCard_TT.ftf", "NameCard_TT_Output.ftf", "FontList.txt", "FontFilePath.txt"
                If bSave Then
                    sRtn = sBizcardPath & "ftf\" & sType
                Else
                    If sBasePath = "" Then
                        sRtn = sBizCardInstallPath & "ftf\" & sType
                    Else
                        sRtn = sBizCardInstallPath & "work\ftf\" & sType
                        clsLog.Debug("gf_Config_Get(ConfigKeys.FTFLocalUse)=" & gf_Config_Get(ConfigKeys.FTFLocalUse), Nothing)
                        clsLog.Debug("sRtn=" & sRtn, Nothing)
                        ' With FTFLocalUse at "1", reads come from install\ftf\ even when
                        ' BASE_PATH is set.
                        If gf_Config_Get(ConfigKeys.FTFLocalUse) = "1" Then
                            sRtn = sBizCardInstallPath & "ftf\" & sType
                            clsLog.Debug("sRtn=" & sRtn, Nothing)
                        End If
                    End If
                End If
            Case "NamePtrn.dat", "MenPtrn.dat", "NON.jpg"
                If bSave Then
                    sRtn = sBizcardPath & "systemdef\" & sType
                Else
                    If sBasePath = "" Then
                        sRtn = sBizCardInstallPath & "systemdef\" & sType
                    Else
                        sRtn = sBizCardInstallPath & "work\systemdef\" & sType
                    End If
                End If
            Case "BCPInstallPath"
                sRtn = sBizCardInstallPath
            Case "BasePath"
                sRtn = sBasePath
            Case "CurrentPath"
                sRtn = sBizcardPath
            Case "Notepad.exe"
                If gf_Config_Get(ConfigKeys.TextEditor) = "" Then
                    sRtn = "Notepad.exe"
                Else
                    sRtn = gf_Config_Get(ConfigKeys.TextEditor)
                End If


        End Select
        gf_FileFolder_Get = sRtn

    End Function

    ''' <summary>
    ''' Only "1" counts as two-sided. "0", an empty value and DBNull all count as one-sided.
    ''' </summary>
    Public Function gf_Data_Ryomen(ByRef dRow As DataRow) As Boolean
        Dim sValue As String = gf_DataRow_GetData(dRow, "lPrintSide")

        If sValue = "1" Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' With bWithoutPreviewData, "a=1" becomes "(a=1) and  lMoskmID &lt;&gt; 0" and an empty clause
    ''' becomes " lMoskmID &lt;&gt; 0". This drops the ID-0 rows that preview imports in
    ''' gf_MSD_REGIST store.
    ''' </summary>
    Public Function SearchData_SetWhere(ByVal sWhere As String, Optional bWithoutPreviewData As Boolean = False) As String
        '指定されたwhere文を検索できる形に整形する

        SearchString_CheckDateString(sWhere)

        If bWithoutPreviewData Then
            If Not sWhere = "" Then
                sWhere = "(" & sWhere & ")"
                sWhere = sWhere & " and "
            End If

            sWhere = sWhere & " lMoskmID <> 0"

        End If
        Return sWhere

    End Function

    Public Function SearchData_SetSort(ByVal sSort As String, ByVal sDefaultSort As String) As String
        If sSort = "" Then
            sSort = sDefaultSort
        End If
        Return sSort
    End Function

    ''' <summary>
    ''' True when DateTime.Parse accepts the text. Parse failures are logged and return False.
    ''' </summary>
    Public Function gf_String_CheckIsTime(ByVal sTime As String) As Boolean

        gf_String_CheckIsTime = False

        Try
            Dim dt As DateTime

            dt = DateTime.Parse(sTime)
            gf_String_CheckIsTime = True
        Catch ex As Exception
            gf_String_CheckIsTime = False
            clsLog.Err(ex.Message, Nothing)
            clsLog.Err("Err.Number：" & CStr(Err.Number), Nothing)

        End Try
    End Function

    ''' <summary>
    ''' The "/" operator converts to Double, so 7 and 2 give 3.5. A zero divisor gives Infinity or
    ''' NaN rather than an exception, so the Catch does not handle that case.
    ''' </summary>
    Public Function gf_Divide(ByVal iBunshi As Integer, ByVal iBunbo As Integer) As Double
        gf_Divide = 0
        Try
            gf_Divide = iBunshi / iBunbo
        Catch ex As Exception
            clsLog.Err(ex.Message, Nothing)
            clsLog.Err("Err.Number：" & CStr(Err.Number), Nothing)

        End Try
    End Function

    ''' <summary>
    ''' Integer division truncates, so 7 and 2 give 3. A zero divisor throws DivideByZeroException,
    ''' which is logged and returns 0.
    ''' </summary>
    Public Function gf_Divide_Int(ByVal iBunshi As Integer, ByVal iBunbo As Integer) As Integer
        gf_Divide_Int = 0
        Try
            gf_Divide_Int = iBunshi \ iBunbo
        Catch ex As Exception
            clsLog.Err(ex.Message, Nothing)
            clsLog.Err("Err.Number：" & CStr(Err.Number), Nothing)

        End Try
    End Function

    ''' <summary>
    ''' 7 Mod 2 gives 1. A zero divisor throws, and the result is logged and returned as 0.
    ''' </summary>
    Public Function gf_Divide_Mod(ByVal iBunshi As Integer, ByVal iBunbo As Integer) As Integer
        gf_Divide_Mod = 0
        Try
            gf_Divide_Mod = iBunshi Mod iBunbo
        Catch ex As Exception
            clsLog.Err(ex.Message, Nothing)
            clsLog.Err("Err.Number：" & CStr(Err.Number), Nothing)

        End Try
    End Function

    ''' <summary>
    ''' Returns the first row, or Nothing when the table is empty.
    ''' </summary>
    Public Function gf_DataRowTop_Get(ByVal cData As clsDataTable) As DataRow

        gf_DataRowTop_Get = Nothing

        If cData.TableValue.Rows.Count > 0 Then
            gf_DataRowTop_Get = cData.TableValue.Rows(0)
        End If


    End Function

    ''' <summary>
    ''' Splits sValue into iArrSize slots of iLength characters, and the last slot takes the
    ''' remainder. "ABCDEFG" with length 3 and size 2 gives "ABC" and "DEFG", and the last slot is
    ''' then cut to "DEF※". "AB" gives "AB" and "". Slots past the text are filled with "".
    ''' </summary>
    Public Sub gs_String_Split(ByVal sValue As String, ByVal iLength As Integer, ByRef sStr() As String, ByVal iArrSize As Integer)

        Dim iArrCnt As Integer = 0
        Dim iStartPos As Integer = 0
        Dim iTargetLength As Integer
        Dim iValueLength As Integer = 0

        If Not sValue = "" Then
            iValueLength = sValue.Length

            While (iStartPos < iValueLength)
                ReDim Preserve sStr(iArrCnt)
                If iArrCnt = iArrSize - 1 Then
                    sStr(iArrCnt) = sValue.Substring(iStartPos)
                    iArrCnt += 1
                    Exit While
                Else

                    iTargetLength = iLength
                    If (iStartPos + iTargetLength) > iValueLength Then
                        iTargetLength = iValueLength - iStartPos
                    End If

                    sStr(iArrCnt) = sValue.Substring(iStartPos, iTargetLength)
                End If


                iStartPos = iStartPos + iLength
                iArrCnt += 1

            End While

            For iIndex As Integer = iArrCnt To iArrSize - 1

                ReDim Preserve sStr(iIndex)
                sStr(iIndex) = ""
            Next

            If Not sStr(iArrSize - 1) = "" Then
                If sStr(iArrSize - 1).Length > iLength Then
                    sStr(iArrSize - 1) = sStr(iArrSize - 1).Substring(0, iLength)
                    sStr(iArrSize - 1) &= "※"
                End If
            End If
        Else

            ' Empty input gives iArrSize + 1 elements, all Nothing, unlike the exactly iArrSize
            ' elements filled with "" that non-empty input produces.
            ReDim sStr(iArrSize)

        End If


    End Sub

    Public Function gf_String_SpaceCut(ByVal sStr As String) As String
        Dim i As Integer
        Dim iLength As Integer
        Dim sChar As String
        Dim sBefore As String
        Dim sAfter As String
        Dim regex As Regex
        Dim sRtn As String

        gf_String_SpaceCut = sStr

        If Not sStr = "" Then
            sRtn = ""
            regex = New Regex("^[a-zA-Z0-9]+$")

            Const C_full As String = "　"
            Const C_Half As String = " "


            i = 0
            iLength = sStr.Length

            While (i < iLength)
                sChar = sStr.Substring(i, 1)

                ' A full-width or half-width space is kept, as a half-width space, only when a
                ' neighbouring original character, narrowed, is an ASCII letter or digit.
                ' Otherwise the space is dropped.
                If sChar = C_full Or sChar = C_Half Then
                    sBefore = ""
                    sAfter = ""

                    If Not (i - 1) < 0 Then
                        sBefore = sStr.Substring(i - 1, 1)
                    End If

                    If (i + 1) < iLength Then
                        sAfter = sStr.Substring(i + 1, 1)
                    End If

                    If Not sBefore = "" Then
                        sBefore = StrConv(sBefore, VbStrConv.Narrow)
                    End If
                    If Not sAfter = "" Then
                        sAfter = StrConv(sAfter, VbStrConv.Narrow)
                    End If

                    If regex.IsMatch(sBefore) Or regex.IsMatch(sAfter) Then
                        sChar = C_Half
                    Else
                        sChar = ""
                    End If
                End If
                sRtn &= sChar

                i = i + 1
            End While

            gf_String_SpaceCut = sRtn
        End If
    End Function

    ''' <summary>
    ''' Registers gaiji definitions from lstData, where item 0 is the header row. Each row replaces
    ''' the first stored tblGaiji row with the same sConvFontCode and lGaijiType. All old rows are
    ''' deleted and the new rows inserted in one transaction.
    ''' </summary>
    Public Function gf_Gaiji_REGIST(ByRef lstData As List(Of Dictionary(Of Integer, String))) As Boolean
        Dim bRtn As Boolean
        Dim cConnection As New clsDBConnection
        cConnection.DBBeginTransaction()

        Dim cTableGaiji As New clsDataTable("tblGaiji", cConnection)
        Dim cTableGaiji_View As New clsDataTable("tblGaiji", Nothing)

        Dim dicHeader As Dictionary(Of String, Integer)

        Dim dicRow As Dictionary(Of Integer, String)
        Dim sKey As String

        Dim iIndex As Integer
        Dim lstCol As New List(Of DataColumn)

        Dim lGaijiid As Long

        Dim rowNew As DataRow
        Dim rowView As DataRow
        Dim sWhere As String
        Dim lstDelID As New List(Of Long)
        Dim iCnt As Integer

        bRtn = True

        rowNew = Nothing

        iCnt = 1
        dicRow = lstData.Item(0)
        dicHeader = New Dictionary(Of String, Integer)
        For i As Integer = 0 To dicRow.Count - 1
            dicHeader.Add(dicRow.Item(i), i)
        Next

        For i As Integer = 1 To lstData.Count - 1
            dicRow = lstData.Item(i)

            lstCol = cTableGaiji.GetDataColumns
            rowNew = cTableGaiji.TableValue.NewRow

            For iIndex = 0 To lstCol.Count - 1
                sKey = gf_Get_DBCol(lstCol(iIndex).ColumnName, 0)

                If dicHeader.ContainsKey(sKey) Then
                    SetColumnValue(rowNew, lstCol(iIndex).ColumnName, dicRow.Item(dicHeader.Item(sKey)), lstCol(iIndex))
                Else
                    SetColumnValue(rowNew, lstCol(iIndex).ColumnName, "", lstCol(iIndex))
                End If
            Next

            ' Single quotes in sConvFontCode are doubled, and lGaijiType is appended as a number.
            ' The lookup table is built without cConnection.
            sWhere = "sConvFontCode='" & gf_DataRow_GetData(rowNew, "sConvFontCode").Replace("'", "''") & "' and lGaijiType=" & rowNew.Item("lGaijiType")

            cTableGaiji_View.DBSelect(sWhere, "", Nothing, 0, False)

            If cTableGaiji_View.TableValue.Rows.Count > 0 Then

                rowView = cTableGaiji_View.TableValue.Rows(0)

                lGaijiid = gf_DataRow_GetData(rowView, "lID")

                If Not lstDelID.Contains(lGaijiid) Then
                    lstDelID.Add(lGaijiid)
                End If
            End If
            ' The maximum is read again for each row, but nothing is inserted yet, so iCnt keeps
            ' IDs distinct: a maximum of 80 gives 81, 82 and so on.
            rowNew.Item("lID") = cTableGaiji.DBGetMax("lID", "") + iCnt
            iCnt = iCnt + 1

            cTableGaiji.TableValue.Rows.Add(rowNew)
        Next

        'データ　削除
        bRtn = True
        ' Each replaced ID is deleted once. Once a delete fails, later ones are skipped and the
        ' insert below never runs.
        For i As Integer = 0 To lstDelID.Count - 1
            clsLog.info("データ削除　ID：" & lstDelID(i))
            If bRtn Then
                bRtn = cTableGaiji.DBDelete("lID=" & lstDelID(i), True)
                clsLog.info("データ削除　Delete：" & bRtn)
            End If
        Next
        clsLog.info("データ削除　結果：" & bRtn)

        If bRtn Then
            bRtn = cTableGaiji.DBInsert(True)
            clsLog.info("データ登録　Insert：" & bRtn)
        End If

        If bRtn Then
            gf_Gaiji_REGIST = True
            cConnection.DBCommit()
            clsLog.info("データ登録　コミット")
        Else
            gf_Gaiji_REGIST = False
            cConnection.DBRollBack()
            clsLog.info("データ登録　ロールバック")
        End If

        cConnection.DBClose()


    End Function

    ''' <summary>
    ''' Replaces every "|" with a space, so "A|B" becomes "A B". Other helpers in this module split
    ''' gaiji, order and delivery values on "|". Empty or whitespace-only text is returned
    ''' unchanged.
    ''' </summary>
    Public Function gf_ReplacePipe(ByVal sValue As String) As String
        Dim sRtn As String = sValue

        If Not Trim(sValue) = "" Then
            sRtn = sValue.Replace("|", " ")
        End If
        Return sRtn

    End Function


End Module
