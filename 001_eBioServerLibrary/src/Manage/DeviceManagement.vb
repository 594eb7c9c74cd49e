' Stores attendance punches downloaded from devices and reads or writes device, connectivity and
' employee biometric records through OleDb. AddDeviceLogs is the main path. It resolves the punch
' direction from the device's configured mode and skips the log if the same user and timestamp
' already sit in DeviceLogs. It then creates a per-month table on demand, inserts the log there,
' records the log time on the device and forwards the punch to UploadLogsToPunchTimeDetailsTable.
' Most methods open the shared connection with setupDB and release it in Finally, so each call
' stands alone; UploadLogsToPunchTimeDetailsTable opens nothing and runs on the connection its
' caller left open.
Imports Microsoft.VisualBasic
#Region " DeviceManagement "


Namespace Manage
    Partial Public Class DeviceManagement
        Inherits DatabaseConnection

        Private objErrorObj As New eBioServerLibrary.Data.Common.ErrorObj

#Region " Data Access Methods"

        ''' <summary>
        ''' Saves one downloaded punch. The result is reported only through objError: a fresh
        ''' ErrorObj on a new insert, Message "duplicate" when the user and timestamp already exist
        ''' in DeviceLogs or in the month table, or the exception text on failure. The punch-time
        ''' copy is attempted in every outcome that reaches the end of the outer Try.
        ''' </summary>
        Public Shared Sub AddDeviceLogs(ByVal objDeviceLogs As Data.Master.DeviceLogs, ByRef objError As Data.Common.ErrorObj)
            Try
                setupDB()
                Dim objOleDbDataReader As OleDb.OleDbDataReader
                Dim objOleDbCommand As OleDb.OleDbCommand

                Dim DeviceDirection As String
                ' The device's configured mode decides the stored direction. "in" and "out" force
                ' that value regardless of the punch, "altinout" stores an empty direction, and
                ' "inout" keeps the direction the device reported for this punch.
                objOleDbCommand = New OleDb.OleDbCommand("Select DeviceDirection from Devices where DeviceId=" & objDeviceLogs.DeviceId)
                objOleDbDataReader = MyExecuteReader(objOleDbCommand)
                ' If the device row is missing or holds any other mode, DeviceDirection stays
                ' Nothing, which ParamText later writes as an empty string.
                If objOleDbDataReader.Read() Then
                    Select Case objOleDbDataReader("DeviceDirection")
                        Case "in"
                            DeviceDirection = "in"
                        Case "out"
                            DeviceDirection = "out"
                        Case "altinout"
                            DeviceDirection = ""
                        Case "inout"
                            DeviceDirection = objDeviceLogs.DeviceDirection
                    End Select
                End If
                objOleDbDataReader.Close()

                Dim LogExistsInMainTable As Boolean = False

                ' The first duplicate check is against the main DeviceLogs table, keyed on user
                ' code and exact timestamp; a hit skips the month table entirely.
                objOleDbCommand = New OleDb.OleDbCommand("Select 1 from DeviceLogs where UserId=? and LogDate=#" + objDeviceLogs.LogDateInString + "#")
                objOleDbCommand.Parameters.AddWithValue("@UserId", ParamText(objDeviceLogs.DeviceEmpCode))
                objOleDbDataReader = MyExecuteReader(objOleDbCommand)

                If Not objOleDbDataReader.Read() Then
                    objOleDbDataReader.Close()

                    ' The month table name is built from the log's month and year without zero
                    ' padding. A log in month 3 of year Y goes to DeviceLogs_3_Y, and one in month
                    ' 11 goes to DeviceLogs_11_Y.
                    Dim MonthValue As Integer = Convert.ToDateTime(objDeviceLogs.LogDateInString).Month
                    Dim YearValue As Integer = Convert.ToDateTime(objDeviceLogs.LogDateInString).Year
                    Dim StrOfMonYear As String = MonthValue & "_" & YearValue
                    Dim LogTable As String = "DeviceLogs_" & StrOfMonYear

                    ' CREATE TABLE runs for every new log, and any exception from it, such as the
                    ' table already existing, is swallowed so the count and insert below still
                    ' run.
                    Try
                        objOleDbCommand = New OleDb.OleDbCommand
                        Select Case DBTypeCode
                            Case "123"
                                Dim CreateTableSql As String
                                ' This branch emits Oracle-style DDL (NUMBER, VARCHAR2). Since
                                ' that table has no identity column, the trigger created next
                                ' fills DeviceLogId. The primary key on (UserId, LogDate) is the
                                ' same duplicate rule the code checks before inserting.
                                CreateTableSql = "CREATE TABLE " & LogTable & " (DeviceLogId NUMBER(10,0) NOT NULL ENABLE, DownloadDate  DATE, DeviceId NUMBER(10,0), UserId VARCHAR2(50) NOT NULL ENABLE,LogDate DATE NOT NULL ENABLE,Direction   VARCHAR2(100),AttDirection   VARCHAR2(255),C1   VARCHAR2(255),C2   VARCHAR2(255),C3   VARCHAR2(255),C4   VARCHAR2(255),C5   VARCHAR2(255),C6   VARCHAR2(255),C7   VARCHAR2(255),WorkCode VARCHAR2(100),Constraint " & LogTable & "_PK Primary Key (UserId, LogDate))"
                                objOleDbCommand.CommandText = CreateTableSql
                                MyExecuteNonQuery(objOleDbCommand)

                                ' The trigger fires only when DeviceLogId arrives null and assigns
                                ' MAX(DeviceLogId)+1. If the current maximum is 41 the new row
                                ' gets 42, and on an empty table NVL turns the null maximum into
                                ' 0, giving 1.
                                CreateTableSql = "CREATE OR REPLACE TRIGGER TGR_" & LogTable.ToUpper & " BEFORE insert on " & LogTable.ToUpper & _
                                                " for each row  WHEN (new.DeviceLogId IS NULL) begin SELECT (SELECT NVL(MAX(DeviceLogId),0)+1  FROM " & _
                                                 LogTable.ToUpper & ") INTO   :new.DeviceLogId FROM   dual; end;"
                                objOleDbCommand.CommandText = CreateTableSql
                                MyExecuteNonQuery(objOleDbCommand)

                                CreateTableSql = "ALTER TRIGGER  TGR_" & LogTable.ToUpper & " ENABLE"
                                objOleDbCommand.CommandText = CreateTableSql
                                MyExecuteNonQuery(objOleDbCommand)
                            Case "789"
                                Dim CreateTableSql As String
                                ' Here DeviceLogId is an IDENTITY(1,1) column, so the database
                                ' numbers rows itself and no trigger is needed.
                                CreateTableSql = "CREATE TABLE " & LogTable & " (DeviceLogId int IDENTITY(1,1) NOT NULL, DownloadDate  datetime NULL, DeviceId int NULL, UserId nvarchar(50) NOT NULL,LogDate datetime NOT NULL,Direction   nvarchar(100),AttDirection   nvarchar(255),C1   nvarchar(255),C2   nvarchar(255),C3   nvarchar(255),C4   nvarchar(255),C5   nvarchar(255),C6   nvarchar(255),C7   nvarchar(255),WorkCode nvarchar(100),CONSTRAINT [PK_" & LogTable & "_1] PRIMARY KEY CLUSTERED ([UserId] ASC,[LogDate] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] "
                                objOleDbCommand.CommandText = CreateTableSql
                                MyExecuteNonQuery(objOleDbCommand)
                            Case "319"
                                Dim CreateTableSql As String
                                ' AUTOINCREMENT plays the same role as the identity column, so
                                ' this branch also creates only the table.
                                CreateTableSql = "CREATE TABLE " & LogTable & " (DeviceLogId AUTOINCREMENT Not Null, DownloadDate  Datetime, DeviceId Number, UserId Text(50) Not Null,LogDate Datetime Not Null,Direction   Text(100),AttDirection   Text(255),C1   Text(255),C2   Text(255),C3   Text(255),C4   Text(255),C5   Text(255),C6   Text(255),C7   Text(255),WorkCode Text(100),Constraint " & LogTable & "_PK Primary Key (UserId, LogDate))"
                                objOleDbCommand.CommandText = CreateTableSql
                                MyExecuteNonQuery(objOleDbCommand)
                        End Select

                    Catch ex As Exception
                        Dim abc As Integer = 0
                    End Try

                    ' The same Boolean flag is reused as the existence flag for the month table,
                    ' so a hit here yields the "duplicate" message even though DeviceLogs had no
                    ' match.
                    objOleDbCommand = New OleDb.OleDbCommand("Select count(1) from " & LogTable & " where UserId=? and LogDate=#" & objDeviceLogs.LogDateInString & "#")
                    objOleDbCommand.Parameters.AddWithValue("@UserId", ParamText(objDeviceLogs.DeviceEmpCode))
                    MyExecuteScalar(objOleDbCommand, LogExistsInMainTable)

                    If LogExistsInMainTable = False Then
                        ' Direction holds the direction resolved from the device mode, while C1
                        ' keeps the direction the device reported. C4 and C5 hold the punch
                        ' direction id and verify mode. DeviceLogId is left out so the table's
                        ' identity, autoincrement or trigger supplies it.
                        objOleDbCommand = New OleDb.OleDbCommand("Insert into " & LogTable & " (DeviceId,LogDate,UserId,Direction,DownloadDate,WorkCode,C1,C4,C5) values(" & objDeviceLogs.DeviceId & ",?,?,?,?,?,?,?,?)")
                        objOleDbCommand.Parameters.AddWithValue("@LogDate", ParamText(objDeviceLogs.LogDateInString))
                        objOleDbCommand.Parameters.AddWithValue("@UserId", ParamText(Trim(objDeviceLogs.DeviceEmpCode)))
                        objOleDbCommand.Parameters.AddWithValue("@Direction", ParamText(DeviceDirection))
                        objOleDbCommand.Parameters.AddWithValue("@DownloadDate", ParamText(objDeviceLogs.DownloadDate))
                        objOleDbCommand.Parameters.AddWithValue("@WorkCode", ParamText(objDeviceLogs.WorkCode))
                        objOleDbCommand.Parameters.AddWithValue("@C1", ParamText(objDeviceLogs.DeviceDirection))
                        objOleDbCommand.Parameters.AddWithValue("@C4", ParamText(objDeviceLogs.PunchDirectionId))
                        objOleDbCommand.Parameters.AddWithValue("@C5", ParamText(objDeviceLogs.VerifyMode))
                        MyExecuteNonQuery(objOleDbCommand)
                        'Remove duplicates from the log table
                        objOleDbCommand = New OleDb.OleDbCommand("Select DeviceLogId from " & LogTable & " where UserId=? and LogDate=#" & objDeviceLogs.LogDateInString & "# order by DeviceLogId desc")
                        objOleDbCommand.Parameters.AddWithValue("@UserId", ParamText(objDeviceLogs.DeviceEmpCode))
                        objOleDbDataReader = MyExecuteReader(objOleDbCommand)
                        objOleDbDataReader.Read()
                        Do While (objOleDbDataReader.Read())
                            Dim objdel As New OleDb.OleDbCommand("delete  from " & LogTable & " where DeviceLogId=" & objOleDbDataReader("DeviceLogId"))
                            objOleDbDataReader.Close()
                            MyExecuteNonQuery(objdel)
                        Loop
                        ' The device's LastLogDownloadDate is set to this log's own timestamp, not
                        ' the time of download. It changes only when a new log was inserted.
                        objOleDbCommand = New OleDb.OleDbCommand("Update Devices set LastLogDownloadDate=?  where DeviceId= " & objDeviceLogs.DeviceId & "")
                        objOleDbCommand.Parameters.AddWithValue("@LastLogDownloadDate", ParamText(objDeviceLogs.LogDateInString))
                        objOleDbDataReader = MyExecuteReader(objOleDbCommand)
                        objOleDbDataReader.Close()

                        objError = New Data.Common.ErrorObj
                    Else
                        ' The month table already holds this user and timestamp, so nothing is
                        ' inserted and the caller is told it was a duplicate.
                        objError = New Data.Common.ErrorObj
                        objError.Message = "duplicate"

                    End If

                Else

                    ' Reached when DeviceLogs already has the user and timestamp; no month table
                    ' is created or touched.
                    objError = New Data.Common.ErrorObj
                    objError.Message = "duplicate"

                End If

                ' The punch-time copy runs for duplicates too, and is skipped only when the
                ' connection provider is OraOLEDB.Oracle. Its exceptions are ignored, so objError
                ' reflects only the log insert.
                Try
                    If objOLEConnection.Provider <> "OraOLEDB.Oracle" Then
                        UploadLogsToPunchTimeDetailsTable(objDeviceLogs, DeviceDirection, objError)

                    End If


                Catch ex As Exception

                End Try

            Catch ex As Exception
                ' Any failure replaces objError with the exception text. The connection is
                ' released here and again in Finally.
                objError = New Data.Common.ErrorObj
                objError.Message = ex.Message
                UnloadDB(True)
            Finally
                UnloadDB(True)
            End Try
        End Sub

        ''' <summary>
        ''' Copies one punch into PunchTimeDetails under a zero-padded ticket number, with a per-day
        ''' serial number and the device short name as flag. It opens no connection of its own; in
        ''' this file it is called from AddDeviceLogs after setupDB and before that method's Finally
        ''' releases the connection.
        ''' </summary>
        Public Shared Sub UploadLogsToPunchTimeDetailsTable(ByVal objDeviceLogs As Data.Master.DeviceLogs, ByVal PunchDirection As String, ByRef objError As Data.Common.ErrorObj)
            Dim EmpCodeWith0Pad As String
            ' Codes shorter than six characters are left-padded with zeros, so "123" becomes
            ' "000123"; codes of six or more characters stay unchanged.
            EmpCodeWith0Pad = objDeviceLogs.DeviceEmpCode.PadLeft(6, "0"c)

            Dim DeviceShortName As String = ""
            Dim LogDate As String = objDeviceLogs.LogDateInString

            Dim SerialNumber As String
            Dim LogDateNoTime As Date = objDeviceLogs.LogDateInString
            Dim LogDateNoTimeStr As String = LogDateNoTime.ToString("yyyy-MM-dd")



            Dim objdatareader As OleDb.OleDbDataReader
            Dim objOleDbCommand As OleDb.OleDbCommand
            ' Fetches the direction of the latest earlier punch for this ticket, the row just
            ' before this log's timestamp. It is used to collapse consecutive punches in the same
            ' direction.
            objOleDbCommand = New OleDb.OleDbCommand("select top 1 INOUT from  PunchTimeDetails where  tktno=? and date<#" & objDeviceLogs.LogDateInString & "# order by date desc")
            objOleDbCommand.Parameters.AddWithValue("@tktno", ParamText(EmpCodeWith0Pad))
            objdatareader = MyExecuteReader(objOleDbCommand)


            If objdatareader.Read Then


                ' An empty direction, from an "altinout" device, becomes "In/Out", but only when
                ' an earlier punch exists. Without one the row is stored with an empty INOUT.
                If PunchDirection = "" Then
                    PunchDirection = "In/Out"
                Else
                    ' When the previous punch has the same direction, this punch is not copied.
                    If objdatareader("INOUT") = PunchDirection Then
                        Exit Sub
                    End If
                End If
            End If
            objdatareader.Close()

            SerialNumber = ""
            ' Finds the highest serial number already used for this ticket on the same calendar
            ' day, matching the day part of date against LogDateNoTimeStr in yyyy-MM-dd form.
            objOleDbCommand = New OleDb.OleDbCommand("Select max(sno) from PunchTimeDetails where tktno=? and Convert(varchar(11), date, 120)=#" & LogDateNoTimeStr & "#")
            objOleDbCommand.Parameters.AddWithValue("@tktno", ParamText(EmpCodeWith0Pad))
            objdatareader = MyExecuteReader(objOleDbCommand)

            If objdatareader.Read Then
                If IsDBNull(objdatareader(0)) Then
                    ' No earlier punch that day gives serial 1. Otherwise the maximum is
                    ' incremented, so a day whose highest sno is 3 gets 4 for this punch.
                    SerialNumber = 1
                Else
                    SerialNumber = CInt(objdatareader(0)) + 1
                End If
                objdatareader.Close()


                Dim objDeviceNameCommand As OleDb.OleDbCommand

                ' The device's short name is stored in the flag column. If the device row is
                ' missing, flag is an empty string.
                objDeviceNameCommand = New OleDb.OleDbCommand("Select DeviceSName from Devices where DeviceId=" & objDeviceLogs.DeviceId)
                Dim objDeviceNameReader As OleDb.OleDbDataReader = MyExecuteReader(objDeviceNameCommand)
                If (objDeviceNameReader.Read) Then
                    DeviceShortName = objDeviceNameReader.Item(0)
                End If
                objDeviceNameReader.Close()


                Dim objOleDbDataReader As OleDb.OleDbDataReader = Nothing
                Dim objOleDbComm As OleDb.OleDbCommand = Nothing
                ' The row is inserted only if the ticket has no entry at exactly this timestamp,
                ' so a repeated download of the same punch adds nothing.
                objOleDbCommand = New OleDb.OleDbCommand("Select 1 from PunchTimeDetails where tktno=? and date=#" & objDeviceLogs.LogDateInString & "#")
                objOleDbCommand.Parameters.AddWithValue("@tktno", ParamText(EmpCodeWith0Pad))
                objOleDbDataReader = MyExecuteReader(objOleDbCommand)
                If Not objOleDbDataReader.Read() Then

                    ' hhmm, tmmm and hh_mm are always written as 0, and sno is concatenated from
                    ' the serial computed above.
                    objOleDbComm = New OleDb.OleDbCommand("Insert into PunchTimeDetails(tktno,hhmm,tmmm,hh_mm,flag,date,sno,INOUT) values(?," & 0 & "," & 0 & "," & 0 & ",?,?," & SerialNumber & ",?)")
                    objOleDbComm.Parameters.AddWithValue("@tktno", ParamText(EmpCodeWith0Pad))
                    objOleDbComm.Parameters.AddWithValue("@flag", ParamText(DeviceShortName))
                    objOleDbComm.Parameters.AddWithValue("@date", ParamText(LogDate))
                    objOleDbComm.Parameters.AddWithValue("@INOUT", ParamText(PunchDirection))
                    MyExecuteNonQuery(objOleDbComm)
                End If
                objOleDbDataReader.Close()
            End If


        End Sub
        ''' <summary>
        ''' Returns the device's LastLogDownloadDate as a string, which AddDeviceLogs maintains as
        ''' the timestamp of the last newly saved log. LastDownloadLogDate is left unchanged when
        ''' the device is not found.
        ''' </summary>
        Public Shared Sub GetLastLogDownloadDate(ByVal DeviceId As Integer, ByRef LastDownloadLogDate As String, ByRef objError As Data.Common.ErrorObj)
            Try
                setupDB()
                Dim objOleDbDataReader As OleDb.OleDbDataReader
                Dim objOleDbCommand As OleDb.OleDbCommand

                objOleDbCommand = New OleDb.OleDbCommand("Select LastLogDownloadDate from Devices where DeviceId=" & DeviceId)
                objOleDbDataReader = MyExecuteReader(objOleDbCommand)
                If objOleDbDataReader.Read() Then
                    LastDownloadLogDate = objOleDbDataReader("LastLogDownloadDate")

                End If

            Catch ex As Exception
                objError = New Data.Common.ErrorObj
                objError.Message = ex.Message
            Finally
                objOleDBCommand.Dispose()
                If objOLEConnection.State <> ConnectionState.Closed Then
                    objOLEConnection.Close()
                End If
                objOLEConnection.Dispose()
            End Try
        End Sub

        ''' <summary>
        ''' Fills the passed Device in place from its Devices row, looked up by objDevice.DeviceId.
        ''' When no row matches, the object keeps its existing values and no error is set.
        ''' </summary>
        Public Shared Sub GetDeviceDetailsById(ByRef objDevice As Data.Master.Device, ByRef objError As Data.Common.ErrorObj)
            Try
                setupDB()
                Dim objOleDbDataReader As OleDb.OleDbDataReader
                Dim objOleDbCommand As OleDb.OleDbCommand
                objOleDbCommand = New OleDb.OleDbCommand
                objOleDbCommand.CommandText = "select * from Devices where DeviceId= " & objDevice.DeviceId & ""

                objOleDbDataReader = MyExecuteReader(objOleDbCommand)
                If objOleDbDataReader.Read() Then
                    objDevice.DeviceFName = objOleDbDataReader("DeviceFName")
                    objDevice.DeviceSName = objOleDbDataReader("DeviceSName")
                    objDevice.ConnectionType = objOleDbDataReader("ConnectionType")
                    objDevice.DeviceDirection = objOleDbDataReader("DeviceDirection")
                    objDevice.IpAddress = objOleDbDataReader("IpAddress")
                    objDevice.BaudRate = objOleDbDataReader("BaudRate")
                    objDevice.ComPort = objOleDbDataReader("ComPort")
                    objDevice.SerialNumber = objOleDbDataReader("SerialNumber")
                    objDevice.CommKey = objOleDbDataReader("CommKey")
                    objDevice.DeviceType = objOleDbDataReader("DeviceType")
                    objDevice.DeviceLocation = objOleDbDataReader("DeviceLocation")


                End If

            Catch ex As Exception
                ' objError is written without being created here, so callers must pass an existing
                ' ErrorObj.
                objError.Message = ex.Message
            Finally
                UnloadDB(True)
            End Try
        End Sub

        ''' <summary>
        ''' Looks up a device by short name on a private connection from setupDB1 rather than the
        ''' shared one. DeviceId is set from the first matching row only and is left untouched when
        ''' the name matches nothing.
        ''' </summary>
        Public Shared Sub GetDeviceIdByName(ByVal DeviceName As String, ByRef DeviceId As Integer, ByRef objError As Data.Common.ErrorObj)
            Dim objOleDbConnection As OleDb.OleDbConnection
            Try
                setupDB1(objOleDbConnection)
                objOleDbConnection.Open()
                Dim objOleDbDataReader As OleDb.OleDbDataReader
                Dim objOleDbCommand As OleDb.OleDbCommand
                objOleDbCommand = New OleDb.OleDbCommand
                objOleDbCommand.CommandText = "select * from Devices where DeviceSName= ?"
                objOleDbCommand.Parameters.AddWithValue("@DeviceSName", If(DeviceName, ""))
                objOleDbCommand.Connection = objOleDbConnection
                ' The SQL text is passed through RefineQueryForWeb against this connection before
                ' it is executed.
                objOleDbCommand.CommandText = RefineQueryForWeb(objOleDbCommand.CommandText, objOleDbConnection)
                objOleDbDataReader = objOleDbCommand.ExecuteReader()
                If objOleDbDataReader.Read() Then
                    DeviceId = CStr(objOleDbDataReader("DeviceId"))
                End If

            Catch ex As Exception
                objError.Message = ex.Message
            Finally
                objOleDBCommand.Dispose()
                If Not (objOleDbConnection.State = ConnectionState.Closed) Then
                    objOleDbConnection.Close()
                End If
                objOleDbConnection.Dispose()
            End Try
        End Sub
        ''' <summary>
        ''' Appends one row to DeviceConnectivityLogs. Every value, including DeviceId and the
        ''' timestamp, is bound as a string via ParamText.
        ''' </summary>
        Public Shared Sub AddDeviceConnectivityStatus(ByVal StatusDateTime As String, ByVal DeviceId As String, ByRef Status As String, ByVal ConnectedFrom As String, ByRef objError As Data.Common.ErrorObj)
            Try
                setupDB()
                Dim objOleDbDataReader As OleDb.OleDbDataReader
                Dim objOleDbCommand As OleDb.OleDbCommand
                objOleDbCommand = New OleDb.OleDbCommand
                objOleDbCommand.CommandText = "Insert into DeviceConnectivityLogs(StatusDateTime,DeviceId,Status,ConnectedFrom) Values(?,?,?,?)"
                objOleDbCommand.Parameters.AddWithValue("@StatusDateTime", ParamText(StatusDateTime))
                objOleDbCommand.Parameters.AddWithValue("@DeviceId", ParamText(DeviceId))
                objOleDbCommand.Parameters.AddWithValue("@Status", ParamText(Status))
                objOleDbCommand.Parameters.AddWithValue("@ConnectedFrom", ParamText(ConnectedFrom))

                objOleDbDataReader = MyExecuteReader(objOleDbCommand)
                If objOleDbDataReader.Read() Then
                    DeviceId = CStr(objOleDbDataReader("DeviceId"))
                End If

            Catch ex As Exception
                objError.Message = ex.Message
            Finally
                UnloadDB(True)
            End Try
        End Sub
        ''' <summary>
        ''' Returns how many fingerprint and face records the active employee with the given device
        ''' code has in EmployeesBio. The join requires at least one bio row, so an employee with
        ''' none returns no row and FpCount and FaceCount keep their incoming values.
        ''' </summary>
        Public Shared Sub getFpAndFaceServerCount(ByVal EmployeeCodeInDevice As String, ByRef FpCount As String, ByRef FaceCount As String, ByRef objError As Data.Common.ErrorObj)
            Try
                setupDB()
                Dim objOleDbDataReader As OleDb.OleDbDataReader
                Dim objOleDbCommand As OleDb.OleDbCommand
                objOleDbCommand = New OleDb.OleDbCommand
                ' The subqueries count per BioType for the matched employee, and each joined row
                ' repeats the same counts. Only rows with RecordStatus=1 qualify.
                objOleDbCommand = New OleDb.OleDbCommand(" SELECT top 9999999  EmployeesBio.EmployeeId,(Select Count(1) from EmployeesBio where EmployeesBio.EmployeeId=Employees.EmployeeId and BioType='Fingerprint') AS FPCount, (Select Count(1) from EmployeesBio where EmployeesBio.EmployeeId=Employees.EmployeeId and BioType='Face') AS FaceCount FROM EmployeesBio INNER JOIN Employees ON EmployeesBio.EmployeeId = Employees.EmployeeId where Employees.EmployeeCodeInDevice=? and RecordStatus=1")
                objOleDbCommand.Parameters.AddWithValue("@EmployeeCodeInDevice", ParamText(EmployeeCodeInDevice))
                ' For the OraOLEDB.Oracle provider the command is rebuilt without TOP, a keyword
                ' that provider's SQL lacks, and the parameter is bound again on the new command.
                If objOLEConnection.Provider = "OraOLEDB.Oracle" Then
                    objOleDbCommand = New OleDb.OleDbCommand(" SELECT  EmployeesBio.EmployeeId,(Select Count(1) from EmployeesBio where EmployeesBio.EmployeeId=Employees.EmployeeId and BioType='Fingerprint') AS FPCount, (Select Count(1) from EmployeesBio where EmployeesBio.EmployeeId=Employees.EmployeeId and BioType='Face') AS FaceCount FROM EmployeesBio INNER JOIN Employees ON EmployeesBio.EmployeeId = Employees.EmployeeId where Employees.EmployeeCodeInDevice=? and RecordStatus=1")
                    objOleDbCommand.Parameters.AddWithValue("@EmployeeCodeInDevice", ParamText(EmployeeCodeInDevice))

                End If
                objOleDbDataReader = MyExecuteReader(objOleDbCommand)
                ' Only the first row is read, which is enough because every row for the employee
                ' carries identical counts.
                If objOleDbDataReader.Read() Then
                    FpCount = CStr(objOleDbDataReader("FPCount"))
                    FaceCount = CStr(objOleDbDataReader("FaceCount"))
                End If

            Catch ex As Exception
                objError = New Data.Common.ErrorObj
                objError.Message = ex.Message
            Finally
                objOleDBCommand.Dispose()
                If objOLEConnection.State <> ConnectionState.Closed Then
                    objOLEConnection.Close()
                End If
                objOLEConnection.Dispose()
            End Try
        End Sub

        ''' <summary>
        ''' Writes whatever credentials a device reported for one employee; each kind is written
        ''' only when present. Every fingerprint or face write deletes the matching existing record
        ''' before inserting, so saving again replaces rather than duplicates.
        ''' </summary>
        Public Shared Sub SaveEmployeeBio(ByVal EmployeeId As Integer, ByVal Password As String, ByVal Card As String, ByVal Group As Integer, _
              ByVal arrFP As ArrayList, ByVal Face As String, ByVal BioVer As String, ByRef objErrorObj As Data.Common.ErrorObj, Optional ByVal FromSensorId As Integer = -1)
            Try
                setupDB()
                ' "" and "0" both mean no password or card was supplied, so the stored value is
                ' kept. Likewise a Group of 0 leaves EmployeeDeviceGroup as it is.
                If Password <> "" And Password <> "0" Then
                    Dim passcommand As New OleDb.OleDbCommand("Update Employees set EmployeeDevicePassword=? where EmployeeId=" & EmployeeId)
                    passcommand.Parameters.AddWithValue("@EmployeeDevicePassword", ParamText(Password))
                    MyExecuteNonQuery(passcommand)
                End If
                If Card <> "" And Card <> "0" Then
                    Dim CardCommand As New OleDb.OleDbCommand("Update Employees set EmployeeRFIDNumber=? where EmployeeId=" & EmployeeId)
                    CardCommand.Parameters.AddWithValue("@EmployeeRFIDNumber", ParamText(Card))
                    MyExecuteNonQuery(CardCommand)
                End If
                If Group <> 0 Then
                    Dim GroupCommand As New OleDb.OleDbCommand("Update Employees set EmployeeDeviceGroup='" & Group & "' where EmployeeId=" & EmployeeId)
                    MyExecuteNonQuery(GroupCommand)
                End If

                If arrFP.Count > 0 Then
                    Dim intCounter As Integer = 0
                    ' With FromSensorId at its default of -1, each template is stored under BioId
                    ' equal to its index in arrFP, so three templates become BioIds 0, 1 and 2.
                    ' With any other value only arrFP(0) is stored, under BioId FromSensorId.
                    Dim FingerID As Integer = FromSensorId
                    While intCounter < arrFP.Count
                        If FromSensorId = -1 Then
                            FingerID = intCounter
                        End If

                        ' The delete targets only the same employee, version and BioId.
                        ' Fingerprints under other ids or versions remain.
                        Dim delFingerCommand As New OleDb.OleDbCommand("Delete from EmployeesBio where EmployeeId=" & EmployeeId & " and BioType='Fingerprint' and BioVersion=? and BioId=" & FingerID)
                        delFingerCommand.Parameters.AddWithValue("@BioVersion", ParamText(BioVer))
                        MyExecuteNonQuery(delFingerCommand)
                        Dim InsertFPCommand As New OleDb.OleDbCommand("Insert into EmployeesBio(EmployeeId,BioType,BioVersion,BioId,Bio) values(" & EmployeeId & ",'Fingerprint',?," & FingerID & ",?)")
                        InsertFPCommand.Parameters.AddWithValue("@BioVersion", ParamText(BioVer))
                        InsertFPCommand.Parameters.AddWithValue("@Bio", ParamText(arrFP.Item(intCounter)))
                        MyExecuteNonQuery(InsertFPCommand)
                        intCounter += 1
                        ' A specific sensor id means a single finger, so the loop stops after the
                        ' first template.
                        If FromSensorId <> -1 Then
                            Exit While
                        End If
                    End While
                End If
                If Face <> "" Then

                    ' A face replaces every face record of this BioVersion for the employee and is
                    ' always stored with BioId 0.
                    Dim delFaceCommand As New OleDb.OleDbCommand("Delete  from EmployeesBio where EmployeeId=" & EmployeeId & " and BioType='Face' and BioVersion=?")
                    delFaceCommand.Parameters.AddWithValue("@BioVersion", ParamText(BioVer))
                    MyExecuteNonQuery(delFaceCommand)
                    Dim InsertFaceCommand As New OleDb.OleDbCommand("Insert into EmployeesBio(EmployeeId,BioType,BioVersion,BioId,Bio) values(" & EmployeeId & ",'Face',?,0,?)")
                    InsertFaceCommand.Parameters.AddWithValue("@BioVersion", ParamText(BioVer))
                    InsertFaceCommand.Parameters.AddWithValue("@Bio", ParamText(Face))
                    MyExecuteNonQuery(InsertFaceCommand)
                End If

            Catch ex As Exception
                objErrorObj.Message = ex.Message
            Finally
                UnloadDB(True)
            End Try
        End Sub

        ''' <summary>
        ''' Converts any value to String for binding, turning a conversion result of Nothing into an
        ''' empty string, so unset fields are written as "" rather than null.
        ''' </summary>
        Private Shared Function ParamText(ByVal value As Object) As String
            Return If(CStr(value), "")
        End Function


#End Region

    End Class
End Namespace

#End Region
