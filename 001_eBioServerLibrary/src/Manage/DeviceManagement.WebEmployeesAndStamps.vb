' Handles the database work behind devices and employees: it finds or creates the employee for a
' device code, records each device operation once per serial number and execution time, reads the
' parallel-database settings row, writes transaction stamps and last-ping values onto devices, and
' copies a device log into an external database whose table and column names come from those
' settings. Each public method opens its own OleDb connection through setupDB1, passes its SQL
' through RefineQueryForWeb before running it, and closes and disposes the connection in Finally.
' The public methods report failures through the Message of an ErrorObj instead of throwing.
' UploadLogsToParallelDatabase needs a ParallelDatabaseDetails filled the way
' GetParallelDatabaseDetailsForWeb fills it.
Imports System.Data.OleDb
Imports System.Globalization
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Data.Master
Imports eBioServerLibrary.Utilities
Imports eBioServerLibrary.Data.Transaction

Namespace Manage
    Partial Public Class DeviceManagement
        Inherits DatabaseConnection


        ''' <summary>
        ''' Builds an INSERT for one device log and a SELECT that checks for an existing row, then
        ''' passes both to the MySQL helper or the general OleDb helper, depending on DatabaseType.
        ''' A configured column is used only when its name is neither empty nor a single space.
        ''' Reserved fields also need their Is flag to be nonzero. The column list and the value
        ''' list are built in two passes that use the same conditions in the same order, so the nth
        ''' column matches the nth value. Any change to one pass must be made in the other as well.
        ''' </summary>
        Private Shared Sub UploadLogsToParallelDatabase(ByVal objDeviceLogs As DeviceLogs, ByVal oParallelDatabaseDetails As ParallelDatabaseDetails, ByVal sSerialNumb As String)

            Dim sSqlQuery As String = ""
            With oParallelDatabaseDetails
                Try
                    ' Each column that is used adds "name,"; the last comma is removed after the
                    ' list is complete.
                    sSqlQuery = "Insert Into " & .TableName & "("

                    ' The check query gets its WHERE clause from the employee-code column. The
                    ' date and time columns are added after it as AND conditions that compare
                    ' against formatted literal text.
                    Dim sCheckingQuery = "Select 1 from " & .TableName

                    Dim objErrorObj As New ErrorObj
                    Dim sEmployeeCode As String = Nothing

                    If .EmployeeCode <> "" And .EmployeeCode <> " " Then
                        sSqlQuery &= .EmployeeCode & ","
                        sCheckingQuery &= " where " & .EmployeeCode & "=?"
                        ' The employee code is the only value that is not inlined. It matches the
                        ' "?" in both the insert and the check query and is handed to the helper
                        ' separately. A Nothing DeviceEmpCode becomes an empty string.
                        sEmployeeCode = If(objDeviceLogs.DeviceEmpCode, "")
                    End If

                    If .LogDateTime <> "" And .LogDateTime <> " " Then
                        sSqlQuery &= .LogDateTime & ","
                        ' LogDateInString is parsed with CDate and formatted again with the
                        ' configured .NET format string. For example, with the format "HH:mm" a
                        ' log at 9:05 in the evening is written as '21:05'.
                        sCheckingQuery &= " and " & .LogDateTime & "='" & CDate(objDeviceLogs.LogDateInString).ToString(.LogDateTimeFormat) & "'"
                    End If

                    If .LogDate <> "" And .LogDate <> " " Then
                        sSqlQuery &= .LogDate & ","
                        sCheckingQuery &= " and " & .LogDate & "='" & CDate(objDeviceLogs.LogDateInString).ToString(.LogDateFormat) & "'"
                    End If

                    If .LogTime <> "" And .LogTime <> " " Then
                        sSqlQuery &= .LogTime & ","
                        sCheckingQuery &= " and " & .LogTime & "='" & CDate(objDeviceLogs.LogDateInString).ToString(.LogTimeFormat) & "'"
                    End If

                    ' Direction, work code and serial number are inserted, but they are not part
                    ' of the duplicate check.
                    If .Direction <> "" And .Direction <> " " Then
                        sSqlQuery &= .Direction & ","
                    End If

                    If .WorkCode <> "" And .WorkCode <> " " Then
                        sSqlQuery &= .WorkCode & ","
                    End If

                    If .SerialNumb <> "" And .SerialNumb <> " " Then
                        sSqlQuery &= .SerialNumb & ","
                    End If

                    ' IsReservedField1 works as an on/off switch, and the column name must also be
                    ' set.
                    If .IsReservedField1 <> 0 Then
                        If .ReservedField1 <> "" And .ReservedField1 <> " " Then
                            sSqlQuery &= .ReservedField1 & ","
                        End If
                    End If

                    If .IsReservedField2 <> 0 Then
                        If .ReservedField2 <> "" And .ReservedField2 <> " " Then
                            sSqlQuery &= .ReservedField2 & ","
                        End If
                    End If

                    ' Everything from the last comma to the end is removed. If no column is
                    ' configured there is no comma, so LastIndexOf returns -1, Remove throws, and
                    ' the method ends in the Catch.
                    sSqlQuery = sSqlQuery.Remove(sSqlQuery.LastIndexOf(","))

                    sSqlQuery &= ") "

                    ' The values follow in the same order as the column list above.
                    sSqlQuery &= "Values("

                    If .EmployeeCode <> "" And .EmployeeCode <> " " Then
                        sSqlQuery &= "?,"
                    End If


                    If .LogDateTime <> "" And .LogDateTime <> " " Then
                        ' Uses the same formatted text as the check query, so a row inserted here
                        ' matches the check the next time the same log comes in.
                        sSqlQuery &= "'" & CDate(objDeviceLogs.LogDateInString).ToString(.LogDateTimeFormat) & "',"
                    End If

                    If .LogDate <> "" And .LogDate <> " " Then
                        sSqlQuery &= "'" & CDate(objDeviceLogs.LogDateInString).ToString(.LogDateFormat) & "',"
                    End If

                    If .LogTime <> "" And .LogTime <> " " Then
                        sSqlQuery &= "'" & CDate(objDeviceLogs.LogDateInString).ToString(.LogTimeFormat) & "',"
                    End If

                    If .Direction <> "" And .Direction <> " " Then
                        Dim sDirection As String = ""
                        ' A DeviceDirection equal to "in" selects the configured InValue; any
                        ' other value, including Nothing, selects OutValue.
                        sSqlQuery = sSqlQuery + "'" + IIf(objDeviceLogs.DeviceDirection = "in", .InValue, .OutValue) + "',"
                    End If

                    If .WorkCode <> "" And .WorkCode <> " " Then
                        ' The work code is written without quotes, so ToNumericLiteral rejects
                        ' non-numeric input before it reaches the SQL.
                        sSqlQuery &= ToNumericLiteral(objDeviceLogs.WorkCode) & ","
                    End If

                    If .SerialNumb <> "" And .SerialNumb <> " " Then
                        ' The serial number comes from the sSerialNumb argument, not from the log
                        ' record. Single quotes are doubled, so O'K is written as 'O''K'.
                        sSqlQuery &= "'" & Replace(sSerialNumb, "'", "''") & "',"
                    End If

                    If .IsReservedField1 <> 0 Then
                        If .ReservedField1 <> "" And .ReservedField1 <> " " Then
                            ' The reserved value is inserted exactly as stored in the settings, so
                            ' it must already be a valid SQL literal, including quotes for text.
                            sSqlQuery &= .ReservedField1Value & ","
                        End If
                    End If

                    If .IsReservedField2 <> 0 Then
                        If .ReservedField2 <> "" And .ReservedField2 <> " " Then
                            sSqlQuery &= .ReservedField2Value & ","
                        End If
                    End If

                    ' Removes the last comma of the value list, mirroring the step for the column
                    ' list.
                    sSqlQuery = sSqlQuery.Remove(sSqlQuery.LastIndexOf(","))

                    sSqlQuery &= ") "

                    Dim sConnectionString As String = ""
                    Dim sRef As String = ""
                    ' The settings keep the password in encrypted form; it is decrypted only to
                    ' build the connection string.
                    Dim sConnectionPassword As String = Encryption64.Decrypt(.DatabasePassword, "YOUR_ENCRYPTION_KEY")

                    ' DatabaseType must exactly match one of three strings. Any other value leaves
                    ' sConnectionString empty, and that empty string is still passed to the OleDb
                    ' helper.
                    If (.DatabaseType = "Oracle") Then
                        sRef = "OraOLEDB.Oracle"

                        ' Builds a full Oracle connect descriptor from ServerName, Port and
                        ' Service, so no alias has to be defined on the client machine.
                        Dim sData As Object = "(DESCRIPTION=(ADDRESS_LIST=(ADDRESS=(PROTOCOL=TCP)(HOST=" + .ServerName + ")(PORT=" + .Port + ")))" & "(CONNECT_DATA=(SERVICE_NAME=" + .Service + ")))"

                        sConnectionString = "Provider=" + sRef + ";User ID= " + Trim(.DatabaseUserName) + ";password= " + sConnectionPassword + ";Data Source= " + sData


                    ElseIf (.DatabaseType = "MS SQL Server") Then

                        Dim sConnectionType As String

                        ' An empty DatabaseUserName selects integrated Windows security, and the
                        ' decrypted password is then not used. The settings loader trims this
                        ' name, so a name made only of spaces also counts as empty.
                        sConnectionType = IIf(.DatabaseUserName = "", "Windows Authentication", "SQL Server Authentication")

                        If (sConnectionType <> "Windows Authentication") Then

                            sRef = "sqloledb"

                            sConnectionString = "Provider=" + sRef + ";Server=" + .ServerName + ";database=" + .DatabaseName + ";uid=" + .DatabaseUserName + ";password=" + sConnectionPassword
                        Else
                            sRef = "sqloledb"

                            sConnectionString = "Provider=" + sRef + ";Server=" + .ServerName + ";database=" + .DatabaseName + ";Integrated Security = true;Integrated Security = sspi"

                        End If
                    ElseIf (.DatabaseType = "My Sql") Then

                        ' MySQL is reached through an ODBC driver string rather than an OleDb
                        ' provider, which is why this case uses its own helper.
                        sConnectionString = "DRIVER={MySQL ODBC 5.1 Driver};SERVER=" + .ServerName + ";Port=" + .Port + ";DATABASE=" + .DatabaseName + ";UID=" + .DatabaseUserName + ";PASSWORD=" + sConnectionPassword + ";"

                    End If

                    ' objErrorObj is local to this method, so anything a helper writes into it is
                    ' not passed back to the caller.
                    objErrorObj.Message = ""
                    If (.DatabaseType = "My Sql") Then
                        AddDeviceLogsToParallelMySqlDatabase(sSqlQuery, sCheckingQuery, sConnectionString, objErrorObj, sEmployeeCode)

                    Else
                        ' Oracle and SQL Server both use the OleDb helper; the provider in the
                        ' connection string is the only difference.
                        AddDeviceLogsToParallelDatabase(sSqlQuery, sCheckingQuery, sConnectionString, objErrorObj, sEmployeeCode)

                    End If
                Catch ex As Exception

                End Try

            End With

        End Sub

        ''' <summary>
        ''' Parses with the invariant culture and NumberStyles.Float, which allows a sign, a decimal
        ''' point and an exponent, and returns invariant text, so the decimal separator is always
        ''' "." whatever the server culture. For example, "12" gives "12", "1e2" gives "100" and
        ''' "3.50" gives "3.50". Nothing becomes an empty string, which fails the parse and throws
        ''' FormatException.
        ''' </summary>
        Private Shared Function ToNumericLiteral(ByVal value As Object) As String
            Dim dNumber As Decimal
            If Not Decimal.TryParse(Convert.ToString(value, CultureInfo.InvariantCulture), NumberStyles.Float, CultureInfo.InvariantCulture, dNumber) Then
                Throw New FormatException("Work code is not numeric.")
            End If
            Return dNumber.ToString(CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Returns the id of the active employee whose EmployeeCodeInDevice equals the trimmed
        ''' device code. If there is no such employee, it creates one with default master data and
        ''' returns the new id. EmployeeName and CompanyId are filled only when an existing row is
        ''' found; for a new employee they keep the values the caller passed in.
        ''' </summary>
        Public Shared Sub getEmployeeIdbyDeviceCodeForWeb(ByVal DeviceCode As String, ByVal LoginUserId As Integer, ByRef EmployeeId As Integer, ByRef objError As ErrorObj, Optional ByRef EmployeeName As String = "", Optional ByRef CompanyId As Integer = 0)
            ' Setting EmployeeId to 0 here lets 0 mean "not found and not created". objError is
            ' replaced by a new object, so the caller may pass Nothing.
            EmployeeId = 0
            objError = New ErrorObj
            objError.Message = ""
            Dim objOleDbConnection As OleDbConnection
            Try
                Call setupDB1(objOleDbConnection)
                objOleDbConnection.Open()

                Dim objOleDbCommand As New OleDbCommand("Select EmployeeId,CompanyId, EmployeeName From Employees Where EmployeeCodeInDevice=?  and RecordStatus=1 ")
                objOleDbCommand.CommandType = CommandType.Text
                objOleDbCommand.Connection = objOleDbConnection
                objOleDbCommand.CommandText = RefineQueryForWeb(objOleDbCommand.CommandText, objOleDbConnection)
                objOleDbCommand.Parameters.AddWithValue("@DeviceCode", Trim(DeviceCode))
                Dim objOledbDataReader As OleDbDataReader
                objOledbDataReader = objOleDbCommand.ExecuteReader

                ' If several active rows share the device code, only the first row returned is
                ' used.
                If objOledbDataReader.Read Then
                    EmployeeId = CType(objOledbDataReader("EmployeeId"), Integer)
                    EmployeeName = CStr(objOledbDataReader("EmployeeName"))
                    CompanyId = CType(objOledbDataReader("CompanyId"), Integer)
                End If

                objOleDbCommand.Dispose()

                ' The new employee's code, name and device code are all set to the trimmed device
                ' code.
                If EmployeeId = 0 Then
                    Dim objEmp As New Employee
                    objEmp.EmployeeCode = Trim(DeviceCode)
                    objEmp.EmployeeName = Trim(DeviceCode)
                    objEmp.DeviceCode = Trim(DeviceCode)

                    ' The StringCode and NumericCode passed here are the values later stored in
                    ' the new row.
                    CommonFunctions.BreakStringIntoStringandNumber(objEmp.EmployeeCode, objEmp.StringCode, objEmp.NumericCode)
                    ' A new employee is placed under id 1 for company, department and category,
                    ' with the other fields set to fixed defaults.
                    objEmp.CompanySName = "Default"
                    objEmp.CompanyId = 1
                    objEmp.DepartmentSName = "Default"
                    objEmp.DepartmentId = 1
                    objEmp.CategorySName = "Default"
                    objEmp.CategoryId = 1
                    objEmp.EmployementType = "Permanent"
                    objEmp.Gender = "Male"
                    objEmp.Status = "Working"
                    objEmp.Designation = ""
                    objEmp.HolidayGroup = -1
                    objEmp.Grade = ""
                    objEmp.ShiftGroupId = 0
                    objEmp.Team = ""

                    ' The device code is checked against both EmployeeCode and
                    ' EmployeeCodeInDevice. This stops a second employee from being created when
                    ' an existing employee already has this code as their own EmployeeCode.
                    Dim objCheckCommand As New OleDbCommand("Select EmployeeId From Employees Where ( EmployeeCode=  ? or EmployeeCodeInDevice=? ) and EmployeeId <> " & objEmp.EmployeeId & " and RecordStatus=1 ", objOleDbConnection)
                    objCheckCommand.Parameters.AddWithValue("@EmployeeCode", Trim(objEmp.EmployeeCode))
                    objCheckCommand.Parameters.AddWithValue("@DeviceCode", Trim(objEmp.DeviceCode))

                    Dim objCheckReader As OleDbDataReader
                    objCheckReader = objCheckCommand.ExecuteReader()
                    ' If a matching row exists, nothing is inserted and the id stays at the value
                    ' objEmp already holds.
                    If Not objCheckReader.Read() Then
                        ' Any failure while inserting or reading the new id is ignored, and
                        ' objError is left unset; the returned id is then whatever objEmp holds.
                        Try
                            Dim strInsertQuery As String
                            ' Text that comes from the device is bound to "?" placeholders, while
                            ' fixed defaults are inlined. DOJ, DOR and DOC come from a new
                            ' Employee and are written as yyyy-MM-dd.
                            strInsertQuery = "Insert into Employees(EmployeeName,EmployeeCode,Gender,CompanyId,DepartmentId,Designation,CategoryId,EmployementType,Status,DOJ,DOR,DOC,EmployeeCodeInDevice,StringCode,NumericCode,Location,Grade,Team,HolidayGroup,ShiftGroupId,ShiftRosterId,RecordStatus) values(?,?,'" & Trim(objEmp.Gender) & "','" & objEmp.CompanyId & "','" & objEmp.DepartmentId & "','" & objEmp.Designation & "','" & objEmp.CategoryId & "','" & objEmp.EmployementType & "','" & objEmp.Status & "','" & objEmp.DOJ.ToString("yyyy-MM-dd") & "','" & objEmp.DOR.ToString("yyyy-MM-dd") & "','" & objEmp.DOC.ToString("yyyy-MM-dd") & "',?,?,?,'" & objEmp.Location & "','" & objEmp.Grade & "','" & objEmp.Team & "'," & objEmp.HolidayGroup & "," & objEmp.ShiftGroupId & "," & objEmp.ShiftRosterId & ",1)"

                            Dim objCommand As New OleDbCommand()

                            objCommand.Connection = objOleDbConnection
                            objCommand.CommandText = RefineQueryForWeb(strInsertQuery, objOleDbConnection)
                            ' OleDb binds "?" by position, not by name, so these five parameters
                            ' must stay in the placeholder order: name, code, device code,
                            ' StringCode, NumericCode.
                            objCommand.Parameters.AddWithValue("@EmployeeName", Trim(objEmp.EmployeeName))
                            objCommand.Parameters.AddWithValue("@EmployeeCode", Trim(objEmp.EmployeeCode))
                            objCommand.Parameters.AddWithValue("@DeviceCode", Trim(objEmp.DeviceCode))
                            ' Appending "" turns a Nothing code part into an empty string, so a
                            ' value is always bound.
                            objCommand.Parameters.AddWithValue("@StringCode", objEmp.StringCode & "")
                            objCommand.Parameters.AddWithValue("@NumericCode", objEmp.NumericCode & "")
                            objCommand.ExecuteNonQuery()
                            objCommand.Dispose()

                            ' The id of the row just inserted is taken as the largest EmployeeId
                            ' among active employees with this device code.
                            Dim SqlQuery As String = "Select max(EmployeeId) From Employees Where EmployeeCodeInDevice=? and RecordStatus=1"
                            Dim objMaxIdCommand As OleDbCommand
                            objMaxIdCommand = New OleDbCommand()
                            objMaxIdCommand.Connection = objOleDbConnection
                            objMaxIdCommand.CommandText = RefineQueryForWeb(SqlQuery, objOleDbConnection)
                            objMaxIdCommand.Parameters.AddWithValue("@DeviceCode", Trim(objEmp.DeviceCode))
                            Dim objOledbDataReader1 As OleDbDataReader
                            objOledbDataReader1 = objMaxIdCommand.ExecuteReader
                            If objOledbDataReader1.Read Then
                                ' MAX returns the newest id, so if an earlier active row had the
                                ' same device code, this still picks the row just added.
                                objEmp.EmployeeId = objOledbDataReader1(0)
                            End If

                        Catch ex As Exception

                        End Try


                    End If

                    EmployeeId = objEmp.EmployeeId
                End If


                ' On the normal path the first reader is closed only here, after all the follow-up
                ' commands on this connection have run.
                objOledbDataReader.Close()

            Catch ex As Exception
                ' An error outside the inner Try is reported here. EmployeeId may still be 0.
                objError.Message = ex.Message
            Finally
                objOLEDBCommand.Dispose()
                If objOleDbConnection.State <> ConnectionState.Closed Then objOleDbConnection.Close()
                objOleDbConnection.Dispose()
            End Try
        End Sub

        ''' <summary>
        ''' Inserts an operation log only if no row exists for the same serial number and execution
        ''' time, so repeated reports of the same operation are stored once. The caller must pass an
        ''' existing objError, because the Catch writes to it.
        ''' </summary>
        Public Shared Sub AddDeviceOperationLogs(ByVal DeviceOperationLogCode As Integer, ByVal DeviceOperationLogExecutedOn As String, ByVal SerialNumber As String, ByRef objError As ErrorObj)
            Dim objOleDbConnection As OleDbConnection
            Try
                Call setupDB1(objOleDbConnection)
                objOleDbConnection.Open()

                Dim objOleDbCommand As New OleDbCommand("Select 1 from DeviceOperationLogs where SerialNumber=? and DeviceOperationLogExecutedOn=?")
                objOleDbCommand.CommandType = CommandType.Text
                objOleDbCommand.Connection = objOleDbConnection
                objOleDbCommand.CommandText = RefineQueryForWeb(objOleDbCommand.CommandText, objOleDbConnection)
                ' Appending "" turns Nothing into an empty string, so the "?" placeholders are
                ' always bound.
                objOleDbCommand.Parameters.AddWithValue("@SerialNumber", SerialNumber & "")
                objOleDbCommand.Parameters.AddWithValue("@DeviceOperationLogExecutedOn", DeviceOperationLogExecutedOn & "")
                Dim objOledbDataReader As OleDbDataReader
                objOledbDataReader = objOleDbCommand.ExecuteReader
                objOleDbCommand.Dispose()

                ' A row already exists when Read succeeds; in that case nothing is written.
                If Not objOledbDataReader.Read Then

                    ' The integer code is inlined in the SQL; execution time and serial number
                    ' bind to the two "?" placeholders in that order.
                    Dim objOleDbCommand1 As New OleDbCommand("Insert into DeviceOperationLogs(DeviceOperationLogCode, DeviceOperationLogExecutedOn, SerialNumber) values(" & DeviceOperationLogCode & ",?,?)")
                    objOleDbCommand1.CommandType = CommandType.Text
                    objOleDbCommand1.Connection = objOleDbConnection
                    objOleDbCommand1.CommandText = RefineQueryForWeb(objOleDbCommand1.CommandText, objOleDbConnection)
                    objOleDbCommand1.Parameters.AddWithValue("@DeviceOperationLogExecutedOn", DeviceOperationLogExecutedOn & "")
                    objOleDbCommand1.Parameters.AddWithValue("@SerialNumber", SerialNumber & "")
                    objOleDbCommand1.ExecuteNonQuery()

                End If

                objOledbDataReader.Close()
            Catch ex As Exception
                objError.Message = ex.Message
            Finally
                objOLEDBCommand.Dispose()
                If objOleDbConnection.State <> ConnectionState.Closed Then objOleDbConnection.Close()
                objOleDbConnection.Dispose()
            End Try
        End Sub

        ''' <summary>
        ''' Copies the first row of ParallelDatabaseDetails into the object passed in. If the table
        ''' is empty, the object is left unchanged and no error is set. objError must not be Nothing
        ''' on entry, because its Message is cleared first; the Catch replaces it with a new object.
        ''' </summary>
        Public Shared Sub GetParallelDatabaseDetailsForWeb(ByRef objParallelDatabaseDetails As ParallelDatabaseDetails, ByRef objError As ErrorObj)
            objError.Message = ""
            Dim objOleDbConnection As OleDbConnection
            Try
                Call setupDB1(objOleDbConnection)
                objOleDbConnection.Open()
                Dim objOledbDataReader As OleDbDataReader
                Dim objOleDbCommand As New OleDbCommand

                objOleDbCommand.CommandText = "select * from ParallelDatabaseDetails"
                objOleDbCommand.CommandType = CommandType.Text
                objOleDbCommand.Connection = objOleDbConnection
                objOleDbCommand.CommandText = RefineQueryForWeb(objOleDbCommand.CommandText, objOleDbConnection)
                objOledbDataReader = objOleDbCommand.ExecuteReader


                If objOledbDataReader.Read Then
                    objParallelDatabaseDetails.DatabaseName = objOledbDataReader("DatabaseName")
                    objParallelDatabaseDetails.DatabasePassword = objOledbDataReader("DatabasePassword")
                    objParallelDatabaseDetails.DatabaseType = objOledbDataReader("DatabaseType")
                    ' The user name is trimmed here; UploadLogsToParallelDatabase chooses Windows
                    ' security when this name is empty.
                    objParallelDatabaseDetails.DatabaseUserName = Trim(CStr(objOledbDataReader("DatabaseUserName")))
                    objParallelDatabaseDetails.EmployeeCode = objOledbDataReader("EmployeeCode")
                    ' CInt and CStr throw on a NULL column. Control then moves to the Catch, and
                    ' the fields copied before that point keep their new values.
                    objParallelDatabaseDetails.IsReservedField1 = CInt(objOledbDataReader("IsReservedField1"))
                    objParallelDatabaseDetails.IsReservedField2 = CInt(objOledbDataReader("IsReservedField2"))
                    objParallelDatabaseDetails.Port = objOledbDataReader("Port")
                    objParallelDatabaseDetails.ReservedField1 = objOledbDataReader("ReservedField1")
                    objParallelDatabaseDetails.ReservedField1Value = objOledbDataReader("ReservedField1Value")
                    objParallelDatabaseDetails.ReservedField2 = objOledbDataReader("ReservedField2")
                    objParallelDatabaseDetails.ReservedField2Value = objOledbDataReader("ReservedField2Value")
                    objParallelDatabaseDetails.ServerName = objOledbDataReader("ServerName")
                    objParallelDatabaseDetails.Service = objOledbDataReader("Service")
                    objParallelDatabaseDetails.TableName = objOledbDataReader("TableName")
                    objParallelDatabaseDetails.WorkCode = objOledbDataReader("WorkCode")
                    ' The name IsParallelDatabaseDowload is used as it stands and must match the
                    ' column name in the table.
                    objParallelDatabaseDetails.IsParallelDatabaseDowload = CInt(objOledbDataReader("IsParallelDatabaseDowload"))
                    objParallelDatabaseDetails.LogTime = objOledbDataReader("LogTime")
                    objParallelDatabaseDetails.LogTimeFormat = objOledbDataReader("LogTimeFormat")
                    objParallelDatabaseDetails.LogDateTime = objOledbDataReader("LogDateTime")
                    objParallelDatabaseDetails.LogDateTimeFormat = objOledbDataReader("LogDateTimeFormat")
                    objParallelDatabaseDetails.LogDate = objOledbDataReader("LogDate")
                    objParallelDatabaseDetails.LogDateFormat = objOledbDataReader("LogDateFormat")
                    objParallelDatabaseDetails.Direction = objOledbDataReader("Direction")
                    objParallelDatabaseDetails.InValue = objOledbDataReader("InValue")
                    objParallelDatabaseDetails.OutValue = objOledbDataReader("OutValue")

                End If

                objOledbDataReader.Close()
                objOleDbCommand.Dispose()

            Catch ex As Exception
                objError = New ErrorObj
                objError.Message = ex.Message
            Finally
                objOLEDBCommand.Dispose()
                If objOleDbConnection.State <> ConnectionState.Closed Then objOleDbConnection.Close()
                objOleDbConnection.Dispose()
            End Try
        End Sub

        ''' <summary>
        ''' Sets TransactionStamp on every device with the given serial number. If no row matches,
        ''' nothing changes and no error is set. The stamp is bound first and the serial number
        ''' second, matching the order of the "?" placeholders.
        ''' </summary>
        Public Shared Sub UpdateDeviceTransactionStampBySerialNumber(ByVal SerialNumber As String, ByRef TransactionStamp As String, ByRef objErrorObj As ErrorObj)
            Dim objOleDbConnection As OleDbConnection
            Try
                Call setupDB1(objOleDbConnection)
                objOleDbConnection.Open()


                Dim objOleDBcommand As OleDbCommand
                objOleDBcommand = New OleDbCommand
                objOleDBcommand.CommandType = CommandType.Text
                objOleDBcommand.Connection = objOleDbConnection
                objOleDBcommand.CommandText = "Update Devices set TransactionStamp=? where SerialNumber= ?"
                objOleDBcommand.CommandText = RefineQueryForWeb(objOleDBcommand.CommandText, objOleDbConnection)
                objOleDBcommand.Parameters.AddWithValue("@TransactionStamp", TransactionStamp & "")
                objOleDBcommand.Parameters.AddWithValue("@SerialNumber", SerialNumber & "")
                objOleDBcommand.ExecuteNonQuery()
                objOleDBcommand.Dispose()

            Catch ex As Exception
                ' objErrorObj must be an existing object, because only its Message is assigned.
                objErrorObj.Message = ex.Message
            Finally
                objOLEDBCommand.Dispose()
                If objOleDbConnection.State <> ConnectionState.Closed Then objOleDbConnection.Close()
                objOleDbConnection.Dispose()
            End Try

        End Sub

        ''' <summary>
        ''' Sets LastPing on every device with the given serial number. The parameters are bound in
        ''' placeholder order: the ping value first, then the serial number.
        ''' </summary>
        Public Shared Sub UpdateDeviceLastPingBySerialNumber(ByVal SerialNumber As String, ByRef LastPing As String, ByRef objErrorObj As ErrorObj)
            Dim objOleDbConnection As OleDbConnection
            Try
                Call setupDB1(objOleDbConnection)
                objOleDbConnection.Open()


                Dim objOleDBcommand As OleDbCommand
                objOleDBcommand = New OleDbCommand
                objOleDBcommand.CommandText = "Update Devices set LastPing =? where SerialNumber= ?"


                objOleDBcommand.CommandType = CommandType.Text
                objOleDBcommand.Connection = objOleDbConnection
                objOleDBcommand.CommandText = RefineQueryForWeb(objOleDBcommand.CommandText, objOleDbConnection)
                ' Appending "" turns a Nothing value into an empty string instead of leaving the
                ' parameter without a value.
                objOleDBcommand.Parameters.AddWithValue("@LastPing", LastPing & "")
                objOleDBcommand.Parameters.AddWithValue("@SerialNumber", SerialNumber & "")

                objOleDBcommand.ExecuteNonQuery()
                objOleDBcommand.Dispose()

            Catch ex As Exception
                ' objErrorObj must be an existing object, because only its Message is assigned.
                objErrorObj.Message = ex.Message
            Finally
                objOLEDBCommand.Dispose()
                If objOleDbConnection.State <> ConnectionState.Closed Then objOleDbConnection.Close()
                objOleDbConnection.Dispose()
            End Try

        End Sub

    End Class
End Namespace
