' Reads parallel-export settings from the local database, copies device and attendance log rows
' into a second database, and keeps a per-device queue of commands plus device lookups. Each
' method reports failure by writing the exception text to the caller's ErrorObj.Message instead of
' rethrowing, so callers must check Message after every call. The Add…Parallel… methods take
' finished insert and duplicate-check SQL and a connection string from the caller, and insert only
' when the check query returns no row. Commands queued by AddDeviceCommand start as 'Pending';
' GetDeviceCommandsBySerialNumber returns only pending ones, and UpdateDeviceCommandStatus changes
' a command's status so it stops being returned.
Option Strict Off
Option Explicit On
Imports System
Imports System.Data.OleDb
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Data.Master
Imports System.Data.SqlClient
Imports System.Web.Mail
Imports System.Data.Odbc
Imports System.Management
Imports Microsoft.Win32


Namespace Manage
Partial Public Class DeviceManagement : Inherits DatabaseConnection

#Region "Parallel Database Export"
    ''' <summary>
    ''' Fills the caller's ParallelDatabaseDetails from the first row of ParallelDatabaseDetails;
    ''' any further rows are ignored. If the table is empty, the object is left exactly as passed in
    ''' and Message stays empty, so "no settings" looks like success.
    ''' </summary>
    Public Shared Sub GetParallelDatabaseDetails(ByRef objParallelDatabaseDetails As eBioServerLibrary.Data.Master.ParallelDatabaseDetails, ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
        Dim objDataReader As OleDbDataReader
        ' Runs before the Try, so a Nothing objError raises NullReferenceException straight to the
        ' caller instead of being reported.
        objError.Message = ""
        Try
            ' setupDB opens access for MyExecuteReader, and the Finally block releases it with
            ' UnloadDB(False), so the release also happens when a read or cast fails.
            setupDB()
            Dim objDbCommand As OleDbCommand
            objDbCommand = New OleDbCommand
            objDbCommand.CommandText = "select * from ParallelDatabaseDetails"
            objDataReader = MyExecuteReader(objDbCommand)
            ' CStr and CInt throw on a DBNull column, which jumps to the Catch. Fields assigned
            ' before the failing column keep their new values, so after an error the object can be
            ' partly filled.
            If objDataReader.Read Then
                objParallelDatabaseDetails.DatabaseName = CStr(objDataReader("DatabaseName"))
                objParallelDatabaseDetails.DatabasePassword = CStr(objDataReader("DatabasePassword"))
                objParallelDatabaseDetails.DatabaseType = CStr(objDataReader("DatabaseType"))
                ' DatabaseUserName is the only value trimmed here; every other string keeps any
                ' surrounding spaces stored in the table.
                objParallelDatabaseDetails.DatabaseUserName = Trim(CStr(objDataReader("DatabaseUserName")))
                objParallelDatabaseDetails.EmployeeCode = CStr(objDataReader("EmployeeCode"))
                objParallelDatabaseDetails.IsReservedField1 = CInt(objDataReader("IsReservedField1"))
                objParallelDatabaseDetails.IsReservedField2 = CInt(objDataReader("IsReservedField2"))
                objParallelDatabaseDetails.Port = CStr(objDataReader("Port"))
                objParallelDatabaseDetails.ReservedField1 = CStr(objDataReader("ReservedField1"))
                objParallelDatabaseDetails.ReservedField1Value = CStr(objDataReader("ReservedField1Value"))
                objParallelDatabaseDetails.ReservedField2 = CStr(objDataReader("ReservedField2"))
                objParallelDatabaseDetails.ReservedField2Value = CStr(objDataReader("ReservedField2Value"))
                objParallelDatabaseDetails.ServerName = CStr(objDataReader("ServerName"))
                objParallelDatabaseDetails.Service = CStr(objDataReader("Service"))
                objParallelDatabaseDetails.TableName = CStr(objDataReader("TableName"))
                objParallelDatabaseDetails.WorkCode = CStr(objDataReader("WorkCode"))
                objParallelDatabaseDetails.IsParallelDatabaseDowload = CInt(objDataReader("IsParallelDatabaseDowload"))
                objParallelDatabaseDetails.LogTime = CStr(objDataReader("LogTime"))
                objParallelDatabaseDetails.LogTimeFormat = CStr(objDataReader("LogTimeFormat"))
                objParallelDatabaseDetails.LogDateTime = CStr(objDataReader("LogDateTime"))
                objParallelDatabaseDetails.LogDateTimeFormat = CStr(objDataReader("LogDateTimeFormat"))
                objParallelDatabaseDetails.LogDate = CStr(objDataReader("LogDate"))
                objParallelDatabaseDetails.LogDateFormat = CStr(objDataReader("LogDateFormat"))
                objParallelDatabaseDetails.Direction = CStr(objDataReader("Direction"))
                objParallelDatabaseDetails.InValue = CStr(objDataReader("InValue"))
                objParallelDatabaseDetails.OutValue = CStr(objDataReader("OutValue"))
                ' SerialNumber has its own Try, so a missing or null SerialNumber column sets
                ' SerialNumb to "" without failing the whole read.
                Try
                    objParallelDatabaseDetails.SerialNumb = CStr(objDataReader("SerialNumber"))
                Catch e As Exception
                    objParallelDatabaseDetails.SerialNumb = ""
                End Try


            End If
        Catch ex As Exception
            ' objError is ByRef, so the caller's variable is replaced by a fresh ErrorObj carrying
            ' only this message, not the object it passed in.
            objError = New eBioServerLibrary.Data.Common.ErrorObj
            objError.Message = ex.Message
        Finally
            ' UnloadDB runs on every path, including the empty-table path where the reader was
            ' never advanced past its end.
            UnloadDB(False)
        End Try
    End Sub

    ''' <summary>
    ''' Fills ParallelAttLogExportDetails from the first row of ParallelAttLogExportDetails in the
    ''' same way: an empty table leaves the object unchanged with an empty Message, and a null
    ''' column stops filling at that field and replaces objError.
    ''' </summary>
    Public Shared Sub GetAttendanceLogsParallelDatabaseDetails(ByRef objParallelAttLogExportDetails As eBioServerLibrary.Data.Master.ParallelAttLogExportDetails, ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
        Dim objDataReader As OleDbDataReader
        objError.Message = ""
        Try
            setupDB()
            Dim objDbCommand As OleDbCommand
            objDbCommand = New OleDbCommand
            objDbCommand.CommandText = "select * from ParallelAttLogExportDetails"
            objDataReader = MyExecuteReader(objDbCommand)
            ' Besides the connection settings, this row maps each attendance item (dates, in and
            ' out punches, leave, overtime, status) to a column name and format text, and every
            ' one of them is read as a string.
            If objDataReader.Read Then
                objParallelAttLogExportDetails.DatabaseName = CStr(objDataReader("DatabaseName"))
                objParallelAttLogExportDetails.DatabasePassword = CStr(objDataReader("DatabasePassword"))
                objParallelAttLogExportDetails.DatabaseType = CStr(objDataReader("DatabaseType"))
                objParallelAttLogExportDetails.DatabaseUserName = Trim(CStr(objDataReader("DatabaseUserName")))
                objParallelAttLogExportDetails.ServerName = CStr(objDataReader("ServerName"))
                objParallelAttLogExportDetails.Service = CStr(objDataReader("Service"))
                objParallelAttLogExportDetails.TableName = CStr(objDataReader("TableName"))
                objParallelAttLogExportDetails.DBPath = CStr(objDataReader("DBPath"))
                objParallelAttLogExportDetails.EmployeeCode = CStr(objDataReader("EmployeeCode"))
                objParallelAttLogExportDetails.IsReservedField1 = CInt(objDataReader("IsReservedField1"))
                objParallelAttLogExportDetails.IsReservedField2 = CInt(objDataReader("IsReservedField2"))
                objParallelAttLogExportDetails.IsReservedField3 = CInt(objDataReader("IsReservedField3"))
                objParallelAttLogExportDetails.Port = CStr(objDataReader("Port"))
                objParallelAttLogExportDetails.ReservedField1 = CStr(objDataReader("ReservedField1"))
                objParallelAttLogExportDetails.ReservedField1Value = CStr(objDataReader("ReservedField1Value"))
                objParallelAttLogExportDetails.ReservedField3 = CStr(objDataReader("ReservedField3"))
                objParallelAttLogExportDetails.ReservedField3Value = CStr(objDataReader("ReservedField3Value"))
                objParallelAttLogExportDetails.ReservedField2 = CStr(objDataReader("ReservedField2"))
                objParallelAttLogExportDetails.ReservedField2Value = CStr(objDataReader("ReservedField2Value"))

                ' The three IsReservedField flags and IsParallelDatabaseDowload are converted with
                ' CInt, so these columns must hold numbers; text or null here ends the read
                ' through the Catch.
                objParallelAttLogExportDetails.IsParallelDatabaseDowload = CInt(objDataReader("IsParallelDatabaseDowload"))
                objParallelAttLogExportDetails.AttendanceDate = CStr(objDataReader("AttendanceDate"))
                objParallelAttLogExportDetails.AttendanceDateFormat = CStr(objDataReader("AttendanceDateFormat"))
                objParallelAttLogExportDetails.EmployeeCode = CStr(objDataReader("EmployeeCode"))
                objParallelAttLogExportDetails.Company = CStr(objDataReader("Company"))
                objParallelAttLogExportDetails.Category = CStr(objDataReader("Category"))
                objParallelAttLogExportDetails.Department = CStr(objDataReader("Department"))
                objParallelAttLogExportDetails.Designation = CStr(objDataReader("Designation"))
                objParallelAttLogExportDetails.EmployementType = CStr(objDataReader("EmployementType"))
                objParallelAttLogExportDetails.InDate = CStr(objDataReader("InDate"))
                objParallelAttLogExportDetails.InDateFormat = CStr(objDataReader("InDateFormat"))
                objParallelAttLogExportDetails.InTime = CStr(objDataReader("InTime"))
                objParallelAttLogExportDetails.InTimeFormat = CStr(objDataReader("InTimeFormat"))
                objParallelAttLogExportDetails.InDevice = CStr(objDataReader("InDevice"))
                objParallelAttLogExportDetails.InLocation = CStr(objDataReader("InLocation"))
                objParallelAttLogExportDetails.outDate = CStr(objDataReader("OutDate"))
                objParallelAttLogExportDetails.outDateFormat = CStr(objDataReader("OutDateFormat"))
                objParallelAttLogExportDetails.outTime = CStr(objDataReader("OutTime"))
                objParallelAttLogExportDetails.outTimeFormat = CStr(objDataReader("OutTimeFormat"))
                objParallelAttLogExportDetails.outDevice = CStr(objDataReader("OutDevice"))
                objParallelAttLogExportDetails.outLocation = CStr(objDataReader("OutLocation"))
                objParallelAttLogExportDetails.ODDuration = CStr(objDataReader("ODDuration"))
                objParallelAttLogExportDetails.PunchRecords = CStr(objDataReader("PunchRecords"))
                objParallelAttLogExportDetails.ShiftName = CStr(objDataReader("ShiftName"))
                objParallelAttLogExportDetails.IsOnOD = CStr(objDataReader("IsOnOD"))
                objParallelAttLogExportDetails.LeaveType = CStr(objDataReader("LeaveType"))
                objParallelAttLogExportDetails.IsOnLeave = CStr(objDataReader("IsOnLeave"))
                objParallelAttLogExportDetails.OverTime = CStr(objDataReader("OverTime"))
                objParallelAttLogExportDetails.EarlyBy = CStr(objDataReader("EarlyBy"))
                objParallelAttLogExportDetails.LateBy = CStr(objDataReader("LateBy"))
                objParallelAttLogExportDetails.Duration = CStr(objDataReader("Duration"))
                objParallelAttLogExportDetails.StatusCode = CStr(objDataReader("StatusCode"))
                objParallelAttLogExportDetails.Status = CStr(objDataReader("Status"))

            End If
        Catch ex As Exception
            ' objError is replaced by a new ErrorObj here as well, so a reference the caller kept
            ' to its old object will not show this message.
            objError = New eBioServerLibrary.Data.Common.ErrorObj
            objError.Message = ex.Message
        Finally
            UnloadDB(False)
        End Try
    End Sub

    ''' <summary>
    ''' Runs DuplicacyCheckQuery on a new connection built from strConnectionString, then runs
    ''' InsertQuery on the same connection only if the check returns no row. Errors go into the
    ''' existing objError.Message without replacing the object, so objError must not be Nothing.
    ''' </summary>
    Public Shared Sub AddDeviceLogsToParallelDatabase(ByVal InsertQuery As String, ByVal DuplicacyCheckQuery As String, ByVal strConnectionString As String, ByRef objError As eBioServerLibrary.Data.Common.ErrorObj, Optional ByVal EmployeeCode As String = Nothing)
        Dim objDbCheckCommand As System.Data.OleDb.OleDbCommand
        Dim objDbInsertCommand As System.Data.OleDb.OleDbCommand
        Dim objDbConnection As System.Data.OleDb.OleDbConnection
        Dim objDataReader As System.Data.OleDb.OleDbDataReader
        Try
            objDbConnection = New System.Data.OleDb.OleDbConnection(strConnectionString)
            objDbCheckCommand = New System.Data.OleDb.OleDbCommand()

            objDbConnection.Open()
            objDbCheckCommand.Connection = objDbConnection
            objDbCheckCommand.CommandType = CommandType.Text
            objDbCheckCommand.CommandText = DuplicacyCheckQuery
            ' When EmployeeCode is given, it is bound to the first "?" of the check query and
            ' again to the first "?" of the insert query. OleDb binds by position, so each query
            ' needs exactly one placeholder for it; when EmployeeCode is Nothing, both queries
            ' must contain no placeholders.
            If EmployeeCode IsNot Nothing Then objDbCheckCommand.Parameters.AddWithValue("?", EmployeeCode)
            objDataReader = objDbCheckCommand.ExecuteReader
            ' Only whether a first row exists matters. For example, a check that finds an existing
            ' log for this employee and time skips the insert, and running the same call twice
            ' adds the row once.
            If objDataReader.Read() = False Then
                objDbInsertCommand = New System.Data.OleDb.OleDbCommand()
                objDbInsertCommand.Connection = objDbConnection
                objDbInsertCommand.CommandType = CommandType.Text
                objDbInsertCommand.CommandText = InsertQuery
                If EmployeeCode IsNot Nothing Then objDbInsertCommand.Parameters.AddWithValue("?", EmployeeCode)
                objDbInsertCommand.ExecuteNonQuery()

            End If
            ' Reached only on success; the Finally block closes the reader again if an exception
            ' skipped this line.
            objDataReader.Close()
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            ' VB locals without an initializer start as Nothing, so these checks skip objects that
            ' were never created, such as the insert command when the check found a row.
            If objDataReader IsNot Nothing AndAlso Not objDataReader.IsClosed Then
                objDataReader.Close()
            End If
            ' The insert command exists only when the check query returned no row.
            If objDbInsertCommand IsNot Nothing Then
                objDbInsertCommand.Dispose()
            End If
            If objDbCheckCommand IsNot Nothing Then
                objDbCheckCommand.Dispose()
            End If
            ' The connection is closed only when it is not already closed, and it is always
            ' disposed, which also covers a failed Open.
            If objDbConnection IsNot Nothing Then
                If objDbConnection.State <> ConnectionState.Closed Then
                    objDbConnection.Close()
                End If
                objDbConnection.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same check-then-insert flow as AddDeviceLogsToParallelDatabase, but it goes through an ODBC
    ''' connection, and ODBC also binds "?" placeholders by position, so the same one-placeholder
    ''' rule applies to EmployeeCode.
    ''' </summary>
    Public Shared Sub AddDeviceLogsToParallelMySqlDatabase(ByVal InsertQuery As String, ByVal DuplicacyCheckQuery As String, ByVal strConnectionString As String, ByRef objError As eBioServerLibrary.Data.Common.ErrorObj, Optional ByVal EmployeeCode As String = Nothing)

        Dim objMySqlDbCommand As System.Data.Odbc.OdbcCommand
        Dim objMyOdbcCommand As System.Data.Odbc.OdbcCommand
        Dim objMyOdbcConn As System.Data.Odbc.OdbcConnection
        Dim objMySqlDataReader As System.Data.Odbc.OdbcDataReader

        ' The connection and check command are created outside the Try, so an exception from
        ' assigning the connection string reaches the caller instead of objError.
        objMyOdbcConn = New System.Data.Odbc.OdbcConnection()
        objMySqlDbCommand = New System.Data.Odbc.OdbcCommand()

        ' strConnectionString must be an ODBC connection string; it is used unchanged.
        objMyOdbcConn.ConnectionString = strConnectionString

        Try
            objMyOdbcConn.Open()
            objMySqlDbCommand.Connection = objMyOdbcConn
            objMySqlDbCommand.CommandType = CommandType.Text
            objMySqlDbCommand.CommandText = DuplicacyCheckQuery
            If EmployeeCode IsNot Nothing Then objMySqlDbCommand.Parameters.AddWithValue("?", EmployeeCode)
            objMySqlDataReader = objMySqlDbCommand.ExecuteReader
            ' As in the OleDb version, any returned row counts as a duplicate and suppresses the
            ' insert.
            If objMySqlDataReader.Read = False Then
                objMyOdbcCommand = New System.Data.Odbc.OdbcCommand()
                objMyOdbcCommand.Connection = objMyOdbcConn
                objMyOdbcCommand.CommandType = CommandType.Text
                objMyOdbcCommand.CommandText = InsertQuery
                If EmployeeCode IsNot Nothing Then objMyOdbcCommand.Parameters.AddWithValue("?", EmployeeCode)
                objMyOdbcCommand.ExecuteNonQuery()
            End If
            objMySqlDataReader.Close()
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            ' Only the connection is closed and disposed here; the commands are not disposed.
            objMyOdbcConn.Close()
            objMyOdbcConn.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Check-then-insert for attendance rows with no bound parameters, so both queries must be
    ''' complete SQL. Both texts go through RefineQueryForWeb with this connection before it is
    ''' opened.
    ''' </summary>
    Public Shared Sub AddAttendanceLogsToParallelDatabase(ByVal InsertQuery As String, ByVal DuplicacyCheckQuery As String, ByVal strConnectionString As String, ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
        Dim objDbInsertCommand As System.Data.OleDb.OleDbCommand
        Dim objDbCheckCommand As System.Data.OleDb.OleDbCommand

        Dim objConn As OleDbConnection = New System.Data.OleDb.OleDbConnection(strConnectionString)
        ' Both commands are built outside the Try, so an exception from RefineQueryForWeb or from
        ' the connection constructor is not caught here and reaches the caller.
        objDbCheckCommand = New System.Data.OleDb.OleDbCommand(RefineQueryForWeb(DuplicacyCheckQuery, objConn), objConn)
        objDbInsertCommand = New System.Data.OleDb.OleDbCommand(RefineQueryForWeb(InsertQuery, objConn), objConn)

        Try
            objConn.Open()
            Dim objDataReader As OleDbDataReader
            objDataReader = objDbCheckCommand.ExecuteReader
            ' An existing row from the refined check query means the insert is skipped, so
            ' repeated exports of the same attendance record do not duplicate it.
            If objDataReader.Read = False Then
                objDbInsertCommand.ExecuteNonQuery()
            End If

        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            ' The reader is never closed on its own; closing the connection here ends it, and
            ' after that both commands are disposed.
            objConn.Close()
            objDbCheckCommand.Dispose()
            objDbInsertCommand.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' ODBC version of AddAttendanceLogsToParallelDatabase. It binds no parameters and does not
    ''' pass the queries through RefineQueryForWeb, so both texts are sent exactly as given.
    ''' </summary>
    Public Shared Sub AddAttendanceLogsToParallelMySqlDatabase(ByVal InsertQuery As String, ByVal DuplicacyCheckQuery As String, ByVal strConnectionString As String, ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
        Dim objMySqlDbCommand As System.Data.Odbc.OdbcCommand
        Dim objMyOdbcCommand As System.Data.Odbc.OdbcCommand
        Dim objMyOdbcConn As System.Data.Odbc.OdbcConnection
        Dim objMySqlDataReader As System.Data.Odbc.OdbcDataReader

        objMyOdbcConn = New System.Data.Odbc.OdbcConnection()
        objMySqlDbCommand = New System.Data.Odbc.OdbcCommand()

        objMyOdbcConn.ConnectionString = strConnectionString

        Try
            objMyOdbcConn.Open()
            objMySqlDbCommand.Connection = objMyOdbcConn
            objMySqlDbCommand.CommandType = CommandType.Text
            objMySqlDbCommand.CommandText = DuplicacyCheckQuery
            ' The check query runs first, and the insert command is only built when the check
            ' returns no row.
            objMySqlDataReader = objMySqlDbCommand.ExecuteReader
            If objMySqlDataReader.Read = False Then
                objMyOdbcCommand = New System.Data.Odbc.OdbcCommand()
                objMyOdbcCommand.Connection = objMyOdbcConn
                objMyOdbcCommand.CommandType = CommandType.Text
                objMyOdbcCommand.CommandText = InsertQuery
                objMyOdbcCommand.ExecuteNonQuery()
            End If
            objMySqlDataReader.Close()
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            objMyOdbcConn.Close()
            objMyOdbcConn.Dispose()
        End Try

    End Sub
#End Region

#Region "for device GUI based code..."

#Region "for Device Commands"

    ''' <summary>
    ''' Queues one command for the device with SerialNumber by inserting a DeviceCommands row whose
    ''' Status is the literal 'Pending'. Later, GetDeviceCommandsBySerialNumber selects that row.
    ''' </summary>
    Public Shared Sub AddDeviceCommand(ByVal SerialNumber As String, ByVal objDeviceCommand As eBioServerLibrary.Data.Master.DeviceCommand, ByVal CreationDate As String, ByVal ExecutionDate As String, ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
        Try
            setupDB()
            Dim objDeviceCmd As OleDbCommand
            ' The six "?" placeholders are bound by position. The parameter names are ignored, so
            ' the AddWithValue calls must stay in the column order Title, DeviceCommand,
            ' SerialNumber, Type, CreationDate, ExecutionDate.
            objDeviceCmd = New OleDbCommand("insert into DeviceCommands(Title, DeviceCommand, SerialNumber, Status, Type, CreationDate, ExecutionDate) values(?,?,?,'Pending',?,?,?)")
            ' Each Nothing value is stored as "" through If(x, ""), so no column receives a null
            ' from this method.
            objDeviceCmd.Parameters.AddWithValue("@Title", If(objDeviceCommand.Title, ""))
            objDeviceCmd.Parameters.AddWithValue("@DeviceCommand", If(objDeviceCommand.DeviceCommand, ""))
            objDeviceCmd.Parameters.AddWithValue("@SerialNumber", If(SerialNumber, ""))
            objDeviceCmd.Parameters.AddWithValue("@Type", If(objDeviceCommand.Type, ""))
            objDeviceCmd.Parameters.AddWithValue("@CreationDate", If(CreationDate, ""))
            objDeviceCmd.Parameters.AddWithValue("@ExecutionDate", If(ExecutionDate, ""))
            MyExecuteNonQuery(objDeviceCmd)

        Catch ex As Exception
            ' Message is set on the caller's existing object, so objError must not be Nothing when
            ' an error occurs.
            objError.Message = ex.Message
        Finally
            UnloadDB(False)
        End Try
    End Sub

    ''' <summary>
    ''' Appends the device's pending commands to objDeviceCommands without clearing it, so repeated
    ''' calls on the same list add duplicates. objError is ByVal, but ErrorObj is a reference type,
    ''' so setting Message still reaches the caller's object.
    ''' </summary>
    Public Shared Sub GetDeviceCommandsBySerialNumber(ByVal SerialNumber As String, ByVal objDeviceCommands As System.Collections.ArrayList, ByVal objError As eBioServerLibrary.Data.Common.ErrorObj)
        Dim objSerialNumberConnection As OleDbConnection
        Dim objDeviceCommand As eBioServerLibrary.Data.Master.DeviceCommand
        Dim objDataReader As OleDbDataReader
        Dim objDbCommand As OleDbCommand
        Try
            ' setupDB1 fills a connection owned only by this method, which opens, closes and
            ' disposes it, separate from the setupDB and UnloadDB pair used above.
            setupDB1(objSerialNumberConnection)
            objSerialNumberConnection.Open()
            ' Only rows with Status 'Pending' are returned, oldest DeviceCommandId first, so
            ' commands come back in the order AddDeviceCommand inserted them.
            objDbCommand = New OleDbCommand("SELECT * FROM DeviceCommands WHERE SerialNumber=? AND Status='Pending' ORDER BY DeviceCommandId asc")
            ' A Nothing serial becomes "", which matches only rows stored with an empty serial,
            ' such as those AddDeviceCommand wrote for a Nothing serial.
            objDbCommand.Parameters.AddWithValue("@SerialNumber", If(SerialNumber, ""))
            objDbCommand.CommandType = CommandType.Text
            objDbCommand.Connection = objSerialNumberConnection
            objDbCommand.CommandText = RefineQueryForWeb(objDbCommand.CommandText, objSerialNumberConnection)
            objDataReader = objDbCommand.ExecuteReader()
            ' Each row becomes a new DeviceCommand with Id, Type, Title and command text. Status
            ' and the dates are not copied, and a null in any of the read columns ends the loop
            ' through the Catch, leaving the commands already added in the list.
            While objDataReader.Read = True
                objDeviceCommand = New eBioServerLibrary.Data.Master.DeviceCommand
                objDeviceCommand.DeviceCommandId = CInt(objDataReader("DeviceCommandId"))
                objDeviceCommand.Type = CStr(objDataReader("Type"))
                objDeviceCommand.Title = CStr(objDataReader("Title"))
                objDeviceCommand.DeviceCommand = CStr(objDataReader("DeviceCommand"))
                objDeviceCommands.Add(objDeviceCommand)
            End While
            objDataReader.Close()
            objDbCommand.Dispose()
        Catch ex As Exception
            ' The list keeps whatever was added before the failure, so callers should check
            ' Message before using it.
            objError.Message = ex.Message
        Finally
            If objSerialNumberConnection.State <> ConnectionState.Closed Then
                objSerialNumberConnection.Close()
            End If
            objSerialNumberConnection.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Sets Status and ExecutionDate of one command. Any status other than 'Pending' removes the
    ''' command from later GetDeviceCommandsBySerialNumber results.
    ''' </summary>
    Public Shared Sub UpdateDeviceCommandStatus(ByVal DeviceCommandId As Integer, ByVal Status As String, ByVal ExecutionDate As String, ByRef objErrorObj As eBioServerLibrary.Data.Common.ErrorObj)
        Dim objDBConnection As OleDbConnection
        Dim objDbCommand As OleDbCommand
        Try
            setupDB1(objDBConnection)
            objDBConnection.Open()
            objDbCommand = New OleDbCommand()
            objDbCommand.CommandType = CommandType.Text
            objDbCommand.Connection = objDBConnection
            ' DeviceCommandId is an Integer, so it is written into the text as plain digits. For
            ' example, 42 gives "...WHERE DeviceCommandId=42", and only the two "?" placeholders
            ' take parameters.
            objDbCommand.CommandText = "update DeviceCommands set Status=? , ExecutionDate=? WHERE DeviceCommandId=" & DeviceCommandId
            ' Status is bound before ExecutionDate because the placeholders are positional and
            ' appear in that order in the SET clause.
            objDbCommand.Parameters.AddWithValue("@Status", If(Status, ""))
            objDbCommand.Parameters.AddWithValue("@ExecutionDate", If(ExecutionDate, ""))
            objDbCommand.CommandText = RefineQueryForWeb(objDbCommand.CommandText, objDBConnection)
            objDbCommand.ExecuteNonQuery()
            objDbCommand.Dispose()
        Catch ex As Exception
            objErrorObj.Message = ex.Message
        Finally
            If objDBConnection.State <> ConnectionState.Closed Then
                objDBConnection.Close()
            End If
            objDBConnection.Dispose()
        End Try
    End Sub
#End Region

#Region "for Device Error Messages"
    ''' <summary>
    ''' Inserts one DeviceErrorMessages row for a device, storing Nothing arguments as "". It uses
    ''' its own setupDB1 connection, which the Finally block closes and disposes.
    ''' </summary>
    Public Shared Sub AddDeviceErrorMessage(ByVal SerialNumber As String, ByVal ErrorMessage As String, ByVal LogStream As String, ByVal CreatedDate As String, ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
        Dim objDBConnection As OleDbConnection
        Dim objDbCommand As OleDbCommand
        Try
            setupDB1(objDBConnection)
            objDBConnection.Open()
            objDbCommand = New OleDbCommand()
            objDbCommand.CommandType = CommandType.Text
            objDbCommand.Connection = objDBConnection
            ' The four parameters below must follow the column order SerialNumber, ErrorMessage,
            ' LogStream, CreatedDate, because OleDb matches them to the "?" marks by position.
            objDbCommand.CommandText = "insert into DeviceErrorMessages(SerialNumber,ErrorMessage,LogStream,CreatedDate) values(?,?,?,?)"
            objDbCommand.Parameters.AddWithValue("@SerialNumber", If(SerialNumber, ""))
            objDbCommand.Parameters.AddWithValue("@ErrorMessage", If(ErrorMessage, ""))
            objDbCommand.Parameters.AddWithValue("@LogStream", If(LogStream, ""))
            objDbCommand.Parameters.AddWithValue("@CreatedDate", If(CreatedDate, ""))
            objDbCommand.CommandText = RefineQueryForWeb(objDbCommand.CommandText, objDBConnection)
            objDbCommand.ExecuteNonQuery()
            objDbCommand.Dispose()
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            If objDBConnection.State <> ConnectionState.Closed Then
                objDBConnection.Close()
            End If
            objDBConnection.Dispose()
        End Try
    End Sub
#End Region

#Region "for Devices"
    ''' <summary>
    ''' Writes OpStamp to every Devices row with this serial. An unknown serial updates zero rows
    ''' and reports no error. OpStamp is ByRef but only read, so the caller's value is unchanged.
    ''' </summary>
    Public Shared Sub UpdateDeviceOpStampBySerialNumber(ByVal SerialNumber As String, ByRef OpStamp As String, ByRef objErrorObj As eBioServerLibrary.Data.Common.ErrorObj)
        Dim objSerialNumberConnection As OleDbConnection
        Dim objDbCommand As OleDbCommand
        Try
            setupDB1(objSerialNumberConnection)
            objSerialNumberConnection.Open()
            objDbCommand = New OleDbCommand()
            objDbCommand.CommandType = CommandType.Text
            objDbCommand.Connection = objSerialNumberConnection
            ' OpStamp is the first placeholder and SerialNumber the second, which is the order the
            ' parameters are added.
            objDbCommand.CommandText = "Update Devices set OpStamp=? where SerialNumber= ?"
            objDbCommand.Parameters.AddWithValue("@OpStamp", If(OpStamp, ""))
            objDbCommand.Parameters.AddWithValue("@SerialNumber", If(SerialNumber, ""))
            objDbCommand.CommandText = RefineQueryForWeb(objDbCommand.CommandText, objSerialNumberConnection)
            objDbCommand.ExecuteNonQuery()
            objDbCommand.Dispose()
        Catch ex As Exception
            objErrorObj.Message = ex.Message
        Finally
            If objSerialNumberConnection.State <> ConnectionState.Closed Then
                objSerialNumberConnection.Close()
            End If
            objSerialNumberConnection.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Sets IsExists to True when a Devices row has this serial.
    ''' </summary>
    Public Shared Sub CheckExistenceOfDevice(ByVal SerialNumber As String, ByRef IsExists As Boolean, ByRef objErrorObj As eBioServerLibrary.Data.Common.ErrorObj)
        Dim objSerialNumberConnection As OleDbConnection
        Try
            setupDB1(objSerialNumberConnection)
            objSerialNumberConnection.Open()
            Dim objDataReader As OleDbDataReader
            Dim objDbCommand As OleDbCommand
            objDbCommand = New OleDbCommand()
            objDbCommand.CommandType = CommandType.Text
            objDbCommand.Connection = objSerialNumberConnection
            objDbCommand.CommandText = "select * from Devices where SerialNumber= ?"
            objDbCommand.Parameters.AddWithValue("@SerialNumber", If(SerialNumber, ""))
            objDbCommand.CommandText = RefineQueryForWeb(objDbCommand.CommandText, objSerialNumberConnection)
            objDataReader = objDbCommand.ExecuteReader
            ' IsExists is only ever set to True; when no row matches or an error occurs, it keeps
            ' the value the caller passed in, so callers should start it at False.
            If objDataReader.Read Then
                IsExists = True
            End If
            objDataReader.Close()
            objDbCommand.Dispose()
        Catch ex As Exception
            objErrorObj.Message = ex.Message
        Finally
            If objSerialNumberConnection.State <> ConnectionState.Closed Then
                objSerialNumberConnection.Close()
            End If
            objSerialNumberConnection.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Puts the DeviceId of the first Devices row with this serial into DeviceId. When no row
    ''' matches, DeviceId keeps the caller's value and Message stays empty.
    ''' </summary>
    Public Shared Sub GetDeviceIdBySerialNumber(ByVal SerialNumber As String, ByRef DeviceId As Integer, ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
        Dim objSerialNumberConnection As OleDbConnection
        Dim objDataReader As OleDbDataReader
        Try
            setupDB1(objSerialNumberConnection)
            objSerialNumberConnection.Open()
            Dim objDbCommand As OleDbCommand
            objDbCommand = New OleDbCommand
            objDbCommand.CommandType = CommandType.Text
            objDbCommand.Connection = objSerialNumberConnection
            objDbCommand.CommandText = "select * from Devices where SerialNumber= ?"
            objDbCommand.Parameters.AddWithValue("@SerialNumber", If(SerialNumber, ""))
            objDbCommand.CommandText = RefineQueryForWeb(objDbCommand.CommandText, objSerialNumberConnection)
            objDataReader = objDbCommand.ExecuteReader
            If objDataReader.Read Then
                ' The value goes through CStr and then CInt. For example, a stored 17 becomes "17"
                ' and then 17. A null DeviceId makes CStr throw, which leaves DeviceId unchanged
                ' and sets Message.
                DeviceId = CInt(CStr(objDataReader("DeviceId")))
            End If
            objDataReader.Close()
            objDbCommand.Dispose()
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            If objSerialNumberConnection.State <> ConnectionState.Closed Then
                objSerialNumberConnection.Close()
            End If
            objSerialNumberConnection.Dispose()
        End Try
    End Sub

#End Region
#End Region

End Class
End Namespace
