' A stand-in for SQL Server: the "user instance" that SqlClient asks for with User Instance=True.
' The login answers with the name of a local pipe; SqlClient then opens a second connection there.
' On Linux, Mono's pipe client connects to a Unix socket whose path is the pipe name, so the
' stand-in serves the same TDS sessions on that socket (EVLETO_TDS_PIPE, default /tmp/evleto-sql-userinst).
Imports System.IO
Imports System.Net.Sockets
Imports System.Threading

Public Module UserInstance
    Private ReadOnly SocketPath As String = If(String.IsNullOrEmpty(Environment.GetEnvironmentVariable("EVLETO_TDS_PIPE")),
                                               "/tmp/evleto-sql-userinst", Environment.GetEnvironmentVariable("EVLETO_TDS_PIPE"))

    ''' <summary>\\.\pipe\ followed by the socket path written with backslashes.</summary>
    Public ReadOnly Property PipeName As String
        Get
            Return "\\.\pipe\" & SocketPath.Replace("/"c, "\"c)
        End Get
    End Property

    Private Listener As Socket

    Public Sub Start()
        Try
            If File.Exists(SocketPath) Then File.Delete(SocketPath)
            Dim l As New Socket(AddressFamily.Unix, SocketType.Stream, ProtocolType.Unspecified)
            l.Bind(New UnixDomainSocketEndPoint(SocketPath))
            l.Listen(512)
            Listener = l
            File.SetUnixFileMode(SocketPath, CType(&H1FF, UnixFileMode))
            Dim th As New Thread(
                Sub()
                    Do
                        Dim s As Socket
                        Try
                            s = l.Accept()
                        Catch ex As ObjectDisposedException
                            Return
                        Catch ex As SocketException
                            If Listener Is Nothing OrElse Not l.IsBound Then Return
                            Thread.Sleep(200)
                            Continue Do
                        End Try
                        Dim w As New Thread(Sub() Call New Session(New NetworkStream(s, True), s).Run(), 256 * 1024) With {.IsBackground = True}
                        w.Start()
                    Loop
                End Sub) With {.IsBackground = True}
            th.Start()
        Catch ex As Exception
            Session.Log("user instance pipe " & SocketPath & " not served: " & ex.Message)
        End Try
    End Sub
End Module
