' Stand-in for Microsoft SQL Server, the database server that VelleDex reaches through System.Data.SqlClient.
' It speaks TDS on 127.0.0.1 (Tds.vb) and keeps its database in a SQLite file (SqlTranslator.vb). It serves the one
' database its schema script defines, named as the script's file, and takes one login: <user> with <password>.
' Usage: mono SqlServerStandIn.exe <port> <dataDir> <schema.sql> <user> <password>
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program

    Function Main(args As String()) As Integer
        If args.Length < 5 Then
            Console.Error.WriteLine("usage: mono SqlServerStandIn.exe <port> <dataDir> <schema.sql> <user> <password>")
            Return 2
        End If
        Dim port As Integer = Integer.Parse(args(0))
        Dim dataDir As String = Path.GetFullPath(args(1))
        Dim schemaPath As String = Path.GetFullPath(args(2))
        Directory.CreateDirectory(dataDir)

        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:{0}, databases in {1}", port, dataDir)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            client.NoDelay = True
            Dim conn As New TdsConnection(client, dataDir, schemaPath, args(3), args(4))
            Dim t As New Thread(AddressOf conn.Run)
            t.IsBackground = True
            t.Start()
        Loop
    End Function

End Module
