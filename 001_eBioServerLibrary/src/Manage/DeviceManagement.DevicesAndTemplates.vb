' Stores and reads device records, device status history and employee biometric templates through
' OleDb commands for the DeviceManagement class. Each public shared method calls setupDB, runs its
' queries, copies any exception message into the caller's ByRef ErrorObj and calls UnloadDB in
' Finally, so failures reach the caller as a message rather than as an exception. AddEmployeeBio
' links a template to an employee by device code, creating a placeholder employee through
' EmployeeManagement.AddEmployee when none is active, and then inserts or updates the template
' row. UpdateDeviceById and DeleteDeviceById work on DeviceLogs and also on every table whose name
' contains DeviceLogs_. Text values are bound as positional ? parameters through AddTextParameter,
' while integer ids are concatenated into the SQL.
Imports System.Data.OleDb

Imports eBioServerLibrary.Data
Imports eBioServerLibrary.Utilities

Namespace Manage

    Partial Public Class DeviceManagement
        Inherits DatabaseConnection

        ''' <summary>
        ''' Keeps a history of status changes per device. If there is no earlier row, or the newest
        ''' row has a different status, a new row is inserted. If the newest row has the same
        ''' status, only its LastDeviceStatusOn is refreshed. For example, with "online" as the
        ''' newest row, calling with "online" updates that row's time, while calling with "offline"
        ''' adds a row. Times are written as local Now in yyyy-MM-dd HH:mm:ss form.
        ''' </summary>
        Public Shared Sub AddDeviceStatus(ByVal DeviceId As Integer, ByVal DeviceStatus As String, ByRef objError As Data.Common.ErrorObj)

            Try

                setupDB()
                Dim objCommand As OleDbCommand

                ' Sorting by DeviceStatusId descending makes the single Read below return the
                ' newest row for the device.
                objCommand = New OleDbCommand(" select * from DevicesStatus where DeviceId=" & DeviceId & " order by DeviceStatusId desc")
                Dim reader As OleDbDataReader = MyExecuteReader(objCommand)

                If reader.Read Then
                    If reader("DeviceStatus") <> DeviceStatus Then

                        Dim cmdInsertDeviceStatus As OleDbCommand
                        cmdInsertDeviceStatus = New OleDbCommand(" insert into DevicesStatus(DeviceId,DeviceStatus,LastDeviceStatusOn) values(" & DeviceId & ",?,'" & Now.ToString("yyyy-MM-dd HH:mm:ss") & "')")
                        AddTextParameter(cmdInsertDeviceStatus, "@DeviceStatus", DeviceStatus)
                        MyExecuteNonQuery(cmdInsertDeviceStatus)
                        cmdInsertDeviceStatus.Dispose()
                    Else
                        Dim cmdUpdate As OleDbCommand
                        ' Only the newest row, picked by its own DeviceStatusId, is touched, so
                        ' older history rows keep their times.
                        cmdUpdate = New OleDbCommand(" Update DevicesStatus set LastDeviceStatusOn='" & Now.ToString("yyyy-MM-dd HH:mm:ss") & "' where DeviceStatusId=" & reader("DeviceStatusId"))
                        MyExecuteNonQuery(cmdUpdate)
                        cmdUpdate.Dispose()
                    End If

                Else
                    Dim cmdInsertDeviceStatus As OleDbCommand
                    cmdInsertDeviceStatus = New OleDbCommand(" insert into DevicesStatus(DeviceId,DeviceStatus,LastDeviceStatusOn) values(" & DeviceId & ",?,'" & Now.ToString("yyyy-MM-dd HH:mm:ss") & "')")
                    AddTextParameter(cmdInsertDeviceStatus, "@DeviceStatus", DeviceStatus)
                    MyExecuteNonQuery(cmdInsertDeviceStatus)
                    cmdInsertDeviceStatus.Dispose()
                End If
                reader.Close()
                objCommand.Dispose()

            Catch ex As Exception
                objError.Message = ex.Message
            Finally
                UnloadDB(True)
            End Try
        End Sub

        ''' <summary>
        ''' Adds a device and returns its id through LastAddedDeviceId. ValidateDevice runs first
        ''' and returns a message string, and any non-empty message ends the call before the
        ''' database is opened. The insert starts TransactionStamp and OpStamp at '0' and LastPing
        ''' at the 1900-01-01 value.
        ''' </summary>
        Public Shared Sub AddDevice(ByRef LastAddedDeviceId As Integer, ByVal objDevice As Data.Master.Device, ByRef objError As Data.Common.ErrorObj)

            Try

                Dim objCmdDeviceInsert As OleDbCommand
                Dim objCmdLastAddId As OleDbCommand

                objError.Message = ValidateDevice(objDevice)
                If objError.Message <> "" Then
                    Exit Sub
                End If

                setupDB()

                ' OleDb binds ? markers by position, not by name, so the AddTextParameter calls
                ' below must stay in the same order as the columns. DeviceType is the tenth ?,
                ' after the three fixed literals. DownLoadType is written as an integer through
                ' CInt rather than as a parameter.
                objCmdDeviceInsert = New OleDbCommand("Insert into Devices(DeviceFName,DeviceSName,SerialNumber,DeviceDirection,ConnectionType,IpAddress,BaudRate,ComPort,CommKey,TransactionStamp,OpStamp,LastPing,DeviceType,DownLoadType,TimeZone,DeviceLocation,TimeOut) values(?,?,?,?,?,?,?,?,?,'0','0','1900-01-01',?," & CInt(objDevice.DownLoadType) & ",?,?,?)")
                AddTextParameter(objCmdDeviceInsert, "@DeviceFName", objDevice.DeviceFName)
                AddTextParameter(objCmdDeviceInsert, "@DeviceSName", objDevice.DeviceSName)
                AddTextParameter(objCmdDeviceInsert, "@SerialNumber", objDevice.SerialNumber)
                AddTextParameter(objCmdDeviceInsert, "@DeviceDirection", objDevice.DeviceDirection)
                AddTextParameter(objCmdDeviceInsert, "@ConnectionType", objDevice.ConnectionType)
                AddTextParameter(objCmdDeviceInsert, "@IpAddress", objDevice.IpAddress)
                AddTextParameter(objCmdDeviceInsert, "@BaudRate", objDevice.BaudRate)
                AddTextParameter(objCmdDeviceInsert, "@ComPort", objDevice.ComPort)
                AddTextParameter(objCmdDeviceInsert, "@CommKey", objDevice.CommKey)
                AddTextParameter(objCmdDeviceInsert, "@DeviceType", objDevice.DeviceType)
                AddTextParameter(objCmdDeviceInsert, "@TimeZone", objDevice.TimeZone)
                AddTextParameter(objCmdDeviceInsert, "@DeviceLocation", objDevice.DeviceLocation)
                AddTextParameter(objCmdDeviceInsert, "@TimeOut", objDevice.TimeOut)
                MyExecuteNonQuery(objCmdDeviceInsert)


                ' The new id is taken as the highest DeviceId of its serial number. If no row
                ' comes back, LastAddedDeviceId keeps the value the caller passed in.
                objCmdLastAddId = New OleDbCommand("Select max(DeviceId) From Devices Where SerialNumber=?")
                AddTextParameter(objCmdLastAddId, "@SerialNumber", objDevice.SerialNumber)
                Dim reader As OleDbDataReader = MyExecuteReader(objCmdLastAddId)

                If reader.Read Then
                    LastAddedDeviceId = reader(0)
                End If


            Catch ex As Exception
                objError.Message = ex.Message
            Finally
                UnloadDB(True)
            End Try
        End Sub


        ''' <summary>
        ''' Saves one biometric template for the employee whose active row (RecordStatus=1) has the
        ''' given EmployeeCodeInDevice. When no such employee exists, a placeholder employee is
        ''' added first. The password, RFID number and group are then written onto that employee.
        ''' Finally the template row keyed by EmployeeId, BioType, BioVersion and BioId is updated
        ''' if present and inserted otherwise.
        ''' </summary>
        Public Shared Sub AddEmployeeBio(ByVal objEmployeeBio As Data.Master.EmployeeBio, ByVal Password As String, ByVal RFIDCardNumber As String, ByRef EmployeeName As String, ByRef objError As Data.Common.ErrorObj)

            Try

                setupDB()

                Dim cmdbio As OleDbCommand

                Dim cmdUpdateEmployees As OleDbCommand

                Dim cmdGetEmployees As OleDbCommand
                cmdGetEmployees = New OleDbCommand("select EmployeeId,EmployeeName from Employees Where EmployeeCodeInDevice=? and RecordStatus=1")
                AddTextParameter(cmdGetEmployees, "@EmployeeCodeInDevice", objEmployeeBio.EmployeeCodeInDevice)


                Dim readerint As OleDbDataReader = MyExecuteReader(cmdGetEmployees)

                If readerint.Read Then
                    objEmployeeBio.EmployeeId = CInt(readerint("EmployeeId"))
                    ' EmployeeName is only set on this path. When a placeholder is created, the
                    ' caller's EmployeeName keeps the value it came in with.
                    EmployeeName = readerint("EmployeeName")
                Else

                    Dim objEmp As New eBioServerLibrary.Data.Master.Employee
                    Dim objError1 As New eBioServerLibrary.Data.Common.ErrorObj

                    ' The placeholder uses company, department and category 1. Its code, name and
                    ' device code all equal the device code. It has the fixed dates 1900-01-01 for
                    ' DOJ and DOC and 3000-01-01 for DOR.
                    objEmp.CompanyId = 1
                    objEmp.DepartmentId = 1
                    objEmp.CategoryId = 1
                    objEmp.Designation = ""
                    objEmp.EmployementType = "Permanent"
                    objEmp.Status = "Working"
                    objEmp.EmployeeCode = objEmployeeBio.EmployeeCodeInDevice
                    objEmp.EmployeeName = objEmployeeBio.EmployeeCodeInDevice
                    objEmp.DeviceCode = objEmployeeBio.EmployeeCodeInDevice
                    objEmp.Gender = "Male"
                    objEmp.DOJ = "1900-01-01"
                    objEmp.DOC = "1900-01-01"
                    objEmp.DOR = "3000-01-01"

                    ' If AddEmployee reports an error, its message is copied to the caller and the
                    ' method stops before any template is written. The Finally block still runs.
                    EmployeeManagement.AddEmployee(objEmp, objError1)
                    If objError1.Message <> "" Then
                        objError.Message = objError1.Message
                        Exit Sub
                    End If


                    setupDB()
                    Dim objCmdLastAddId As OleDbCommand
                    ' The placeholder's id is taken as the highest active EmployeeId of the device code.
                    objCmdLastAddId = New OleDbCommand("Select max(EmployeeId) From Employees where EmployeeCodeInDevice=? and RecordStatus=1")
                    ' This lookup trims the device code, while the search at the start of the
                    ' method binds it as given.
                    AddTextParameter(objCmdLastAddId, "@EmployeeCodeInDevice", Trim(objEmployeeBio.EmployeeCodeInDevice))
                    Dim readerLastId As OleDbDataReader = MyExecuteReader(objCmdLastAddId)

                    If readerLastId.Read Then
                        objEmployeeBio.EmployeeId = readerLastId(0)
                    End If

                End If


                Dim cmdUpdateDevicePassword As OleDbCommand
                ' Each of the three updates is limited to RecordStatus=1. AddTextParameter turns a
                ' Nothing password, RFID number or group into an empty string, so these columns
                ' are overwritten even when no value was given.
                cmdUpdateDevicePassword = New OleDbCommand("update Employees set EmployeeDevicePassword=? where EmployeeId=" & objEmployeeBio.EmployeeId & "  and RecordStatus=1")
                AddTextParameter(cmdUpdateDevicePassword, "@Password", Password)
                MyExecuteNonQuery(cmdUpdateDevicePassword)

                Dim cmdUpdateRFIDCardNumber As OleDbCommand
                cmdUpdateRFIDCardNumber = New OleDbCommand("update Employees set EmployeeRFIDNumber=? where EmployeeId=" & objEmployeeBio.EmployeeId & "   and RecordStatus=1")
                AddTextParameter(cmdUpdateRFIDCardNumber, "@RFIDCardNumber", RFIDCardNumber)
                MyExecuteNonQuery(cmdUpdateRFIDCardNumber)

                Dim cmdUpdateGroup As OleDbCommand
                cmdUpdateGroup = New OleDbCommand("update Employees set EmployeeDeviceGroup=? where EmployeeId=" & objEmployeeBio.EmployeeId & "   and RecordStatus=1")
                AddTextParameter(cmdUpdateGroup, "@Group", objEmployeeBio.Group)
                MyExecuteNonQuery(cmdUpdateGroup)


                '***************************************save Bio*****************************************

                cmdbio = New OleDbCommand("select 1 from EmployeesBio where EmployeeId= " & objEmployeeBio.EmployeeId & " and BioType=? and BioVersion=? and BioId=" & CInt(objEmployeeBio.BioId))
                AddTextParameter(cmdbio, "@BioType", objEmployeeBio.BioType)
                AddTextParameter(cmdbio, "@BioVersion", objEmployeeBio.BioVersion)

                ' The existence check matches all four key parts. The BioType parameter is added
                ' before BioVersion because that is the order of their ? markers in the query.
                Dim reader As OleDbDataReader = MyExecuteReader(cmdbio)
                Dim strbio As String = ""

                ' Only templates whose BioType is exactly "Face" go through Encryption64.Encrypt
                ' with the fixed key literal before storage. Every other type is stored as
                ' received.
                If objEmployeeBio.BioType = "Face" Then
                    Dim objEncryption As New Encryption64()
                    strbio = Encryption64.Encrypt(objEmployeeBio.Bio, "ENCRYPTION_KEY")
                Else
                    strbio = objEmployeeBio.Bio
                End If

                If reader.Read() Then

                    cmdUpdateEmployees = New OleDbCommand("Update EmployeesBio set Bio=? where EmployeeId=" & objEmployeeBio.EmployeeId & " and BioId=" & CInt(objEmployeeBio.BioId) & " and BioType=? and BioVersion=?")
                    ' In this update the Bio parameter comes first because Bio=? precedes the
                    ' BioType and BioVersion markers in the WHERE clause. LongVarWChar lets long
                    ' template text bind, and If(strbio, "") stores an empty string instead of
                    ' Nothing.
                    cmdUpdateEmployees.Parameters.Add("@Bio", OleDbType.LongVarWChar).Value = If(strbio, "")
                    AddTextParameter(cmdUpdateEmployees, "@BioType", objEmployeeBio.BioType)
                    AddTextParameter(cmdUpdateEmployees, "@BioVersion", objEmployeeBio.BioVersion)
                    MyExecuteNonQuery(cmdUpdateEmployees)


                Else

                    Dim cmdinsert As OleDbCommand

                    cmdinsert = New OleDbCommand
                    cmdinsert.CommandText = "Insert into EmployeesBio(EmployeeId,BioType,BioVersion,BioId,Bio) values(" & objEmployeeBio.EmployeeId & ",?,?," & CInt(objEmployeeBio.BioId) & ",?)"
                    AddTextParameter(cmdinsert, "@BioType", objEmployeeBio.BioType)
                    AddTextParameter(cmdinsert, "@BioVersion", objEmployeeBio.BioVersion)
                    ' In the insert, Bio is the last ? marker, so its parameter is added after
                    ' BioType and BioVersion.
                    cmdinsert.Parameters.Add("@Bio", OleDbType.LongVarWChar).Value = If(strbio, "")
                    MyExecuteNonQuery(cmdinsert)

                End If


            Catch ex As Exception
                objError.Message = ex.Message
            Finally
                UnloadDB(True)
            End Try
        End Sub

        ''' <summary>
        ''' Overwrites only the IpAddress column of one device row. An id with no matching row
        ''' changes nothing and reports no error.
        ''' </summary>
        Public Shared Sub UpdateDeviceIpAddressById(ByVal IpAddress As String, ByVal DeviceId As Integer, ByRef objErrorObj As Data.Common.ErrorObj)

            Try

                setupDB()
                Dim objCmdDeviceUp As OleDbCommand
                objCmdDeviceUp = New OleDbCommand("Update Devices set IpAddress=? where DeviceId=" & DeviceId)
                AddTextParameter(objCmdDeviceUp, "@IpAddress", IpAddress)
                MyExecuteNonQuery(objCmdDeviceUp)

            Catch ex As Exception
                objErrorObj.Message = ex.Message
            Finally
                UnloadDB(True)
            End Try
        End Sub

        ''' <summary>
        ''' Validates the device with ValidateDevice, then rewrites the Direction of its existing
        ''' log rows to match the new DeviceDirection, and only then updates the Devices row itself.
        ''' A log table that fails to update raises an exception, which leaves the Devices row
        ''' unchanged.
        ''' </summary>
        Public Shared Sub UpdateDeviceById(ByVal objDevice As Data.Master.Device, ByRef objErrorObj As Data.Common.ErrorObj)

            Dim strLogDirection As String

            Try

                Dim objCmdDeviceUp As OleDbCommand

                objErrorObj.Message = ValidateDevice(objDevice)
                If objErrorObj.Message <> "" Then
                    Exit Sub
                End If

                setupDB()

                ' Mapping: "in" and "out" are written to logs as they are, "altinout" clears the
                ' direction to an empty string, and "inout" becomes the "-" marker. Any other
                ' value leaves strLogDirection Nothing, which VB concatenates as an empty string, so it
                ' behaves like "altinout".
                Select Case objDevice.DeviceDirection
                    Case "in"
                        strLogDirection = "in"
                    Case "out"
                        strLogDirection = "out"
                    Case "altinout"
                        strLogDirection = ""
                    Case "inout"
                        strLogDirection = "-"
                End Select

                ' The "-" case (device direction "inout") copies each log row's own C1 column into
                ' Direction instead of writing one literal value.
                If strLogDirection = "-" Then

                    objCmdDeviceUp = New OleDbCommand("Update DeviceLogs set Direction = C1 where DeviceId=" & objDevice.DeviceId)
                    MyExecuteNonQuery(objCmdDeviceUp)
                    ' The fourth restriction is the table type, so GetSchema lists only user
                    ' tables. In a DataView filter, LIKE treats the underscore as an ordinary
                    ' character. So "%DeviceLogs_%" matches a name such as DeviceLogs_1 but not
                    ' plain DeviceLogs, which is why DeviceLogs is updated separately just above.
                    Dim restrt() As String = New String(3) {Nothing, Nothing, Nothing, "TABLE"}
                    Dim dtt1 As DataTable = objOLEConnection.GetSchema("tables", restrt)
                    Dim dvd1 As New DataView
                    dvd1 = New DataView(dtt1, "TABLE_NAME like  '%DeviceLogs_%'", "", DataViewRowState.CurrentRows)

                    Dim j4 As Integer = 0
                    ' The loop visits indexes 0 to Count-1 of the filtered table list. When no
                    ' DeviceLogs_ table exists, the loop body never runs.
                    While (j4 <= dvd1.ToTable().Rows.Count - 1)
                        objCmdDeviceUp = New OleDbCommand("Update " & dvd1.ToTable().Rows(j4)("TABLE_NAME") & " set Direction = C1 where DeviceId=" & objDevice.DeviceId)
                        MyExecuteNonQuery(objCmdDeviceUp)
                        j4 = j4 + 1
                    End While

                Else


                    ' Here the direction is written as a quoted literal: "in", "out", or an empty
                    ' string for "altinout" and for unmatched values.
                    objCmdDeviceUp = New OleDbCommand("Update DeviceLogs set Direction = '" & strLogDirection & "' where DeviceId=" & objDevice.DeviceId)
                    MyExecuteNonQuery(objCmdDeviceUp)
                    Dim restrt() As String = New String(3) {Nothing, Nothing, Nothing, "TABLE"}
                    Dim dtt1 As DataTable = objOLEConnection.GetSchema("tables", restrt)
                    Dim dvd1 As New DataView
                    dvd1 = New DataView(dtt1, "TABLE_NAME like  '%DeviceLogs_%'", "", DataViewRowState.CurrentRows)

                    Dim j4 As Integer = 0
                    While (j4 <= dvd1.ToTable().Rows.Count - 1)
                        objCmdDeviceUp = New OleDbCommand("Update " & dvd1.ToTable().Rows(j4)("TABLE_NAME") & "  set Direction = '" & strLogDirection & "' where DeviceId=" & objDevice.DeviceId)
                        MyExecuteNonQuery(objCmdDeviceUp)
                        j4 = j4 + 1
                    End While

                End If


                ' The SET list and the parameter calls below follow the same order for positional
                ' binding. DownLoadType is not part of this update, so it keeps the value set when
                ' the device was added.
                objCmdDeviceUp = New OleDbCommand("Update Devices set DeviceFName=?,DeviceSName=?,SerialNumber=?,DeviceDirection=?,ConnectionType=?,IpAddress=?,BaudRate=?,ComPort=?, CommKey=?, DeviceType=?,TimeZone=?,DeviceLocation=?,TimeOut=? where DeviceId= " & objDevice.DeviceId)
                AddTextParameter(objCmdDeviceUp, "@DeviceFName", objDevice.DeviceFName)
                AddTextParameter(objCmdDeviceUp, "@DeviceSName", objDevice.DeviceSName)
                AddTextParameter(objCmdDeviceUp, "@SerialNumber", objDevice.SerialNumber)
                AddTextParameter(objCmdDeviceUp, "@DeviceDirection", objDevice.DeviceDirection)
                AddTextParameter(objCmdDeviceUp, "@ConnectionType", objDevice.ConnectionType)
                AddTextParameter(objCmdDeviceUp, "@IpAddress", objDevice.IpAddress)
                AddTextParameter(objCmdDeviceUp, "@BaudRate", objDevice.BaudRate)
                AddTextParameter(objCmdDeviceUp, "@ComPort", objDevice.ComPort)
                AddTextParameter(objCmdDeviceUp, "@CommKey", objDevice.CommKey)
                AddTextParameter(objCmdDeviceUp, "@DeviceType", objDevice.DeviceType)
                AddTextParameter(objCmdDeviceUp, "@TimeZone", objDevice.TimeZone)
                AddTextParameter(objCmdDeviceUp, "@DeviceLocation", objDevice.DeviceLocation)
                AddTextParameter(objCmdDeviceUp, "@TimeOut", objDevice.TimeOut)
                MyExecuteNonQuery(objCmdDeviceUp)


            Catch ex As Exception
                objErrorObj.Message = ex.Message
            Finally
                UnloadDB(True)
            End Try
        End Sub


        ''' <summary>
        ''' Stores the IsChecked text in the C1 column of the Devices row, with Nothing stored as an
        ''' empty string.
        ''' </summary>
        Public Shared Sub UpdateDeviceCheckStateById(ByVal IsChecked As String, ByVal DeviceId As Integer, ByRef objErrorObj As Data.Common.ErrorObj)

            Try

                setupDB()
                Dim objCmdDeviceUp As OleDbCommand
                objCmdDeviceUp = New OleDbCommand("Update Devices set C1=? where DeviceId= " & DeviceId)
                AddTextParameter(objCmdDeviceUp, "@IsChecked", IsChecked)
                MyExecuteNonQuery(objCmdDeviceUp)


            Catch ex As Exception
                objErrorObj.Message = ex.Message
            Finally
                UnloadDB(True)
            End Try
        End Sub


        ''' <summary>
        ''' Deletes a device only when no log row refers to it, either in DeviceLogs or in any table
        ''' whose name contains DeviceLogs_. Otherwise it sets a message and returns without
        ''' deleting anything.
        ''' </summary>
        Public Shared Sub DeleteDeviceById(ByVal DeviceId As Integer, ByRef objError As Data.Common.ErrorObj)
            Try

                setupDB()

                Dim bIsexists As Boolean
                Dim objCmdLogsCheck As OleDbCommand
                objCmdLogsCheck = New OleDbCommand()
                objCmdLogsCheck.CommandText = "Select 1 from DeviceLogs where DeviceId= " & DeviceId
                Dim reader As OleDbDataReader = MyExecuteReader(objCmdLogsCheck)
                ' HasRows is enough here: a single log row in DeviceLogs blocks the delete.
                If reader.HasRows Then
                    objError.Message = "Log records exists for this device."
                    Exit Sub
                End If
                reader.Close()
                Dim restrt() As String = New String(3) {Nothing, Nothing, Nothing, "TABLE"}
                Dim dtt1 As DataTable = objOLEConnection.GetSchema("tables", restrt)
                Dim dvd1 As New DataView
                dvd1 = New DataView(dtt1, "TABLE_NAME like  '%DeviceLogs_%'", "", DataViewRowState.CurrentRows)
                Dim i As Integer = 0
                bIsexists = False
                While (i <= dvd1.ToTable().Rows.Count - 1)
                    ' bIsexists is reset before each table so that a value from an earlier table
                    ' cannot carry over. MyExecuteScalar then fills it from that table's count(1).
                    bIsexists = False
                    objCmdLogsCheck.CommandText = "Select count(1) from " & dvd1.ToTable().Rows(i)("TABLE_NAME") & " where DeviceId= " & DeviceId
                    ' The same command object is reused for every table and for the final delete,
                    ' with only its CommandText replaced each time.
                    MyExecuteScalar(objCmdLogsCheck, bIsexists)
                    If bIsexists Then
                        objError.Message = "Log records exists for this device."
                        Exit Sub
                    End If
                    i = i + 1
                End While


                ' The message is cleared just before the delete, so a call that reaches this point
                ' without an exception returns an empty message.
                objError.Message = ""
                objCmdLogsCheck.CommandText = "Delete from Devices where DeviceId= " & DeviceId
                MyExecuteNonQuery(objCmdLogsCheck)

            Catch ex As Exception
                ' The catch gives the caller a new ErrorObj instance in place of the one passed
                ' in, then sets its message.
                objError = New Data.Common.ErrorObj
                objError.Message = ex.Message
            Finally
                ' This method passes False to UnloadDB, while every other method in the class
                ' passes True.
                UnloadDB(False)
            End Try
        End Sub

        ''' <summary>
        ''' Runs ValidateEmpRFID on the RFID value first, and a non-empty message stops the call.
        ''' The update is not limited to RecordStatus=1, so it also reaches inactive employee rows
        ''' with this id.
        ''' </summary>
        Public Shared Sub UpdateEmployeeRFIDById(ByVal EmployeeId As Integer, ByVal RFID As String, ByRef objErrorObj As Data.Common.ErrorObj)

            Try

                Dim cmdUpdateRFIDCardNumber As OleDbCommand

                objErrorObj.Message = ValidateEmpRFID(RFID)
                If objErrorObj.Message <> "" Then
                    Exit Sub
                End If

                setupDB()

                cmdUpdateRFIDCardNumber = New OleDbCommand("Update Employees set EmployeeRFIDNumber=? where EmployeeId=" & EmployeeId & "")
                AddTextParameter(cmdUpdateRFIDCardNumber, "@RFID", RFID)
                MyExecuteNonQuery(cmdUpdateRFIDCardNumber)


            Catch ex As Exception
                objErrorObj.Message = ex.Message
            Finally
                UnloadDB(True)
            End Try
        End Sub

        ''' <summary>
        ''' The group value goes through ValidateEmpRFID, the same check used for RFID numbers,
        ''' before it is written.
        ''' </summary>
        Public Shared Sub UpdateEmployeeGroupById(ByVal EmployeeId As Integer, ByVal Group As String, ByRef objErrorObj As Data.Common.ErrorObj)

            Try

                Dim cmdUpdateGroup As OleDbCommand

                objErrorObj.Message = ValidateEmpRFID(Group)
                If objErrorObj.Message <> "" Then
                    Exit Sub
                End If

                setupDB()

                cmdUpdateGroup = New OleDbCommand("Update Employees set EmployeeDeviceGroup=? where EmployeeId=" & EmployeeId & "")
                AddTextParameter(cmdUpdateGroup, "@Group", Group)
                MyExecuteNonQuery(cmdUpdateGroup)


            Catch ex As Exception
                objErrorObj.Message = ex.Message
            Finally
                UnloadDB(True)
            End Try
        End Sub

        ''' <summary>
        ''' Returns one row per working, active employee who has at least one EmployeesBio row,
        ''' because the inner join drops employees with no templates. DISTINCT then folds an
        ''' employee's several template rows into one. Rows also require a matching company and
        ''' department, whose short names are included.
        ''' </summary>
        Public Shared Sub GetEmployeeBioDetails(ByRef objdataview As DataView, ByRef objError As Data.Common.ErrorObj)

            Try
                setupDB()

                Dim objcommand As New OleDbCommand
                objcommand.CommandText = "SELECT distinct Employees.EmployeeId ,Employees.EmployeeCodeInDevice, Employees.EmployeeName, Employees.EmployeeCode,Employees.EmployeeRFIDNumber,Employees.EmployeeDevicePassword,Employees.EmployeeDeviceGroup, Companies.CompanySName, Departments.DepartmentSName FROM ((EmployeesBio INNER JOIN Employees ON EmployeesBio.EmployeeId = Employees.EmployeeId) INNER JOIN Companies ON Employees.CompanyId = Companies.CompanyId) INNER JOIN Departments ON Employees.DepartmentId = Departments.DepartmentId where Status='Working' and Employees.RecordStatus=1"
                Dim objDs As DataSet
                objDs = New DataSet
                MyFill(objcommand, objDs)
                objdataview = objDs.Tables(0).DefaultView
            Catch ex As Exception
                objError.Message = ex.Message
            Finally
                UnloadDB(True)
            End Try

        End Sub

        ''' <summary>
        ''' Appends a new EmployeeBio object for each stored template of the employee to the
        ''' caller's list without clearing it first. Bio values come back as stored, so Face
        ''' templates are in the form Encrypt produced in AddEmployeeBio.
        ''' </summary>
        Public Shared Sub GetEmployeeBioDetailsByEmployeeId(ByRef objArraylist As ArrayList, ByVal EmployeeId As Integer, ByRef objError As Data.Common.ErrorObj)

            Try
                setupDB()

                Dim objcommand As New OleDbCommand
                objcommand.CommandText = "select * from  EmployeesBio where EmployeeId=" & EmployeeId

                Dim readerbio As OleDbDataReader = MyExecuteReader(objcommand)
                While (readerbio.Read)

                    Dim objbio As New Data.Master.EmployeeBio
                    objbio.Bio = readerbio("Bio")
                    objbio.BioId = readerbio("BioId")
                    objbio.BioType = readerbio("BioType")
                    objbio.BioVersion = readerbio("BioVersion")

                    objArraylist.Add(objbio)

                End While
            Catch ex As Exception
                objError.Message = ex.Message
            Finally
                UnloadDB(True)
            End Try

        End Sub

        ''' <summary>
        ''' Lists devices with DownLoadType=1, leaving out DeviceIds 1 and 2. A non-empty
        ''' FilterExpression is added as raw SQL after "and". For example, "C1='1'" produces "...
        ''' DownLoadType=1 and C1='1'".
        ''' </summary>
        Public Shared Sub GetDeviceDetails(ByRef objdataview As DataView, ByRef objError As Data.Common.ErrorObj, Optional ByVal FilterExpression As String = "")

            Try
                setupDB()

                Dim objcommand As New OleDbCommand
                If FilterExpression <> "" Then
                    objcommand.CommandText = "Select * From Devices where DeviceId not in (1,2) and DownLoadType=1 and " & FilterExpression
                Else
                    objcommand.CommandText = "Select * From Devices where DeviceId not in (1,2) and DownLoadType=1"
                End If
                Dim objDs As DataSet
                objDs = New DataSet
                MyFill(objcommand, objDs)
                objdataview = objDs.Tables(0).DefaultView
            Catch ex As Exception
                objError.Message = ex.Message
            Finally
                UnloadDB(True)
            End Try

        End Sub

        ''' <summary>
        ''' Binds a text value with Nothing replaced by an empty string, so no parameter is ever
        ''' null. OleDb matches parameters by position, so ParameterName only labels the value, and
        ''' the order of calls must follow the ? markers.
        ''' </summary>
        Private Shared Sub AddTextParameter(ByVal objCommand As OleDbCommand, ByVal ParameterName As String, ByVal Value As String)
            objCommand.Parameters.AddWithValue(ParameterName, If(Value, ""))
        End Sub

    End Class

End Namespace
