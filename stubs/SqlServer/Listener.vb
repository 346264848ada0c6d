' Stand-in for SQL Server: the program. Listens for TDS clients on TCP (1433) and answers the SQL Browser on UDP (1434),
' so that "(local)", ".\SQLEXPRESS" and the other configured instance names reach it. Settings: App.config, or Name=Value
' arguments (Port, BrowserPort, Instances, DataFolder, Databases, DatabaseFolder).

Public Module Listener
    Private Function Setting(args As String(), name As String) As String
        Dim given = args.FirstOrDefault(Function(a) a.StartsWith(name & "=", StringComparison.OrdinalIgnoreCase))
        Return If(given IsNot Nothing, given.Substring(name.Length + 1), ConfigurationManager.AppSettings(name))
    End Function

    Public Sub Main(args As String())
        Dim home = AppDomain.CurrentDomain.BaseDirectory
        Catalog.DataFolder = Path.GetFullPath(Path.Combine(home, Setting(args, "DataFolder")))
        Catalog.DatabaseFolder = Path.GetFullPath(Path.Combine(home, Setting(args, "DatabaseFolder")))
        Catalog.Scripts = Setting(args, "Databases").Split(";"c)
        Dim port = CInt(Setting(args, "Port"))
        Dim tcp As New TcpListener(IPAddress.IPv6Any, port)
        tcp.Server.DualMode = True
        Try
            tcp.Start()
        Catch ex As SocketException
            Console.WriteLine("Port {0} not available: {1}", port, ex.Message)
            Environment.Exit(1)
        End Try
        Dim browser As New Thread(Sub() Browse(CInt(Setting(args, "BrowserPort")), port, Setting(args, "Instances").Split(";"c))) With {.IsBackground = True}
        browser.Start()
        Console.WriteLine("SQL Server stand-in on port {0}, databases from {1}", port, Catalog.DataFolder)
        Do
            Dim client = tcp.AcceptTcpClient()
            Dim worker As New Thread(Sub()
                                         Try
                                             Using client
                                                 client.NoDelay = True
                                                 Call New Session(New TdsChannel(client.GetStream())).Run()
                                             End Using
                                         Catch ex As Exception
                                             Console.WriteLine("connection ended: " & ex.Message)
                                         End Try
                                     End Sub) With {.IsBackground = True}
            worker.Start()
        Loop
    End Sub

    ''' <summary>SQL Server Resolution Protocol: CLNT_UCAST_INST (4) asks for one instance, CLNT_BCAST_EX/UCAST_EX (2, 3) for all.</summary>
    Private Sub Browse(browserPort As Integer, port As Integer, instances As String())
        Dim udp As UdpClient
        Try
            udp = New UdpClient(browserPort)
        Catch ex As SocketException
            Console.WriteLine("SQL Browser port {0} not available: {1}", browserPort, ex.Message)
            Return
        End Try
        Do
            Dim sender As New IPEndPoint(IPAddress.Any, 0)
            Dim request = udp.Receive(sender)
            If request.Length = 0 Then Continue Do
            Dim asked = instances.AsEnumerable()
            If request(0) = 4 Then
                Dim name = Encoding.ASCII.GetString(request, 1, request.Length - 1).TrimEnd(ChrW(0))
                asked = instances.Where(Function(i) i.Equals(name, StringComparison.OrdinalIgnoreCase))
            ElseIf request(0) <> 2 AndAlso request(0) <> 3 Then
                Continue Do
            End If
            If Not asked.Any() Then Continue Do
            ' Every listed instance name is answered with the same TCP port and the fixed version
            ' 10.50.1600.1, unlike SQL Server Browser, which reports each instance's own port and
            ' version.
            Dim text = String.Concat(asked.Select(Function(i) "ServerName;" & Session.ServerName & ";InstanceName;" & i & ";IsClustered;No;Version;10.50.1600.1;tcp;" & port & ";;"))
            Dim body = Encoding.ASCII.GetBytes(text)
            Dim answer = New Byte() {5, CByte(body.Length And 255), CByte(body.Length >> 8)}.Concat(body).ToArray()
            udp.Send(answer, answer.Length, sender)
        Loop
    End Sub
End Module
