' Stands in for Microsoft SQL Server (TDS over SQLite): a small TDS server on 127.0.0.1 that runs the
' program's T-SQL on SQLite, one SQLite file per database in the folder given on the command line.
' Usage: mono SqlServerStandIn.exe <data folder> [port]   (port 1433 when left out)
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program
    Function Main(args As String()) As Integer
        If args.Length < 1 Then
            Console.Error.WriteLine("usage: mono SqlServerStandIn.exe <data folder> [port]")
            Return 2
        End If
        Session.Folder = IO.Path.GetFullPath(args(0))
        IO.Directory.CreateDirectory(Session.Folder)
        Dim port = If(args.Length > 1, CInt(args(1)), 1433)
        Using New SqliteDb(IO.Path.Combine(Session.Folder, "master" & Session.Ext), True)
        End Using
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in (SQLite " & SqliteDb.Version & ") on 127.0.0.1," & port & ", databases in " & Session.Folder)
        Do
            Dim client = listener.AcceptTcpClient()
            Dim session As New Session(client)
            Dim worker As New Thread(AddressOf session.Run) With {.IsBackground = True}
            worker.Start()
        Loop
    End Function
End Module
