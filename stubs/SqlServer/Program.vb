' Stand-in for SQL Server: the program. Listens for TDS on 127.0.0.1/::1 and answers the SQL Browser (SSRP)
' instance query on UDP 1434; the statements run in stubs/SqlEngine (T-SQL on SQLite).
' Service control (the SMO stand-in's Stop/Start, stubs/Smo): a datagram from loopback on UDP 1434, 0xF0 (stop) or
' 0xF1 (start) + instance name. Stopped, it ends every client session (open transactions rolled back, as on a
' disconnect), takes no new connection and the Browser stops answering, until started again; the data is kept.
' Settings (argument, else environment, else default):
'   -port N        SQLSTUB_PORT       14330
'   -data DIR      SQLSTUB_DATA       /var/tmp/sqlserver-stub
'   -instance X    SQLSTUB_INSTANCE   SQLEXPRESS
'   -user NAME     SQLSTUB_USER       the account running it (the Windows account of Integrated Security)
'   SQLSTUB_TRACE=1 logs every batch on standard output.
Module Program

    Public Port As Integer
    Public Instance As String
    Public ServerName As String
    Public Db As ISqlEngine
    Public WindowsUser As String
    Public Trace As Boolean
    Public Cp932 As Encoding
    Private _spid As Integer = 50
    Private ReadOnly Conns As New Dictionary(Of TdsConnection, Thread)
    Private Stopped As Boolean

    Function Setting(args As String(), name As String, env As String, def As String) As String
        Dim i = Array.FindIndex(args, Function(a) String.Equals(a, "-" & name, StringComparison.OrdinalIgnoreCase))
        If i >= 0 AndAlso i + 1 < args.Length Then Return args(i + 1)
        Dim v = Environment.GetEnvironmentVariable(env)
        Return If(String.IsNullOrEmpty(v), def, v)
    End Function

    Sub Main(args As String())
        Encoding.RegisterProvider(CodePagesEncodingProvider.Instance)
        Cp932 = Encoding.GetEncoding(932)
        Port = CInt(Setting(args, "port", "SQLSTUB_PORT", "14330"))
        Dim data = Setting(args, "data", "SQLSTUB_DATA", "/var/tmp/sqlserver-stub")
        Instance = Setting(args, "instance", "SQLSTUB_INSTANCE", "SQLEXPRESS")
        Dim user = Setting(args, "user", "SQLSTUB_USER", Environment.UserName)
        WindowsUser = user
        Trace = Environment.GetEnvironmentVariable("SQLSTUB_TRACE") = "1"
        ServerName = Environment.MachineName.ToUpperInvariant() & "\" & Instance
        Directory.CreateDirectory(data)
        Db = New SqlEngine.Engine(data, user)

        Dim listeners As New List(Of TcpListener) From {New TcpListener(IPAddress.Loopback, Port)}
        If Socket.OSSupportsIPv6 Then listeners.Add(New TcpListener(IPAddress.IPv6Loopback, Port))
        For Each l In listeners
            Try
                l.Start()
                Dim t As New Thread(Sub() AcceptLoop(l)) With {.IsBackground = True} : t.Start()
            Catch ex As SocketException
                If l.LocalEndpoint.AddressFamily = AddressFamily.InterNetwork Then Throw
            End Try
        Next
        For Each ep In {New IPEndPoint(IPAddress.Loopback, 1434), New IPEndPoint(IPAddress.IPv6Loopback, 1434)}
            Try
                Dim u As New UdpClient(ep)
                Dim t As New Thread(Sub() BrowserLoop(u)) With {.IsBackground = True} : t.Start()
            Catch ex As SocketException
                Console.WriteLine("SQL Browser not on " & ep.ToString() & ": " & ex.Message)
            End Try
        Next
        Console.WriteLine("listening on port " & Port & ", instance " & Instance & ", data " & data & ", Windows user " & user)
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Sub AcceptLoop(l As TcpListener)
        Do
            Dim c = l.AcceptTcpClient()
            Dim conn As New TdsConnection(c, Interlocked.Increment(_spid))
            Dim t As New Thread(Sub()
                                    conn.Run()
                                    SyncLock Conns : Conns.Remove(conn) : End SyncLock
                                End Sub) With {.IsBackground = True}
            SyncLock Conns
                If Stopped Then c.Close() : Continue Do
                Conns.Add(conn, t)
            End SyncLock
            t.Start()
        Loop
    End Sub

    ''' <summary>Service stop: ends every session and waits until each has closed (rolled back); start: serves again.</summary>
    Sub ServiceControl(stopping As Boolean)
        Dim ended As List(Of KeyValuePair(Of TdsConnection, Thread))
        SyncLock Conns
            Stopped = stopping
            ended = If(stopping, Conns.ToList(), New List(Of KeyValuePair(Of TdsConnection, Thread)))
        End SyncLock
        For Each c In ended
            c.Key.Kill()
        Next
        For Each c In ended
            c.Value.Join()
        Next
        Console.WriteLine("service " & If(stopping, "stopped, " & ended.Count & " sessions ended", "started"))
    End Sub

    ' SSRP: CLNT_BCAST_EX (2), CLNT_UCAST_EX (3), CLNT_UCAST_INST (4 + instance name) -> SVR_RESP (5).
    Sub BrowserLoop(u As UdpClient)
        Do
            Try
                Dim remote As IPEndPoint = Nothing
                Dim req = u.Receive(remote)
                If req.Length = 0 Then Continue Do
                If (req(0) = &HF0 OrElse req(0) = &HF1) AndAlso IPAddress.IsLoopback(remote.Address) AndAlso
                   String.Equals(Encoding.ASCII.GetString(req, 1, req.Length - 1).TrimEnd(ChrW(0)), Instance, StringComparison.OrdinalIgnoreCase) Then
                    ServiceControl(req(0) = &HF0) : Continue Do
                End If
                If Stopped Then Continue Do
                If req(0) = 4 Then
                    Dim name = Encoding.ASCII.GetString(req, 1, req.Length - 1).TrimEnd(ChrW(0))
                    If Not String.Equals(name, Instance, StringComparison.OrdinalIgnoreCase) Then Continue Do
                ElseIf req(0) <> 2 AndAlso req(0) <> 3 Then
                    Continue Do
                End If
                Dim text = Encoding.ASCII.GetBytes("ServerName;" & Environment.MachineName.ToUpperInvariant() & ";InstanceName;" & Instance &
                                                   ";IsClustered;No;Version;15.0.2000.5;tcp;" & Port & ";;")
                Dim resp(text.Length + 2) As Byte
                resp(0) = 5 : resp(1) = CByte(text.Length And &HFF) : resp(2) = CByte(text.Length >> 8)
                text.CopyTo(resp, 3)
                u.Send(resp, resp.Length, remote)
            Catch ex As SocketException
            End Try
        Loop
    End Sub

End Module
