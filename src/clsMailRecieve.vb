Imports System.Text
Imports System.IO
Imports TKMP
Imports TKMP.Net
Imports TKMP.Reader

Public Class clsMailRecieve
    ''' <summary>
    ''' Connection settings copied in by the constructor and read by every later step. iRMode picks
    ''' POP or IMAP, bAPOP applies only to POP and bCramMD5 only to IMAP, sAuthProtocol is used only
    ''' when bSSL is set, and sSubject is the text a mail's subject must contain before it is
    ''' processed.
    ''' </summary>
    Public Structure tCmd   '送受信コマンド
        Dim iRMode As Integer       'モード
        Dim sServer As String       'サーバ
        Dim sUser As String         'ユーザID
        Dim sPass As String         'パスワード
        Dim iPort As Integer        'コマンドポート
        Dim bSSL As Boolean         'SSLフラグ
        Dim bAPOP As Boolean        'APOPフラグ
        Dim bCramMD5 As Boolean     'Cram-MD5
        '== ADD START =============================================================================
        Dim sSubject As String      '件名
        '== ADD END ===============================================================================

        '== MOD START =============================================================================
        Dim sAuthProtocol As String    'TLS等
        '== MOD END =============================================================================
    End Structure


    Public ttCmd As tCmd    'コマンド構造体
    '== ADD START =============================================================================
    Private Const MAIL_RECV_POP As Integer = 0
    ''' <summary>
    ''' Values for tCmd.iRMode. A mode that is neither 0 nor 1 skips both client branches, so the
    ''' receive ends as "no new mail".
    ''' </summary>
    Private Const MAIL_RECV_IMAP As Integer = 1

    ''' <summary>
    ''' Result codes that BCP_MailReceive hands back through its ByRef argument. MailRecieve picks
    ''' its message and return value from them.
    ''' </summary>
    Private Const C_ERROR_MailConnect As Integer = 1
    Private Const C_ERROR_NotExistNewMessage As Integer = 2

    ''' <summary>
    ''' Maps each saved attachment's file name without extension to the UID of the mail it came
    ''' from. For example, "abc.bwd" from UID "77" gives key "abc" with value "77". It is rebuilt on
    ''' each MailRecieve call and passed to the import.
    ''' </summary>
    Private dicSaveFileAndMailID As Dictionary(Of String, String)
    '自動取り込みを使うか
    '== ADD START =============================================================================
    Private _bBackGroundEnable As Boolean
    ''' <summary>
    ''' Only stored here, set False in the constructor, and not read anywhere else in this class.
    ''' </summary>
    Public Property BackGroundEnable As Boolean
        Get
            Return _bBackGroundEnable
        End Get
        Set(value As Boolean)
            _bBackGroundEnable = value
        End Set
    End Property
    '== ADD END ===============================================================================

    '新着メールがあったかどうか
    '== ADD START =============================================================================
    Private _bNewMailExist As Boolean
    ''' <summary>
    ''' Becomes True only after a successful import in MailRecieve. It is reset to False at the
    ''' start of every call.
    ''' </summary>
    Public Property NewMailExist As Boolean
        Get
            Return _bNewMailExist
        End Get
        Set(value As Boolean)

        End Set
    End Property
    '== ADD END ===============================================================================

    'メール受信中かどうか
    '== ADD START =============================================================================
    Private _bNowMailRecieving As Boolean
    ''' <summary>
    ''' True from just before the server is contacted until MailRecieve finishes or leaves early
    ''' after a receive result.
    ''' </summary>
    Public Property NowMailRecieving As Boolean
        Get
            Return _bNowMailRecieving
        End Get
        Set(value As Boolean)

        End Set
    End Property
    ''' <summary>
    ''' Encoding name used both to decode the raw mail bytes and to write the .eml file.
    ''' </summary>
    Private _sCharCode As String

    '== ADD END ===============================================================================

    '== MOD START =============================================================================
    Public Sub New(ByVal iMailRecvType As Integer, ByVal sServer As String, ByVal sUser As String, ByVal sPass As String, _
                   ByVal iPort As Integer, ByVal bSSL As Boolean, ByVal bAPOP As Boolean, ByVal bCramMD5 As Boolean, ByVal sSubject As String, ByVal sAuthProtocol As String)
    '== MOD END =============================================================================
        With ttCmd
            ' Every constructor argument goes straight into ttCmd without checks. MailSettingCheck
            ' is the place that tests the required fields.
            .iRMode = iMailRecvType
            .sServer = sServer
            .sUser = sUser
            .sPass = sPass
            .iPort = iPort
            .bSSL = bSSL
            .bAPOP = bAPOP
            .bCramMD5 = bCramMD5
            '== ADD START =============================================================================
            .sSubject = sSubject
            '== ADD END ===============================================================================

            '== MOD START =============================================================================
            .sAuthProtocol = sAuthProtocol
            '== MOD END =============================================================================

        End With
        '== ADD START =============================================================================
        _sCharCode = "UTF-8"

        ' Automatic background receiving starts off. Callers must set BackGroundEnable to turn it
        ' on.
        _bBackGroundEnable = False
        '== ADD END ===============================================================================

    End Sub

    '== ADD START =============================================================================
    Public Function MailRecieve(ByVal bCheckAccountEnable As Boolean, ByVal bShowMessage As Boolean) As Boolean
        ' Returns False when a folder cannot be created or the server connection fails. Every
        ' other outcome returns True, including "no new mail" and a failed import.
        MailRecieve = False

        _bNewMailExist = False
        clsLog.info("BCPメール受信開始")

        'Mailフォルダチェック
        If gf_Folder_Create("BCPMail\Mail\") = False Then
            Return False
        End If

        'Attachフォルダチェック
        If gf_Folder_Create("BCPMail\Attach\") = False Then
            Return False
        End If

        ' A fresh map for each call, so an import only sees attachments saved during this run.
        dicSaveFileAndMailID = New Dictionary(Of String, String)

        Dim sResult As Integer = 0
        Dim lstAtatchBWD As List(Of String)

        _bNowMailRecieving = True

        ' With bCheckAccountEnable set, the receive only connects and disconnects, and this method
        ' returns straight after. Otherwise matching mails are read, their attachments saved, and
        ' the files then imported.
        If BCP_MailReceive(bCheckAccountEnable, sResult) Then
            'メール受信成功

            If bCheckAccountEnable Then
                If bShowMessage Then
                    '接続確認の時、成功メッセージ表示する
                    ShowMessage("I", My.Resources.Msg_I_MailConnect_Success, "")
                End If

                _bNowMailRecieving = False
                MailRecieve = True

                clsLog.info("メールサーバー接続　成功")

                Exit Function
            Else
                clsLog.info("---------- BCPメール取込開始 ----------")
                'メールチェックの時，新着メールがある場合、取り込み

                lstAtatchBWD = gf_File_GetFolderAllFile("BCPMail\Attach\", ".bwd", True, False, False, Nothing)

                ' The import log name carries a 14-digit timestamp, such as mail_recieve_ followed
                ' by yyyyMMddHHmmss. Two runs in the same second would produce the same name.
                Dim sMailImportTextFile As String = "BCPMail\MailImport\" + "mail_recieve_%DATETIME%.txt".Replace("%DATETIME%", Format(Now, "yyyyMMddHHmmss"))

                ' フォルダー
                If Directory.Exists(gf_FileFolder_Get("BCPMail\MailImport\", False)) = False Then
                    Call gf_Folder_Create(gf_FileFolder_Get("BCPMail\MailImport\", False))
                End If


                ' The import receives the attachment list, the file-to-UID map and the log path.
                ' Only a True result counts as new mail.
                If gf_Import_WebDataImport(lstAtatchBWD, True, dicSaveFileAndMailID, sMailImportTextFile) = False Then
                    If bShowMessage Then
                        '取り込み失敗メッセージ
                        ShowMessage("E", My.Resources.Msg_E_Import_Fail_MailDetail, "")
                    End If
                Else
                    _bNewMailExist = True

                    If bShowMessage Then
                        '取り込み成功メッセージ
                        ShowMessage("I", My.Resources.Msg_I_Mail_Success, "")
                    End If

                    ' Clearing both folders only after a successful import means a failed import
                    ' leaves the saved mails and attachments in place for the next run.
                    If bCheckAccountEnable = False Then
                        'メールファイルと添付ファイルを削除し、取り込んでいる分レコードしか取り込まれない
                        Call gf_Folder_AllFileDelete("BCPMail\Mail\")

                        Call gf_Folder_AllFileDelete("BCPMail\Attach\")
                    End If
                    Dim sFilePath As String

                    sFilePath = gf_FileFolder_Get("Notepad.exe", False)

                    ' Opens the import log in Notepad so the user can see what was imported.
                    Call ProcessStart(sFilePath, sMailImportTextFile, False, False, False)

                End If

                clsLog.info("---------- BCPメール取込終了 ----------")
            End If

        Else
            'メール受信失敗
            _bNowMailRecieving = False
            ' A connection failure is the only receive result that returns False. "No new mail"
            ' falls through and still returns True.
            If sResult = C_ERROR_MailConnect Then
                'メールサーバーに接続できなかった時
                If bShowMessage Then
                    ShowMessage("E", My.Resources.Msg_E_MailConnect_Fail, "")
                End If
                MailRecieve = False

                clsLog.info("メールサーバー接続　失敗")
                Exit Function

            ElseIf sResult = C_ERROR_NotExistNewMessage Then
                '新着メールない場合
                If bShowMessage Then
                    ShowMessage("I", My.Resources.Msg_I_Mail_NonExist, "")
                End If

            Else

            End If

        End If

        _bNowMailRecieving = False
        clsLog.info("BCPメール受信終了")

        MailRecieve = True
    End Function

    ''' <summary>
    ''' BCPメール受信　Send&Backで送ったBCPメール受信
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function BCP_MailReceive(ByVal bCheckAccountEnable As Boolean, ByRef iResult As Integer) As Boolean
        ' Stays False if iRMode matches neither mode, so the final check reports no new mail.
        Dim bHasNewMail As Boolean
        BCP_MailReceive = False

        Try

            ' POP path. APOP logon is used when bAPOP is set, otherwise plain user and password
            ' logon.
            If ttCmd.iRMode = MAIL_RECV_POP Then
                Dim logon As IPopLogon
                If ttCmd.bAPOP = True Then
                    logon = New APopLogon(ttCmd.sUser, ttCmd.sPass)
                Else
                    logon = New BasicPopLogon(ttCmd.sUser, ttCmd.sPass)
                End If
                Dim pop As New PopClient(logon, ttCmd.sServer, ttCmd.iPort)

                ' The encryption mode is set only when bSSL is True. "TryTLS" maps to SslTry,
                ' "TLS" to Ssl, and any other text to None, so bSSL with an unknown protocol name
                ' still connects unencrypted.
                If ttCmd.bSSL = True Then
                    '== MOD START =============================================================================
                    Select Case ttCmd.sAuthProtocol
                        Case "TryTLS"
                            pop.AuthenticationProtocol = AuthenticationProtocols.SslTry
                        Case "TLS"
                            pop.AuthenticationProtocol = AuthenticationProtocols.Ssl  'SSL(TLS)
                        Case Else
                            pop.AuthenticationProtocol = AuthenticationProtocols.None
                    End Select

                    AddHandler pop.CertificateValidation, AddressOf pop_CertificateValidation
                End If
                AddHandler pop.MessageSend, AddressOf pop_MessageSend
                AddHandler pop.MessageReceive, AddressOf pop_MessageRecive

                ' Connect returning False is reported as a connection error. Exceptions are also
                ' caught below and mapped to the same code.
                If pop.Connect() = False Then
                    iResult = C_ERROR_MailConnect
                    clsLog.info("受信メールサーバの接続に失敗")
                    Exit Function
                End If

                ' Account check: a successful connect is enough, so the connection is closed
                ' before any mail is touched.
                If bCheckAccountEnable = True Then
                    BCP_MailReceive = True
                    pop.Close()
                    Exit Function
                End If

                ' The Finally block closes the connection on every exit from the read loop,
                ' including the early exit for an empty mailbox.
                Try
                    'なし
                    If pop.MailDatas.Length = 0 Then
                        iResult = C_ERROR_NotExistNewMessage
                        clsLog.info("受信メールなし")
                        Exit Function
                    End If

                    bHasNewMail = False

                    'データの読み込み
                    For Each mail As MailData In pop.MailDatas
                        ' ReadMail returns True only for mails whose subject matches and whose
                        ' attachments were visited. Any such mail marks the receive as having new
                        ' mail.
                        If ReadMail(mail) = True Then
                            bHasNewMail = True
                        End If
                    Next
                Finally
                    pop.Close()
                End Try

            ElseIf ttCmd.iRMode = MAIL_RECV_IMAP Then
                ' IMAP path, built the same way as POP, except CRAM-MD5 logon replaces APOP.
                Dim logon As IImapLogon

                If ttCmd.bCramMD5 Then
                    logon = New AuthCramMd5ImapLogon(ttCmd.sUser, ttCmd.sPass)
                Else
                    logon = New BasicImapLogon(ttCmd.sUser, ttCmd.sPass)
                End If

                Dim imapclient As New ImapClient(logon, ttCmd.sServer, ttCmd.iPort)

                If ttCmd.bSSL = True Then
                    '== MOD START =============================================================================
                    Select Case ttCmd.sAuthProtocol
                        Case "TryTLS"
                            imapclient.AuthenticationProtocol = AuthenticationProtocols.SslTry
                        Case "TLS"
                            imapclient.AuthenticationProtocol = AuthenticationProtocols.Ssl  'SSL(TLS)
                        Case Else
                            imapclient.AuthenticationProtocol = AuthenticationProtocols.None
                    End Select

                    AddHandler imapclient.CertificateValidation, AddressOf pop_CertificateValidation
                End If
                AddHandler imapclient.MessageSend, AddressOf pop_MessageSend
                AddHandler imapclient.MessageReceive, AddressOf pop_MessageRecive

                If imapclient.Connect() = False Then
                    iResult = C_ERROR_MailConnect
                    clsLog.info("受信メールサーバの接続に失敗")
                    Exit Function
                End If

                If bCheckAccountEnable = True Then
                    BCP_MailReceive = True
                    imapclient.Close()
                    Exit Function
                End If


                Try
                    'なし
                    If imapclient.GetMailList().Length = 0 Then
                        iResult = C_ERROR_NotExistNewMessage
                        clsLog.info("受信メールなし")
                        Exit Function
                    End If

                    'メール一覧
                    bHasNewMail = False

                    For Each imapMail As MailData_Imap In imapclient.GetMailList()
                        If ReadMail(imapMail) = True Then
                            bHasNewMail = True
                        End If
                    Next
                Finally
                    imapclient.Close()
                End Try

            End If

            ' Matched mails that only had files already imported, or that had no attachments,
            ' leave bHasNewMail False and are reported as no new mail.
            If bHasNewMail = True Then
                clsLog.info("受信メールあり")
                BCP_MailReceive = True
            Else
                iResult = C_ERROR_NotExistNewMessage
                clsLog.info("受信メールなし")
                Exit Function
            End If

        Catch ex As Exception
            ' Any exception, including one raised while reading or saving a mail, is reported to
            ' the caller as a connection failure.
            iResult = C_ERROR_MailConnect
            clsLog.Err("メールサーバーの接続に失敗", Nothing)
            clsLog.Err(ex.Message, Nothing)
            clsLog.Err("Err.Number：" & Err.Number, Nothing)
        End Try
    End Function

    '検証できないサーバー証明書では接続しない
    Private Sub pop_CertificateValidation(ByVal sender As Object, ByVal e As Net.CertificateValidationArgs)
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Cuts the protocol text at the first null character. For example, "USER a" followed by a null
    ''' and "xyz" gives InStr = 7, so Substring(0, 6) keeps "USER a".
    ''' </summary>
    Private Sub pop_MessageSend(ByVal sender As Object, ByVal e As Net.MessageArgs)
        Dim tmp As String = e.Message
        If InStr(tmp, vbNullChar) > 0 Then '終端以降を削除(とりあえずパスなどが端末に表示されると困るため)
            tmp = tmp.Substring(0, InStr(tmp, vbNullChar) - 1)
        End If
    End Sub

    ''' <summary>
    ''' Same null-character truncation as pop_MessageSend, applied to server replies.
    ''' </summary>
    Private Sub pop_MessageRecive(ByVal sender As Object, ByVal e As Net.MessageArgs)
        Dim tmp As String = e.Message
        If InStr(tmp, vbNullChar) > 0 Then '終端以降を削除
            tmp = tmp.Substring(0, InStr(tmp, vbNullChar) - 1)
        End If
    End Sub

    ''' <summary>
    ''' Takes Object so that both POP MailData and IMAP MailData_Imap can pass through one body. The
    ''' calls on mail are therefore late-bound and resolved at run time.
    ''' </summary>
    Private Function ReadMail(ByRef mail As Object) As Boolean
        Dim sSubject As String
        Dim sFileName As String
        Dim tempMailInfo As Object = Nothing

        Dim sFileNamePath As String

        Dim clsMoskm As New clsDataTable("tblMoskm", Nothing)
        Dim sWhere As String

        Dim sWithOutAtatchPath As String

        Dim iNum As Integer

        ReadMail = False


        '== DEL START =============================================================================
        '== ADD START =============================================================================
        Call mail.ReadHeader
        '== ADD END ===============================================================================
        '== DEL END ===============================================================================

        Call mail.ReadBody

        'データの読み込み
        If ttCmd.iRMode = MAIL_RECV_POP Then
            ' The cast picks the right DataStream type for the mode. The reader gives the
            ' attachment count and file collection used below.
            tempMailInfo = New TKMP.Reader.MailReader(CType(mail, TKMP.Net.MailData).DataStream, False)
        Else
            tempMailInfo = New TKMP.Reader.MailReader(CType(mail, TKMP.Net.MailData_Imap).DataStream, False)
        End If

        ' The subject is read from the raw stream by a second MailReader in GetSubject.
        sSubject = GetSubject(mail.DataStream)


        'Subjectにデータがある場合
        If InStr(sSubject, ttCmd.sSubject) > 0 Then
            If tempMailInfo.FileCount > 0 Then
                'SQLで既読でないのを確認

                sWhere = "sMailID=" & Add_SingleQuotes(mail.UID)

                ' A row in tblMoskm with this UID means the mail was already imported, so its
                ' attachments are not saved again.
                iNum = clsMoskm.DBSelectCount(sWhere)

                If iNum > 0 Then
                    '既読
                    clsLog.info("既読=" & mail.UID)
                Else
                    '添付ファイル保存
                    For Each tFile As TKMP.Reader.File In tempMailInfo.FileCollection

                        ' GetFileName drops any directory part of the attachment name. This keeps
                        ' the file inside the attachment folder, and the names "." and ".." are
                        ' rejected next.
                        Dim sAttachName As String = Path.GetFileName(tFile.FileName)

                        sFileNamePath = "BCPMail\Attach\" + sAttachName

                        If String.IsNullOrEmpty(sAttachName) OrElse sAttachName = "." OrElse sAttachName = ".." Then
                            clsLog.info("添付ファイル名が不正なため、取り込まない。メールID：" & mail.UID & " 添付ファイル名：" & tFile.FileName)
                        '同一ファイル名は取り込まない
                        ElseIf IO.File.Exists(sFileNamePath) Then
                            'ファイルを取得したとき排除したが、ファイルが存在した場合を考慮
                            clsLog.info("添付ファイルがすでに存在するため、取り込まない。メールID：" & mail.UID & " 添付ファイル名：" & tFile.FileName)
                        Else
                            ' A name already present is skipped rather than overwritten. In that
                            ' case the map does not point at this mail's UID.
                            tFile.FileSave("BCPMail\Attach\", sAttachName)

                            clsLog.info("メールID：" & mail.UID & "添付ファイル = " & sAttachName)

                            dicSaveFileAndMailID(Path.GetFileNameWithoutExtension(sAttachName)) = mail.UID
                        End If

                        ' Set for every attachment visited, including skipped ones, so any
                        ' matching, not-yet-imported mail with attachments counts as new.
                        ReadMail = True
                    Next
                End If
            End If

            ' Every subject-matched mail is deleted from the server and saved locally, whether or
            ' not it was already imported or had attachments.
            clsLog.info("削除対象UID：" & mail.UID)
            'メールの削除
            Call mail.delete()

            'メールの保存
            sFileName = "BCPMail\Mail\" + MailNameExchange(mail.UID.ToString, False) + ".eml"

            ' The file name is the UID with characters that are illegal in file names swapped out
            ' by MailNameExchange.
            Dim writer As New StreamWriter(sFileName, False, Encoding.GetEncoding(_sCharCode))    '追記する場合は第2引数をTrueする
            Try
                ' The buffer is sized to the whole stream length. The bytes are decoded with
                ' _sCharCode and re-encoded by the writer with the same encoding.
                Dim buf As Byte() = New Byte(CInt(mail.DataStream.Length) - 1) {}

                Call mail.DataStream.Read(buf, 0, mail.DataStream.Length)

                writer.Write(Encoding.GetEncoding(_sCharCode).GetString(buf))
            Catch ex As Exception
                clsLog.Err(ex.Message, Nothing)
                clsLog.Err("Err.Number：" & Err.Number, Nothing)
            Finally
                writer.Close()
            End Try

            clsLog.info("新規=" & mail.UID)

        End If
    End Function

    ''' <summary>
    ''' 件名取得
    ''' </summary>
    ''' <param name="MailStream">Mail Stream</param>
    ''' <returns>件名</returns>
    Private Function GetSubject(ByVal MailStream As System.IO.Stream) As String
        'データの読み込み
        Dim bi As New TKMP.Reader.MailReader(MailStream, True)

        ' The loop keeps the value of the last Subject header found. Name matching ignores case,
        ' and the result is Nothing when no Subject header exists.
        Dim hs As TKMP.Reader.Header.HeaderString

        GetSubject = Nothing

        For Each hs In bi.HeaderCollection
            Select Case StrConv(hs.Name, VbStrConv.Uppercase)
                Case "SUBJECT" : GetSubject = hs.Data
            End Select
        Next
    End Function

    ''' <summary>
    ''' メールファイル名前変換
    ''' </summary>
    ''' <param name="sFile">変換対象ファイルパス</param>
    ''' <param name="bRestore">False ：特殊文字を全角文字に変換  True：戻す</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function MailNameExchange(ByVal sFile As String, Optional ByVal bRestore As Boolean = False) As String

        MailNameExchange = ""

        ' Sized for indexes 0 to 9, but only 0 to 8 are filled and used by the loop.
        Dim HalfArr(9) As String
        Dim FullArr(9) As String
        Dim FindStr As String
        Dim ReplaceStr As String

        HalfArr(0) = ":"
        FullArr(0) = "：" '半角コロン→全角コロン

        HalfArr(1) = "\"
        FullArr(1) = "￥" '半角￥→全角￥

        HalfArr(2) = "/"
        FullArr(2) = "／" '半角／→全角／

        HalfArr(3) = "*"
        FullArr(3) = "＊" '半角＊→全角＊

        HalfArr(4) = "?"
        FullArr(4) = "？" '半角？→全角？

        HalfArr(5) = """"
        ' Straight double quote maps to the right double quotation mark (U+201D).
        FullArr(5) = ChrW(&H201D) '半角”→全角”

        HalfArr(6) = "<"
        FullArr(6) = "＜" '半角＜→全角＜

        HalfArr(7) = ">"
        FullArr(7) = "＞" '半角＞→全角＞

        HalfArr(8) = "|"
        FullArr(8) = "｜" '半角｜→全角｜

        Dim iLoop As Integer
        ' Replaces the nine characters one after another. For example, "a:b/c" becomes "a：b／c".
        ' With bRestore True the direction is reversed, so the same table undoes the change.
        For iLoop = 0 To 8

            If bRestore = True Then
                FindStr = FullArr(iLoop)
                ReplaceStr = HalfArr(iLoop)
            Else
                FindStr = HalfArr(iLoop)
                ReplaceStr = FullArr(iLoop)
            End If

            sFile = Replace(sFile, FindStr, ReplaceStr)

        Next

        Return sFile

    End Function


    ''' <summary>
    ''' Returns True only when server, user, password and subject are all non-empty and the port is
    ''' non-zero. The mode, SSL and protocol settings are not checked.
    ''' </summary>
    Public Function MailSettingCheck() As Boolean
        MailSettingCheck = False

        If ttCmd.sServer = "" Then
            Exit Function
        End If

        If ttCmd.sUser = "" Then
            Exit Function
        End If

        If ttCmd.sPass = "" Then
            Exit Function
        End If

        If ttCmd.iPort = 0 Then
            Exit Function
        End If

        If ttCmd.sSubject = "" Then
            Exit Function
        End If

        Return True
    End Function
End Class
