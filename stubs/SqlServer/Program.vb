' Stands in for Microsoft SQL Server: starts the TDS server of TdsServer.vb.
' Usage: mono SqlServer.exe <port> <database-file> <schema.sql>
Module Program
    Sub Main(args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 1433)
        Dim dbFile As String = If(args.Length > 1, args(1), "LPOsystem.db")
        Dim schema As String = If(args.Length > 2, args(2), "LPOsystem.sql")
        Dim server As New TdsServer(port, dbFile, schema)
        server.Start()
        Console.WriteLine("SqlServer listening on 127.0.0.1:" & server.Port)
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module
