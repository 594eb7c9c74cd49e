' Stand-in for System.Data.OleDb (OLE DB providers exist only on Windows; Mono throws "OleDb is not
' implemented"). Compiled into the library as source, so it takes the place of the framework's classes.
' "Provider=sqloledb" (SQL Server) hands on to SQLite through Mono.Data.Sqlite: the server must be this
' machine (localhost, 127.0.0.1, ".", "(local)" or its name) and the database <name> is the file
' <name>.db in the server's data folder, the folder named by the environment variable EBIO_SQL_DATA
' (default: App_Data under the application's base directory). Other providers are not registered here.
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Private mConnectionString As String = ""
        Friend Inner As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal ConnectionString As String)
            mConnectionString = ConnectionString
        End Sub

        Public Property ConnectionString() As String
            Get
                Return mConnectionString
            End Get
            Set(ByVal Value As String)
                If State <> ConnectionState.Closed Then Throw New InvalidOperationException("The ConnectionString property cannot be changed while the connection is open.")
                mConnectionString = If(Value, "")
            End Set
        End Property

        Public ReadOnly Property Provider() As String
            Get
                Return Setting("Provider")
            End Get
        End Property

        Public ReadOnly Property State() As ConnectionState
            Get
                If Inner Is Nothing Then Return ConnectionState.Closed
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            If State = ConnectionState.Open Then Throw New InvalidOperationException("The connection is already open.")
            If Provider = "" Then Throw New InvalidOperationException("The ConnectionString property has not been initialized.")
            If Not Provider.Equals("sqloledb", StringComparison.OrdinalIgnoreCase) Then
                Throw New InvalidOperationException("The '" & Provider & "' provider is not registered on the local machine.")
            End If
            Dim strServer As String = Setting("Server")
            If Not {"localhost", "127.0.0.1", ".", "(local)", Environment.MachineName}.Contains(strServer, StringComparer.OrdinalIgnoreCase) Then
                Throw New InvalidOperationException("[DBNETLIB][ConnectionOpen (Connect()).]SQL Server does not exist or access denied.")
            End If
            Dim strDatabase As String = Setting("database")
            Dim strFile As String = Path.Combine(DataFolder(), strDatabase & ".db")
            If strDatabase = "" OrElse Not File.Exists(strFile) Then
                Throw New InvalidOperationException("Cannot open database """ & strDatabase & """ requested by the login. The login failed.")
            End If
            ' The web requests, the import loop and the service each hold their own connections:
            ' writers wait for each other, and readers do not block them (write-ahead log).
            Inner = New SqliteConnection("Data Source=" & strFile & ";Journal Mode=WAL")
            Inner.Open()
            Using objPragma As New SqliteCommand("PRAGMA busy_timeout=30000", Inner)
                objPragma.ExecuteNonQuery()
            End Using
        End Sub

        Public Sub Close()
            If Inner IsNot Nothing Then
                Inner.Dispose()
                Inner = Nothing
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        ''' <summary>
        ''' Only the "tables" collection: one row (TABLE_NAME, TABLE_TYPE "TABLE") per user table.
        ''' </summary>
        Public Function GetSchema(ByVal CollectionName As String, ByVal Restrictions As String()) As DataTable
            Dim objTable As New DataTable("Tables")
            objTable.Columns.Add("TABLE_NAME", GetType(String))
            objTable.Columns.Add("TABLE_TYPE", GetType(String))
            Using objCommand As New SqliteCommand("select name from sqlite_master where type='table' and name not like 'sqlite%' order by name", Inner), objReader As SqliteDataReader = objCommand.ExecuteReader()
                While objReader.Read()
                    objTable.Rows.Add(objReader.GetString(0), "TABLE")
                End While
            End Using
            Return objTable
        End Function

        Public Shared Function DataFolder() As String
            Dim strFolder As String = Environment.GetEnvironmentVariable("EBIO_SQL_DATA")
            If String.IsNullOrEmpty(strFolder) Then strFolder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "App_Data")
            Return strFolder
        End Function

        ''' <summary>
        ''' The value of one key=value pair of the connection string (keys ignore case and spaces).
        ''' </summary>
        Private Function Setting(ByVal Key As String) As String
            For Each strPair As String In mConnectionString.Split(";"c)
                Dim intEquals As Integer = strPair.IndexOf("="c)
                If intEquals > 0 AndAlso strPair.Substring(0, intEquals).Trim().Equals(Key, StringComparison.OrdinalIgnoreCase) Then
                    Return strPair.Substring(intEquals + 1).Trim()
                End If
            Next
            Return ""
        End Function

    End Class

End Namespace
