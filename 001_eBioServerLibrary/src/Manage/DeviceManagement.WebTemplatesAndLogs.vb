' Updates stored employee data and records device punches in a database reached over OLE DB. One
' method updates an employee's profile fields and replaces stored fingerprint and face templates;
' the other stores a single device punch. Both open their own connection through setupDB1, pass
' each data statement through RefineQueryForWeb before running it, and quote text values with
' EscapeSqlLiteral. Failures are not thrown to the caller but reported through the ErrorObj
' argument, and the message "duplicate" marks a punch already on record. Punches go to a per-month
' table, which is created on first use with DDL chosen by DBTypeCode.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions

Namespace Manage
    Partial Public Class DeviceManagement
        Inherits DatabaseConnection

        ''' <summary>
        ''' Doubles each single quote so that a value stays inside a quoted SQL literal, for example
        ''' it's becomes it''s. All text values in this class are concatenated into SQL through this
        ''' helper.
        ''' </summary>
        Private Shared Function EscapeSqlLiteral(ByVal value As String) As String
            Return Replace(value, "'", "''")
        End Function

        ''' <summary>
        ''' Applies each supplied field as its own UPDATE on the Employees row, then replaces
        ''' biometric rows in EmployeesBio by deleting and re-inserting them. No transaction wraps
        ''' the statements, so changes made before a failure stay in place. On error only Message is
        ''' set on objErrorObj, so the caller must pass an existing object.
        ''' </summary>
        Public Shared Sub SaveEmployeeBioForWeb(ByVal EmployeeId As Integer, ByVal EmployeeName As String, ByVal Password As String, ByVal Card As String, ByVal Group As Integer, ByVal arrFP As ArrayList, ByVal Face As String, ByVal BioVer As String, ByRef objErrorObj As eBioServerLibrary.Data.Common.ErrorObj, Optional ByVal FromSensorId As Integer = -1)
            Dim dbConnection As OleDbConnection

            Try
                setupDB1(dbConnection)
                dbConnection.Open()

                'change the name
                If (EmployeeName <> "") Then
                    ' An empty EmployeeName means the name is left unchanged.
                    Dim objOleDBCommand As OleDbCommand = New OleDbCommand("Update Employees set EmployeeName='" & EscapeSqlLiteral(EmployeeName) & "' where EmployeeId=" & EmployeeId)
                    objOleDBCommand.CommandType = CommandType.Text
                    objOleDBCommand.Connection = dbConnection
                    objOleDBCommand.CommandText = RefineQueryForWeb(objOleDBCommand.CommandText, dbConnection)
                    objOleDBCommand.ExecuteNonQuery()
                    objOleDBCommand.Dispose()
                End If

                'change the password
                If (Password <> "" And Password <> "0") Then
                    ' An empty string or "0" both mean no password was supplied, so the stored one
                    ' is kept.
                    Dim objOleDBCommand As OleDbCommand = New OleDbCommand("Update Employees set EmployeeDevicePassword='" & EscapeSqlLiteral(Password) & "' where EmployeeId=" & EmployeeId)
                    objOleDBCommand.CommandType = CommandType.Text
                    objOleDBCommand.Connection = dbConnection
                    objOleDBCommand.CommandText = RefineQueryForWeb(objOleDBCommand.CommandText, dbConnection)
                    objOleDBCommand.ExecuteNonQuery()
                    objOleDBCommand.Dispose()
                End If

                'change the card
                If (Card <> "" And Card <> "0" And Card <> "[0000000000]") Then
                    ' An empty string, "0" or the all-zero bracketed form all count as no card, so
                    ' an existing card number is not overwritten by a blank one.
                    Dim objOleDBCommand As OleDbCommand = New OleDbCommand("Update Employees set EmployeeRFIDNumber='" & EscapeSqlLiteral(Card) & "' where EmployeeId=" & EmployeeId)
                    objOleDBCommand.CommandType = CommandType.Text
                    objOleDBCommand.Connection = dbConnection
                    objOleDBCommand.CommandText = RefineQueryForWeb(objOleDBCommand.CommandText, dbConnection)
                    objOleDBCommand.ExecuteNonQuery()
                    objOleDBCommand.Dispose()
                End If

                'change the group
                If (Group <> 0) Then
                    ' Group 0 means unchanged. The integer is written inside quotes, as the column
                    ' is updated with a text literal.
                    Dim objOleDBCommand As OleDbCommand = New OleDbCommand("Update Employees set EmployeeDeviceGroup='" & Group & "' where EmployeeId=" & EmployeeId)
                    objOleDBCommand.CommandType = CommandType.Text
                    objOleDBCommand.Connection = dbConnection
                    objOleDBCommand.CommandText = RefineQueryForWeb(objOleDBCommand.CommandText, dbConnection)
                    objOleDBCommand.ExecuteNonQuery()
                    objOleDBCommand.Dispose()
                End If

                ' If arrFP is Nothing, Count throws and the error lands in objErrorObj after the
                ' earlier field updates have already run.
                If (arrFP.Count > 0) Then
                    Dim i As Integer = 0
                    ' With FromSensorId = -1 every template is stored, and its list index is its
                    ' BioId: three templates give BioIds 0, 1 and 2. With any other value only
                    ' arrFP(0) is stored, under BioId FromSensorId, because the loop exits after
                    ' the first pass.
                    Dim fpId As Integer = FromSensorId
                    While i < arrFP.Count
                        If FromSensorId = -1 Then
                            fpId = i
                        End If
                        ' The delete comes first so that each (employee, Fingerprint, BioVer,
                        ' BioId) slot holds a single template after the insert. Templates of other
                        ' versions or other slots are untouched.
                        Dim objOleDBCommand As OleDbCommand = New OleDbCommand("Delete from EmployeesBio where EmployeeId=" & EmployeeId & " and BioType='Fingerprint' and BioVersion='" & EscapeSqlLiteral(BioVer) & "' and BioId=" & fpId)
                        objOleDBCommand.CommandType = CommandType.Text
                        objOleDBCommand.Connection = dbConnection
                        objOleDBCommand.CommandText = RefineQueryForWeb(objOleDBCommand.CommandText, dbConnection)
                        objOleDBCommand.ExecuteNonQuery()

                        objOleDBCommand = New OleDbCommand("Insert into EmployeesBio(EmployeeId,BioType,BioVersion,BioId,Bio) values(" & EmployeeId & ",'Fingerprint','" & EscapeSqlLiteral(BioVer) & "'," & fpId & ",'" & EscapeSqlLiteral(arrFP(i)) & "')")
                        objOleDBCommand.CommandType = CommandType.Text
                        objOleDBCommand.Connection = dbConnection
                        objOleDBCommand.CommandText = RefineQueryForWeb(objOleDBCommand.CommandText, dbConnection)
                        objOleDBCommand.ExecuteNonQuery()
                        objOleDBCommand.Dispose()
                        i += 1
                        If FromSensorId <> -1 Then
                            Exit While
                        End If
                    End While
                End If

                ' Only one face row is kept per employee and version. All existing face rows for
                ' that version are removed, and the new one is always stored with BioId 0.
                If (Face <> "") Then
                    Dim objOleDBCommand As OleDbCommand = New OleDbCommand("Delete  from EmployeesBio where EmployeeId=" & EmployeeId & " and BioType='Face' and BioVersion='" & EscapeSqlLiteral(BioVer) & "'")
                    objOleDBCommand.CommandType = CommandType.Text
                    objOleDBCommand.Connection = dbConnection
                    objOleDBCommand.CommandText = RefineQueryForWeb(objOleDBCommand.CommandText, dbConnection)
                    objOleDBCommand.ExecuteNonQuery()
                    objOleDBCommand.Dispose()
                    objOleDBCommand = New OleDbCommand("Insert into EmployeesBio(EmployeeId,BioType,BioVersion,BioId,Bio) values(" & EmployeeId & ",'Face','" & EscapeSqlLiteral(BioVer) & "',0,'" & EscapeSqlLiteral(Face) & "')")
                    objOleDBCommand.CommandType = CommandType.Text
                    objOleDBCommand.Connection = dbConnection
                    objOleDBCommand.CommandText = RefineQueryForWeb(objOleDBCommand.CommandText, dbConnection)
                    objOleDBCommand.ExecuteNonQuery()
                    objOleDBCommand.Dispose()
                End If
            Catch objException As Exception
                objErrorObj.Message = objException.Message
            Finally
                ' The connection is closed and disposed whether or not an update failed.
                If dbConnection.State <> ConnectionState.Closed Then
                    dbConnection.Close()
                End If
                dbConnection.Dispose()
            End Try
        End Sub
        ''' <summary>
        ''' Stores one punch: it resolves the stored direction from the device's configured mode and
        ''' rejects a UserId/LogDate pair already in DeviceLogs. It then ensures the month table
        ''' exists, inserts the punch unless that table already has the pair, and moves the device's
        ''' LastLogDownloadDate forward. objError is always replaced with a new ErrorObj: an empty
        ''' Message means stored, "duplicate" means skipped, and any other text is an exception
        ''' message.
        ''' </summary>
        Public Shared Sub AddDeviceLogsForWeb(ByVal objDeviceLogs As Data.Master.DeviceLogs, ByRef objError As Data.Common.ErrorObj)
            Dim dbConnection As OleDbConnection
            Dim strPunchDirectionName As String
            Dim objOleDBCommand As OleDbCommand

            Try
                setupDB1(dbConnection)
                dbConnection.Open()

                ' The device's configured mode decides the Direction value. A fixed "in" or "out"
                ' device overrides what the punch reports, "altinout" stores an empty direction,
                ' and "inout" keeps the direction sent with the log. For example, an "inout"
                ' device reporting "out" stores "out".
                objOleDBCommand = New OleDbCommand("Select DeviceDirection from Devices where DeviceId=" & objDeviceLogs.DeviceId)
                objOleDBCommand.CommandType = CommandType.Text
                objOleDBCommand.Connection = dbConnection
                objOleDBCommand.CommandText = RefineQueryForWeb(objOleDBCommand.CommandText, dbConnection)
                Dim objOleDBDataReader As OleDbDataReader = objOleDBCommand.ExecuteReader()
                ' If the device row is missing or its mode matches no case, strPunchDirectionName
                ' stays unassigned.
                If (objOleDBDataReader.Read()) Then
                    Select Case (objOleDBDataReader("DeviceDirection"))
                        Case "in" : strPunchDirectionName = "in"
                        Case "out" : strPunchDirectionName = "out"
                        Case "altinout" : strPunchDirectionName = ""
                        Case "inout" : strPunchDirectionName = objDeviceLogs.DeviceDirection
                    End Select
                End If
                objOleDBCommand.Dispose()
                objOleDBDataReader.Close()

                'check for the same punch in the log table
                objOleDBCommand = New OleDbCommand("Select 1 from DeviceLogs where UserId='" & EscapeSqlLiteral(objDeviceLogs.DeviceEmpCode) & "' and LogDate='" & EscapeSqlLiteral(objDeviceLogs.LogDateInString) & "'")
                objOleDBCommand.CommandType = CommandType.Text
                objOleDBCommand.Connection = dbConnection
                objOleDBCommand.CommandText = RefineQueryForWeb(objOleDBCommand.CommandText, dbConnection)
                Dim objOleDBDataReaderEmp As OleDbDataReader = objOleDBCommand.ExecuteReader()
                If Not (objOleDBDataReaderEmp.Read()) Then
                    objOleDBCommand.Dispose()
                    objOleDBDataReaderEmp.Close()

                    ' The table name comes from the punch's own date, parsed by
                    ' Convert.ToDateTime. The month is not zero-padded, so month 3 gives
                    ' DeviceLogs_3_ followed by the four-digit year, and month 11 gives
                    ' DeviceLogs_11_ followed by the year.
                    Dim month As Integer = Convert.ToDateTime(objDeviceLogs.LogDateInString).Month
                    Dim year As Integer = Convert.ToDateTime(objDeviceLogs.LogDateInString).Year
                    Dim logTable As String
                    logTable = month & "_" & year
                    logTable = "DeviceLogs_" & logTable

                    ' CREATE TABLE is attempted on every new punch. The surrounding Catch discards
                    ' any exception here, such as the table already existing, so the flow always
                    ' continues to the duplicate check below. These DDL statements are not passed
                    ' through RefineQueryForWeb.
                    Try
                        objOleDBCommand = New OleDbCommand()
                        Select Case DBTypeCode
                            Case "123"
                                ' In each branch the primary key on (UserId, LogDate) lets the
                                ' database itself refuse a second punch for the same employee at
                                ' the same moment.
                                Dim sql = "CREATE TABLE " & logTable & _
                                       " (DeviceLogId NUMBER(10,0) NOT NULL ENABLE, DownloadDate  DATE, DeviceId NUMBER(10,0), UserId VARCHAR2(50) NOT NULL ENABLE," & _
                                       "LogDate DATE NOT NULL ENABLE," & _
                                       "Direction   VARCHAR2(100)," & _
                                       "AttDirection   VARCHAR2(255)," & _
                                       "C1   VARCHAR2(255)," & _
                                       "C2   VARCHAR2(255)," & _
                                       "C3   VARCHAR2(255)," & _
                                       "C4   VARCHAR2(255)," & _
                                       "C5   VARCHAR2(255)," & _
                                       "C6   VARCHAR2(255)," & _
                                       "C7   VARCHAR2(255)," & _
                                       "WorkCode VARCHAR2(100),UpdateFlag NUMBER(10,0)," & _
                                       "Constraint " & logTable & "_PK Primary Key (UserId, LogDate))"
                                objOleDBCommand.CommandText = sql
                                objOleDBCommand.CommandType = CommandType.Text
                                objOleDBCommand.Connection = dbConnection
                                objOleDBCommand.ExecuteNonQuery()
                                ' This DDL has no auto-increment column, so the trigger fills
                                ' DeviceLogId with the current maximum plus one whenever a row
                                ' arrives without one. An empty table gives 1, and a table whose
                                ' highest id is 41 gives 42.
                                sql = "CREATE OR REPLACE TRIGGER TGR_" & logTable.ToUpper() & " " & _
                                      "BEFORE insert on " & logTable.ToUpper() & " for each row  " & _
                                      "WHEN (new.DeviceLogId IS NULL) " & _
                                      "begin " & _
                                      "SELECT (SELECT NVL(MAX(DeviceLogId),0)+1  FROM " & logTable.ToUpper() & ") INTO   :new.DeviceLogId FROM   dual; " & _
                                      "end;"
                                objOleDBCommand.CommandText = sql
                                objOleDBCommand.CommandType = CommandType.Text
                                objOleDBCommand.Connection = dbConnection
                                objOleDBCommand.ExecuteNonQuery()
                                ' The trigger is explicitly enabled after it is created or
                                ' replaced.
                                sql = "ALTER TRIGGER  TGR_" & logTable.ToUpper() & " ENABLE"
                                objOleDBCommand.CommandText = sql
                                objOleDBCommand.CommandType = CommandType.Text
                                objOleDBCommand.Connection = dbConnection
                                objOleDBCommand.ExecuteNonQuery()
                            Case "789"
                                ' This branch lets the IDENTITY(1,1) column number the rows
                                ' starting at 1, so no trigger is needed.
                                Dim sql = "CREATE TABLE " & logTable & _
                                       " (DeviceLogId int IDENTITY(1,1) NOT NULL, DownloadDate  datetime NULL, DeviceId int NULL, UserId nvarchar(50) NOT NULL," & _
                                       "LogDate datetime NOT NULL," & _
                                       "Direction   nvarchar(100)," & _
                                       "AttDirection   nvarchar(255)," & _
                                       "C1   nvarchar(255)," & _
                                       "C2   nvarchar(255)," & _
                                       "C3   nvarchar(255)," & _
                                       "C4   nvarchar(255)," & _
                                       "C5   nvarchar(255)," & _
                                       "C6   nvarchar(255)," & _
                                       "C7   nvarchar(255)," & _
                                       "WorkCode nvarchar(100),UpdateFlag int NULL," & _
                                       "CONSTRAINT [PK_" & logTable & "_1] PRIMARY KEY CLUSTERED ([UserId] ASC,[LogDate] ASC)WITH (PAD_INDEX  = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] "

                                objOleDBCommand.CommandText = sql
                                objOleDBCommand.CommandType = CommandType.Text
                                objOleDBCommand.Connection = dbConnection
                                objOleDBCommand.ExecuteNonQuery()
                            Case "319"
                                ' This branch numbers rows through the AUTOINCREMENT column type.
                                Dim sql = "CREATE TABLE " & logTable & _
                                       " (DeviceLogId AUTOINCREMENT Not Null, DownloadDate  Datetime, DeviceId Number, UserId Text(50) Not Null,LogDate Datetime Not Null," & _
                                       "Direction   Text(100)," & _
                                       "AttDirection   Text(255)," & _
                                       "C1   Text(255)," & _
                                       "C2   Text(255)," & _
                                       "C3   Text(255)," & _
                                       "C4   Text(255)," & _
                                       "C5   Text(255)," & _
                                       "C6   Text(255)," & _
                                       "C7   Text(255)," & _
                                       "WorkCode Text(100),UpdateFlag Number," & _
                                       "Constraint " & logTable & "_PK Primary Key (UserId, LogDate))"
                                objOleDBCommand.CommandText = sql
                                objOleDBCommand.CommandType = CommandType.Text
                                objOleDBCommand.Connection = dbConnection
                                objOleDBCommand.ExecuteNonQuery()
                        End Select
                    Catch exParam As Exception
                        Dim gparam As Integer = 0
                    End Try
                    ' ExecuteScalar yields 1 when the month table already holds this UserId and
                    ' LogDate, and nothing when it does not. Only the first case reports
                    ' "duplicate".
                    objOleDBCommand = New OleDbCommand("Select 1 from " & logTable & " where UserId='" & EscapeSqlLiteral(objDeviceLogs.DeviceEmpCode) & "' and LogDate='" & EscapeSqlLiteral(objDeviceLogs.LogDateInString) & "'")
                    objOleDBCommand.CommandText = RefineQueryForWeb(objOleDBCommand.CommandText, dbConnection)
                    objOleDBCommand.CommandType = CommandType.Text
                    objOleDBCommand.Connection = dbConnection
                    If (objOleDBCommand.ExecuteScalar() > 0) Then
                        objError = New Data.Common.ErrorObj()
                        objError.Message = "duplicate"
                    Else
                        ' Direction receives the mode-derived value, while C1 keeps the direction
                        ' the device reported, C4 PunchDirectionId and C5 VerifyMode.
                        ' DeviceEmpCode is trimmed here, whereas the duplicate checks and the
                        ' cleanup query use it untrimmed.
                        objOleDBCommand = New OleDbCommand("Insert into " & logTable & "(DeviceId,LogDate,UserId,Direction,DownloadDate,WorkCode,C1,C4,C5) values(" & objDeviceLogs.DeviceId & ",'" & EscapeSqlLiteral(objDeviceLogs.LogDateInString) & "','" & EscapeSqlLiteral(Trim(objDeviceLogs.DeviceEmpCode)) & "','" & EscapeSqlLiteral(strPunchDirectionName) & "','" & EscapeSqlLiteral(objDeviceLogs.DownloadDate) & "','" & EscapeSqlLiteral(objDeviceLogs.WorkCode) & "','" & EscapeSqlLiteral(objDeviceLogs.DeviceDirection) & "','" & objDeviceLogs.PunchDirectionId & "','" & objDeviceLogs.VerifyMode & "')")
                        objOleDBCommand.CommandType = CommandType.Text
                        objOleDBCommand.Connection = dbConnection
                        objOleDBCommand.CommandText = RefineQueryForWeb(objOleDBCommand.CommandText, dbConnection)
                        objOleDBCommand.ExecuteNonQuery()
                        objOleDBCommand.Dispose()
                        ' Rows matching the new punch are read in descending DeviceLogId order, so
                        ' the first row is the one just inserted.
                        Dim objOleDBCommandDelete As OleDbCommand = New OleDbCommand("Select DeviceLogId from " & logTable & " where UserId='" & EscapeSqlLiteral(objDeviceLogs.DeviceEmpCode) & "' and LogDate='" & EscapeSqlLiteral(objDeviceLogs.LogDateInString) & "'  order by DeviceLogId desc")
                        objOleDBCommandDelete.CommandType = CommandType.Text
                        objOleDBCommandDelete.Connection = dbConnection
                        objOleDBCommandDelete.CommandText = RefineQueryForWeb(objOleDBCommandDelete.CommandText, dbConnection)
                        Dim objOleDBDataReaderDelete As OleDbDataReader = objOleDBCommandDelete.ExecuteReader()
                        ' This first Read skips the newest row so that it is kept. Rows read after
                        ' it are the ones targeted for deletion.
                        objOleDBDataReaderDelete.Read()
                        While (objOleDBDataReaderDelete.Read())
                            Dim ObjOleDBCommand1 As OleDbCommand = New OleDbCommand("delete  from " & logTable & " where DeviceLogId=" & objOleDBDataReaderDelete("DeviceLogId"))
                            ObjOleDBCommand1.CommandType = CommandType.Text
                            ObjOleDBCommand1.Connection = dbConnection
                            objOleDBCommandDelete.Dispose()
                            objOleDBDataReaderDelete.Close()
                            ObjOleDBCommand1.CommandText = RefineQueryForWeb(ObjOleDBCommand1.CommandText, dbConnection)
                            ObjOleDBCommand1.ExecuteNonQuery()
                            ObjOleDBCommand1.Dispose()
                        End While
                        ' The device's LastLogDownloadDate is set to this punch's timestamp,
                        ' whether it is earlier or later than the value already stored. The UPDATE
                        ' runs when the reader is obtained, and the reader is closed at once since
                        ' it returns no rows.
                        objOleDBCommand = New OleDbCommand("Update Devices set LastLogDownloadDate='" & EscapeSqlLiteral(objDeviceLogs.LogDateInString) & "'  where DeviceId= " & objDeviceLogs.DeviceId & "")
                        objOleDBCommand.CommandType = CommandType.Text
                        objOleDBCommand.Connection = dbConnection
                        objOleDBCommand.CommandText = RefineQueryForWeb(objOleDBCommand.CommandText, dbConnection)
                        Dim objOleDBDataReader1 As OleDbDataReader = objOleDBCommand.ExecuteReader()
                        objOleDBDataReader1.Close()
                        objOleDBCommand.Dispose()

                        ' A fresh ErrorObj with no Message tells the caller that the punch was
                        ' stored.
                        objError = New Data.Common.ErrorObj()

                    End If
                Else
                    objError = New Data.Common.ErrorObj()
                    objError.Message = "duplicate"
                End If

            Catch objException As Exception
                objError = New Data.Common.ErrorObj()
                objError.Message = objException.Message
            Finally
                ' Disposes whichever command was created last. The connection is then closed and
                ' disposed on every path.
                If objOleDBCommand IsNot Nothing Then objOleDBCommand.Dispose()
                If dbConnection.State <> ConnectionState.Closed Then
                    dbConnection.Close()
                End If
                dbConnection.Dispose()
            End Try
        End Sub
    End Class
End Namespace
