''' <summary>
''' DBのテーブル（ビュー）1つを扱うクラス。行をDataTable（TableValue）に読み込み、追加・更新・削除を行う。
''' 接続を渡されたときはその接続（とそのトランザクション）を共有し、渡されないときは操作ごとに自前の接続を開閉する。
''' Boolean の末尾引数は clsDBConnection と同じSQLのログ出力フラグ。
''' </summary>
Public Class clsDataTable

    ''' <summary> テーブル名（ビュー名） </summary>
    Private _sTableName As String

    ''' <summary> 接続 </summary>
    Private _cConnection As clsDBConnection

    ''' <summary> 呼び出し元の接続を共有しているか </summary>
    Private _bSharedConnection As Boolean

    ''' <summary> キー列（DBの主キー、無ければ GetTableKey） </summary>
    Private _lstKey As List(Of String)

    ''' <summary> データ </summary>
    Private _dtTable As DataTable

    ''' <summary> 列名の綴り（小文字→書いたままの綴り）。sys_column_names（stubs/sqlserver）から1度だけ読む </summary>
    Private Shared _dicColumnNames As Dictionary(Of String, String)

    ''' <summary> コンストラクタ：列定義（型・桁数・主キー）をDBから取得する </summary>
    ''' <param name="sTableName">テーブル名（ビュー名）</param>
    ''' <param name="cConnection">共有する接続（Nothing＝自前の接続）</param>
    Public Sub New(sTableName As String, Optional cConnection As clsDBConnection = Nothing)
        _sTableName = sTableName
        ' With a shared connection, lf_Open never starts a transaction and lf_Close neither
        ' commits nor closes; the caller owns both.
        _bSharedConnection = cConnection IsNot Nothing
        _cConnection = If(_bSharedConnection, cConnection, New clsDBConnection)
        _dtTable = New DataTable(sTableName)
        _lstKey = New List(Of String)

        ' The schema can only be read over an open connection, so a failed connect throws and no
        ' object is created.
        If lf_Open() Then
            _dtTable = _cConnection.getSchema(sTableName)
            ' PostgreSQL（SQL Serverの代わり）が小文字にした列名を、SQL Serverと同じ書いたままの綴りに戻す
            For Each col As DataColumn In _dtTable.Columns
                ' lf_ColumnNames runs its query on this open connection, so it has to be called
                ' before lf_Close; only names that are entirely lowercase and listed there are
                ' renamed.
                If col.ColumnName = col.ColumnName.ToLower AndAlso lf_ColumnNames().ContainsKey(col.ColumnName) Then col.ColumnName = lf_ColumnNames()(col.ColumnName)
            Next
            lf_Close()
        Else
            Throw New Exception("DBに接続できないため列定義を取得できない：" & sTableName)
        End If

        ' Key names are copied before PrimaryKey is cleared below; if the schema reports no key,
        ' mdCommon.GetTableKey supplies the list.
        For Each col As DataColumn In _dtTable.PrimaryKey
            _lstKey.Add(col.ColumnName)
        Next
        If _lstKey.Count = 0 Then _lstKey = mdCommon.GetTableKey(sTableName)

        ' 行の追加・部分的な列の読込みで制約に掛からないよう制約は外す（桁数は入力チェックで使うので残す）
        _dtTable.PrimaryKey = Nothing
        _dtTable.Constraints.Clear()
        For Each col As DataColumn In _dtTable.Columns
            col.AllowDBNull = True
            col.ReadOnly = False
            col.AutoIncrement = False
        Next
    End Sub

    ''' <summary> テーブル名 </summary>
    Public ReadOnly Property TableName As String
        Get
            Return _sTableName
        End Get
    End Property

    ''' <summary> データ </summary>
    Public Property TableValue As DataTable
        Get
            Return _dtTable
        End Get
        Set(value As DataTable)
            ' A replacement table has to contain every column later written, because GetColumnSQL
            ' and lf_AddParameter look columns up by name in this table.
            _dtTable = value
        End Set
    End Property

    ''' <summary> 全行 </summary>
    Public Function GetAllRows() As DataRowCollection
        Return _dtTable.Rows
    End Function

    ''' <summary> 指定行（無ければNothing） </summary>
    Public Function GetRow(iRow As Integer) As DataRow
        ' An index out of range returns Nothing instead of throwing.
        If iRow < 0 OrElse iRow >= _dtTable.Rows.Count Then Return Nothing
        Return _dtTable.Rows(iRow)
    End Function

    ''' <summary> 指定行の値のコピー </summary>
    Public Function GetRowCopy(iRow As Integer) As Object()
        ' ItemArray returns a new array of the values, so changing the array does not change the
        ' row.
        Return _dtTable.Rows(iRow).ItemArray
    End Function

    ''' <summary> 列の一覧 </summary>
    Public Function GetDataColumns() As List(Of DataColumn)
        Dim lstCol As New List(Of DataColumn)
        For Each col As DataColumn In _dtTable.Columns
            lstCol.Add(col)
        Next
        Return lstCol
    End Function

    ''' <summary> 列名の一覧 </summary>
    Public Function GetColumns() As List(Of String)
        Dim lstCol As New List(Of String)
        For Each col As DataColumn In _dtTable.Columns
            lstCol.Add(col.ColumnName)
        Next
        Return lstCol
    End Function

    ''' <summary> 指定行・列の値（行が無い、またはNULLのときは""） </summary>
    Public Function GetValue(sColumn As String, iRow As Integer) As String
        If iRow < 0 OrElse iRow >= _dtTable.Rows.Count Then Return ""
        ' Rows outside the range give "", the same as a NULL value.
        Return mdCommon.gf_DataRow_GetData(_dtTable.Rows(iRow), sColumn)
    End Function

    ''' <summary> キー列の値が一致する最初の行の列の値（無ければ""） </summary>
    Public Function GetValue(sKeyColumn As String, sKeyValue As String, sColumn As String) As String
        ' This is a linear scan comparing the text forms of the values; only the first matching
        ' row is used.
        For Each row As DataRow In _dtTable.Rows
            If mdCommon.gf_DataRow_GetData(row, sKeyColumn) = sKeyValue Then
                Return mdCommon.gf_DataRow_GetData(row, sColumn)
            End If
        Next
        Return ""
    End Function

    ''' <summary> 値を列の型に合わせたSQLの値の文字列にする </summary>
    ''' <param name="bUnicode">文字列にN'～'を使う</param>
    Public Function GetColumnSQL(sColumn As String, oValue As Object, bUnicode As Boolean) As String
        If oValue Is Nothing OrElse IsDBNull(oValue) Then Return "NULL"
        ' sColumn must be a column of TableValue. Booleans become '1' or '0', dates use a fixed
        ' yyyy/MM/dd HH:mm:ss format, and other values use the invariant culture, so 1.5 is
        ' written as 1.5 whatever the local settings.
        Select Case _dtTable.Columns(sColumn).DataType.ToString
            Case "System.String"
                Return IIf(bUnicode, "N", "") & Add_SingleQuotes(CStr(oValue))
            Case C_DATATYPE_DATETIME
                Return Add_SingleQuotes(Format(CDate(oValue), "yyyy/MM/dd HH:mm:ss"))
            Case "System.Boolean"
                Return IIf(CBool(oValue), "'1'", "'0'")
            Case Else
                Return Convert.ToString(oValue, Globalization.CultureInfo.InvariantCulture)
        End Select
    End Function

    ''' <summary> 行の読込み（TableValueを読み直す） </summary>
    ''' <param name="sWhere">条件</param>
    ''' <param name="sOrderBy">並び順</param>
    ''' <param name="lstColumns">読み込む列（Nothing＝全列）</param>
    ''' <param name="iTop">最大件数（0＝全件）</param>
    Public Function DBSelect(Optional sWhere As String = "", Optional sOrderBy As String = "", Optional lstColumns As List(Of String) = Nothing, Optional iTop As Integer = 0, Optional bLogOut As Boolean = False) As DataTable
        ' sWhere and sOrderBy are inserted as raw SQL text; for example iTop 10 with no order
        ' gives "ORDER BY (SELECT NULL) OFFSET 0 ROWS FETCH NEXT 10 ROWS ONLY".
        Dim sSQL As String = "SELECT " & If(lstColumns Is Nothing, "*", String.Join(",", lstColumns)) & " FROM " & _sTableName
        If sWhere <> "" Then sSQL &= " WHERE " & sWhere
        If iTop > 0 Then
            ' TOPの代わりに OFFSET/FETCH（SQL Server 2012以降とPostgreSQLの両方で通る）
            sSQL &= " ORDER BY " & IIf(sOrderBy = "", "(SELECT NULL)", sOrderBy) & " OFFSET 0 ROWS FETCH NEXT " & iTop & " ROWS ONLY"
        ElseIf sOrderBy <> "" Then
            sSQL &= " ORDER BY " & sOrderBy
        End If
        Return lf_Select(sSQL, lstColumns, bLogOut)
    End Function

    ''' <summary> 行の読込み（選択項目・グループ化を指定） </summary>
    ''' <param name="sSelect">選択項目</param>
    ''' <param name="sFields">読み込む列（カンマ区切り、""＝全列）</param>
    Public Function DBSelect(sSelect As String, sWhere As String, sGroupBy As String, sOrderBy As String, Optional sFields As String = "") As DataTable
        Dim sSQL As String = "SELECT " & sSelect & " FROM " & _sTableName
        Dim lstFields As List(Of String) = Nothing
        If sWhere <> "" Then sSQL &= " WHERE " & sWhere
        If sGroupBy <> "" Then sSQL &= " GROUP BY " & sGroupBy
        If sOrderBy <> "" Then sSQL &= " ORDER BY " & sOrderBy
        ' Field names are split on commas and trimmed, so "a, b" reads columns a and b.
        If sFields <> "" Then
            lstFields = New List(Of String)
            For Each sField As String In sFields.Split(","c)
                lstFields.Add(sField.Trim)
            Next
        End If
        ' This overload always logs the SQL.
        Return lf_Select(sSQL, lstFields, True)
    End Function

    ''' <summary> 件数 </summary>
    Public Function DBSelectCount(sWhere As String) As Integer
        Dim sSQL As String = "SELECT COUNT(*) FROM " & _sTableName
        If sWhere <> "" Then sSQL &= " WHERE " & sWhere
        ' A failed query gives 0 through lf_Scalar's default.
        Return CInt(lf_Scalar(sSQL, 0))
    End Function

    ''' <summary> 列の最大値（行が無いときは0） </summary>
    Public Function DBGetMax(sColumn As String, sWhere As String) As Long
        Dim sSQL As String = "SELECT MAX(" & sColumn & ") FROM " & _sTableName
        If sWhere <> "" Then sSQL &= " WHERE " & sWhere
        ' MAX over no rows is NULL, which lf_Scalar turns into 0, so an empty range makes
        ' TableDataConv number the first row 1.
        Return CLng(lf_Scalar(sSQL, 0))
    End Function

    ''' <summary>
    ''' 画面の値（列名→値）を列の型に合わせて1行にし、TableValueをその1行にする。
    ''' bInsert（新規）のときは sCheckWhere の範囲で最大のlID＋1を採番する。
    ''' </summary>
    ''' <returns>行のlID（lID列が無いときは0）</returns>
    Public Function TableDataConv(dicValues As Dictionary(Of String, String), Optional bInsert As Boolean = False, Optional sCheckWhere As String = "") As Long
        Dim row As DataRow
        Dim sRegistValue As String = ""
        Dim lID As Long = 0

        ' Any rows already held are discarded; afterwards the table holds exactly one row, in the
        ' Added state.
        _dtTable.Rows.Clear()
        row = _dtTable.NewRow
        For Each sKey As String In dicValues.Keys
            ' Keys that are not columns of the table are ignored; the others are converted to the
            ' column's type by DBColumnTypeCheck first.
            If _dtTable.Columns.Contains(sKey) Then
                mdCommon.DBColumnTypeCheck(_dtTable.Columns(sKey), dicValues(sKey), sRegistValue)
                row.Item(sKey) = sRegistValue
            End If
        Next
        If _dtTable.Columns.Contains("lID") Then
            ' The new lID is the highest lID in sCheckWhere plus one; for example 41 gives 42.
            ' Without bInsert, lID comes from dicValues, or stays 0 if it was not supplied.
            If bInsert Then row.Item("lID") = DBGetMax("lID", sCheckWhere) + 1
            If Not IsDBNull(row.Item("lID")) Then lID = CLng(row.Item("lID"))
        End If
        _dtTable.Rows.Add(row)

        Return lID
    End Function

    ''' <summary> TableValueの追加行を登録する（同じキーの行が既にあれば更新する） </summary>
    Public Function DBInsert(Optional bLogOut As Boolean = True) As Boolean
        Dim bRet As Boolean = True

        ' On its own connection, every row is written in one transaction; the first failure rolls
        ' back all of them.
        If Not lf_Open(True) Then Return False
        Try
            For Each row As DataRow In _dtTable.Rows
                ' Only Added rows are written; each is updated if its key is already in the table,
                ' and inserted otherwise.
                If row.RowState <> DataRowState.Added Then Continue For
                If lf_KeyExists(row, bLogOut) Then
                    bRet = lf_UpdateRow(row, bLogOut)
                Else
                    bRet = lf_InsertRow(row, bLogOut)
                End If
                If Not bRet Then Exit For
            Next
        Catch ex As Exception
            clsLog.Err(ex.ToString())
            bRet = False
        End Try
        ' After a failure, changes are not accepted, so the rows stay Added and a retry writes
        ' them again.
        If bRet Then _dtTable.AcceptChanges()
        lf_Close(bRet)

        Return bRet
    End Function

    ''' <summary> TableValueの変更行・追加行をキーで更新する </summary>
    ''' <param name="bUraColumn">裏面の項目も変更した（変更された列はすべて書くので使わない）</param>
    Public Function DBUpdate(Optional bLogOut As Boolean = True, Optional bUraColumn As Boolean = False) As Boolean
        Dim bRet As Boolean = True

        If Not lf_Open(True) Then Return False
        Try
            For Each row As DataRow In _dtTable.Rows
                ' Both Modified and Added rows are written as UPDATE statements, so an Added row
                ' whose key is not in the table changes nothing.
                If row.RowState = DataRowState.Modified OrElse row.RowState = DataRowState.Added Then
                    bRet = lf_UpdateRow(row, bLogOut)
                    If Not bRet Then Exit For
                End If
            Next
        Catch ex As Exception
            clsLog.Err(ex.ToString())
            bRet = False
        End Try
        ' AcceptChanges only after success keeps the change states, so the same rows are written
        ' again on a retry.
        If bRet Then _dtTable.AcceptChanges()
        lf_Close(bRet)

        Return bRet
    End Function

    ''' <summary> 条件の行を更新する </summary>
    ''' <param name="sSet">SET句</param>
    ''' <param name="sWhere">条件</param>
    Public Function DBUpdate(sSet As String, sWhere As String, bLogOut As Boolean) As Boolean
        Dim sSQL As String = "UPDATE " & _sTableName & " SET " & sSet
        ' An empty sWhere adds no WHERE clause, so every row of the table is updated.
        If sWhere <> "" Then sSQL &= " WHERE " & sWhere
        Return lf_Execute(sSQL, bLogOut)
    End Function

    ''' <summary> 条件の行を削除する </summary>
    Public Function DBDelete(sWhere As String, Optional bLogOut As Boolean = False) As Boolean
        Dim sSQL As String = "DELETE FROM " & _sTableName
        ' An empty sWhere adds no WHERE clause, so every row of the table is deleted.
        If sWhere <> "" Then sSQL &= " WHERE " & sWhere
        Return lf_Execute(sSQL, bLogOut)
    End Function

    ''' <summary> キー（先頭のキー列）の値が一覧にある行を削除する </summary>
    Public Function DBDelete(lstWhere As List(Of String), Optional bLogOut As Boolean = False) As Boolean
        Dim bRet As Boolean = True
        Dim oCmd As Odbc.OdbcCommand

        ' Only the first key column is used, so on a table with a composite key each value deletes
        ' all rows sharing that first part.
        If _lstKey.Count = 0 Then
            clsLog.Err("キー列が不明のため削除できない：" & _sTableName)
            Return False
        End If
        If Not lf_Open(True) Then Return False
        Try
            ' One parameterised DELETE is run per value; an exception stops the loop, and on its
            ' own connection all deletes made so far are rolled back.
            For Each sValue As String In lstWhere
                oCmd = lf_Command("DELETE FROM " & _sTableName & " WHERE " & _lstKey(0) & "=?")
                lf_AddParameter(oCmd, _lstKey(0), sValue)
                lf_ExecuteNonQuery(oCmd, bLogOut)
            Next
        Catch ex As Exception
            clsLog.Err(ex.ToString())
            bRet = False
        End Try
        lf_Close(bRet)

        Return bRet
    End Function

#Region "内部処理"

    ''' <summary> 接続を開く（自前の接続で bTransaction のときはトランザクションも開始する） </summary>
    Private Function lf_Open(Optional bTransaction As Boolean = False) As Boolean
        If Not _cConnection.DBConnect() Then Return False
        ' A shared connection never starts its own transaction here; its statements join the
        ' caller's transaction through lf_Command.
        If bTransaction And Not _bSharedConnection Then Return _cConnection.DBBeginTransaction()
        Return True
    End Function

    ''' <summary> 列名の綴り（小文字→書いたままの綴り）。表が無い（SQL Server）ときは空 </summary>
    Private Function lf_ColumnNames() As Dictionary(Of String, String)
        ' The result is cached in a Shared field, so the query runs once for all instances; if it
        ' fails, an empty dictionary is cached, so no names are renamed and the query is not tried
        ' again.
        If _dicColumnNames IsNot Nothing Then Return _dicColumnNames
        Dim dicNames As New Dictionary(Of String, String)
        Try
            Using reader As Odbc.OdbcDataReader = lf_Command("SELECT sname FROM sys_column_names").ExecuteReader()
                Do While reader.Read()
                    dicNames(CStr(reader(0)).ToLower) = CStr(reader(0))
                Loop
            End Using
        Catch ex As Exception
        End Try
        _dicColumnNames = dicNames
        Return _dicColumnNames
    End Function

    ''' <summary> 自前の接続を閉じる（トランザクション中なら確定か巻き戻し）。共有の接続はそのまま </summary>
    Private Sub lf_Close(Optional bCommit As Boolean = True)
        ' A shared connection is left open and uncommitted for the caller.
        If _bSharedConnection Then Exit Sub
        ' Commit or rollback happens only when a transaction is open; a plain read just closes.
        If _cConnection.isTransact Then
            If bCommit Then _cConnection.DBCommit() Else _cConnection.DBRollBack()
        End If
        _cConnection.DBClose()
    End Sub

    ''' <summary> 読込み </summary>
    Private Function lf_Select(sSQL As String, lstColumns As List(Of String), bLogOut As Boolean) As DataTable
        Dim arView As List(Of String) = lstColumns

        ' Rows are cleared before connecting, so a failed connection returns an empty table, not
        ' stale rows.
        _dtTable.Rows.Clear()
        If lf_Open() Then
            _cConnection.QueryExecuteReader(sSQL, _dtTable, arView, bLogOut)
            lf_Close()
        End If
        ' 読み込んだ行は未変更とし、以後の変更だけを DBUpdate の対象にする
        _dtTable.AcceptChanges()

        Return _dtTable
    End Function

    ''' <summary> SQL実行 </summary>
    Private Function lf_Execute(sSQL As String, bLogOut As Boolean) As Boolean
        Dim bRet As Boolean = False

        ' lf_Open is called without a transaction, so on its own connection the statement runs on
        ' its own; errors are logged and give False.
        If lf_Open() Then
            Try
                lf_ExecuteNonQuery(lf_Command(sSQL), bLogOut)
                bRet = True
            Catch ex As Exception
                clsLog.Err(ex.ToString())
            End Try
            lf_Close()
        End If

        Return bRet
    End Function

    ''' <summary> 値を1つ返すSQLの実行（失敗・NULLのときは oDefault） </summary>
    Private Function lf_Scalar(sSQL As String, oDefault As Object) As Object
        Dim oRet As Object = oDefault

        If lf_Open() Then
            Try
                clsLog.Debug(sSQL)
                oRet = lf_Command(sSQL).ExecuteScalar()
                ' Both NULL and no result give oDefault, as does any exception.
                If oRet Is Nothing OrElse IsDBNull(oRet) Then oRet = oDefault
            Catch ex As Exception
                clsLog.Err("実行エラーのSQL：" & sSQL)
                clsLog.Err(ex.ToString())
            End Try
            lf_Close()
        End If

        Return oRet
    End Function

    ''' <summary> コマンド作成（接続のトランザクション中はそのトランザクションで実行する） </summary>
    Private Function lf_Command(sSQL As String) As Odbc.OdbcCommand
        Dim oCmd As Odbc.OdbcCommand = _cConnection.oConn.CreateCommand()
        oCmd.CommandText = sSQL
        ' The connection's transaction is attached only while it is active and still tied to a
        ' connection.
        If _cConnection.isTransact AndAlso _cConnection.oTran IsNot Nothing AndAlso _cConnection.oTran.Connection IsNot Nothing Then
            oCmd.Transaction = _cConnection.oTran
        End If
        Return oCmd
    End Function

    ''' <summary> パラメータ（?）の追加。型は列の型に合わせる </summary>
    Private Sub lf_AddParameter(oCmd As Odbc.OdbcCommand, sColumn As String, oValue As Object)
        Dim col As DataColumn = _dtTable.Columns(sColumn)
        Dim oType As Odbc.OdbcType

        ' Each .NET column type maps to an ODBC type, and anything not listed, strings included,
        ' is sent as NVarChar.
        Select Case col.DataType.ToString
            Case "System.Int16" : oType = Odbc.OdbcType.SmallInt
            Case "System.Int32" : oType = Odbc.OdbcType.Int
            Case "System.Int64" : oType = Odbc.OdbcType.BigInt
            Case "System.Decimal" : oType = Odbc.OdbcType.Numeric
            Case "System.Double" : oType = Odbc.OdbcType.Double
            Case "System.Single" : oType = Odbc.OdbcType.Real
            Case "System.Boolean" : oType = Odbc.OdbcType.Bit
            Case C_DATATYPE_DATETIME : oType = Odbc.OdbcType.DateTime
            Case "System.Byte[]" : oType = Odbc.OdbcType.VarBinary
            Case Else : oType = Odbc.OdbcType.NVarChar
        End Select
        ' A value whose type differs from the column's is converted first; for example "12" for an
        ' Int32 column is sent as 12. DBNull is passed unchanged.
        If Not IsDBNull(oValue) AndAlso oValue.GetType IsNot col.DataType Then oValue = Convert.ChangeType(oValue, col.DataType)
        ' ODBC binds ? parameters by position, so the order in which parameters are added must
        ' match the order of the ? marks in the SQL text.
        oCmd.Parameters.Add(sColumn, oType).Value = oValue
    End Sub

    ''' <summary> 更新系SQLの実行（失敗は例外） </summary>
    Private Sub lf_ExecuteNonQuery(oCmd As Odbc.OdbcCommand, bLogOut As Boolean)
        Dim lstValue As New List(Of String)

        If bLogOut Then
            For Each oParam As Odbc.OdbcParameter In oCmd.Parameters
                lstValue.Add(Convert.ToString(oParam.Value))
            Next
            ' Parameter values are appended in brackets so the logged SQL shows what was bound to
            ' each ?.
            clsLog.Debug(oCmd.CommandText & IIf(lstValue.Count > 0, " [" & String.Join(",", lstValue) & "]", ""))
        End If
        Try
            oCmd.ExecuteNonQuery()
        Catch ex As Exception
            clsLog.Err("実行エラーのSQL：" & oCmd.CommandText)
            ' The exception is rethrown after logging, so the caller's Try decides between
            ' rollback and continuing.
            Throw
        End Try
    End Sub

    ''' <summary> 行のキー条件（WHERE句）とパラメータ </summary>
    Private Function lf_KeyWhere(oCmd As Odbc.OdbcCommand, row As DataRow) As String
        Dim lstWhere As New List(Of String)
        ' 変更行はキーが書き換えられていても元のキーで探す
        Dim eVersion As DataRowVersion = If(row.RowState = DataRowState.Modified, DataRowVersion.Original, DataRowVersion.Current)

        For Each sKey As String In _lstKey
            ' With keys lID and lSubNo this gives " WHERE lID=? AND lSubNo=?", and the two
            ' parameters are added after any already on the command.
            lstWhere.Add(sKey & "=?")
            lf_AddParameter(oCmd, sKey, row.Item(sKey, eVersion))
        Next
        Return " WHERE " & String.Join(" AND ", lstWhere)
    End Function

    ''' <summary> 行のキーの行がDBにあるか </summary>
    Private Function lf_KeyExists(row As DataRow, bLogOut As Boolean) As Boolean
        ' With no known key, or with any key value NULL, the row counts as new, so DBInsert
        ' inserts it.
        If _lstKey.Count = 0 Then Return False
        For Each sKey As String In _lstKey
            If IsDBNull(row.Item(sKey)) Then Return False
        Next

        ' The command starts without text because lf_KeyWhere has to add its parameters before the
        ' SELECT text can be set.
        Dim oCmd As Odbc.OdbcCommand = lf_Command("")
        oCmd.CommandText = "SELECT COUNT(*) FROM " & _sTableName & lf_KeyWhere(oCmd, row)
        If bLogOut Then clsLog.Debug(oCmd.CommandText)
        Return CLng(oCmd.ExecuteScalar()) > 0
    End Function

    ''' <summary> 1行追加（NULLの列は書かず、DBの既定値に任せる） </summary>
    Private Function lf_InsertRow(row As DataRow, bLogOut As Boolean) As Boolean
        Dim oCmd As Odbc.OdbcCommand = lf_Command("")
        Dim lstCol As New List(Of String)
        Dim lstParam As New List(Of String)

        For Each col As DataColumn In _dtTable.Columns
            ' NULL columns are left out, so the database supplies their defaults; for example a
            ' row with only lID and sName gives "INSERT INTO t (lID,sName) VALUES (?,?)".
            If IsDBNull(row.Item(col)) Then Continue For
            lstCol.Add(col.ColumnName)
            lstParam.Add("?")
            lf_AddParameter(oCmd, col.ColumnName, row.Item(col))
        Next
        oCmd.CommandText = "INSERT INTO " & _sTableName & " (" & String.Join(",", lstCol) & ") VALUES (" & String.Join(",", lstParam) & ")"
        ' Failures surface as exceptions from lf_ExecuteNonQuery, so reaching the return means the
        ' insert ran.
        lf_ExecuteNonQuery(oCmd, bLogOut)

        Return True
    End Function

    ''' <summary> 1行をキーで更新（変更行は変わった列、追加行はNULLでない列を書く） </summary>
    Private Function lf_UpdateRow(row As DataRow, bLogOut As Boolean) As Boolean
        Dim oCmd As Odbc.OdbcCommand = lf_Command("")
        Dim lstSet As New List(Of String)
        Dim sWhere As String

        If _lstKey.Count = 0 Then
            clsLog.Err("キー列が不明のため更新できない：" & _sTableName)
            Return False
        End If
        For Each col As DataColumn In _dtTable.Columns
            If row.RowState = DataRowState.Modified Then
                ' For Modified rows only columns whose original and current values differ are
                ' written, which can include a changed key column; the WHERE still uses the
                ' original key.
                If row.Item(col, DataRowVersion.Original).Equals(row.Item(col, DataRowVersion.Current)) Then Continue For
            ElseIf IsDBNull(row.Item(col)) OrElse _lstKey.Exists(Function(sKey) String.Equals(sKey, col.ColumnName, StringComparison.OrdinalIgnoreCase)) Then
                Continue For
            End If
            lstSet.Add(col.ColumnName & "=?")
            lf_AddParameter(oCmd, col.ColumnName, row.Item(col))
        Next
        ' When nothing differs, no SQL is run and the row counts as written.
        If lstSet.Count = 0 Then Return True

        ' パラメータはSET句の後にキーの分を足す
        sWhere = lf_KeyWhere(oCmd, row)
        oCmd.CommandText = "UPDATE " & _sTableName & " SET " & String.Join(",", lstSet) & sWhere
        lf_ExecuteNonQuery(oCmd, bLogOut)

        Return True
    End Function

#End Region

End Class
