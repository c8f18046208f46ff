' Stand-in for Microsoft SQL Server: speaks TDS on 127.0.0.1 and keeps each database in a SQLite file.
' Usage: SqlServer.exe [--port N] [--data FOLDER]. A new data folder first gets src/Database/Schema.sql,
' then stubs/SqlServer/Seed.sql.
Imports System.IO
Imports System.Threading

Module Program
    Function Main(args As String()) As Integer
        Dim port = 1433, data = "data"
        For i = 0 To args.Length - 2
            If args(i) = "--port" Then port = CInt(args(i + 1))
            If args(i) = "--data" Then data = args(i + 1)
        Next
        ' the repository root: the first folder above the program that holds src/Database/Schema.sql
        Dim root = AppDomain.CurrentDomain.BaseDirectory
        While root IsNot Nothing AndAlso Not File.Exists(Path.Combine(root, "src", "Database", "Schema.sql"))
            root = Path.GetDirectoryName(root.TrimEnd(Path.DirectorySeparatorChar))
        End While
        If root Is Nothing Then Console.Error.WriteLine("src/Database/Schema.sql not found above the program.") : Return 1
        Dim server As New TdsServer(port, data, Path.Combine(root, "src", "Database", "Schema.sql"), Path.Combine(root, "stubs", "SqlServer", "Seed.sql"))
        server.Start()
        Console.WriteLine($"SQL Server stand-in on 127.0.0.1:{server.Port}, data in {Path.GetFullPath(data)}")
        Thread.Sleep(Timeout.Infinite)
        Return 0
    End Function
End Module
