' Handles device-side settings for the attendance server. It checks a punch-format field layout
' and reads one value from the LogRecordFormat table. It also reads a table name and a database
' file name from text files beside the program, infers a user's punch direction from how many logs
' come before a time, and writes the parallel-database settings tables. Each database method opens
' the connection with setupDB and runs its commands through MyExecuteReader or MyExecuteNonQuery.
' It then calls UnloadDB in a Finally block. Database failures go into the ErrorObj argument as
' the exception text and are not thrown, while the text-file readers fall back to fixed defaults.
Imports eBioServerLibrary.Data.Master
Imports System.Data.OleDb
Imports eBioServerLibrary.Data.Common
Imports System.IO

Namespace Manage
Partial Public Class DeviceManagement
    Inherits eBioServerLibrary.DatabaseConnection
#Region "PunchFormat management for Device"
    ''' <summary>
    ''' Counts how many of the seven Field_n_Name slots hold each known data-field label, and only
    ''' the Direction count decides the result. Two or more Direction slots fail. One Direction slot
    ''' fails when either direction text box value is empty. Every other layout, including one with
    ''' no Direction slot, returns True. objErrorObj is always replaced with a new ErrorObj, and
    ''' Message is set only on failure.
    ''' </summary>
    Public Shared Function ValidateForDistinctDataFieldName(ByVal objFormatSettings As FormatSettings, ByRef objErrorObj As ErrorObj) As Boolean
        Dim i As Integer = 0
        Dim EmployeeCodecount As Integer = 0
        Dim LogDatecount As Integer = 0
        Dim Directioncount As Integer = 0
        Dim DeviceLogIdcount As Integer = 0
        Dim DeviceNamecount As Integer = 0
        Dim Logtimeminutescount As Integer = 0
        Dim ReservedFieldcount As Integer = 0
        objErrorObj = New ErrorObj
        Dim arrTemp As String()
        ' The array runs from Field_1 to Field_7, and a slot is counted only when its text matches
        ' a label exactly as written, spacing included.
        Dim arrFieldValues() As String = New String() {objFormatSettings.Field_1_Name, objFormatSettings.Field_2_Name, objFormatSettings.Field_3_Name, objFormatSettings.Field_4_Name _
         , objFormatSettings.Field_5_Name, objFormatSettings.Field_6_Name, objFormatSettings.Field_7_Name}
        arrTemp = arrFieldValues
        For i = 0 To arrTemp.Length - 1
            If (CStr(arrTemp.GetValue(i)) = "Direction") Then
                Directioncount += 1
            End If
            If (CStr(arrTemp.GetValue(i)) = "Punch DateTime") Then
                LogDatecount += 1
            End If
            If (CStr(arrTemp.GetValue(i)) = "Employee code") Then
                EmployeeCodecount += 1
            End If
            If (CStr(arrTemp.GetValue(i)) = "Device Id") Then
                DeviceLogIdcount += 1
            End If
            If (CStr(arrTemp.GetValue(i)) = "Device Name") Then
                DeviceNamecount += 1
            End If
            If (CStr(arrTemp.GetValue(i)) = "Time In Minutes") Then
                Logtimeminutescount += 1
            End If
            If (CStr(arrTemp.GetValue(i)) = "Reserved Field") Then
                ReservedFieldcount += 1
            End If

        Next
        ' Example: Field_2 and Field_5 both set to "Direction" give Directioncount 2, so the check
        ' fails here before the text boxes are looked at.
        If Directioncount > 1 Then
            objErrorObj.Message = "Please Select  distinct DIRECTION Data field."
            Return False
        End If

        ' Or evaluates both sides. VB's string = treats Nothing as equal to "", so a missing In or
        ' Out value fails the same way as a blank one.
        If Directioncount = 1 AndAlso (objFormatSettings.Out_Dir_txtbox_Value = "" Or objFormatSettings.In_Dir_txtbox_Value = "") Then
            objErrorObj.Message = "In Direction Field Vlaue or Out Direction field Value Cannot be Blank."
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Reads the FormatN column of the first LogRecordFormat row, where N is SequenceNumber pasted
    ''' into the column name, so "3" reads Format3. A DBNull cell gives "", and no row leaves
    ''' FieldValue as the caller passed it. A bad column name or a database error lands in
    ''' objErrorObj.Message.
    ''' </summary>
    Public Shared Sub GetFieldValueBySequenceNumber(ByVal SequenceNumber As String, ByRef FieldValue As String, ByRef objErrorObj As ErrorObj)
        objErrorObj = New ErrorObj
        eBioServerLibrary.DatabaseConnection.setupDB()
        Dim lo_OleDbCommand As New System.Data.OleDb.OleDbCommand
        Dim lo_oledbdatareader As System.Data.OleDb.OleDbDataReader
        Try

            lo_OleDbCommand = New System.Data.OleDb.OleDbCommand("select  Format" & SequenceNumber & " as FieldValue  from   LogRecordFormat ")
            lo_oledbdatareader = MyExecuteReader(lo_OleDbCommand)
            If lo_oledbdatareader.Read Then
                ' IIf evaluates both branches before choosing one, which does nothing harmful here
                ' because neither branch has side effects.
                FieldValue = IIf((IsDBNull(lo_oledbdatareader.Item("FieldValue"))), "", lo_oledbdatareader.Item("FieldValue"))
            End If


        Catch ex As Exception
            objErrorObj.Message = ex.Message
        Finally
            UnloadDB(False)
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Takes the log table name from the first line of TableName.txt in the application base
    ''' directory. A missing or unreadable file falls back to "LogRecords".
    ''' </summary>
    Public Shared Sub GetTableName(ByRef TableName As String)
        Try
            Using sr As StreamReader = File.OpenText(AppDomain.CurrentDomain.BaseDirectory & "\TableName.txt")
                sr.BaseStream.Seek(0, SeekOrigin.Begin)
                TableName = sr.ReadLine()
            End Using
        Catch ex As Exception
            TableName = "LogRecords"
        End Try

        ' VB compares a String with Nothing as if it were "". So an empty file (ReadLine returns
        ' Nothing) and a blank first line both get the default.
        If TableName = Nothing Then
            TableName = "LogRecords"
        End If
    End Sub
    ''' <summary>
    ''' Expects a two-line file: a Boolean on the first line and the database file name on the
    ''' second. Example: lines "True" and "Logs.mdb" give "Logs.mdb". A first line of "yes" makes
    ''' CBool throw, so "DB_Downloader.mdb" is used even when the second line is fine.
    ''' </summary>
    Public Shared Sub GetMDBFileLocation(ByRef FileName As String)
        Dim sampleFilelocation As Boolean
        Try
            Using sr As StreamReader = File.OpenText(AppDomain.CurrentDomain.BaseDirectory & "MDBDatabaseSettings.txt")
                sr.BaseStream.Seek(0, SeekOrigin.Begin)
                ' CBool has to succeed before the second line is ever read, so the first line acts
                ' as a format gate for FileName.
                sampleFilelocation = CBool(sr.ReadLine())
                FileName = sr.ReadLine()
            End Using
        Catch ex As Exception
            FileName = "DB_Downloader.mdb"
        End Try

        If FileName = Nothing Then
            FileName = "DB_Downloader.mdb"
        End If
    End Sub
    ''' <summary>
    ''' Works out a direction from parity. It counts the user's logs from midnight of Logdate's day
    ''' up to, but not including, Logdate itself. An odd count returns "in", and an even count, zero
    ''' included, returns "out". If the main query throws, it returns "". objError is not created
    ''' here, so callers must pass an existing ErrorObj for the message assignment to work.
    ''' </summary>
    Public Shared Function GetLastDirection(ByVal Logdate As DateTime, ByVal UserId As String, ByRef objError As ErrorObj) As String
        Dim Output As String = ""
        Try
            Dim LogCount As Integer
            eBioServerLibrary.DatabaseConnection.setupDB()
            Dim lo_oledbdatareader As System.Data.OleDb.OleDbDataReader
            LogCount = 0
            Dim lo_OleDbCommand As New System.Data.OleDb.OleDbCommand

            ' The dates are inlined as Access #...# literals, and only UserId is a positional ?
            ' parameter. Example: for a Logdate at 14:30, the window runs from that day's 00:00 to
            ' just before 14:30:00.
            lo_OleDbCommand.CommandText = "select Count(DeviceLogId) from  DeviceLogs where LogDate >= #" + Logdate.ToString("yyyy-MM-dd") + " 00:00# and LogDate < #" + Logdate.ToString("yyyy-MM-dd HH:mm:ss") + "# and UserId=?"
            lo_OleDbCommand.Parameters.AddWithValue("@UserId", If(UserId, ""))
            lo_oledbdatareader = MyExecuteReader(lo_OleDbCommand)
            ' The monthly table is checked only when DeviceLogs has no rows in the window. A
            ' non-zero count from DeviceLogs is used as it is.
            If lo_oledbdatareader.Read AndAlso CInt(lo_oledbdatareader.Item(0)) > 0 Then
                LogCount = CInt(lo_oledbdatareader.Item(0))
            Else
                ' If the monthly table is missing, the query throws and the exception is swallowed
                ' here. LogCount stays 0, so the result is "out".
                Try
                    ' The month is not zero-padded, so March gives "DeviceLogs_3_" followed by the
                    ' four-digit year.
                    Dim strTableName As String = "DeviceLogs_" & Logdate.Month.ToString & "_" & Logdate.Year.ToString
                    ' This reuses the same command, so its UserId parameter stays bound and the ?
                    ' in the new text still receives it.
                    lo_OleDbCommand.CommandText = "select Count(DeviceLogId) from  " & strTableName & " where LogDate >= #" + Logdate.ToString("yyyy-MM-dd") + " 00:00# and LogDate < #" + Logdate.ToString("yyyy-MM-dd HH:mm:ss") + "# and UserId=?"
                    lo_oledbdatareader = MyExecuteReader(lo_OleDbCommand)
                    If lo_oledbdatareader.Read Then
                        LogCount = CInt(lo_oledbdatareader.Item(0))
                    End If
                Catch ex As Exception
                End Try
            End If
            ' Example: three earlier punches give 3 Mod 2 = 1, so the result is "in". Two punches
            ' give 0, so "out".
            If LogCount Mod 2 = 0 Then
                Output = "out"
            Else
                Output = "in"
            End If

        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
        Return Output
    End Function

#Region "Parallel DB Methods"
    ''' <summary>
    ''' Saves the full parallel-database configuration. Validation runs first, and if it returns any
    ''' text the method stops before the database is opened. Next, the row count picks the
    ''' statement: zero rows inserts one row, and otherwise an UPDATE with no WHERE clause writes
    ''' the same values to every row. objError must already exist, because its Message is assigned
    ''' directly.
    ''' </summary>
    Public Shared Sub UpdateParallelDatabaseDetails(ByRef ObjParallelDatabaseDetails As ParallelDatabaseDetails, ByRef objError As ErrorObj)
        Try
            objError.Message = ValidateParallelDatabaseDetails(ObjParallelDatabaseDetails)
            If objError.Message <> "" Then
                Exit Sub
            End If
            DatabaseConnection.setupDB()
            Dim lo_OleDbCommand As System.Data.OleDb.OleDbCommand
            lo_OleDbCommand = New System.Data.OleDb.OleDbCommand("select count(*) from ParallelDatabaseDetails")
            Dim lo_OleDbDataReader As System.Data.OleDb.OleDbDataReader

            lo_OleDbDataReader = DatabaseConnection.MyExecuteReader(lo_OleDbCommand)
            Dim QueryString As String
            ' The order of Values must match the order of the ? placeholders in both statements,
            ' because OleDb binds by position and ignores the "?" names. That is 6 before the
            ' inlined flags, 10 between them and 8 after, 24 in all.
            Dim Values As String() = {ObjParallelDatabaseDetails.DatabaseName, ObjParallelDatabaseDetails.DatabasePassword, ObjParallelDatabaseDetails.DatabaseType, ObjParallelDatabaseDetails.DatabaseUserName, ObjParallelDatabaseDetails.Direction, ObjParallelDatabaseDetails.EmployeeCode, ObjParallelDatabaseDetails.LogDate, ObjParallelDatabaseDetails.Port, ObjParallelDatabaseDetails.ReservedField1, ObjParallelDatabaseDetails.ReservedField1Value, ObjParallelDatabaseDetails.ReservedField2, ObjParallelDatabaseDetails.ReservedField2Value, ObjParallelDatabaseDetails.Service, ObjParallelDatabaseDetails.ServerName, ObjParallelDatabaseDetails.TableName, ObjParallelDatabaseDetails.WorkCode, ObjParallelDatabaseDetails.LogTime, ObjParallelDatabaseDetails.LogDateTime, ObjParallelDatabaseDetails.LogTimeFormat, ObjParallelDatabaseDetails.LogDateTimeFormat, ObjParallelDatabaseDetails.LogDateFormat, ObjParallelDatabaseDetails.InValue, ObjParallelDatabaseDetails.OutValue, ObjParallelDatabaseDetails.SerialNumb}
            If lo_OleDbDataReader.Read Then
                ' The count's text is compared with 0 through VB's implicit conversion, so a count
                ' of "0" picks the insert branch.
                If lo_OleDbDataReader.Item(0).ToString = 0 Then

                    ' The IsReservedField1, IsReservedField2 and IsParallelDatabaseDowload flags
                    ' are not parameters. Their string form is pasted into the SQL, so they take
                    ' no slot in Values.
                    QueryString = "Insert Into ParallelDatabaseDetails(DatabaseName,DatabasePassword,DatabaseType,DatabaseUserName,Direction,EmployeeCode,IsReservedField1,IsReservedField2,LogDate,Port,ReservedField1,ReservedField1Value,ReservedField2,ReservedField2Value,Service,ServerName,TableName,WorkCode,IsParallelDatabaseDowload,LogTime,LogDateTime,LogTimeFormat,LogDateTimeFormat,LogDateFormat,InValue,OutValue,SerialNumber) values(?,?,?,?,?,?," _
                    & ObjParallelDatabaseDetails.IsReservedField1 & "," _
                    & ObjParallelDatabaseDetails.IsReservedField2 & ",?,?,?,?,?,?,?,?,?,?," _
                    & ObjParallelDatabaseDetails.IsParallelDatabaseDowload & ",?,?,?,?,?,?,?,?)"
                    lo_OleDbCommand = New System.Data.OleDb.OleDbCommand(QueryString)
                    For Each Value As String In Values
                        ' A Nothing value is bound as "", so every placeholder gets a value and
                        ' the positional count stays at 24.
                        lo_OleDbCommand.Parameters.AddWithValue("?", If(Value, ""))
                    Next
                    DatabaseConnection.MyExecuteNonQuery(lo_OleDbCommand)
                Else
                    ' The SET list follows the same column order as the insert, with the three
                    ' flags inlined in the same places, so the same Values array lines up.
                    QueryString = "Update ParallelDatabaseDetails set DatabaseName = ?, DatabasePassword=?,DatabaseType=?,DatabaseUserName=?,Direction=?,EmployeeCode=?,IsReservedField1=" _
                    & ObjParallelDatabaseDetails.IsReservedField1 & ",IsReservedField2= " _
                    & ObjParallelDatabaseDetails.IsReservedField2 & ",LogDate= ?,Port = ?,ReservedField1=?,ReservedField1Value=?, ReservedField2=?,ReservedField2Value=?,Service=?,ServerName=?,TableName=?,WorkCode=?,IsParallelDatabaseDowload=" _
                    & ObjParallelDatabaseDetails.IsParallelDatabaseDowload & ",LogTime=?,LogDateTime=?,LogTimeFormat=?,LogDateTimeFormat=?,LogDateFormat=?,InValue=?,OutValue=?,SerialNumber=?"
                    lo_OleDbCommand = New System.Data.OleDb.OleDbCommand(QueryString)
                    For Each Value As String In Values
                        lo_OleDbCommand.Parameters.AddWithValue("?", If(Value, ""))
                    Next
                    DatabaseConnection.MyExecuteNonQuery(lo_OleDbCommand)

                End If
            End If
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            DatabaseConnection.UnloadDB(False)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the attendance-export settings as one UPDATE with every value embedded as a quoted
    ''' literal. Each single quote is doubled, so a value like it's becomes 'it''s' inside the SQL.
    ''' There is no insert branch, so an empty table stays empty, and when rows exist all of them
    ''' are overwritten. The flag columns are stored as quoted text here too.
    ''' </summary>
    Public Shared Sub UpdateParallelAttendanceLogsDatabaseDetails(ByRef ObjParallelAttLogExportDetails As ParallelAttLogExportDetails, ByRef objError As ErrorObj)
        Try
            DatabaseConnection.setupDB()

            Dim QueryString As String = "update ParallelAttLogExportDetails set  IsParallelDatabaseDowload='" & Replace(ObjParallelAttLogExportDetails.IsParallelDatabaseDowload, "'", "''") & "',DatabaseType='" &
                                        Replace(ObjParallelAttLogExportDetails.DatabaseType, "'", "''") & "', Service='" &
                                        Replace(ObjParallelAttLogExportDetails.Service, "'", "''") & "', Port='" &
                                         Replace(ObjParallelAttLogExportDetails.Port, "'", "''") & "', ServerName='" &
                                         Replace(ObjParallelAttLogExportDetails.ServerName, "'", "''") & "', DatabaseName='" &
                                         Replace(ObjParallelAttLogExportDetails.DatabaseName, "'", "''") & "', DatabaseUserName='" &
                                         Replace(ObjParallelAttLogExportDetails.DatabaseUserName, "'", "''") & "', DatabasePassword='" &
                                         Replace(ObjParallelAttLogExportDetails.DatabasePassword, "'", "''") & "', TableName='" &
                                         Replace(ObjParallelAttLogExportDetails.TableName, "'", "''") & "', DBPath='" &
                                         Replace(ObjParallelAttLogExportDetails.DBPath, "'", "''") & "', AttendanceDate='" &
                                         Replace(ObjParallelAttLogExportDetails.AttendanceDate, "'", "''") & "', AttendanceDateFormat='" &
                                         Replace(ObjParallelAttLogExportDetails.AttendanceDateFormat, "'", "''") & "', EmployeeCode='" &
                                         Replace(ObjParallelAttLogExportDetails.EmployeeCode, "'", "''") & "', Company='" &
                                         Replace(ObjParallelAttLogExportDetails.Company, "'", "''") & "', Category='" &
                                         Replace(ObjParallelAttLogExportDetails.Category, "'", "''") & "', Department='" &
                                         Replace(ObjParallelAttLogExportDetails.Department, "'", "''") & "', Designation='" &
                                         Replace(ObjParallelAttLogExportDetails.Designation, "'", "''") & "', EmployementType='" &
                                          Replace(ObjParallelAttLogExportDetails.EmployementType, "'", "''") & "', InDate='" &
                                         Replace(ObjParallelAttLogExportDetails.InDate, "'", "''") & "', InDateFormat='" &
                                          Replace(ObjParallelAttLogExportDetails.InDateFormat, "'", "''") & "', InTime='" &
                                         Replace(ObjParallelAttLogExportDetails.InTime, "'", "''") & "', InTimeFormat='" &
                                          Replace(ObjParallelAttLogExportDetails.InTimeFormat, "'", "''") & "', InDevice='" &
                                         Replace(ObjParallelAttLogExportDetails.InDevice, "'", "''") & "', InLocation='" &
                                          Replace(ObjParallelAttLogExportDetails.InLocation, "'", "''") & "', OutDate='" &
                                         Replace(ObjParallelAttLogExportDetails.outDate, "'", "''") & "', OutDateFormat='" &
                                          Replace(ObjParallelAttLogExportDetails.outDateFormat, "'", "''") & "',OutTime='" &
                                         Replace(ObjParallelAttLogExportDetails.outTime, "'", "''") & "', OutTimeFormat='" &
                                          Replace(ObjParallelAttLogExportDetails.outTimeFormat, "'", "''") & "', OutDevice='" &
                                         Replace(ObjParallelAttLogExportDetails.outDevice, "'", "''") & "', OutLocation='" &
                                          Replace(ObjParallelAttLogExportDetails.outLocation, "'", "''") & "',Status='" &
                                         Replace(ObjParallelAttLogExportDetails.Status, "'", "''") & "', StatusCode='" &
                                          Replace(ObjParallelAttLogExportDetails.StatusCode, "'", "''") & "', Duration='" &
                                         Replace(ObjParallelAttLogExportDetails.Duration, "'", "''") & "', LateBy='" &
                                          Replace(ObjParallelAttLogExportDetails.LateBy, "'", "''") & "', EarlyBy='" &
                                         Replace(ObjParallelAttLogExportDetails.EarlyBy, "'", "''") & "', OverTime='" &
                                          Replace(ObjParallelAttLogExportDetails.OverTime, "'", "''") & "', IsOnLeave='" &
                                         Replace(ObjParallelAttLogExportDetails.IsOnLeave, "'", "''") & "', LeaveType='" &
                                          Replace(ObjParallelAttLogExportDetails.LeaveType, "'", "''") & "', IsOnOD='" &
                                         Replace(ObjParallelAttLogExportDetails.IsOnOD, "'", "''") & "', ODDuration='" &
                                          Replace(ObjParallelAttLogExportDetails.ODDuration, "'", "''") & "',PunchRecords='" &
                                         Replace(ObjParallelAttLogExportDetails.PunchRecords, "'", "''") & "', ShiftName='" &
                                          Replace(ObjParallelAttLogExportDetails.ShiftName, "'", "''") & "', IsReservedField1='" &
                                         Replace(ObjParallelAttLogExportDetails.IsReservedField1, "'", "''") & "', IsReservedField2='" &
                                          Replace(ObjParallelAttLogExportDetails.IsReservedField2, "'", "''") & "', IsReservedField3='" &
                                         Replace(ObjParallelAttLogExportDetails.IsReservedField3, "'", "''") & "', ReservedField1='" &
                         Replace(ObjParallelAttLogExportDetails.ReservedField1, "'", "''") & "',ReservedField1Value='" &
                         Replace(ObjParallelAttLogExportDetails.ReservedField1Value, "'", "''") & "', ReservedField2='" &
                         Replace(ObjParallelAttLogExportDetails.ReservedField2, "'", "''") & "',ReservedField2Value='" &
                         Replace(ObjParallelAttLogExportDetails.ReservedField2Value, "'", "''") & "', ReservedField3='" &
                         Replace(ObjParallelAttLogExportDetails.ReservedField3, "'", "''") & "', ReservedField3Value='" &
                         Replace(ObjParallelAttLogExportDetails.ReservedField3Value, "'", "''") & "'"
            ' This command is given objOLEConnection directly, while the other commands in this
            ' class are created without a connection.
            Dim lo_OleDbCommand = New System.Data.OleDb.OleDbCommand(QueryString, objOLEConnection)
            DatabaseConnection.MyExecuteNonQuery(lo_OleDbCommand)

        Catch ex As Exception
            ' Any failure, including one from building the string, ends up only in
            ' objError.Message, which therefore must not be Nothing.
            objError.Message = ex.Message
        Finally
            DatabaseConnection.UnloadDB(False)
        End Try
    End Sub


    ''' <summary>
    ''' Uses the same count-then-insert-or-update flow as UpdateParallelDatabaseDetails, but without
    ''' validation and with only the first 16 settings. The log time, format, In/Out value and
    ''' serial number columns appear in neither statement, so an update leaves them as they were.
    ''' </summary>
    Public Shared Sub UpdateIsParrelDatabaseDownloadEnabled(ByRef ObjParallelDatabaseDetails As ParallelDatabaseDetails, ByRef objError As ErrorObj)
        Try
            DatabaseConnection.setupDB()
            Dim lo_OleDbCommand As System.Data.OleDb.OleDbCommand
            lo_OleDbCommand = New System.Data.OleDb.OleDbCommand("select count(*) from ParallelDatabaseDetails")
            Dim lo_OleDbDataReader As OleDbDataReader

            lo_OleDbDataReader = DatabaseConnection.MyExecuteReader(lo_OleDbCommand)
            Dim QueryString As String
            ' These 16 values fill 6 + 10 placeholders. Adding a column to either statement needs
            ' a matching entry here in the same position.
            Dim Values As String() = {ObjParallelDatabaseDetails.DatabaseName, ObjParallelDatabaseDetails.DatabasePassword, ObjParallelDatabaseDetails.DatabaseType, ObjParallelDatabaseDetails.DatabaseUserName, ObjParallelDatabaseDetails.Direction, ObjParallelDatabaseDetails.EmployeeCode, ObjParallelDatabaseDetails.LogDate, ObjParallelDatabaseDetails.Port, ObjParallelDatabaseDetails.ReservedField1, ObjParallelDatabaseDetails.ReservedField1Value, ObjParallelDatabaseDetails.ReservedField2, ObjParallelDatabaseDetails.ReservedField2Value, ObjParallelDatabaseDetails.Service, ObjParallelDatabaseDetails.ServerName, ObjParallelDatabaseDetails.TableName, ObjParallelDatabaseDetails.WorkCode}
            If lo_OleDbDataReader.Read Then
                If lo_OleDbDataReader.Item(0).ToString = 0 Then

                    QueryString = "Insert Into ParallelDatabaseDetails(DatabaseName,DatabasePassword,DatabaseType,DatabaseUserName,Direction,EmployeeCode,IsReservedField1,IsReservedField2,LogDate,Port,ReservedField1,ReservedField1Value,ReservedField2,ReservedField2Value,Service,ServerName,TableName,WorkCode,IsParallelDatabaseDowload) values(?,?,?,?,?,?," _
                    & ObjParallelDatabaseDetails.IsReservedField1 & "," _
                    & ObjParallelDatabaseDetails.IsReservedField2 & ",?,?,?,?,?,?,?,?,?,?," _
                    & ObjParallelDatabaseDetails.IsParallelDatabaseDowload & ")"
                    lo_OleDbCommand = New System.Data.OleDb.OleDbCommand(QueryString)
                    For Each Value As String In Values
                        lo_OleDbCommand.Parameters.AddWithValue("?", If(Value, ""))
                    Next
                    DatabaseConnection.MyExecuteNonQuery(lo_OleDbCommand)
                Else
                    ' Unlike the full version, the update text ends right after the
                    ' IsParallelDatabaseDowload flag, with no placeholders after it.
                    QueryString = "Update ParallelDatabaseDetails set DatabaseName = ?, DatabasePassword=?,DatabaseType=?,DatabaseUserName=?,Direction=?,EmployeeCode=?,IsReservedField1=" _
                    & ObjParallelDatabaseDetails.IsReservedField1 & ",IsReservedField2= " _
                    & ObjParallelDatabaseDetails.IsReservedField2 & ",LogDate= ?,Port = ?,ReservedField1=?,ReservedField1Value=?, ReservedField2=?,ReservedField2Value=?,Service=?,ServerName=?,TableName=?,WorkCode=?,IsParallelDatabaseDowload=" _
                    & ObjParallelDatabaseDetails.IsParallelDatabaseDowload
                    lo_OleDbCommand = New System.Data.OleDb.OleDbCommand(QueryString)
                    For Each Value As String In Values
                        lo_OleDbCommand.Parameters.AddWithValue("?", If(Value, ""))
                    Next
                    DatabaseConnection.MyExecuteNonQuery(lo_OleDbCommand)
                End If
            End If
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            DatabaseConnection.UnloadDB(False)
        End Try
    End Sub


#End Region



End Class
End Namespace
