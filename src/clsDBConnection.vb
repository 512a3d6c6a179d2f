''' <summary>
''' Wraps a single ODBC connection, its shared command object and an optional transaction. The
''' constructor only stores the DSN read from configuration, and DBConnect later uses it as the
''' connection string to open the connection and create a command bound to it. DBBeginTransaction
''' connects if needed and attaches the transaction to that shared command, so later QueryExecute
''' calls run inside it until DBCommit or DBRollBack clears isTransact. QueryExecuteReader swaps in
''' a fresh command and re-attaches the open transaction before it fills a caller's DataTable.
''' getSchema can build such a table's columns.
''' </summary>
Public Class clsDBConnection
    ' 接続状況
    Private ReadOnly Property isConnect As Boolean
        Get
            ' Only the Open state counts as connected, so a Closed or Broken connection makes
            ' DBConnect build a new one.
            Return oConn.State.Equals(ConnectionState.Open)
        End Get
    End Property

    Private _isTransact As Boolean

    ''' <summary> トランザクションの状態 </summary>
    ''' <remarks></remarks>
    Public Property isTransact As Boolean
        Get
            Return _isTransact
        End Get
        Private Set(value As Boolean)
            _isTransact = value
        End Set
    End Property

    ''' <summary> コネクションオブジェクト </summary>
    ''' <remarks></remarks>
    Friend oConn As Odbc.OdbcConnection

    ''' <summary> SQL実行オブジェクト </summary>
    ''' <remarks></remarks>
    Friend oCmd As Odbc.OdbcCommand

    ''' <summary> データーベーストランザクション </summary>
    Friend oTran As Odbc.OdbcTransaction

    ''' <summary> 接続先sDSN </summary>
    ''' <remarks></remarks>
    Friend sDSN As String

    ''' <summary> コンストラクタ </summary>
    ''' <remarks></remarks>
    Sub New()
        ' 初期化
        oConn = New Odbc.OdbcConnection()
        oCmd = New Odbc.OdbcCommand()
        isTransact = False

        ' Only the DSN is stored here, and no connection is opened until DBConnect is called.
        DB_Init(mdCommon.gf_Config_Get(ConfigKeys.DSN))
    End Sub

    ''' <summary> sDSNのセット </summary>
    ''' <param name="sDSN_string"></param>
    ''' <remarks></remarks>
    Public Sub DB_Init(sDSN_string As String)
        sDSN = sDSN_string
    End Sub

    ''' <summary> データベースへの接続 </summary>
    ''' <returns>成否</returns>
    ''' <remarks></remarks>
    Public Function DBConnect() As Boolean
        ' An already open connection is kept as is, so oConn and oCmd are not replaced and a
        ' command already bound to the transaction stays bound.
        If Not isConnect Then
            Try
                ' オープン
                oConn = New Odbc.OdbcConnection(sDSN)
                oConn.Open()

                ' The command is recreated for the new connection, so it carries no transaction
                ' until DBBeginTransaction sets one.
                oCmd = New Odbc.OdbcCommand()
                oCmd.Connection = oConn
            Catch ex As Exception
                clsLog.Err("接続失敗 sDSN = " & sDSN)
                clsLog.Err(ex.ToString())
                clsLog.Err("Err.Number" & Err.Number)
            End Try
        End If

        Return isConnect
    End Function

    ''' <summary> DBのクローズ </summary>
    ''' <returns>成否</returns>
    ''' <remarks></remarks>
    Public Function DBClose() As Boolean
        Dim bRet As Boolean = False

        ' Closing when not open reports False, so a second DBClose after a successful one returns
        ' False.
        If Not isConnect Then Return bRet

        Try
            oCmd.Dispose()
            oConn.Close()
            oConn.Dispose()

            bRet = True
            ' A closed connection cannot hold a transaction, so the flag is cleared with it.
            isTransact = False
        Catch ex As Exception
            clsLog.Err(ex.ToString())
            clsLog.Err("Err.Number" & Err.Number)
            bRet = False
        End Try

        Return bRet
    End Function

    ''' <summary> トランザクションの初期化 </summary>
    ''' <remarks></remarks>
    Public Function DBBeginTransaction() As Boolean
        ' If the connection cannot be opened, isTransact keeps its previous value and that value
        ' is returned.
        If DBConnect() Then
            Try
                oTran = oConn.BeginTransaction()
                ' Binding the transaction to the shared command lets QueryExecute run inside it
                ' without further setup.
                oCmd.Transaction = oTran
                isTransact = True
            Catch ex As Exception
                clsLog.Err(ex.ToString())
                clsLog.Err("Err.Number" & Err.Number)
                isTransact = False
            End Try
        End If

        Return isTransact
    End Function

    ''' <summary> データベースへの書き込み </summary>
    ''' <remarks></remarks>
    Public Function DBCommit() As Boolean
        DBCommit = False

        ' Without an active transaction, oTran is not touched and False is returned.
        If Not isTransact Then Return False

        Try
            oTran.Commit()
            oTran.Dispose()
            isTransact = False

            Return True
        Catch ex As Exception
            clsLog.Err(ex.ToString())
            clsLog.Err("Err.Number" & Err.Number)
            Return False
        End Try

    End Function

    ''' <summary> 処理の巻き戻し </summary>
    ''' <returns>成否</returns>
    ''' <remarks></remarks>
    Public Function DBRollBack() As Boolean
        clsLog.info("処理の巻き戻しを行う")

        DBRollBack = False

        ' As with DBCommit, nothing is rolled back unless isTransact is set.
        If Not isTransact Then Return False

        Try
            oTran.Rollback()
            oTran.Dispose()
            isTransact = False

            clsLog.info("ロールバック完了")
            Return True
        Catch ex As Exception
            clsLog.Err(ex.ToString())
            clsLog.Err("Err.Number" & Err.Number)
            Return False
        End Try
    End Function

    ''' <summary> SQL実行 </summary>
    ''' <param name="sSQL"></param>
    ''' <param name="bdebugOut"></param>
    ''' <returns></returns>
    Public Function QueryExecute(sSQL As String, Optional ByVal bdebugOut As Boolean = True) As Boolean
        QueryExecute = False
        If bdebugOut Then clsLog.Debug(sSQL)
        ' The shared command is reused, so DBConnect must have run first to give it an open
        ' connection.
        oCmd.CommandText = sSQL

        Try
            oCmd.ExecuteNonQuery()

            Return True

        Catch ex As Exception
            clsLog.Err("実行エラーのSQL：" & sSQL)
            clsLog.Err(ex.ToString())
            clsLog.Err("Err.Number" & Err.Number)
            Return False
        Finally
        End Try

    End Function

    ''' <summary> SQL実行 </summary>
    ''' <param name="sSQL"></param>
    ''' <param name="dt"></param>
    ''' <param name="arView"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function QueryExecuteReader(sSQL As String, ByRef dt As DataTable, Optional ByRef arView As List(Of String) = Nothing, Optional bDebugOut As Boolean = True) As Boolean
        Dim bRet As Boolean = False

        ' Because arView is ByRef, a caller passing Nothing gets back the list of dt's column
        ' names, e.g. {"ID","NAME"}, which are then read from the reader by name.
        If arView Is Nothing Then
            arView = New List(Of String)
            For Each sColm As DataColumn In dt.Columns
                arView.Add(sColm.ToString)
            Next
        End If
        If bDebugOut Then clsLog.Debug(sSQL)
        ' A new command replaces the shared one, so the transaction is reattached on the next line
        ' when one is active.
        oCmd = oConn.CreateCommand
        oCmd.CommandText = sSQL
        If isTransact Then oCmd.Transaction = oTran

        Dim myDataReader As Odbc.OdbcDataReader = Nothing
        Try
            myDataReader = oCmd.ExecuteReader
            Dim row As DataRow
            If myDataReader.HasRows Then
                ' データ取得ループ
                Do While myDataReader.Read
                    row = dt.NewRow
                    For i As Integer = 0 To arView.Count - 1
                        ' Null values are skipped, so that column keeps the DataTable's default; a
                        ' row with ID=1 and NAME null adds a row with only ID set.
                        If IsDBNull(myDataReader(arView(i))) Then Continue For
                        row.Item(arView(i)) = myDataReader(arView(i))
                    Next
                    dt.Rows.Add(row) ' データテーブルへ追加
                Loop
            End If
            myDataReader.Close()

            bRet = True
        Catch ex As Exception
            clsLog.Err(ex.ToString())
            clsLog.Err("Err.Number：" & Err.Number)
            ' Unlike the other methods, a failure here also shows a message to the user.
            ShowMessage("E", My.Resources.Msg_E_Message, ex.ToString())
        Finally
            If myDataReader IsNot Nothing AndAlso Not myDataReader.IsClosed Then myDataReader.Close()
        End Try

        Return bRet
    End Function

    ''' <summary>
    ''' テーブルスキーマの取得
    ''' </summary>
    ''' <returns>成否</returns>
    Friend Function getSchema(ByVal tablename As String) As DataTable

        Dim dt As New DataTable()
        Try
            ' This overwrites the shared command's text, so a later QueryExecute must set its own
            ' SQL.
            oCmd.CommandText = "SELECT * FROM " & tablename
            Dim da As New Odbc.OdbcDataAdapter(oCmd)
            ' FillSchema adds only the columns and keys, with no rows, and on failure the empty
            ' table is returned.
            da.FillSchema(dt, SchemaType.Mapped)
            da.Dispose()
        Catch ex As Exception
            clsLog.Err(ex.ToString())
            clsLog.Err("Err.Number：" & Err.Number)
        End Try

        Return dt
    End Function

End Class
