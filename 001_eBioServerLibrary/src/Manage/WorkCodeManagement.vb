' Keeps the WorkCodes table: two readers list the codes, one as a view of every column and one as
' id/name pairs, and three writers add, rename or delete a code. Every method opens the shared
' connection with setupDB and releases it with UnloadDB in Finally, even after Exit Sub or an
' exception. Add and update run ValidateWorkCode before touching the database, and add also
' refuses a code already in the table.
Imports System.Data.OleDb
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Data.Master

Namespace Manage
''' <summary>
''' Work codes (table WorkCodes): list, add, update and delete. Errors come back in
''' objError.Message, "" meaning success.
''' </summary>
Public Class WorkCodeManagement
    Inherits DatabaseConnection

    Public Shared Sub GetWorkCodeList(ByRef objDataView As DataView, ByRef objError As ErrorObj)
        Try
            setupDB()
            Dim objDataSet As New DataSet
            ' There is no filter or order, so the view holds every code in the order the database
            ' returns them.
            MyFill(New OleDbCommand("select WorkCode,WorkCodeName,Description from WorkCodes"), objDataSet)
            objDataView = objDataSet.Tables(0).DefaultView
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    ''' <summary>
    ''' Id is the code, Name its name.
    ''' </summary>
    Public Shared Sub GetWorkCodeNamesList(ByRef objWorkCodeList As ArrayList, ByRef objError As ErrorObj)
        Try
            setupDB()
            Dim objReader As OleDbDataReader = MyExecuteReader(New OleDbCommand("select WorkCode,WorkCodeName from WorkCodes"))
            ' Rows are appended to the list the caller passed in, so that list must already exist
            ' and keeps its earlier entries.
            Do While objReader.Read
                Dim objRecordList As New RecordList
                ' A code that CInt cannot convert, such as "A1", throws; the error lands in
                ' objError.Message, and the codes read before it stay in the list.
                objRecordList.Id = CInt(objReader("WorkCode"))
                objRecordList.Name = objReader("WorkCodeName")
                objWorkCodeList.Add(objRecordList)
            Loop
            objReader.Close()
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    Public Shared Sub AddWorkCode(ByVal objWorkCode As WorkCode, ByRef objError As ErrorObj)
        objError.Message = ValidateWorkCode(objWorkCode)
        If objError.Message <> "" Then Exit Sub
        Try
            setupDB()
            ' The duplicate test uses the trimmed code, the same value the insert writes, so " E1"
            ' and "E1" count as one code.
            Dim objCommand As New OleDbCommand("select WorkCode from WorkCodes where WorkCode=?")
            objCommand.Parameters.AddWithValue("?", Trim(objWorkCode.WorkCode))
            Dim objReader As OleDbDataReader = MyExecuteReader(objCommand)
            Dim blnExists As Boolean = objReader.Read
            objReader.Close()
            If blnExists Then
                objError.Message = "Work Code already exists."
                ' Exit Sub here still runs the Finally block, so the connection is unloaded.
                Exit Sub
            End If
            objCommand = New OleDbCommand("Insert into WorkCodes(WorkCode,WorkCodeName,Description) values(?,?,?)")
            objCommand.Parameters.AddWithValue("?", Trim(objWorkCode.WorkCode))
            objCommand.Parameters.AddWithValue("?", Trim(objWorkCode.WorkCodeName))
            ' A missing description is stored as an empty string.
            objCommand.Parameters.AddWithValue("?", If(objWorkCode.Description, ""))
            MyExecuteNonQuery(objCommand)
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the name and description of the code.
    ''' </summary>
    Public Shared Sub UpdateWorkCode(ByVal objWorkCode As WorkCode, ByRef objError As ErrorObj)
        objError.Message = ValidateWorkCode(objWorkCode)
        If objError.Message <> "" Then Exit Sub
        Try
            setupDB()
            ' The code is the key and is never changed here; a code not in the table matches no
            ' row.
            Dim objCommand As New OleDbCommand("Update WorkCodes set WorkCodeName=?,Description=? where WorkCode=?")
            objCommand.Parameters.AddWithValue("?", Trim(objWorkCode.WorkCodeName))
            objCommand.Parameters.AddWithValue("?", If(objWorkCode.Description, ""))
            objCommand.Parameters.AddWithValue("?", Trim(objWorkCode.WorkCode))
            MyExecuteNonQuery(objCommand)
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    Public Shared Sub DeleteWorkCode(ByRef WorkCode As String, ByRef objError As ErrorObj)
        Try
            setupDB()
            Dim objCommand As New OleDbCommand("Delete From WorkCodes where WorkCode=?")
            ' A null code becomes "", which matches only a row whose stored code is empty.
            objCommand.Parameters.AddWithValue("?", Trim(If(WorkCode, "")))
            MyExecuteNonQuery(objCommand)
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    ''' <summary>
    ''' The name must be given.
    ''' </summary>
    Private Shared Function ValidateWorkCode(ByVal objWorkCode As WorkCode) As String
        ' A name of only spaces counts as empty; the code itself is not checked here.
        If Trim(If(objWorkCode.WorkCodeName, "")) = "" Then Return "Please Enter Work Code Name."
        Return ""
    End Function

End Class
End Namespace
