' Stands in for SQL Server's network endpoint (TDS on 127.0.0.1:1433) for the SqlClient calls of
' mdBackupRestore: BACKUP DATABASE, RESTORE DATABASE, the sysprocesses query and KILL. Their work is
' done on the PostgreSQL stand-in (PGHOST/PGPORT, as start.sh sets them) with pg_dump and psql, signed
' in as the login's user. Anything else gets a SQL Server-style error back. No encryption.
Module SqlServerEndpoint

    Sub Main()
        Dim lsn As New TcpListener(IPAddress.Loopback, 1433)
        lsn.Start()
        Console.WriteLine("SQL Server endpoint on 127.0.0.1:1433")
        Do
            Dim cli As TcpClient = lsn.AcceptTcpClient()
            Dim th As New Thread(Sub() ls_Session(cli)) With {.IsBackground = True}
            th.Start()
        Loop
    End Sub

    ''' <summary>One client connection: PRELOGIN, LOGIN7, then SQL batches and RPCs until it closes.</summary>
    Private Sub ls_Session(cli As TcpClient)
        Dim sUser As String = "", sPassword As String = ""
        Dim iPort As Integer = CType(cli.Client.RemoteEndPoint, IPEndPoint).Port
        Try
            Using cli
                Dim st As NetworkStream = cli.GetStream()
                Do
                    Dim iType As Integer
                    Dim b As Byte() = lf_ReadMessage(st, iType)
                    If b Is Nothing Then Exit Do
                    Dim w As New BinaryWriter(New MemoryStream)
                    Select Case iType
                        Case &H12 'PRELOGIN: version 15.0, encryption not supported, instance OK, no MARS
                            w.Write(New Byte() {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF,
                                                15, 0, 0, 0, 0, 0, 2, 0, 0})
                        Case &H10 'LOGIN7
                            sUser = Encoding.Unicode.GetString(lf_LoginBytes(b, 40))
                            Dim bPwd As Byte() = lf_LoginBytes(b, 44)
                            For i As Integer = 0 To bPwd.Length - 1
                                Dim x As Integer = bPwd(i) Xor &HA5
                                bPwd(i) = CByte(((x << 4) Or (x >> 4)) And &HFF)
                            Next
                            sPassword = Encoding.Unicode.GetString(bPwd)
                            ' SQL collation Latin1_General_CI_AS (the client writes it into its parameters)
                            w.Write(New Byte() {&HE3, 8, 0, 7, 5, 9, 4, &HD0, 0, 0, 0})
                            Dim bName As Byte() = Encoding.Unicode.GetBytes("Microsoft SQL Server")
                            w.Write(CByte(&HAD))
                            w.Write(CShort(10 + bName.Length))
                            w.Write(New Byte() {1, &H74, 0, 0, 4, CByte(bName.Length \ 2)})
                            w.Write(bName)
                            w.Write(New Byte() {15, 0, 0, 0})
                            ls_Done(w, 0, 0)
                        Case 1 'SQL batch: ALL_HEADERS, then the text
                            Dim iHead As Integer = BitConverter.ToInt32(b, 0)
                            ls_Execute(w, Encoding.Unicode.GetString(b, iHead, b.Length - iHead), New Dictionary(Of String, String), sUser, sPassword, iPort)
                        Case 3 'RPC: sp_executesql with its statement, parameter list and parameters
                            Dim r As New BinaryReader(New MemoryStream(b))
                            r.ReadBytes(r.ReadInt32() - 4)
                            Dim dicParam As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                            Dim lstValue As New List(Of String)
                            Dim bSpExecuteSql As Boolean = r.ReadUInt16() = &HFFFF AndAlso r.ReadUInt16() = 10
                            r.ReadUInt16()
                            Do While bSpExecuteSql AndAlso r.BaseStream.Position < b.Length
                                Dim sName As String = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2))
                                r.ReadByte()
                                If r.ReadByte() <> &HE7 OrElse r.ReadUInt16() = &HFFFF Then bSpExecuteSql = False : Exit Do
                                r.ReadBytes(5)
                                Dim iLen As Integer = r.ReadUInt16()
                                Dim sValue As String = If(iLen = &HFFFF, Nothing, Encoding.Unicode.GetString(r.ReadBytes(iLen)))
                                lstValue.Add(sValue)
                                If sName <> "" Then dicParam(sName) = sValue
                            Loop
                            If bSpExecuteSql AndAlso lstValue.Count > 0 Then
                                ls_Execute(w, lstValue(0), dicParam, sUser, sPassword, iPort)
                            Else
                                ls_Error(w, 2812, "Only sp_executesql with nvarchar parameters is supported here.")
                            End If
                        Case Else
                            ls_Error(w, 40000, "TDS message type " & iType & " is not supported here.")
                    End Select
                    ls_WriteMessage(st, CType(w.BaseStream, MemoryStream).ToArray())
                Loop
            End Using
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>Runs one statement of those mdBackupRestore sends, on PostgreSQL.</summary>
    Private Sub ls_Execute(w As BinaryWriter, sSql As String, dicParam As Dictionary(Of String, String), sUser As String, sPassword As String, iPort As Integer)
        Dim sOut As String = ""
        Dim m As Match = Regex.Match(sSql, "^BACKUP DATABASE (@\w+) TO DISK = (@\w+) WITH FORMAT,NAME = @\w+;$")
        If m.Success Then
            If lf_Run("pg_dump", {"--clean", "--if-exists", "-f", lf_Disk(dicParam(m.Groups(2).Value), iPort), "-d", dicParam(m.Groups(1).Value)}, sUser, sPassword, sOut) Then
                ls_Done(w, 0, 0)
            Else
                ls_Error(w, 3013, "BACKUP DATABASE is terminating abnormally. " & sOut)
            End If
            Return
        End If
        m = Regex.Match(sSql, "^RESTORE DATABASE (@\w+) FROM DISK = (@\w+);$")
        If m.Success Then
            If lf_Run("psql", {"-X", "-q", "-v", "ON_ERROR_STOP=1", "--single-transaction", "-f", lf_Disk(dicParam(m.Groups(2).Value), iPort), "-d", dicParam(m.Groups(1).Value)}, sUser, sPassword, sOut) Then
                ls_Done(w, 0, 0)
            Else
                ls_Error(w, 3013, "RESTORE DATABASE is terminating abnormally. " & sOut)
            End If
            Return
        End If
        m = Regex.Match(sSql, "^SELECT spid FROM master\.\.sysprocesses,master\.\.sysdatabases WHERE master\.\.sysprocesses\.dbid = master\.\.sysdatabases\.dbid AND name = (@\w+);$")
        If m.Success Then
            If Not lf_Run("psql", {"-X", "-tA", "-c", "SELECT pid FROM pg_stat_activity WHERE datname = current_database() AND pid <> pg_backend_pid()", "-d", dicParam(m.Groups(1).Value)}, sUser, sPassword, sOut) Then
                ls_Error(w, 911, "Database does not exist. " & sOut)
                Return
            End If
            ' COLMETADATA: one int column "spid", then a ROW per process
            w.Write(New Byte() {&H81, 1, 0, 0, 0, 0, 0, 0, 0, &H38, 4})
            w.Write(Encoding.Unicode.GetBytes("spid"))
            Dim lstPid As String() = sOut.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
            For Each sPid As String In lstPid
                w.Write(CByte(&HD1))
                w.Write(CInt(sPid))
            Next
            ls_Done(w, &H10, lstPid.Length)
            Return
        End If
        m = Regex.Match(sSql, "^KILL (\d+)$")
        If m.Success Then
            If lf_Run("psql", {"-X", "-tA", "-c", "SELECT pg_terminate_backend(" & m.Groups(1).Value & ")", "-d", "postgres"}, sUser, sPassword, sOut) AndAlso sOut.Trim() = "t" Then
                ls_Done(w, 0, 0)
            Else
                ls_Error(w, 6106, "Process ID " & m.Groups(1).Value & " is not an active process ID.")
            End If
            Return
        End If
        ls_Error(w, 40000, "This statement is not supported here: " & sSql)
    End Sub

    ''' <summary>
    ''' A backup file path as SQL Server on this machine takes it: "\" separates, and a relative path is taken from the
    ''' working folder of the client program (the process at the other end of the connection, found with ss).
    ''' </summary>
    Private Function lf_Disk(sDisk As String, iPort As Integer) As String
        sDisk = sDisk.Replace("\"c, "/"c)
        If Path.IsPathRooted(sDisk) Then Return sDisk
        Dim sOut As String = ""
        lf_Run("ss", {"-Htnp", "sport", "=", ":" & iPort, "dport", "=", ":1433"}, "", "", sOut)
        Return Path.Combine("/proc/" & Regex.Match(sOut, "pid=(\d+)").Groups(1).Value & "/cwd", sDisk)
    End Function

    ''' <summary>Runs a program (PostgreSQL's clients as the login's user); sOut gets its output, or its errors when it fails.</summary>
    Private Function lf_Run(sExe As String, lstArg As String(), sUser As String, sPassword As String, ByRef sOut As String) As Boolean
        Dim psi As New ProcessStartInfo(sExe, String.Join(" ", lstArg.Select(Function(s) """" & s.Replace("""", "\""") & """"))) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        psi.EnvironmentVariables("PGUSER") = sUser
        psi.EnvironmentVariables("PGPASSWORD") = sPassword
        psi.EnvironmentVariables("PGOPTIONS") = "-c client_min_messages=warning"
        Using p As Process = Process.Start(psi)
            Dim tErr As Task(Of String) = p.StandardError.ReadToEndAsync()
            sOut = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode <> 0 Then sOut = tErr.Result
            Return p.ExitCode = 0
        End Using
    End Function

    ''' <summary>A LOGIN7 text field (UTF-16) from its offset/length pair at iAt.</summary>
    Private Function lf_LoginBytes(b As Byte(), iAt As Integer) As Byte()
        Return b.Skip(BitConverter.ToUInt16(b, iAt)).Take(BitConverter.ToUInt16(b, iAt + 2) * 2).ToArray()
    End Function

    Private Sub ls_Done(w As BinaryWriter, iStatus As Integer, lCount As Long)
        w.Write(CByte(&HFD))
        w.Write(CShort(iStatus))
        w.Write(CShort(0))
        w.Write(lCount)
    End Sub

    ''' <summary>An ERROR token (severity 16) and the DONE that ends the failed statement.</summary>
    Private Sub ls_Error(w As BinaryWriter, iNumber As Integer, sMessage As String)
        Console.Error.WriteLine("Msg " & iNumber & ": " & sMessage)
        Dim bMsg As Byte() = Encoding.Unicode.GetBytes(sMessage.Trim())
        w.Write(CByte(&HAA))
        w.Write(CShort(4 + 1 + 1 + 2 + bMsg.Length + 1 + 1 + 4))
        w.Write(iNumber)
        w.Write(New Byte() {1, 16})
        w.Write(CShort(bMsg.Length \ 2))
        w.Write(bMsg)
        w.Write(New Byte() {0, 0, 1, 0, 0, 0})
        ls_Done(w, 2, 0)
    End Sub

    ''' <summary>Reads one TDS message (its packets up to end-of-message); Nothing when the client has gone.</summary>
    Private Function lf_ReadMessage(st As Stream, ByRef iType As Integer) As Byte()
        Dim ms As New MemoryStream
        Dim bHead(7) As Byte
        Do
            If Not lf_ReadFull(st, bHead) Then Return Nothing
            iType = bHead(0)
            Dim bData(CInt(bHead(2)) * 256 + bHead(3) - 9) As Byte
            If Not lf_ReadFull(st, bData) Then Return Nothing
            ms.Write(bData, 0, bData.Length)
        Loop Until (bHead(1) And 1) = 1
        Return ms.ToArray()
    End Function

    Private Function lf_ReadFull(st As Stream, b As Byte()) As Boolean
        Dim iAt As Integer = 0
        Do While iAt < b.Length
            Dim n As Integer = st.Read(b, iAt, b.Length - iAt)
            If n = 0 Then Return False
            iAt += n
        Loop
        Return True
    End Function

    ''' <summary>Writes a reply (tabular result) in packets of at most 4096 bytes.</summary>
    Private Sub ls_WriteMessage(st As Stream, b As Byte())
        Dim iAt As Integer = 0, iPacket As Integer = 1
        Do
            Dim n As Integer = Math.Min(4088, b.Length - iAt)
            Dim bLast As Boolean = iAt + n = b.Length
            st.Write(New Byte() {4, If(bLast, 1, 0), CByte((n + 8) >> 8), CByte((n + 8) And &HFF), 0, 0, CByte(iPacket And &HFF), 0}, 0, 8)
            st.Write(b, iAt, n)
            iAt += n
            iPacket += 1
            If bLast Then Exit Do
        Loop
    End Sub

End Module
