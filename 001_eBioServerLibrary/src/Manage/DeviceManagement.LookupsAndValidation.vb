' Reads device, employee and lookup rows from the database and validates device, employee-code and
' parallel-database input before it is saved. Most data methods call setupDB first, then run one
' command through MyFill or MyExecuteReader, return results through ByRef parameters, and call
' UnloadDB in Finally. Failures are reported by setting objError.Message instead of throwing, so
' an empty message means success. Validation functions return "" when the input passes, or the
' message for the first check that fails. ValidateDevice runs its local checks first and then
' calls the three uniqueness checks, each of which queries Devices while leaving out the device's
' own row.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Data.Master
Imports eBioServerLibrary.Utilities
Namespace Manage
Partial Public Class DeviceManagement
    Inherits DatabaseConnection


    ''' <summary>
    ''' FilterExpression is appended after "and", so it must be a complete SQL condition such as
    ''' "Devices.DeviceId = 5". An empty filter leaves a dangling "and", and the resulting syntax
    ''' error is reported through objError. With the RIGHT JOIN, a status row that has no matching
    ''' device has a null DeviceId, which fails the not-in test, so such rows are dropped.
    ''' </summary>
    Public Shared Sub GetDeviceStatusLogsWithFilterExpression(ByRef objdataview As DataView, ByVal FilterExpression As String, ByRef objError As ErrorObj)
        Try
            setupDB()
            Dim ds As DataSet
            Dim cmd As New OleDbCommand
            cmd.CommandText = "SELECT Devices.DeviceId, Devices.DeviceFName, Devices.DeviceDirection, Devices.DeviceSName, Devices.SerialNumber, " & _
                   "Devices.ConnectionType, Devices.IpAddress, Devices.BaudRate, Devices.ComPort, Devices.LastLogDownloadDate, Devices.CommKey, " & _
                   "Devices.TransactionStamp, Devices.LastPing, Devices.DeviceType, Devices.OpStamp, DevicesStatus.DeviceStatus, " & _
                   "DevicesStatus.LastDeviceStatusOn FROM Devices RIGHT JOIN DevicesStatus ON Devices.DeviceId = DevicesStatus.DeviceId " & _
                   "where Devices.DeviceId not in (1,2) and " & FilterExpression
            ds = New DataSet
            MyFill(cmd, ds)
            ' The view is built over the first table of a new DataSet. On error, objdataview keeps
            ' whatever the caller passed in.
            objdataview = ds.Tables(0).DefaultView
        Catch ex As Exception
            ' objError is not created here, so the caller must pass in an existing ErrorObj.
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as the status query, but joins DeviceConnectivityLogs, so the view holds
    ''' one row for each log entry. Devices with several logs appear several times.
    ''' </summary>
    Public Shared Sub GetDeviceConnectivityLogStatusWithFilterExpression(ByRef objdataview As DataView, ByVal FilterExpression As String, ByRef objError As ErrorObj)
        Try
            setupDB()
            Dim ds As DataSet
            Dim cmd As New OleDbCommand
            cmd.CommandText = "SELECT Devices.DeviceId, Devices.DeviceFName, Devices.DeviceDirection, Devices.DeviceSName, Devices.SerialNumber, " & _
                   "Devices.ConnectionType, Devices.IpAddress, Devices.BaudRate, Devices.ComPort, Devices.LastLogDownloadDate, Devices.CommKey, " & _
                   "Devices.TransactionStamp, Devices.LastPing, Devices.DeviceType, Devices.OpStamp, DeviceConnectivityLogs.Status, " & _
                   "DeviceConnectivityLogs.StatusDateTime FROM Devices RIGHT JOIN DeviceConnectivityLogs ON Devices.DeviceId = DeviceConnectivityLogs.DeviceId " & _
                   "where Devices.DeviceId not in (1,2) and " & FilterExpression
            ds = New DataSet
            MyFill(cmd, ds)
            objdataview = ds.Tables(0).DefaultView
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    Public Shared Sub GetTCPIPDeviceDetails(ByRef objdataview As DataView, ByRef objError As ErrorObj)
        ' A fresh ErrorObj with an empty Message lets the caller test Message = "" afterwards,
        ' even if it passed in Nothing.
        objError = New ErrorObj
        objError.Message = ""
        Try
            setupDB()
            Dim cmd As New OleDbCommand
            ' The literal 'Tcp/IP' must match the stored ConnectionType exactly. It is the same
            ' literal that ValidateDevice uses to decide whether an IP address is required.
            cmd.CommandText = "Select * From Devices where DeviceId not in (1,2) and ConnectionType='Tcp/IP'"
            Dim ds As DataSet = New DataSet
            MyFill(cmd, ds)
            objdataview = ds.Tables(0).DefaultView
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub
    ''' <summary>
    ''' objDeviceList must already exist. Rows are appended and the list is not cleared first, so
    ''' calling this twice on one list duplicates every device.
    ''' </summary>
    Public Shared Sub GetDeviceNamesList(ByRef objDeviceList As ArrayList, ByRef objError As ErrorObj)
        Dim objOleDbDataReader As OleDbDataReader
        objError = New ErrorObj
        objError.Message = ""

        Dim objOleDbCommand As OleDbCommand
        Dim objRecordList As RecordList

        Try
            setupDB()
            objOleDbCommand = New OleDbCommand()
            objOleDbCommand.CommandText = "select * from Devices where DeviceId not in(1,2)"
            objOleDbDataReader = MyExecuteReader(objOleDbCommand)
            Do While objOleDbDataReader.Read
                objRecordList = New RecordList
                ' Each entry pairs DeviceId with DeviceSName. Devices 1 and 2 are left out, as in
                ' the other device listings.
                objRecordList.Id = objOleDbDataReader("DeviceId")
                objRecordList.Name = objOleDbDataReader("DeviceSName")
                objDeviceList.Add(objRecordList)
                objRecordList = Nothing
            Loop

        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the caller's dictionary with code-to-name pairs. Dictionary.Add throws if a code is
    ''' already present, whether from an earlier call or a repeated row. The empty Catch then stops
    ''' the loop silently, so rows after that point are missing and the caller is not told.
    ''' </summary>
    Public Shared Sub GetVerificationMode(ByRef objDict As Dictionary(Of String, String))
        Dim objOleDbDataReader As OleDbDataReader

        Dim objOleDbCommand As OleDbCommand
        Try
            setupDB()
            objOleDbCommand = New OleDbCommand()
            objOleDbCommand.CommandText = "select * from VerificationMode"
            objOleDbDataReader = MyExecuteReader(objOleDbCommand)
            Do While objOleDbDataReader.Read
                objDict.Add(objOleDbDataReader("VerifyMethodCode"), objOleDbDataReader("VerifyMethodName"))
            Loop

        Catch ex As Exception
        Finally
            UnloadDB(True)
        End Try
    End Sub
    ''' <summary>
    ''' Works the same way as GetVerificationMode, for AttendanceStates. A repeated code likewise
    ''' ends the load without any error being reported.
    ''' </summary>
    Public Shared Sub GetAttendanceStates(ByRef objDict As Dictionary(Of String, String))
        Dim objOleDbDataReader As OleDbDataReader

        Dim objOleDbCommand As OleDbCommand
        Try
            setupDB()
            objOleDbCommand = New OleDbCommand()
            objOleDbCommand.CommandText = "select * from AttendanceStates"
            objOleDbDataReader = MyExecuteReader(objOleDbCommand)
            Do While objOleDbDataReader.Read
                objDict.Add(objOleDbDataReader("AttStateCode"), objOleDbDataReader("AttStateName"))
            Loop

        Catch ex As Exception
        Finally
            UnloadDB(True)
        End Try
    End Sub
    Private Shared Function ValidateEmpRFID(ByVal RFID As String) As String
        ' The value is compared untrimmed, so an RFID of only spaces passes. Nothing compares
        ' equal to "" in VB, so a missing value fails.
        If RFID = "" Then Return "Please Enter RFID Card Number."
        Return ""
    End Function
    Public Shared Function ValidateEmpCode(ByVal EmpCode As String) As String
        ' VB Trim returns "" for Nothing, so both a missing code and a code of only spaces fail.
        If Trim(EmpCode) = "" Then Return "Please Enter Employee Code."

        Return ""
    End Function
    ''' <summary>
    ''' Checks run in a fixed order and the first failure is returned. When parallel download is
    ''' off, nothing else is checked.
    ''' </summary>
    Public Shared Function ValidateParallelDatabaseDetails(ByVal objParallelDatabaseDetails As ParallelDatabaseDetails) As String
        If Not objParallelDatabaseDetails.IsParallelDatabaseDowload Then Return ""

        If Trim(objParallelDatabaseDetails.DatabaseType) = "" Then Return "Please Select Database Type."
        If Trim(objParallelDatabaseDetails.ServerName) = "" Then Return "Please Enter Server Name."
        ' A database name is required only for these two exact type strings. Any other non-blank
        ' type passes without one.
        If objParallelDatabaseDetails.DatabaseType = "MS SQL Server" Or objParallelDatabaseDetails.DatabaseType = "My Sql" Then
            If Trim(objParallelDatabaseDetails.DatabaseName) = "" Then Return "Please Enter Database Name."
        End If
        If Trim(objParallelDatabaseDetails.TableName) = "" Then Return "Please Enter Table Name."
        ' Each reserved field's name and default value are checked only when its flag is set. The
        ' name is checked before the value.
        If objParallelDatabaseDetails.IsReservedField1 Then
            If Trim(objParallelDatabaseDetails.ReservedField1) = "" Then Return "Please Enter ReservedField1 Name."
            If Trim(objParallelDatabaseDetails.ReservedField1Value) = "" Then Return "Please Enter ReservedField1 Default Value."
        End If
        If objParallelDatabaseDetails.IsReservedField2 Then
            If Trim(objParallelDatabaseDetails.ReservedField2) = "" Then Return "Please Enter ReservedField2 Name."
            If Trim(objParallelDatabaseDetails.ReservedField2Value) = "" Then Return "Please Enter ReservedField2 value."
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Lengths are measured untrimmed with Len. A 250-character full name passes and 251 fails;
    ''' likewise a 50-character short name or location passes and 51 fails.
    ''' </summary>
    Public Shared Function ValidateDevice(ByVal objDevice As Device) As String
        If Trim(objDevice.DeviceFName) = "" Then Return "Please Enter Device Full Name."
        If Len(objDevice.DeviceFName) > 250 Then Return "Please Enter Device Full Name with less than 250 characters."

        If Trim(objDevice.DeviceSName) = "" Then Return "Please Enter Short Name."
        If Len(objDevice.DeviceSName) > 50 Then Return "Please Enter Short Name with less than 50 characters."

        If Trim(objDevice.SerialNumber) = "" Then Return "Please Enter Device Serial Number."
        ' An IP address is required only when ConnectionType is exactly "Tcp/IP". Other connection
        ' types may leave it blank.
        If Trim(objDevice.IpAddress) = "" And objDevice.ConnectionType = "Tcp/IP" Then Return "Please Enter Device Ip Address."

        ' DeviceLocation may be empty. Only its length is limited.
        If Not CommonFunctions.ValidateInteger(objDevice.CommKey) Then Return "Please Enter Comm Key as a numeric value."
        If Len(objDevice.DeviceLocation) > 50 Then Return "Please Enter Device Location with less than 50 characters."

        ' The database checks run only after every local check has passed, in the order full name,
        ' short name, serial number. A failing check is called a second time to obtain the message
        ' it returns.
        If ValidateDeviceFullName(objDevice.DeviceId, objDevice.DeviceFName) <> "" Then Return ValidateDeviceFullName(objDevice.DeviceId, objDevice.DeviceFName)
        If ValidateDeviceShortName(objDevice.DeviceId, objDevice.DeviceSName) <> "" Then Return ValidateDeviceShortName(objDevice.DeviceId, objDevice.DeviceSName)
        If ValidateDeviceSerialNumber(objDevice.DeviceId, objDevice.SerialNumber) <> "" Then Return ValidateDeviceSerialNumber(objDevice.DeviceId, objDevice.SerialNumber)
        Return ""
    End Function

    ''' <summary>
    ''' Any other device with the same short name makes this fail. Excluding the passed DeviceId
    ''' lets an existing device keep its own name when it is edited. A DeviceId that no row has
    ''' makes the check cover every device.
    ''' </summary>
    Public Shared Function ValidateDeviceShortName(ByVal DeviceId As Integer, ByVal DeviceShortName As String) As String
        Try
            setupDB()
            Dim objSqlCommand As New OleDbCommand("Select DeviceId From Devices  Where DeviceSName=  ?  and DeviceId <> " & DeviceId)
            ' A null name is bound as "", so it matches devices whose short name is empty.
            objSqlCommand.Parameters.AddWithValue("@DeviceSName", If(DeviceShortName, ""))
            Dim objSqlReader As OleDbDataReader
            objSqlReader = MyExecuteReader(objSqlCommand)
            If objSqlReader.Read Then
                Return "Device Short Name is Already Exists"
            End If
        Catch ex As Exception
            ' A database error comes back as the validation message. Callers therefore treat it as
            ' a failure, not as a pass.
            Return ex.Message
        Finally
            ' The Return statements inside Try still pass through here, so UnloadDB(False) runs on
            ' all three outcomes.
            UnloadDB(False)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Same pattern as the short-name check, applied to SerialNumber. Re-saving a device with its
    ''' own serial number passes.
    ''' </summary>
    Public Shared Function ValidateDeviceSerialNumber(ByVal DeviceId As Integer, ByVal SerialNumber As String) As String
        Try
            setupDB()
            Dim objSqlCommand As New OleDbCommand("Select DeviceId From Devices  Where SerialNumber=  ?  and DeviceId <> " & DeviceId)
            objSqlCommand.Parameters.AddWithValue("@SerialNumber", If(SerialNumber, ""))
            Dim objSqlReader As OleDbDataReader
            objSqlReader = MyExecuteReader(objSqlCommand)
            If objSqlReader.Read Then
                Return "Device Serial Number is Already Exists"
            End If
        Catch ex As Exception
            Return ex.Message
        Finally
            UnloadDB(False)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Same pattern as the short-name check, applied to DeviceFName.
    ''' </summary>
    Public Shared Function ValidateDeviceFullName(ByVal DeviceId As Integer, ByVal DeviceFullName As String) As String
        Try
            setupDB()
            Dim objSqlCommand As New OleDbCommand("Select DeviceId From Devices  Where DeviceFName=  ?  and DeviceId <> " & DeviceId)
            objSqlCommand.Parameters.AddWithValue("@DeviceFName", If(DeviceFullName, ""))
            Dim objSqlReader As OleDbDataReader
            objSqlReader = MyExecuteReader(objSqlCommand)
            If objSqlReader.Read Then
                Return "Device Full Name is Already Exists"
            End If
        Catch ex As Exception
            Return ex.Message
        Finally
            UnloadDB(False)
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Only the first matching row is used. If nothing matches, EmpName keeps the value it had on
    ''' entry.
    ''' </summary>
    Public Shared Sub GetEmpNameByEmpDeviceCode(ByVal EmpDeviceCode As String, ByRef EmpName As String, ByRef objError As ErrorObj)
        Try
            setupDB()
            Dim objOleDbDataReader As OleDbDataReader
            Dim objOleDbCommand As New OleDbCommand
            objOleDbCommand.CommandText = "select EmployeeName from Employees where EmployeeCodeInDevice= ?"
            objOleDbCommand.Parameters.AddWithValue("@EmployeeCodeInDevice", If(EmpDeviceCode, ""))
            objOleDbDataReader = MyExecuteReader(objOleDbCommand)
            If objOleDbDataReader.Read Then
                EmpName = objOleDbDataReader("EmployeeName")
            End If
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub
    Public Shared Sub GetEmpNameByEmpCode(ByVal EmpCode As String, ByRef EmpName As String, ByRef objError As ErrorObj)
        ' The validation result always overwrites Message, so an earlier message on objError is
        ' cleared when the code is valid. A blank code returns before the database is touched.
        objError.Message = ValidateEmpCode(EmpCode)
        If objError.Message <> "" Then Exit Sub
        Try
            setupDB()
            Dim objOleDbDataReader As OleDbDataReader
            Dim objOleDbCommand As New OleDbCommand
            objOleDbCommand.CommandType = CommandType.Text
            objOleDbCommand.CommandText = "select EmployeeName from Employees where EmployeeCode= ?"
            objOleDbCommand.Parameters.AddWithValue("@EmployeeCode", If(EmpCode, ""))
            objOleDbDataReader = MyExecuteReader(objOleDbCommand)
            If objOleDbDataReader.Read Then
                EmpName = objOleDbDataReader("EmployeeName")
            End If
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub
    ''' <summary>
    ''' Works in two steps: the device code is resolved to an EmployeeId, then that employee's
    ''' fingerprint rows are read. If the code matches no employee, EmpId stays 0 and the second
    ''' query runs with 0.
    ''' </summary>
    Public Shared Sub GetEmpFPByEmpDeviceCode(ByVal EmpDeviceCode As String, ByRef FP As String, ByRef FPID As String, ByRef objError As ErrorObj)
        Dim EmpId As Integer
        Try
            setupDB()
            Dim objOleDbDataReader, objOleDbDataReader1 As OleDbDataReader
            Dim objOleDbCommand As OleDbCommand
            Dim objOleDbCommand1 As New OleDbCommand("Select EmployeeId  From Employees where  EmployeeCodeInDevice=?")
            objOleDbCommand1.Parameters.AddWithValue("@EmployeeCodeInDevice", If(EmpDeviceCode, ""))
            objOleDbDataReader1 = MyExecuteReader(objOleDbCommand1)
            If objOleDbDataReader1.Read Then
                EmpId = objOleDbDataReader1("EmployeeId")
            End If
            ' Only rows with BioType 'FingerPrint' and BioVersion '9' are returned.
            objOleDbCommand = New OleDbCommand("select Bio,BioId from EmployeesBio where EmployeeId= " & EmpId & " and BioType='FingerPrint' and BioVersion='9'")
            objOleDbDataReader = MyExecuteReader(objOleDbCommand)
            Do While objOleDbDataReader.Read

                ' FP and FPID are appended to, not reset, and each value is followed by a comma.
                ' Two rows with BioIds 7 and 9 add "7,9," to FPID. Both strings keep row order, so
                ' the nth template pairs with the nth id.
                FP = FP + objOleDbDataReader("Bio") + ","
                FPID &= CStr(objOleDbDataReader("BioId")) & ","

            Loop
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub
    Public Shared Sub GetEmpRFIDAndGroupByEmpId(ByVal EmpId As Integer, ByRef EmpRFID As String, ByRef EmpGroup As String, ByRef objError As ErrorObj)
        Try
            setupDB()
            Dim objOleDbDataReader As OleDbDataReader
            Dim objOleDbCommand As New OleDbCommand
            ' EmpId is an Integer, so it is concatenated into the query as a number.
            objOleDbCommand.CommandText = "SELECT EmployeeRFIDNumber,EmployeeDeviceGroup from Employees where EmployeeId= " & EmpId
            objOleDbDataReader = MyExecuteReader(objOleDbCommand)
            ' When no row matches, both outputs keep their previous values. A null column cannot
            ' be converted to String, so it throws, and the error is reported through objError.
            If objOleDbDataReader.Read Then
                EmpRFID = objOleDbDataReader("EmployeeRFIDNumber")
                EmpGroup = objOleDbDataReader("EmployeeDeviceGroup")
            End If
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub
    Public Shared Sub GetEmpDetailsByEmpDeviceCode(ByVal EmpDeviceCode As String, ByRef objEmployee As Employee, ByRef objError As ErrorObj)
        Try
            setupDB()
            Dim objOleDbDataReader As OleDbDataReader
            Dim objOleDbCommand As New OleDbCommand
            ' The inner joins return a row only when the employee's company and department both
            ' exist. Otherwise objEmployee is left unchanged.
            objOleDbCommand.CommandText = "SELECT Employees.EmployeeName, Companies.CompanySName, Departments.DepartmentSname, Employees.Designation, Employees.Status FROM (Employees INNER JOIN Companies ON Employees.CompanyId = Companies.CompanyId) INNER JOIN Departments ON " & _
                                          " Employees.DepartmentId = Departments.DepartmentId where EmployeeCodeInDevice= ?"
            objOleDbCommand.Parameters.AddWithValue("@EmployeeCodeInDevice", If(EmpDeviceCode, ""))
            objOleDbDataReader = MyExecuteReader(objOleDbCommand)
            If objOleDbDataReader.Read Then

                objEmployee.EmployeeName = objOleDbDataReader("EmployeeName")
                objEmployee.CompanySName = objOleDbDataReader("CompanySName")
                objEmployee.DepartmentSName = objOleDbDataReader("DepartmentSname")
                objEmployee.Designation = objOleDbDataReader("Designation")
                objEmployee.Status = objOleDbDataReader("Status")
            End If
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this matches on EmployeeCodeInDevice. The inner join with EmployeesBio
    ''' means an employee with no bio row returns nothing.
    ''' </summary>
    Public Shared Sub GetEmpDetailsByEmpCode(ByVal EmpDeviceCode As String, ByRef objDeviceUser As DeviceUser, ByRef objError As ErrorObj)
        Try
            setupDB()
            Dim objOleDbDataReader As OleDbDataReader
            Dim objOleDbCommand As New OleDbCommand
            objOleDbCommand.CommandText = "SELECT Employees.EmployeeCodeInDevice, Employees.EmployeeName, EmployeesBio.BioId, EmployeesBio.Bio FROM Employees INNER JOIN EmployeesBio ON Employees.EmployeeId = EmployeesBio.EmployeeId" & _
                                          " where EmployeeCodeInDevice= ?"
            objOleDbCommand.Parameters.AddWithValue("@EmployeeCodeInDevice", If(EmpDeviceCode, ""))
            objOleDbDataReader = MyExecuteReader(objOleDbCommand)
            ' Only the first joined row is read, and the selected bio columns are not used.
            If objOleDbDataReader.Read Then
                objDeviceUser.UserName = objOleDbDataReader("EmployeeName")
                objDeviceUser.UserPin = objOleDbDataReader("EmployeeCodeInDevice")
                ' The privilege is always set to "Normal User", whatever is stored for the
                ' employee.
                objDeviceUser.Privilege = "Normal User"
            End If
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    ''' <summary>
    ''' Removes every fingerprint row for the employee and leaves other BioTypes in place. Deleting
    ''' zero rows is not treated as an error.
    ''' </summary>
    Public Shared Sub DeleteEmployeeFpByEmployeeId(ByVal EmployeeId As Integer, ByRef objError As ErrorObj)
        Try
            setupDB()
            Dim objSqlCommand As New OleDbCommand("Delete From EmployeesBio where EmployeeId= " & EmployeeId & " and BioType= 'FingerPrint'")
            MyExecuteNonQuery(objSqlCommand)
        Catch ex As Exception
            ' This method creates its own ErrorObj on failure, so Nothing may be passed in. On
            ' success objError is left as it was passed.
            objError = New ErrorObj
            objError.Message = ex.Message
        Finally
            UnloadDB(False)
        End Try
    End Sub
    ''' <summary>
    ''' There is no Try here, so a database exception propagates to the caller.
    ''' </summary>
    Public Shared Sub GetEmployeeIdByEmployeeDeviceCode(ByVal EmployeeDeviceCode As String, ByRef EmployeeId As Integer)
        Dim objSqlCommand As OleDbCommand
        Dim objSqlReader As OleDbDataReader
        setupDB()
        objSqlCommand = New OleDbCommand("Select EmployeeId  From Employees where EmployeeCodeInDevice=?")
        objSqlCommand.Parameters.AddWithValue("@EmployeeCodeInDevice", If(EmployeeDeviceCode, ""))
        objSqlReader = MyExecuteReader(objSqlCommand)
        ' Only the first match is used. When nothing matches, EmployeeId keeps its incoming value.
        If objSqlReader.Read Then
            EmployeeId = objSqlReader("EmployeeId")
        End If
    End Sub

End Class
End Namespace
