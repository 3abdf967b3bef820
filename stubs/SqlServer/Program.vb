' Stands in for Microsoft SQL Server for the DranoRix program: listens for TDS clients on 127.0.0.1 and
' hands their requests to PostgreSQL.
' Start: dotnet SqlServer.dll [port] [PostgreSQL connection string]   (defaults: 1433 and PgConnectionString)
Module Program
    Public PgConnectionString As String = "Host=127.0.0.1;Port=55432;Username=postgres;Database=mtmain34"

    Sub Main(args As String())
        Dim port = 1433
        If args.Length > 0 Then port = CInt(args(0))
        If args.Length > 1 Then PgConnectionString = args(1)
        Encoding.RegisterProvider(CodePagesEncodingProvider.Instance)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in on 127.0.0.1:" & port & ", PostgreSQL: " & PgConnectionString)
        Do
            Dim client = listener.AcceptTcpClient()
            Dim session As New TdsSession(client)
            Dim worker As New Thread(AddressOf session.Run)
            worker.IsBackground = True
            worker.Start()
        Loop
    End Sub
End Module
