' Backs up or restores a SQL Server database, and optionally an install folder, to or from a
' chosen location. BackUpRestore is the entry point. It reads server, database, user and password
' from the configured DSN string, then calls gf_Database_BackUpOrRestore. On success it may also
' copy a fixed subfolder through FolderBackUpOrRestore. gf_Database_BackUpOrRestore calls
' Kill_User on the open master connection before a restore runs. gs_BackgroundBackup runs the same
' backup without the wait cursor or success message, and writes into an optional dated subfolder.
Option Explicit On
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO

Module mdBackupRestore

    ''' <summary>
    ''' フォルダのバックアップ・リストア処理
    ''' </summary>
    ''' <param name="sBCPInstallPath">BCPインストールパス</param>
    ''' <param name="sSetPath">バックアップ・リストア先パス</param>
    ''' <param name="bBackUp">True：バックアップ　False：リストア</param>
    Public Sub FolderBackUpOrRestore(sBCPInstallPath As String, sSetPath As String, bBackUp As Boolean)

        ' The direction only swaps source and target of the same gf_Folder_Copy call; if the
        ' source folder is missing, nothing is copied and nothing is logged.
        If bBackUp Then
            'フォルダバックアップ

            If Directory.Exists(sBCPInstallPath) Then
                clsLog.info("バックアップ対象フォルダ：" & sBCPInstallPath)
                clsLog.info("バックアップ保存先フォルダ：" & sSetPath)
                clsLog.info("バックアップ　フォルダコピー開始")
                gf_Folder_Copy(sBCPInstallPath, sSetPath, True)
                clsLog.info("バックアップ　フォルダコピー終了")
            End If

        Else
            'フォルダリストア

            If Directory.Exists(sSetPath) Then
                clsLog.info("リストア対象フォルダ：" & sSetPath)
                clsLog.info("リストア先フォルダ：" & sBCPInstallPath)
                clsLog.info("リストア　フォルダコピー開始")
                gf_Folder_Copy(sSetPath, sBCPInstallPath, True)
                clsLog.info("リストア　フォルダコピー終了")
            End If

        End If

    End Sub

    ''' <summary>
    ''' データベースのバックアップ・リストア処理
    ''' </summary>
    ''' <param name="sPath">バックアップ先パス</param>
    ''' <param name="sServer">サーバー名</param>
    ''' <param name="sID">ID</param>
    ''' <param name="sPassword">パスワード</param>
    ''' <param name="sDatabase">データベース名</param>
    ''' <param name="bBackUp">True：バックアップ　False：リストア</param>
    Public Function gf_Database_BackUpOrRestore(sPath As String, sServer As String, sID As String, sPassword As String, sDatabase As String, bBackUp As Boolean) As Boolean

        ' bRet stays False unless every step below completes; any exception leaves it False.
        Dim bRet As Boolean = False
        Dim conn As New SqlConnection
        Dim cmd As SqlCommand = Nothing
        Dim da As SqlDataAdapter = Nothing
        Try
            ''リストアの場合は「master」データベースに接続
            Dim sConnectionstring As String = "Server=" & sServer & ";Database=" & IIf(bBackUp, sDatabase, "master") & ";" _
                                               & "User ID=" & sID & ";" _
                                               & "Password=" & sPassword & ";"
            ' For a restore the connection targets master, because SQL Server cannot restore a
            ' database that the restoring session itself is using.
            conn.ConnectionString = sConnectionstring
            '接続
            conn.Open()

            ' The backup file is written first under the install path, as the server sees it, and
            ' only then copied to the user's folder after the connection is closed.
            Dim sInstallpath As String = gf_Config_Get(ConfigKeys.BizCardInstallPath)
            sInstallpath = gf_Path_EndsWith(sInstallpath, "\")
            Dim sSql As String
            ''バックアップ
            If bBackUp Then
                ' WITH FORMAT starts a new media set, so an earlier SQLServer.bak at the same path
                ' is overwritten rather than appended to.
                sSql = "BACKUP DATABASE @Database TO DISK = @Disk WITH FORMAT,NAME = @BackupName;"
            Else
                ''リストア
                sSql = "RESTORE DATABASE @Database FROM DISK = @Disk;"
            End If

            ''バックアップ、リストア実行
            cmd = New SqlCommand(sSql, conn)
            ' A timeout of zero lets long backups or restores run without a time limit.
            cmd.CommandTimeout = 0
            cmd.Parameters.AddWithValue("@Database", sDatabase)
            If bBackUp Then
                cmd.Parameters.AddWithValue("@Disk", sInstallpath & "SQLServer.bak")
                cmd.Parameters.AddWithValue("@BackupName", "Full Backup of " & sDatabase)
            Else
                ' For a restore, sPath is used as the full path of the backup file itself, not as
                ' a folder.
                cmd.Parameters.AddWithValue("@Disk", sPath)
            End If
            da = New SqlDataAdapter(cmd)

            ''リストアの場合のみ実行
            If Not bBackUp Then Kill_User(conn, sDatabase)

            Dim dt As New DataTable
            ' Fill is used only to execute the statement; the resulting table is never read.
            da.Fill(dt)

            'クローズ
            da.Dispose()
            cmd.Dispose()
            conn.Close()

            bRet = True

            If bBackUp Then
                ' When backing up, the result becomes the copy result. For example, an install
                ' path of "C:\App\" and sPath "D:\Bk\" copy "C:\App\SQLServer.bak" to
                ' "D:\Bk\SQLServer.bak".
                bRet = gf_File_Copy(sInstallpath & "SQLServer.bak", sPath & "SQLServer.bak", True)
            End If
        Catch ex As Exception
            ' Failures are only logged here; callers learn of them through the False return value.
            clsLog.Err(ex.Message, Nothing)
            clsLog.Err("Err.Number：" & Err.Number, Nothing)
        Finally
            If da IsNot Nothing Then da.Dispose()
            If cmd IsNot Nothing Then cmd.Dispose()
            conn.Dispose()
        End Try

        Return bRet

    End Function

    ''' <summary>
    ''' リストアを実施した際、DBが使用中で作成されないため、Kill_UserですべてのUserを切る。
    ''' </summary>
    Private Sub Kill_User(_con As SqlConnection, sDatabase As String)
        ' Lists the session ids of every process whose database name matches sDatabase; each is
        ' then ended so the restore can gain exclusive use of the database.
        Dim strSql As String = "SELECT spid FROM master..sysprocesses,master..sysdatabases WHERE master..sysprocesses.dbid = master..sysdatabases.dbid AND name = @Database;"

        Dim cmd As New SqlCommand(strSql, _con)
        cmd.Parameters.AddWithValue("@Database", sDatabase)
        Dim da As New SqlDataAdapter(cmd)

        Dim dt As New DataTable
        da.Fill(dt)

        da.Dispose()
        cmd.Dispose()

        ' One KILL statement is issued per session id on the caller's open connection; an empty
        ' result issues none.
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim sql As String = "KILL " & dt.Rows(i)(0)

            Dim cm As New SqlCommand(sql, _con)
            Dim da2 As New SqlDataAdapter(cm)
            Dim dt2 As New DataTable

            da2.Fill(dt2)

            da2.Dispose()
            cm.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' BackUpRestore処理
    ''' </summary>
    ''' <param name="bBackUp">True：バックアップ　False：リストア</param>
    ''' <param name="sSetPath">バックアップ・リストア先パス</param>
    ''' <param name="cCur">マウスカーソル</param>
    ''' <param name="bFolder">フォルダのバックアップ・リストアかどうか</param>
    Public Sub BackUpRestore(bBackUp As Boolean,
                             sSetPath As String,
                             ByRef cCur As Cursor,
                             Optional bFolder As Boolean = False,
                             Optional bBackgroundBackup As Boolean = False)

        Dim bRet As Boolean = False

        Dim sServer As String = ""
        Dim sID As String = ""
        Dim sPassword As String = ""
        Dim sDatabase As String = ""

        Dim sDSN1 As String = gf_Config_Get(ConfigKeys.DSN)

        'SETUP.INIにあるデータソースに接続されたサーバー名、ID、パスワード、データベース を取得する
        Dim sDSNs As String() = sDSN1.Split(";")
        ' Each ";"-separated segment is matched by a case-sensitive substring test. For
        ' "SERVER=srv;DATABASE=db;UID=u;PWD=p" this gives sServer "srv", sDatabase "db", sID "u"
        ' and sPassword "p". A later matching segment overwrites an earlier one.
        For Loopc As Integer = 0 To sDSNs.Count - 1
            If sDSNs(Loopc).IndexOf("SERVER") >= 0 Then
                sServer = sDSNs(Loopc).Split("=")(1)
            End If
            If sDSNs(Loopc).IndexOf("DATABASE") >= 0 Then
                sDatabase = sDSNs(Loopc).Split("=")(1)
            End If
            If sDSNs(Loopc).IndexOf("UID") >= 0 Then
                sID = sDSNs(Loopc).Split("=")(1)
            End If
            If sDSNs(Loopc).IndexOf("PWD") >= 0 Then
                sPassword = sDSNs(Loopc).Split("=")(1)
            End If
        Next

        ''バックアップフォルダの指定がない場合
        If sSetPath = "" Then
            ' An empty path stops the whole process before any database or folder work.
            mdMessage.ShowMessage("E", My.Resources.Msg_E_FolderSelect_Fail, "")
        Else
            ''バックアップの場合のみ
            If bBackUp Then
                ''バックアップフォルダの末尾が「\」でない場合、追加
                sSetPath = gf_Path_EndsWith(sSetPath, "\")

                ''対象フォルダが存在しない場合
                If Not Directory.Exists(sSetPath) Then
                    mdMessage.ShowMessage("E", My.Resources.Msg_E_FolderSelect_NonExist, "")
                    Exit Sub
                End If

            End If

            ' The cursor is changed only for interactive runs; a background run passes Nothing and
            ' leaves it untouched.
            If Not bBackgroundBackup Then cCur = Cursors.WaitCursor

            ''リストア
            If Not bBackUp Then

                ' sSetPath is passed unchanged here, because the trailing "\" handling and the
                ' folder existence check above apply only to backups.
                bRet = gf_Database_BackUpOrRestore(sSetPath, sServer, sID, sPassword, sDatabase, False)

                If Not bRet Then
                    clsLog.info("データベースのリストアに失敗")
                    mdMessage.ShowMessage("E", My.Resources.Msg_E_Restore_Fail, "")

                    If Not bBackgroundBackup Then cCur = Cursors.Default

                    Exit Sub
                End If
            Else
                ''バックアップの場合
                bRet = gf_Database_BackUpOrRestore(sSetPath, sServer, sID, sPassword, sDatabase, True)

                If Not bRet Then
                    clsLog.info("データベースのバックアップに失敗")
                    mdMessage.ShowMessage("E", My.Resources.Msg_E_Backup_Fail, "")

                    If Not bBackgroundBackup Then cCur = Cursors.Default

                    Exit Sub
                End If
            End If

            ' Folder contents are kept in a fixed subfolder under the chosen path. For example,
            ' "D:\Bk\" becomes "D:\Bk\BizCardV5\".
            sSetPath = sSetPath & "BizCardV5\"

            ' When backing up, an existing subfolder is cleared before copying, so files from an
            ' earlier backup do not mix with the new copy.
            If bFolder Then
                ''バックアップの場合ファイルが存在する場合、その中身フォルダ、ファイル削除
                If bBackUp AndAlso Directory.Exists(sSetPath) Then gf_Folder_AllFileDelete(sSetPath)

                ''フォルダのバックアップorリストア
                FolderBackUpOrRestore(gf_FileFolder_Get("BCPInstallPath", False), sSetPath, bBackUp)
            End If

            ' The success message is shown only for interactive runs, but the error messages above
            ' are shown in both modes.
            If Not bBackgroundBackup Then
                ''Cursorを通常状態に戻す
                cCur = Cursors.Default
                mdMessage.ShowMessage("I", My.Resources.Msg_I_Process_Success, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' チェックするバックアップ用CBのディレクトリが存在する場合、
    ''' 日付フォルダを作成し、バックグラウンドバックアップを行う
    ''' </summary>
    ''' <param name="sBackupPath">フォルダのルートのバックアップ先</param>
    ''' <param name="sDateFolder">日付フォルダ名</param>
    Public Sub gs_BackgroundBackup(sBackupPath As String, Optional sDateFolder As String = "")

        clsLog.info("バックグラウンドバックアップ開始")

        Dim sBCPInstallPath As String = gf_Config_Get(ConfigKeys.BizCardInstallPath)

        ' Folder copy is switched off below when the target path lies in the install folder, since
        ' copying the install folder into itself would recurse. The check is a folder prefix test.
        Dim bFolder As Boolean = True

        ' If the root backup folder does not exist, no backup runs, and only the start and end log
        ' lines are written.
        If Directory.Exists(sBackupPath) Then

            sBackupPath = gf_Path_EndsWith(sBackupPath, "\")

            ''日付フォルダを引数で指定されていれば
            If Not sDateFolder = "" Then
                'フォルダのバックアップ先パスに日付フォルダ名をつける
                sBackupPath = sBackupPath & sDateFolder
                ' A trailing "\" is needed so that the prefix check below and the later
                ' "BizCardV5\" append form valid paths. For example, "D:\Bk\" plus "d1" becomes
                ' "D:\Bk\d1\".
                sBackupPath = gf_Path_EndsWith(sBackupPath, "\")

                '日付フォルダを作成する
                gf_Folder_Create(sBackupPath)
            End If

            ' フォルダのバックアップ先にBCPインストールパスが含まれている場合
            If sBCPInstallPath <> "" AndAlso sBackupPath.StartsWith(sBCPInstallPath.TrimEnd("\"c) & "\", StringComparison.OrdinalIgnoreCase) Then
                ' フォルダバックアップはOFFにする
                bFolder = False
                ' The separator in the test keeps sibling names from matching. With an install
                ' path of "C:\App", "C:\App\Bk\" turns folder backup off, while
                ' "C:\Application\Bk\" leaves it on.
                clsLog.info("フォルダのバックアップ先にBCPインストールパスが含まれているため、フォルダバックアップはOFFにする")
            End If

            ' BizCardのバックアップを実行する
            clsLog.info("バックグラウンドバックアップ　バックアップ先：" & sBackupPath)

            ' Runs as a backup in background mode, so no cursor is used, and bFolder decides
            ' whether the folder copy follows the database backup.
            BackUpRestore(True, sBackupPath, Nothing, bFolder, True)

        End If

        clsLog.info("バックグラウンドバックアップ終了")

    End Sub

End Module
