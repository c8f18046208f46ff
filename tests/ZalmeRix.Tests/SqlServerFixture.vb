Imports System.Data.SqlClient
Imports System.IO
Imports SqlServer

''' <summary>
''' The SQL Server stand-in started in-process once for all test classes of the "Database" collection:
''' a free port on 127.0.0.1 and a fresh temporary data folder holding src/Database/Schema.sql only.
''' Use: mark the class &lt;Collection("Database")&gt; and take a SqlServerFixture in its constructor.
'''   ConnectionString             ETA_TFONMAKINE_2024 (ETA_MASTERTLF and ETA_TFONTECH_2023 as DB..TABLE)
'''   Execute(sql, "@a", 1, ...)   runs SQL with name/value parameter pairs; returns the rows affected
'''   Scalar(sql, ...)             the first value of the first row
'''   Table(sql, ...)              all rows as a DataTable
''' Tests share the data, so each test uses its own codes and dates.
''' </summary>
Public Class SqlServerFixture
    Implements IDisposable
    Private ReadOnly _server As TdsServer
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "zalmerix-sql-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Dim root = AppDomain.CurrentDomain.BaseDirectory
        While Not File.Exists(Path.Combine(root, "src", "Database", "Schema.sql"))
            root = Path.GetDirectoryName(root.TrimEnd(Path.DirectorySeparatorChar))
        End While
        _server = New TdsServer(0, _folder, Path.Combine(root, "src", "Database", "Schema.sql"))
        _server.Start()
        ' Grid layouts the forms saved in an earlier run (LayoutPath = StartupPath\users) would be restored.
        For Each layouts In {Path.Combine(Application.StartupPath, "users"), Application.StartupPath & "\users"}
            If Directory.Exists(layouts) Then Directory.Delete(layouts, True)
        Next
    End Sub

    Public ReadOnly Property ConnectionString As String
        Get
            Return $"Data Source=127.0.0.1,{_server.Port};Initial Catalog=ETA_TFONMAKINE_2024;User ID=sa;Password=sa"
        End Get
    End Property

    Public Function Execute(sql As String, ParamArray params As Object()) As Integer
        Return Run(sql, params, Function(c) c.ExecuteNonQuery())
    End Function

    Public Function Scalar(sql As String, ParamArray params As Object()) As Object
        Return Run(sql, params, Function(c) c.ExecuteScalar())
    End Function

    Public Function Table(sql As String, ParamArray params As Object()) As DataTable
        Return Run(sql, params, Function(c)
                                    Dim t As New DataTable
                                    Using a As New SqlDataAdapter(c) : a.Fill(t) : End Using
                                    Return t
                                End Function)
    End Function

    Private Function Run(Of T)(sql As String, params As Object(), f As Func(Of SqlCommand, T)) As T
        Using cn As New SqlConnection(ConnectionString), c As New SqlCommand(sql, cn)
            For i = 0 To params.Length - 2 Step 2
                c.Parameters.AddWithValue(CStr(params(i)), If(params(i + 1), DBNull.Value))
            Next
            cn.Open()
            Return f(c)
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        SqlConnection.ClearAllPools()
        _server.Stop()
        Try
            Directory.Delete(_folder, True)
        Catch ex As IOException
        End Try
    End Sub
End Class

<CollectionDefinition("Database")>
Public Class DatabaseCollection
    Implements ICollectionFixture(Of SqlServerFixture)
End Class
