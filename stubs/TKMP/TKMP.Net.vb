' Stand-in for the TKMP mail library (TKMP.Net: POP3/IMAP clients and logons), as clsMailRecieve calls it.
' The protocol work is handed to MailKit.
Imports MailKit
Imports MailKit.Net.Pop3
Imports MailKit.Net.Imap
Imports MailKit.Security
Imports MailKit.Search

Namespace TKMP.Net

    Public Enum AuthenticationProtocols
        None
        Ssl
        SslTry
    End Enum

    Public Class CertificateValidationArgs
        Inherits EventArgs
        Public Property Cancel As Boolean = True
    End Class

    Public Class MessageArgs
        Inherits EventArgs
        Public Property Message As String
        Public Sub New(sMessage As String)
            Message = sMessage
        End Sub
    End Class

    Public Interface IPopLogon
        ReadOnly Property User As String
        ReadOnly Property Password As String
    End Interface

    Public Interface IImapLogon
        ReadOnly Property User As String
        ReadOnly Property Password As String
    End Interface

    Public Class BasicPopLogon
        Implements IPopLogon
        Private ReadOnly _sUser As String, _sPass As String
        Public Sub New(sUser As String, sPass As String)
            _sUser = sUser : _sPass = sPass
        End Sub
        Public ReadOnly Property User As String Implements IPopLogon.User
            Get
                Return _sUser
            End Get
        End Property
        Public ReadOnly Property Password As String Implements IPopLogon.Password
            Get
                Return _sPass
            End Get
        End Property
    End Class

    Public Class APopLogon
        Inherits BasicPopLogon
        Public Sub New(sUser As String, sPass As String)
            MyBase.New(sUser, sPass)
        End Sub
    End Class

    Public Class BasicImapLogon
        Implements IImapLogon
        Private ReadOnly _sUser As String, _sPass As String
        Public Sub New(sUser As String, sPass As String)
            _sUser = sUser : _sPass = sPass
        End Sub
        Public ReadOnly Property User As String Implements IImapLogon.User
            Get
                Return _sUser
            End Get
        End Property
        Public ReadOnly Property Password As String Implements IImapLogon.Password
            Get
                Return _sPass
            End Get
        End Property
    End Class

    Public Class AuthCramMd5ImapLogon
        Inherits BasicImapLogon
        Public Sub New(sUser As String, sPass As String)
            MyBase.New(sUser, sPass)
        End Sub
    End Class

    ''' <summary>Common part of both clients: connection options, certificate check and the protocol log events.</summary>
    Public MustInherit Class MailClientBase
        Implements IProtocolLogger

        Public Property AuthenticationProtocol As AuthenticationProtocols = AuthenticationProtocols.None
        Public Event CertificateValidation(sender As Object, e As CertificateValidationArgs)
        Public Event MessageSend(sender As Object, e As MessageArgs)
        Public Event MessageReceive(sender As Object, e As MessageArgs)

        Protected ReadOnly _sServer As String
        Protected ReadOnly _iPort As Integer

        Protected Sub New(sServer As String, iPort As Integer)
            _sServer = sServer : _iPort = iPort
        End Sub

        Protected Function SocketOptions() As SecureSocketOptions
            Select Case AuthenticationProtocol
                Case AuthenticationProtocols.Ssl : Return SecureSocketOptions.SslOnConnect
                Case AuthenticationProtocols.SslTry : Return SecureSocketOptions.StartTlsWhenAvailable
                Case Else : Return SecureSocketOptions.None
            End Select
        End Function

        Protected Function ValidateCertificate(sender As Object, cert As System.Security.Cryptography.X509Certificates.X509Certificate,
                                               chain As System.Security.Cryptography.X509Certificates.X509Chain,
                                               errors As System.Net.Security.SslPolicyErrors) As Boolean
            If errors = System.Net.Security.SslPolicyErrors.None Then Return True
            Dim e As New CertificateValidationArgs
            RaiseEvent CertificateValidation(Me, e)
            Return Not e.Cancel
        End Function

        Private Sub LogConnect(uri As Uri) Implements IProtocolLogger.LogConnect
        End Sub
        Private Sub LogClient(buffer() As Byte, offset As Integer, count As Integer) Implements IProtocolLogger.LogClient
            RaiseEvent MessageSend(Me, New MessageArgs(System.Text.Encoding.UTF8.GetString(buffer, offset, count)))
        End Sub
        Private Sub LogServer(buffer() As Byte, offset As Integer, count As Integer) Implements IProtocolLogger.LogServer
            RaiseEvent MessageReceive(Me, New MessageArgs(System.Text.Encoding.UTF8.GetString(buffer, offset, count)))
        End Sub
        Private Property AuthenticationSecretDetector As IAuthenticationSecretDetector Implements IProtocolLogger.AuthenticationSecretDetector
        Private Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Public MustOverride Function Connect() As Boolean
        Public MustOverride Sub Close()
    End Class

    Public Class PopClient
        Inherits MailClientBase

        Private ReadOnly _logon As IPopLogon
        Private _client As Pop3Client
        Private _mails As MailData()

        Public Sub New(logon As IPopLogon, sServer As String, iPort As Integer)
            MyBase.New(sServer, iPort)
            _logon = logon
        End Sub

        ''' <summary>Connects and logs on (APOP for APopLogon, USER/PASS for BasicPopLogon). False on any failure.</summary>
        Public Overrides Function Connect() As Boolean
            Try
                _client = New Pop3Client(Me)
                _client.ServerCertificateValidationCallback = AddressOf ValidateCertificate
                _client.Connect(_sServer, _iPort, SocketOptions())
                Dim bApop As Boolean = TypeOf _logon Is APopLogon
                For Each sMech As String In New List(Of String)(_client.AuthenticationMechanisms)
                    If bApop <> (sMech = "APOP") Then _client.AuthenticationMechanisms.Remove(sMech)
                Next
                _client.Authenticate(_logon.User, _logon.Password)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public ReadOnly Property MailDatas As MailData()
            Get
                If _mails Is Nothing Then
                    Dim lstUid As IList(Of String) = _client.GetMessageUids()
                    _mails = New MailData(lstUid.Count - 1) {}
                    For i As Integer = 0 To lstUid.Count - 1
                        _mails(i) = New MailData(_client, i, lstUid(i))
                    Next
                End If
                Return _mails
            End Get
        End Property

        ''' <summary>QUIT: the deletions are committed.</summary>
        Public Overrides Sub Close()
            If _client IsNot Nothing AndAlso _client.IsConnected Then _client.Disconnect(True)
        End Sub
    End Class

    Public Class ImapClient
        Inherits MailClientBase

        Private ReadOnly _logon As IImapLogon
        Private _client As MailKit.Net.Imap.ImapClient

        Public Sub New(logon As IImapLogon, sServer As String, iPort As Integer)
            MyBase.New(sServer, iPort)
            _logon = logon
        End Sub

        Public Overrides Function Connect() As Boolean
            Try
                _client = New MailKit.Net.Imap.ImapClient(Me)
                _client.ServerCertificateValidationCallback = AddressOf ValidateCertificate
                _client.Connect(_sServer, _iPort, SocketOptions())
                If TypeOf _logon Is AuthCramMd5ImapLogon Then
                    _client.Authenticate(New SaslMechanismCramMd5(_logon.User, _logon.Password))
                Else
                    _client.Authenticate(_logon.User, _logon.Password)
                End If
                _client.Inbox.Open(FolderAccess.ReadWrite)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Function GetMailList() As MailData_Imap()
            Return _client.Inbox.Search(SearchQuery.All).Select(Function(uid) New MailData_Imap(_client.Inbox, uid)).ToArray()
        End Function

        ''' <summary>Mails marked deleted are expunged, then the connection is closed.</summary>
        Public Overrides Sub Close()
            If _client Is Nothing OrElse Not _client.IsConnected Then Return
            _client.Inbox.Expunge()
            _client.Disconnect(True)
        End Sub
    End Class

    ''' <summary>One mail on a POP3 server. DataStream gives a new stream over the fetched message on every access.</summary>
    Public Class MailData
        Private ReadOnly _client As Pop3Client
        Private ReadOnly _iIndex As Integer
        Protected _buf As Byte() = New Byte() {}
        Public ReadOnly Property UID As String

        Protected Sub New(sUid As String)
            UID = sUid
        End Sub

        Friend Sub New(client As Pop3Client, iIndex As Integer, sUid As String)
            Me.New(sUid)
            _client = client : _iIndex = iIndex
        End Sub

        Public Overridable Sub ReadHeader()
            Using st As System.IO.Stream = _client.GetStream(_iIndex, True)
                _buf = ReadAll(st)
            End Using
        End Sub

        Public Overridable Sub ReadBody()
            Using st As System.IO.Stream = _client.GetStream(_iIndex)
                _buf = ReadAll(st)
            End Using
        End Sub

        Public ReadOnly Property DataStream As System.IO.Stream
            Get
                Return New System.IO.MemoryStream(_buf, False)
            End Get
        End Property

        Public Overridable Sub Delete()
            _client.DeleteMessage(_iIndex)
        End Sub

        Protected Shared Function ReadAll(st As System.IO.Stream) As Byte()
            Using ms As New System.IO.MemoryStream
                st.CopyTo(ms)
                Return ms.ToArray()
            End Using
        End Function
    End Class

    ''' <summary>One mail in the IMAP INBOX.</summary>
    Public Class MailData_Imap
        Inherits MailData
        Private ReadOnly _folder As IMailFolder
        Private ReadOnly _uid As UniqueId

        Friend Sub New(folder As IMailFolder, uid As UniqueId)
            MyBase.New(uid.ToString())
            _folder = folder : _uid = uid
        End Sub

        Public Overrides Sub ReadHeader()
            ReadBody()
        End Sub

        Public Overrides Sub ReadBody()
            Using st As System.IO.Stream = _folder.GetStream(_uid)
                _buf = ReadAll(st)
            End Using
        End Sub

        Public Overrides Sub Delete()
            _folder.AddFlags(_uid, MessageFlags.Deleted, True)
        End Sub
    End Class

End Namespace
