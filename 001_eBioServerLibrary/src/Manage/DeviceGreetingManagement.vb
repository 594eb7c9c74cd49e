' Reads and writes device greetings through parameterized OleDb commands, using helpers inherited
' from DatabaseConnection. Every public method starts with setupDB and calls UnloadDB(True) in
' Finally, so the unload runs whether or not the command fails. An exception only sets
' objError.Message, which is left as it was on success.
Imports System.Data.OleDb
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Data.Master

Namespace Manage
''' <summary>
''' Greetings shown on devices (table DeviceGreetings): list, add, update and delete. Errors come
''' back in objError.Message, "" meaning success.
''' </summary>
Public Class DeviceGreetingManagement
    Inherits DatabaseConnection

    ''' <summary>
    ''' Greetings with their device's short name (vw_DeviceGreetings) matching FilterExpression, a
    ''' condition in SQL.
    ''' </summary>
    Public Shared Sub GetDeviceGreetingDetails(ByRef objDataView As DataView, ByVal FilterExpression As String, ByRef objError As ErrorObj)
        Try
            setupDB()
            Dim objDataSet As New DataSet
            ' FilterExpression must be a non-empty SQL condition because it is pasted after
            ' "where" as it is. If the call fails, objDataView keeps whatever the caller passed
            ' in.
            MyFill(New OleDbCommand("select * from ( " & vw_DeviceGreetings & " ) a where " & FilterExpression), objDataSet)
            objDataView = objDataSet.Tables(0).DefaultView
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    Public Shared Sub AddDeviceGreeting(ByVal objDeviceGreeting As DeviceGreeting, ByRef objError As ErrorObj)
        Try
            setupDB()
            Dim objCommand As New OleDbCommand("Insert into DeviceGreetings(GreetingType,StartTime,ValidMinutes,DeviceId,Content) values(?,?,?,?,?)")
            ' The command uses positional "?" markers, so parameters must be added in the column
            ' order of the SQL; AddDeviceGreetingParameters supplies the first five.
            AddDeviceGreetingParameters(objCommand, objDeviceGreeting)
            MyExecuteNonQuery(objCommand)
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    Public Shared Sub UpdateDeviceGreeting(ByVal objDeviceGreeting As DeviceGreeting, ByRef objError As ErrorObj)
        Try
            setupDB()
            Dim objCommand As New OleDbCommand("Update DeviceGreetings set GreetingType=?,StartTime=?,ValidMinutes=?,DeviceId=?,Content=? where DeviceGreetingId=?")
            AddDeviceGreetingParameters(objCommand, objDeviceGreeting)
            ' The id goes last because it fills the marker in the where clause, after the five set
            ' values.
            objCommand.Parameters.AddWithValue("?", objDeviceGreeting.DeviceGreetingId)
            MyExecuteNonQuery(objCommand)
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the greeting and its links to employees (EmployeesGreetings).
    ''' </summary>
    Public Shared Sub DeleteDeviceGreeting(ByVal DeviceGreetingId As Integer, ByRef objError As ErrorObj)
        Try
            setupDB()
            ' Employee links are removed first, then the greeting, each by its own command.
            Dim objCommand As New OleDbCommand("Delete From EmployeesGreetings where DeviceGreetingId=?")
            objCommand.Parameters.AddWithValue("?", DeviceGreetingId)
            MyExecuteNonQuery(objCommand)
            objCommand = New OleDbCommand("Delete From DeviceGreetings where DeviceGreetingId=?")
            objCommand.Parameters.AddWithValue("?", DeviceGreetingId)
            MyExecuteNonQuery(objCommand)
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    Private Shared Sub AddDeviceGreetingParameters(ByVal objCommand As OleDbCommand, ByVal objDeviceGreeting As DeviceGreeting)
        With objDeviceGreeting
            ' Nothing in any of the three text values is replaced by "", e.g. a greeting with no
            ' Content saves an empty string. ValidMinutes and DeviceId go in as they are.
            For Each objValue As Object In New Object() {If(.GreetingType, ""), If(.StartTime, ""), .ValidMinutes, .DeviceId, If(.Content, "")}
                objCommand.Parameters.AddWithValue("?", objValue)
            Next
        End With
    End Sub

End Class
End Namespace
