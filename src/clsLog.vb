' Wraps a log4net logger in shared methods so callers can log without creating an instance. init
' loads log4net.xml from the application's base directory and tags the logging context with a
' fresh GUID under the key "vGUID", so every later entry can be grouped under one run. Debug, Err,
' Warn, info and Fatal all go through set_messeage, which puts the calling class and method in
' front of the text. Calls made before init, or after init failed to find the file, still reach
' the logger but without the loaded configuration.
Imports System.IO
Imports log4net
Public Class clsLog

    ''ログの設定（log4net.xml）
    Private Shared ReadOnly BCPLog As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    Private Shared isInit As Boolean = False                '初期化済フラグ
    Private Shared vGUID As Guid                            'GUID
    Public Shared clsLogException As Exception = Nothing    'Exception

    ''' <summary>
    ''' Every member is Shared, and the protected constructor stops outside code from creating an
    ''' instance.
    ''' </summary>
    Protected Sub New()

    End Sub

    Public Shared Sub init()

        Try
            Dim strAppDir As String
            '設定ファイルのフルパス名を格納するString型変数
            strAppDir = System.AppDomain.CurrentDomain.BaseDirectory
            '設定ファイルのフルパス名を引数にして、ログの設定を読込む
            log4net.Config.XmlConfigurator.Configure(New FileInfo(strAppDir & "log4net.xml"))
            ' A new GUID is made on each call, so every call to init starts a new grouping value.
            vGUID = System.Guid.NewGuid()
            log4net.MDC.Set("vGUID", vGUID.ToString())
            isInit = True
        Catch ex As System.IO.FileNotFoundException
            ' A missing configuration file is swallowed, leaving isInit False; any other exception
            ' is rethrown to the caller.
            Dim errMsg As System.IO.FileNotFoundException = ex
        Catch ex As System.Exception
            Throw
        End Try
    End Sub
    Public Shared Sub Debug(messeage As String,
                     Optional ex As Exception = Nothing)
        BCPLog.Debug(set_messeage(messeage), ex)
    End Sub
    Public Shared Sub Err(messeage As String,
                    Optional ex As Exception = Nothing)
        BCPLog.Error(set_messeage(messeage), ex)
    End Sub
    Public Shared Sub Warn(messeage As String,
                    Optional ex As Exception = Nothing)
        BCPLog.Warn(set_messeage(messeage), ex)
    End Sub
    Public Shared Sub info(messeage As String
                     )
        BCPLog.Info(set_messeage(messeage))
    End Sub
    Public Shared Sub Fatal(messeage As String)
        BCPLog.Fatal(set_messeage(messeage))
    End Sub
    ''' <summary>
    ''' Frame 0 is this function and frame 1 is the wrapper such as Err, so frame 2 is the code that
    ''' called the wrapper. For example, clsLog.Err called from clsJidoriPtn.AddNew gives
    ''' "clsJidoriPtn.AddNew : text". If set_messeage is called directly, it names the caller one
    ''' level further up instead.
    ''' </summary>
    Public Shared Function set_messeage(messeage As String) As String

        Try
            'ログイベントの呼び出し元のメソッド名取得
            Dim st As System.Diagnostics.StackFrame
            st = New System.Diagnostics.StackFrame(2)
            Return st.GetMethod().DeclaringType.Name.ToString() & "." & st.GetMethod().Name.ToString() & " : " & messeage
        Catch ex As System.Exception
            Throw
        End Try
    End Function
End Class
