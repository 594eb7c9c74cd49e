' Imports device punch logs sent as tab-separated text into one table per calendar month, named
' from each punch's date and created on first use in the SQL dialect that DBTypeCode selects. Each
' line becomes a DeviceLogs object. Its direction is resolved against the device's configured
' direction in the Devices table, and it is inserted into the current month's table over one
' shared OleDb connection. A device code with no matching employee gets a placeholder Employees
' row. Duplicate punches are skipped quietly, other insert errors stop the import, and each
' handled record can also be forwarded to a parallel database.
Imports System.Data.OleDb
Imports System.Management
Imports eBioServerLibrary.Data.Master
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Utilities

Namespace Manage


    Partial Public Class DeviceManagement
        Inherits DatabaseConnection

#Region "Web Access to mdb Changes"


        ''' <summary>
        ''' strData comes in as the raw log text and, if an insert fails, goes back out as the line
        ''' that failed. isDirty turns True once any record is inserted, and objErrorObj carries the
        ''' message of a failure that stopped the import. No transaction wraps the records, so rows
        ''' inserted before a stopping error stay.
        ''' </summary>
        Public Shared Sub AddDeviceLogsForWebMonthwise(ByVal DeviceId As Integer, ByRef strData As String, ByRef isDirty As Boolean, ByRef objErrorObj As Data.Common.ErrorObj, oParallelDatabaseDetails As ParallelDatabaseDetails, sSerialNo As String)

            Dim oDbConnection As OleDbConnection
            Dim strTableName As String
            Dim strArray As String()
            Dim intForCount As Integer
            Dim oDeviceLogs As DeviceLogs
            Dim strDeviceLogText As String()
            Dim strQuery As String
            Dim intMonth As Integer
            Dim intYear As Integer
            Dim attDirection As String
            ' Declared outside the loop and assigned only when the device row holds one of four
            ' known values, so otherwise it keeps the previous record's result.
            Dim refDeviceDirection As String

            isDirty = False

            ' Each LF becomes CRLF and the text is then split on CR, so every piece after the
            ' first starts with an LF. That is why the employee code has LF stripped below. Text
            ' that already used CRLF yields extra empty pieces, which have no tab.
            strData = strData.Replace(vbLf, vbCrLf)

            strDeviceLogText = strData.Split(vbCr)
            ' intMonth and intYear hold the month of the last record handled; starting them at 0
            ' forces the first record to build a table name.
            intMonth = 0
            intYear = 0
            Try

                ' This one connection serves every query and insert below and is closed on each
                ' exit path.
                SetupDB1(oDbConnection)

                oDbConnection.Open()
                Dim strStatus As String = ""
                Dim strUploadCode As String
                ' The upper bound covers every piece; the piece after a final newline has no tab
                ' and is skipped by the tab-count check.
                For intForCount = 0 To strDeviceLogText.Length - 1
                    strDeviceLogText(intForCount) = strDeviceLogText(intForCount).Replace(vbTab, vbTab)
                    ' Fields by position are 0 device employee code, 1 punch time, 2 status, 3
                    ' upload code and 4 work code; a piece without a tab is ignored.
                    strArray = strDeviceLogText(intForCount).Split(vbTab)
                    If strArray.Length > 1 Then
                        'Create object for each record and add into database
                        oDeviceLogs = New DeviceLogs
                        ' Each parsed record gets a fresh error object, so a run that finishes
                        ' normally returns one untouched by any failure.
                        objErrorObj = New ErrorObj
                        oDeviceLogs.DeviceId = DeviceId
                        oDeviceLogs.DeviceDirection = "altinout"
                        ' Trim removes spaces only, so the leading LF left by the split has to be
                        ' stripped separately.
                        oDeviceLogs.DeviceEmpCode = Trim(strArray(0))
                        oDeviceLogs.DeviceEmpCode = oDeviceLogs.DeviceEmpCode.Replace(vbLf, "")
                        ' CDate parses the punch time using the current culture, and a failure
                        ' reaches the outer handler. The normalized text later goes into LogDate
                        ' and picks the month table.
                        oDeviceLogs.LogDateInString = CDate(strArray(1)).ToString("yyyy-MM-dd HH:mm:ss")
                        ' A line with only two fields has no status: it gets an empty one and
                        ' keeps PunchDirectionId 0. A non-numeric third field throws here, outside
                        ' the per-record Try, so the outer handler stops the whole import.
                        strStatus = ""
                        If strArray.Length > 2 Then
                            strStatus = strArray(2)
                            oDeviceLogs.PunchDirectionId = CInt(strStatus)
                        End If
                        ' Status "0" means in; anything else, including a missing status, means
                        ' out. Example: a line of code TAB time TAB 1 gives out with
                        ' PunchDirectionId 1.
                        If strStatus = "0" Then
                            oDeviceLogs.DeviceDirection = "in"

                        Else
                            oDeviceLogs.DeviceDirection = "out"

                        End If
                        attDirection = ""
                        strUploadCode = ""
                        ' Fields 2, 3 and 4 are optional and fall back to "", "" and "0".
                        Try
                            ' The status field is also kept raw and stored later in C4.
                            attDirection = strArray(2)
                        Catch ex As Exception
                            attDirection = ""

                        End Try
                        Try
                            strUploadCode = strArray(3)
                        Catch ex As Exception
                            strUploadCode = ""
                        End Try
                        Try
                            oDeviceLogs.WorkCode = Trim(strArray(4))
                        Catch ex As Exception
                            oDeviceLogs.WorkCode = "0"

                        End Try
                        oDeviceLogs.DeviceId = DeviceId
                        ' DownloadDate is the server's local time at import.
                        oDeviceLogs.DownloadDate = Now.ToString("yyyy-MM-dd HH:mm:ss")

                        'Check the device Direction


                        Dim oDbCommand1 As OleDbCommand
                        ' The device's configured direction decides what goes into Direction:
                        ' fixed in or out, empty for altinout, and the status-derived direction
                        ' for inout. C1 always gets the status-derived one.
                        oDbCommand1 = New OleDbCommand("Select DeviceDirection from Devices where DeviceId=" & oDeviceLogs.DeviceId)
                        oDbCommand1.CommandType = CommandType.Text
                        oDbCommand1.Connection = oDbConnection
                        oDbCommand1.CommandText = RefineQueryForWeb(oDbCommand1.CommandText, oDbConnection)
                        Dim oDbDataReader As OleDbDataReader = oDbCommand1.ExecuteReader
                        If oDbDataReader.Read Then

                            Select Case oDbDataReader.Item("DeviceDirection")
                                Case "in"
                                    refDeviceDirection = "in"
                                Case "out"
                                    refDeviceDirection = "out"

                                Case "altinout"

                                    refDeviceDirection = ""
                                Case "inout"
                                    refDeviceDirection = oDeviceLogs.DeviceDirection

                            End Select
                        End If
                        oDbCommand1.Dispose()
                        ' The reader is closed before the next command runs on the shared
                        ' connection.
                        oDbDataReader.Close()

                        'End of device direction


                        If Not (intMonth = CDate(oDeviceLogs.LogDateInString).Month) Or Not (intYear =
                               CDate(oDeviceLogs.LogDateInString).Year) Then
                            ' A new table name is built only when the month or year differs from
                            ' the previous record's, so input sorted by time reuses strTableName.
                            ' Input alternating between months rebuilds the name and retries the
                            ' create on each switch.
                            intMonth = Convert.ToDateTime(oDeviceLogs.LogDateInString).Month
                            intYear = Convert.ToDateTime(oDeviceLogs.LogDateInString).Year

                            ' The month is not zero-padded: a March record gives DeviceLogs_3_
                            ' followed by the four-digit year.
                            strTableName = intMonth & "_" & intYear
                            strTableName = "DeviceLogs_" & strTableName

                            'create the month's table

                            Try
                                Dim oDbCommand As New OleDbCommand
                                ' Each branch creates the same columns, keyed on UserId and
                                ' LogDate, in a different SQL dialect. Any other DBTypeCode
                                ' creates nothing, and the insert then depends on the table
                                ' already existing.
                                Select Case DBTypeCode
                                    Case "123"
                                        strQuery = "CREATE TABLE " & strTableName & " (DeviceLogId NUMBER(10,0) NOT NULL ENABLE, DownloadDate  DATE, DeviceId NUMBER(10,0), UserId VARCHAR2(50) NOT NULL ENABLE,LogDate DATE NOT NULL ENABLE,Direction   VARCHAR2(100),AttDirection   VARCHAR2(255),C1   VARCHAR2(255),C2   VARCHAR2(255),C3   VARCHAR2(255),C4   VARCHAR2(255),C5   VARCHAR2(255),C6   VARCHAR2(255),C7   VARCHAR2(255),WorkCode VARCHAR2(100),UpdateFlag NUMBER(10,0),Constraint " & strTableName & "_PK Primary Key (UserId, LogDate))"
                                        oDbCommand.CommandText = strQuery
                                        oDbCommand.CommandType = CommandType.Text
                                        oDbCommand.Connection = oDbConnection
                                        oDbCommand.ExecuteNonQuery()
                                        ' This branch declares no auto-increment column, so a
                                        ' before-insert trigger fills a null DeviceLogId with the
                                        ' table's current maximum plus one. The trigger is then
                                        ' enabled explicitly.
                                        strQuery = "CREATE OR REPLACE TRIGGER TGR_" & strTableName.ToUpper & " BEFORE insert on " & strTableName.ToUpper & " for each row  WHEN (new.DeviceLogId IS NULL) begin SELECT (SELECT NVL(MAX(DeviceLogId),0)+1  FROM " & strTableName.ToUpper & ") INTO   :new.DeviceLogId FROM   dual; end;"
                                        oDbCommand.CommandText = strQuery
                                        oDbCommand.CommandType = CommandType.Text
                                        oDbCommand.Connection = oDbConnection
                                        oDbCommand.ExecuteNonQuery()
                                        strQuery = "ALTER TRIGGER  TGR_" & strTableName.ToUpper & " ENABLE"
                                        oDbCommand.CommandText = strQuery
                                        oDbCommand.CommandType = CommandType.Text
                                        oDbCommand.Connection = oDbConnection
                                        oDbCommand.ExecuteNonQuery()
                                    Case "789"
                                        ' DeviceLogId is an identity column starting at 1 and
                                        ' stepping by 1.
                                        strQuery = "CREATE TABLE " & strTableName & " (DeviceLogId int IDENTITY(1,1) NOT NULL, DownloadDate  datetime NULL, DeviceId int NULL, UserId nvarchar(50) NOT NULL,LogDate datetime NOT NULL,Direction   nvarchar(100),AttDirection   nvarchar(255),C1   nvarchar(255),C2   nvarchar(255),C3   nvarchar(255),C4   nvarchar(255),C5   nvarchar(255),C6   nvarchar(255),C7   nvarchar(255),WorkCode nvarchar(100),UpdateFlag int NULL, CONSTRAINT [PK_" & strTableName & "_1] PRIMARY KEY CLUSTERED ([UserId] ASC,[LogDate] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] "
                                        oDbCommand.CommandText = strQuery
                                        oDbCommand.CommandType = CommandType.Text
                                        oDbCommand.Connection = oDbConnection
                                        oDbCommand.ExecuteNonQuery()

                                    Case "319"
                                        ' AUTOINCREMENT numbers DeviceLogId here.
                                        strQuery = "CREATE TABLE " & strTableName & " (DeviceLogId AUTOINCREMENT Not Null, DownloadDate  Datetime, DeviceId Number, UserId Text(50) Not Null,LogDate Datetime Not Null,Direction   Text(100),AttDirection   Text(255),C1   Text(255),C2   Text(255),C3   Text(255),C4   Text(255),C5   Text(255),C6   Text(255),C7   Text(255),WorkCode Text(100),UpdateFlag Number, Constraint " & strTableName & "_PK Primary Key (UserId, LogDate))"
                                        oDbCommand.CommandText = strQuery
                                        oDbCommand.CommandType = CommandType.Text
                                        oDbCommand.Connection = oDbConnection
                                        oDbCommand.ExecuteNonQuery()

                                End Select
                            Catch ex As Exception
                                ' Any create failure, such as the table already existing, is
                                ' swallowed, and the insert below then runs against the table as
                                ' it is.
                                Dim yy As Integer = 0


                            End Try
                        End If
                        intMonth = CDate(oDeviceLogs.LogDateInString).Month
                        intYear = CDate(oDeviceLogs.LogDateInString).Year

                        Try
                            ' DeviceId, LogDate, Direction and DownloadDate are built into the
                            ' text, while UserId, WorkCode, C4 and C5 are bound as parameters.
                            ' OleDb binds ? placeholders by position, so the four AddWithValue
                            ' calls below must stay in this order. UpdateFlag starts at 0.
                            Dim oDBCommand As OleDbCommand = New OleDbCommand("Insert into " & strTableName & "(DeviceId,LogDate,UserId,Direction,DownloadDate,WorkCode,C1,C4,C5,UpdateFlag) values(" & oDeviceLogs.DeviceId & ",'" & oDeviceLogs.LogDateInString & "',?,'" & refDeviceDirection & "','" & oDeviceLogs.DownloadDate & "',?,'" & oDeviceLogs.DeviceDirection & "',?,?,0)")
                            oDBCommand.CommandType = CommandType.Text
                            oDBCommand.Connection = oDbConnection
                            oDBCommand.CommandText = RefineQueryForWeb(oDBCommand.CommandText, oDbConnection)
                            oDBCommand.Parameters.AddWithValue("?", Trim(oDeviceLogs.DeviceEmpCode))
                            oDBCommand.Parameters.AddWithValue("?", If(oDeviceLogs.WorkCode, ""))
                            oDBCommand.Parameters.AddWithValue("?", If(attDirection, ""))
                            oDBCommand.Parameters.AddWithValue("?", If(strUploadCode, ""))
                            oDBCommand.ExecuteNonQuery()
                            oDBCommand.Dispose()
                            ' Set only after an insert succeeds, so a run that met only duplicates
                            ' leaves it False.
                            isDirty = True
                            'Check for the EmployeeId
                            Dim oDbCommand2 As OleDbCommand
                            Dim oDbDataReader1 As OleDbDataReader
                            ' Looks up the employee by the same trimmed device code that went into
                            ' UserId.
                            oDbCommand2 = New OleDbCommand("Select EmployeeId From Employees Where EmployeeCodeInDevice=? ")
                            oDbCommand2.CommandType = CommandType.Text
                            oDbCommand2.Connection = oDbConnection
                            oDbCommand2.CommandText = RefineQueryForWeb(oDbCommand2.CommandText, oDbConnection)
                            oDbCommand2.Parameters.AddWithValue("?", Trim(oDeviceLogs.DeviceEmpCode))
                            oDbDataReader1 = oDbCommand2.ExecuteReader
                            If Not oDbDataReader1.Read Then

                                ' An unknown device code becomes a placeholder employee whose
                                ' name, code and device code all equal that code, placed in
                                ' company, department and category 1.
                                Dim objNewEmployee As New Employee
                                objNewEmployee.EmployeeCode = Trim(oDeviceLogs.DeviceEmpCode)
                                objNewEmployee.EmployeeName = Trim(oDeviceLogs.DeviceEmpCode)
                                objNewEmployee.DeviceCode = Trim(oDeviceLogs.DeviceEmpCode)

                                'keyvalues

                                CommonFunctions.BreakStringIntoStringandNumber(objNewEmployee.EmployeeCode, objNewEmployee.StringCode, objNewEmployee.NumericCode)

                                'common values

                                objNewEmployee.CompanySName = "Default"
                                objNewEmployee.CompanyId = 1
                                objNewEmployee.DepartmentSName = "Default"
                                objNewEmployee.DepartmentId = 1
                                objNewEmployee.CategorySName = "Default"
                                objNewEmployee.CategoryId = 1
                                objNewEmployee.EmployementType = "Permanent"
                                objNewEmployee.Gender = "Male"
                                objNewEmployee.Status = "Working"

                                'master values

                                objNewEmployee.Designation = ""
                                objNewEmployee.HolidayGroup = -1
                                objNewEmployee.Grade = ""
                                objNewEmployee.ShiftGroupId = 0
                                objNewEmployee.Team = ""

                                ' A failed employee insert is ignored, and the log row already
                                ' inserted stays.
                                Try


                                    ' Name, code, device code, string code and numeric code are
                                    ' bound in that order to the five placeholders. Everything
                                    ' else is concatenated into the text, including HolidayGroup
                                    ' -1, ShiftGroupId 0 and RecordStatus 1.
                                    Dim enrolQry As String = "Insert into Employees(EmployeeName,EmployeeCode,Gender,CompanyId,DepartmentId,Designation,CategoryId,EmployementType,Status,DOJ,DOR,DOC,EmployeeCodeInDevice,StringCode,NumericCode,Location,Grade,Team,HolidayGroup,ShiftGroupId,ShiftRosterId,RecordStatus) values(?,?,'" & Trim(objNewEmployee.Gender) & "','" & objNewEmployee.CompanyId & "','" & objNewEmployee.DepartmentId & "','" & objNewEmployee.Designation & "','" & objNewEmployee.CategoryId & "','" & objNewEmployee.EmployementType & "','" & objNewEmployee.Status & "','" & objNewEmployee.DOJ.ToString("yyyy-MM-dd") & "','" & objNewEmployee.DOR.ToString("yyyy-MM-dd") & "','" & objNewEmployee.DOC.ToString("yyyy-MM-dd") & "',?,?,?,'" & objNewEmployee.Location & "','" & objNewEmployee.Grade & "','" & objNewEmployee.Team & "'," & objNewEmployee.HolidayGroup & "," & objNewEmployee.ShiftGroupId & "," & objNewEmployee.ShiftRosterId & ",1)"

                                    Dim oDbCommand3 As New OleDbCommand
                                    oDbCommand3.Connection = oDbConnection
                                    oDbCommand3.CommandText = RefineQueryForWeb(enrolQry, oDbConnection)
                                    oDbCommand3.Parameters.AddWithValue("?", Trim(objNewEmployee.EmployeeName))
                                    oDbCommand3.Parameters.AddWithValue("?", Trim(objNewEmployee.EmployeeCode))
                                    oDbCommand3.Parameters.AddWithValue("?", Trim(objNewEmployee.DeviceCode))
                                    oDbCommand3.Parameters.AddWithValue("?", objNewEmployee.StringCode & "")
                                    ' Appending an empty string turns a Nothing code into an empty
                                    ' value rather than a null parameter.
                                    oDbCommand3.Parameters.AddWithValue("?", objNewEmployee.NumericCode & "")
                                    oDbCommand3.ExecuteNonQuery()
                                    oDbCommand3.Dispose()

                                Catch ex As Exception

                                End Try


                            End If

                            oDbDataReader1.Close()
                            oDbCommand2.Dispose()

                        Catch ex As Exception
                            ' On any failure in this block, the failing line is handed back
                            ' through strData.
                            strData = strDeviceLogText(intForCount)
                            ' A key violation means the punch already exists. The error object
                            ' ends with an empty message, and the loop moves on to the next line
                            ' after still forwarding the record to the parallel database below.
                            If ex.Message.ToUpper().Contains("PRIMARY KEY") Then
                                objErrorObj = New ErrorObj
                                objErrorObj.Message = "PRIMARY KEY"
                                objErrorObj.Message = ""
                            ElseIf ex.Message.ToString().ToUpper().Contains("UNIQUE CONSTRAINT") Then
                                objErrorObj = New ErrorObj
                                objErrorObj.Message = "PRIMARY KEY"
                                objErrorObj.Message = ""
                            Else
                                ' Any other failure closes the connection and ends the import,
                                ' leaving earlier rows in place.
                                objErrorObj = New ErrorObj
                                objErrorObj.Message = "AddDeviceLogsToDB Web: " & ex.Message
                                If oDbConnection.State <> ConnectionState.Closed Then oDbConnection.Close()
                                oDbConnection.Dispose()
                                Return
                            End If
                        End Try
                        ' Runs after a successful insert and after a skipped duplicate alike, once
                        ' per parsed record.
                        If oParallelDatabaseDetails.IsParallelDatabaseDowload <> 0 Then
                            DeviceManagement.UploadLogsToParallelDatabase(oDeviceLogs, oParallelDatabaseDetails, sSerialNo)
                        End If
                    End If
                Next
            Catch ex As Exception
                ' Reached by failures outside the per-record handler, such as an unparsable punch
                ' time or status or a failed device lookup. The import stops with the rows
                ' inserted so far kept.
                If oDbConnection.State <> ConnectionState.Closed Then oDbConnection.Close()
                oDbConnection.Dispose()
                objErrorObj = New ErrorObj
                objErrorObj.Message = "AddDeviceLogsToDB Web: " & ex.Message
                Return
            End Try
            ' Normal completion closes the shared connection after the last line.
            If oDbConnection.State <> ConnectionState.Closed Then oDbConnection.Close()
            oDbConnection.Dispose()

        End Sub



#End Region

    End Class

End Namespace
