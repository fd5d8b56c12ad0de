' A stand-in for SQL Server: a small TDS server on TCP 127.0.0.1:1433 (with the SQL Browser answer on
' UDP 1434 for SQLEXPRESS) that runs the program's T-SQL on PostgreSQL.
' Environment: EVLETO_PG_CONN (Npgsql connection string of the PostgreSQL server, default
' Host=127.0.0.1;Port=5433;Username=postgres), EVLETO_TDS_PORT (1433), EVLETO_TDS_INSTANCES (SQLEXPRESS,MSSQLSERVER),
' EVLETO_TDS_AUTOCREATE=1 (a login to an unknown Initial Catalog creates it instead of failing).
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module Program
    Private Port As Integer = 1433

    Sub Main(args As String())
        Dim env = Function(n As String, d As String) If(String.IsNullOrEmpty(Environment.GetEnvironmentVariable(n)), d, Environment.GetEnvironmentVariable(n))
        Databases.BaseConn = env("EVLETO_PG_CONN", "Host=127.0.0.1;Port=5433;Username=postgres")
        Port = Integer.Parse(env("EVLETO_TDS_PORT", "1433"))
        Databases.AutoCreate = env("EVLETO_TDS_AUTOCREATE", "0") = "1"
        Dim instances = env("EVLETO_TDS_INSTANCES", "SQLEXPRESS,MSSQLSERVER").Split(","c).Select(Function(x) x.Trim().ToUpperInvariant()).ToList()

        Dim tries = 0
        Do
            Try
                Databases.Init()
                Exit Do
            Catch ex As Exception
                tries += 1
                If tries > 60 Then Session.Log("PostgreSQL not reachable: " & ex.Message) : Environment.Exit(2)
                Thread.Sleep(500)
            End Try
        Loop

        Dim listeners As New List(Of TcpListener) From {New TcpListener(IPAddress.Loopback, Port)}
        If Socket.OSSupportsIPv6 Then listeners.Add(New TcpListener(IPAddress.IPv6Loopback, Port))
        For Each l In listeners.ToList()
            Try
                SharePort(l.Server)
                l.Start(512)
                Dim th As New Thread(Sub() AcceptLoop(l)) With {.IsBackground = True}
                th.Start()
            Catch ex As SocketException
                If l.LocalEndpoint.AddressFamily = AddressFamily.InterNetwork Then Session.Log("cannot listen on port " & Port & ": " & ex.Message) : Environment.Exit(3)
            End Try
        Next
        Dim bth As New Thread(Sub() Browser(instances)) With {.IsBackground = True}
        bth.Start()
        UserInstance.Start()
        Session.Log("SQL Server stand-in listening on 127.0.0.1:" & Port & " (PostgreSQL: " & Databases.BaseConn & ")")
        ' SIGTERM hands over to a newer server on the same port: stop taking connections, serve the open ones out
        Dim term = Runtime.InteropServices.PosixSignalRegistration.Create(Runtime.InteropServices.PosixSignal.SIGTERM,
            Sub(ctx)
                ctx.Cancel = True
                Session.Log("handing over: no new connections, " & Session.Live & " open")
                For Each l In listeners
                    Try : l.Stop() : Catch : End Try
                Next
                Try : BrowserSocket?.Close() : Catch : End Try
                ' the user-instance socket is left open: the newer server has bound a new one at its path, which closing
                ' this one would unlink
                Dim t As New Thread(
                    Sub()
                        Dim until = DateTime.Now.AddMinutes(15)
                        While Session.Live > 0 AndAlso DateTime.Now < until
                            Thread.Sleep(500)
                        End While
                        Environment.Exit(0)
                    End Sub) With {.IsBackground = True}
                t.Start()
            End Sub)
        Dim ready = Environment.GetEnvironmentVariable("EVLETO_TDS_READY")
        If Not String.IsNullOrEmpty(ready) Then IO.File.WriteAllText(ready, Environment.ProcessId.ToString())
        Thread.Sleep(Timeout.Infinite)
        GC.KeepAlive(term)
    End Sub

    ''' <summary>Lets a newer server bind the same port while this one serves its open connections (SO_REUSEPORT).</summary>
    Private Sub SharePort(s As Socket)
        s.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        Try
            s.SetRawSocketOption(1, 15, BitConverter.GetBytes(1)) ' SOL_SOCKET, SO_REUSEPORT (Linux)
        Catch ex As Exception
        End Try
    End Sub

    Private BrowserSocket As UdpClient

    Private Sub AcceptLoop(l As TcpListener)
        Do
            Dim s As Socket
            Try
                s = l.AcceptSocket()
            Catch ex As ObjectDisposedException
                Return
            Catch ex As Exception
                If Not l.Server.IsBound Then Return
                Session.Log("accept: " & ex.Message)
                Thread.Sleep(200)
                Continue Do
            End Try
            s.NoDelay = True
            Dim th As New Thread(Sub() Call New Session(New NetworkStream(s, True), s).Run(), 256 * 1024) With {.IsBackground = True}
            th.Start()
        Loop
    End Sub

    ''' <summary>SQL Server Browser (SSRP): tells the client the TCP port of a named instance.</summary>
    Private Sub Browser(instances As List(Of String))
        Dim udp As UdpClient
        Try
            udp = New UdpClient(AddressFamily.InterNetwork)
            SharePort(udp.Client)
            udp.Client.Bind(New IPEndPoint(IPAddress.Loopback, 1434))
            BrowserSocket = udp
        Catch ex As Exception
            Session.Log("SQL Browser (UDP 1434) not started: " & ex.Message)
            Return
        End Try
        Do
            Try
                Dim ep As New IPEndPoint(IPAddress.Any, 0)
                Dim data As Byte()
                Try
                    data = udp.Receive(ep)
                Catch ex As ObjectDisposedException
                    Return
                End Try
                If data.Length = 0 Then Continue Do
                Dim names As New List(Of String)
                If data(0) = 4 AndAlso data.Length > 1 Then
                    Dim req = Encoding.ASCII.GetString(data, 1, data.Length - 1).TrimEnd(ChrW(0)).Trim().ToUpperInvariant()
                    If instances.Contains(req) Then names.Add(req)
                ElseIf data(0) = 2 OrElse data(0) = 3 Then
                    names.AddRange(instances)
                End If
                If names.Count = 0 Then Continue Do
                Dim sb As New StringBuilder()
                For Each n In names
                    sb.Append("ServerName;" & Environment.MachineName & ";InstanceName;" & n & ";IsClustered;No;Version;15.0.2000.5;tcp;" & Port & ";;")
                Next
                Dim body = Encoding.ASCII.GetBytes(sb.ToString())
                Dim resp(body.Length + 2) As Byte
                resp(0) = 5 : resp(1) = CByte(body.Length And &HFF) : resp(2) = CByte(body.Length >> 8)
                Buffer.BlockCopy(body, 0, resp, 3, body.Length)
                udp.Send(resp, resp.Length, ep)
            Catch ex As Exception
                Session.Log("browser: " & ex.Message)
            End Try
        Loop
    End Sub
End Module
