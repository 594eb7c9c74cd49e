' Stand-in for System.Data.OleDb (see OleDbConnection.vb): reader and adapter over SQLite results.
' Columns declared INTEGER (identities) come back as Int32, the type SQL Server gives for int.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataReader
        Inherits DbDataReader

        ' The rows are read in full when the command runs, so no SQLite statement stays open: a write
        ' made on the same connection while this reader is in use commits at once, as with SQL Server,
        ' instead of holding the database's write lock until the reader ends.
        Private ReadOnly mNames As New List(Of String)
        Private ReadOnly mTypes As New List(Of Type)
        Private ReadOnly mRows As New List(Of Object())
        Private ReadOnly mRecordsAffected As Integer
        Private mRow As Integer = -1
        Private mClosed As Boolean

        Friend Sub New(ByVal Command As SqliteCommand)
            Using objCommand As SqliteCommand = Command, objReader As SqliteDataReader = Command.ExecuteReader()
                For intField As Integer = 0 To objReader.FieldCount - 1
                    mNames.Add(objReader.GetName(intField))
                    Dim objType As Type = objReader.GetFieldType(intField)
                    If objType Is GetType(Long) AndAlso objReader.GetDataTypeName(intField).Equals("INTEGER", StringComparison.OrdinalIgnoreCase) Then objType = GetType(Integer)
                    mTypes.Add(objType)
                Next
                While objReader.Read()
                    Dim arrValues(objReader.FieldCount - 1) As Object
                    For intField As Integer = 0 To arrValues.Length - 1
                        arrValues(intField) = objReader.GetValue(intField)
                        If TypeOf arrValues(intField) Is Long AndAlso mTypes(intField) Is GetType(Integer) Then arrValues(intField) = CInt(arrValues(intField))
                    Next
                    mRows.Add(arrValues)
                End While
                mRecordsAffected = objReader.RecordsAffected
            End Using
        End Sub

        Public Overrides Function Read() As Boolean
            mRow += 1
            Return mRow < mRows.Count
        End Function

        ''' <summary>
        ''' Only marks the reader closed: Read and the getters still work afterwards, unlike OleDb,
        ''' which throws InvalidOperationException once the reader is closed.
        ''' </summary>
        Public Overrides Sub Close()
            mClosed = True
        End Sub

        ''' <summary>
        ''' Before the first Read or after the last, the row index is out of range, so this throws
        ''' ArgumentOutOfRangeException from the list, where OleDb throws InvalidOperationException.
        ''' </summary>
        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Return mRows(mRow)(ordinal)
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return mTypes(ordinal)
        End Function

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function GetValues(ByVal values As Object()) As Integer
            Dim intCount As Integer = Math.Min(values.Length, FieldCount)
            For intField As Integer = 0 To intCount - 1
                values(intField) = GetValue(intField)
            Next
            Return intCount
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return CStr(GetValue(ordinal))
        End Function

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return mNames(ordinal)
        End Function

        ' A column name matches ignoring case, as with SQL Server.
        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Dim intField As Integer = mNames.FindIndex(Function(strName) strName.Equals(name, StringComparison.OrdinalIgnoreCase))
            If intField < 0 Then Throw New IndexOutOfRangeException(name)
            Return intField
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return TypeOf GetValue(ordinal) Is DBNull
        End Function

        ''' <summary>
        ''' Gives the .NET type name, such as Int32 or String, where OleDb gives its provider type
        ''' name, such as DBTYPE_I4.
        ''' </summary>
        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return mTypes(ordinal).Name
        End Function

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return mNames.Count
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return mRows.Count > 0
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return mClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return mRecordsAffected
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        ''' <summary>
        ''' Only the first result set is kept, so a batch of several SELECT statements returns the
        ''' rows of the first alone.
        ''' </summary>
        Public Overrides Function NextResult() As Boolean
            Return False
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        ''' <summary>
        ''' These getters convert with Visual Basic's conversion functions, so a Long or a numeric
        ''' string is converted, where OleDb throws InvalidCastException unless the column holds
        ''' that type.
        ''' </summary>
        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return CBool(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return CByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer As Byte(), ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Throw New NotSupportedException()
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return CChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer As Char(), ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Throw New NotSupportedException()
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return CDate(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return CDec(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return CDbl(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return CSng(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return CType(GetValue(ordinal), Guid)
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return CShort(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return CInt(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return CLng(GetValue(ordinal))
        End Function

    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Function Fill(ByVal DataSet As DataSet) As Integer
            ' Fills the first table of the DataSet whatever its name, where OleDb, without table
            ' mappings, fills or adds the table named Table.
            If DataSet.Tables.Count = 0 Then DataSet.Tables.Add("Table")
            Return Fill(DataSet.Tables(0))
        End Function

        Public Function Fill(ByVal DataTable As DataTable) As Integer
            Dim intRows As Integer = 0
            Using objReader As OleDbDataReader = SelectCommand.ExecuteReader()
                ' Columns are added by name as the query returns them; a repeated name gets a number,
                ' as a data adapter names "CompanyId" twice "CompanyId" and "CompanyId1".
                Dim arrColumns(objReader.FieldCount - 1) As DataColumn
                For intField As Integer = 0 To objReader.FieldCount - 1
                    Dim strName As String = objReader.GetName(intField)
                    If DataTable.Columns(strName) IsNot Nothing AndAlso Array.IndexOf(arrColumns, DataTable.Columns(strName)) >= 0 Then
                        Dim intSuffix As Integer = 1
                        While DataTable.Columns.Contains(strName & intSuffix)
                            intSuffix += 1
                        End While
                        strName &= intSuffix
                    End If
                    arrColumns(intField) = If(DataTable.Columns(strName), DataTable.Columns.Add(strName, objReader.GetFieldType(intField)))
                Next
                While objReader.Read()
                    Dim objRow As DataRow = DataTable.NewRow()
                    For intField As Integer = 0 To arrColumns.Length - 1
                        objRow(arrColumns(intField)) = objReader.GetValue(intField)
                    Next
                    DataTable.Rows.Add(objRow)
                    intRows += 1
                End While
            End Using
            DataTable.AcceptChanges()
            Return intRows
        End Function
    End Class

End Namespace
