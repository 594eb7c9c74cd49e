' Stand-in for System.Data.OleDb (see OleDbConnection.vb): a command runs on SQLite. "?" placeholders
' bind in the order the parameters were added. Only the T-SQL that SQLite cannot run is rewritten.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        LongVarWChar = 203
    End Enum

    Public Class OleDbParameter
        Public ParameterName As String
        Public Value As Object
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Items As New List(Of OleDbParameter)

        Public Function AddWithValue(ByVal ParameterName As String, ByVal Value As Object) As OleDbParameter
            Dim objParameter As New OleDbParameter With {.ParameterName = ParameterName, .Value = Value}
            Items.Add(objParameter)
            Return objParameter
        End Function

        Public Function Add(ByVal ParameterName As String, ByVal Type As OleDbType) As OleDbParameter
            ' The OleDbType is ignored and the value starts as Nothing, which binds as DBNull,
            ' whereas the real collection gives the parameter that type.
            Return AddWithValue(ParameterName, Nothing)
        End Function

        Public Sub Clear()
            Items.Clear()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String = ""
        Public Property Connection As OleDbConnection
        ''' <summary>
        ''' CommandType and CommandTimeout are never read when the command runs, unlike OleDb, where
        ''' both change how the command is executed.
        ''' </summary>
        Public Property CommandType As CommandType = CommandType.Text
        Public Property CommandTimeout As Integer = 30
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal CommandText As String)
            Me.CommandText = CommandText
        End Sub

        Public Sub New(ByVal CommandText As String, ByVal Connection As OleDbConnection)
            Me.CommandText = CommandText
            Me.Connection = Connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using objCommand As SqliteCommand = CreateSqliteCommand()
                Return objCommand.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(CreateSqliteCommand())
        End Function

        Public Function ExecuteScalar() As Object
            Using objReader As OleDbDataReader = ExecuteReader()
                If objReader.Read() Then Return objReader.GetValue(0)
                Return Nothing
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Friend Function CreateSqliteCommand() As SqliteCommand
            If Connection Is Nothing OrElse Connection.State <> ConnectionState.Open Then
                ' The message always names ExecuteReader and also covers a missing Connection,
                ' whereas OleDb names the method that was called and reports a missing connection
                ' separately.
                Throw New InvalidOperationException("ExecuteReader requires an open and available Connection. The connection's current state is closed.")
            End If
            Dim objCommand As New SqliteCommand(ToSqlite(CommandText), Connection.Inner)
            For Each objParameter As OleDbParameter In Parameters.Items
                Dim objValue As Object = objParameter.Value
                ' Dates go as text in this format and Booleans as 1 or 0, where OleDb would pass
                ' them on as typed values.
                If TypeOf objValue Is Date Then objValue = CDate(objValue).ToString("yyyy-MM-dd HH:mm:ss")
                If TypeOf objValue Is Boolean Then objValue = If(CBool(objValue), 1, 0)
                objCommand.Parameters.Add(New SqliteParameter With {.Value = If(objValue, DBNull.Value)})
            Next
            Return objCommand
        End Function

        ''' <summary>
        ''' T-SQL that SQLite does not take, each rewrite found by running a job: SELECT TOP n,
        ''' IDENTITY(1,1) with its clustered key (kept as UNIQUE), storage clauses, UPDATE t ... FROM t,
        ''' CONVERT(varchar(n), x, 120), SERVERPROPERTY('MachineName'), 'text' + column concatenation, the
        ''' column type (n)varchar(max) and ALTER TABLE t ADD of several columns (one ALTER per column).
        ''' </summary>
        Friend Shared Function ToSqlite(ByVal Sql As String) As String
            Sql = TopToLimit(Sql)
            Dim objAlter As Match = Regex.Match(Sql, "^\s*alter\s+table\s+(\S+)\s+add\s+(?!\()(.*,.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If objAlter.Success Then
                Sql = String.Join("; ", Array.ConvertAll(Regex.Split(objAlter.Groups(2).Value, ",(?![^(]*\))"),
                                                         Function(strColumn) "ALTER TABLE " & objAlter.Groups(1).Value & " ADD " & strColumn.Trim()))
            End If
            Sql = Regex.Replace(Sql, "^(\s*update\s+(\w+)\s+set\s.*?)\s+from\s+\2\s*$", "$1", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Regex.IsMatch(Sql, "IDENTITY\s*\(\s*1\s*,\s*1\s*\)", RegexOptions.IgnoreCase) Then
                Sql = Regex.Replace(Sql, "\bint\s+IDENTITY\s*\(\s*1\s*,\s*1\s*\)\s*(NOT\s+NULL)?", "INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
                Sql = Regex.Replace(Sql, "PRIMARY\s+KEY\s+CLUSTERED", "UNIQUE", RegexOptions.IgnoreCase)
            End If
            Sql = Regex.Replace(Sql, "\bCLUSTERED\b|\)\s*WITH\s*\([^)]*\)|\bON\s+\[PRIMARY\]", Function(m) If(m.Value.StartsWith(")"), ")", ""), RegexOptions.IgnoreCase)
            Sql = Regex.Replace(Sql, "convert\s*\(\s*varchar\s*\(\s*(\d+)\s*\)\s*,\s*([^,()]+?)\s*,\s*120\s*\)", "rtrim(substr($2,1,$1))", RegexOptions.IgnoreCase)
            Sql = Regex.Replace(Sql, "serverproperty\s*\(\s*'MachineName'\s*\)", "'" & Environment.MachineName.Replace("'", "''") & "'", RegexOptions.IgnoreCase)
            Sql = Regex.Replace(Sql, "('(?:[^']|'')*')\s*\+\s*(?=[\[A-Za-z_])", "$1 || ")
            Sql = Regex.Replace(Sql, "\b(n?varchar)\s*\(\s*max\s*\)", "$1", RegexOptions.IgnoreCase)
            Return Sql
        End Function

        ''' <summary>
        ''' Each "select top n" loses its "top n" and gets " LIMIT n" at the end of its own (sub)query:
        ''' before the bracket that closes it, or at the end of the text.
        ''' </summary>
        Private Shared Function TopToLimit(ByVal Sql As String) As String
            Dim objTop As Match = Regex.Match(Sql, "\bselect\s+(top\s+(\d+)\s+)", RegexOptions.IgnoreCase)
            If Not objTop.Success Then Return Sql
            Dim intDepth As Integer = 0
            Dim intEnd As Integer = Sql.Length
            Dim blnQuoted As Boolean = False
            For intChar As Integer = objTop.Index To Sql.Length - 1
                Select Case Sql(intChar)
                    Case "'"c : blnQuoted = Not blnQuoted
                    Case "("c : If Not blnQuoted Then intDepth += 1
                    Case ")"c
                        If Not blnQuoted Then intDepth -= 1
                        If intDepth < 0 Then intEnd = intChar : Exit For
                End Select
            Next
            Sql = Sql.Substring(0, intEnd) & " LIMIT " & objTop.Groups(2).Value & " " & Sql.Substring(intEnd)
            Return TopToLimit(Sql.Remove(objTop.Groups(1).Index, objTop.Groups(1).Length))
        End Function

    End Class

End Namespace
