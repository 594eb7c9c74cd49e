Imports Mono.Data.Sqlite

''' <summary>
''' Test helper: a new database made from the shipped schema and seed, in a folder of its own that the
''' SQL Server stand-in serves, and the shipped Settings.txt beside the test assembly pointing at it.
''' </summary>
Public Class FreshDatabase
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "ebio-test-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly SettingsFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Settings.txt")

    Public Sub New()
        Directory.CreateDirectory(Folder)
        Use()
        Execute(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "eBioServer.sql")))
    End Sub

    ''' <summary>Points the library in this process at this database (as it was left by another test class).</summary>
    Public Sub Use()
        Environment.SetEnvironmentVariable("EBIO_SQL_DATA", Folder)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Settings.shipped.txt"), SettingsFile, True)
        DatabaseConnection.UnloadDB(True)
    End Sub

    ''' <summary>Runs SQL straight on the database file and gives the first column of the first row.</summary>
    Public Function Execute(ByVal Sql As String, ParamArray Values As Object()) As Object
        Using objConnection As New SqliteConnection("Data Source=" & Path.Combine(Folder, "eBioServer.db") & ";Journal Mode=WAL")
            objConnection.Open()
            Using objCommand As New SqliteCommand(Sql, objConnection)
                For Each objValue As Object In Values
                    objCommand.Parameters.Add(New SqliteParameter With {.Value = objValue})
                Next
                Return objCommand.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        DatabaseConnection.UnloadDB(True)
        Directory.Delete(Folder, True)
    End Sub

End Class
