' Stand-in for Microsoft SQL Server: a server that speaks SQL Server's wire protocol (TDS) on
' 127.0.0.1 and keeps each database in one SQLite file. Usage: SqlServer.exe [port] [data folder]
Imports System.Net
Imports System.Net.Sockets

Module Program
    Sub Main(args As String())
        Dim port = If(args.Length > 0, CInt(args(0)), 1433)
        Db.Folder = IO.Path.GetFullPath(If(args.Length > 1, args(1), "data"))
        IO.Directory.CreateDirectory(Db.Folder)
        For Each t In {GetType(FnBuiltin), GetType(FnAdd), GetType(FnCv), GetType(FnSession)}
            SqliteFunction.RegisterFunction(t)
        Next
        Dim l As New TcpListener(IPAddress.Loopback, port)
        l.Start()
        Console.WriteLine("listening on 127.0.0.1:" & port)
        Console.Out.Flush()
        Do
            Dim c = l.AcceptTcpClient()
            c.NoDelay = True
            Dim t As New Threading.Thread(AddressOf New TdsConn(c).Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub
End Module
