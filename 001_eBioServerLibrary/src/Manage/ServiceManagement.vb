' Stores and reads data for biometric attendance devices through OLE DB on Access, SQL Server or
' Oracle. It covers device lookups and stamps, operation and error logs, employee biometric data,
' employees auto-created for unknown device codes, and punch logs kept in per-month tables with an
' optional copy to a second database. Each data method calls setupDB with the settings path, opens
' its own connection, catches exceptions into an ErrorObj and closes the connection before
' returning. Most commands are written once with ? placeholders and pass through
' AddParameterForWeb and RefineQueryForWeb to suit the provider. setupDB also sets the shared
' DBTypeCode, which chooses the month-table dialect.
Imports System.Data.OleDb
Imports System.Management
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Data.Master
Imports eBioServerLibrary.Manage.DeviceManagement

Namespace Manage
    ''' <summary>
    ''' All members are Shared, so callers use the class without an instance. The lock, DBTypeCode
    ''' and the shared command are visible to every thread that calls in.
    ''' </summary>
    Public Class ServiceManagement
        ''' <summary>
        ''' Shared by all callers. The methods here build their own commands, and several Finally
        ''' blocks call Dispose on this one.
        ''' </summary>
        Public Shared objOleDBCommand As OleDbCommand = New OleDbCommand()

        ''' <summary>
        ''' Serializes setupDB, so reading the settings file and assigning DBTypeCode happen as one
        ''' step per call when several threads connect at once.
        ''' </summary>
        Public Shared objLock As Object = New Object
        ''' <summary>
        ''' Set by setupDB to the code for the provider line of the settings file; the Case labels
        ''' in AddDeviceLogsForWebMonthwise pair each code with its database. Because it is shared,
        ''' it reflects the most recent setupDB call from any thread or settings file, not
        ''' necessarily the connection a given method holds.
        ''' </summary>
        Public Shared DBTypeCode As String

        ''' <summary>
        ''' Reads the settings file at sSource line by line and fills only the ByRef values that its
        ''' provider uses; the rest keep what the caller passed. The first line names the provider.
        ''' Access files then hold the database path, a True/False line and, only when that is True,
        ''' an encrypted password line. SQL Server files hold server, database, authentication mode,
        ''' user and encrypted password, in that order. Oracle files supply server, port, service
        ''' name, user and encrypted password. Any other first line fills nothing else.
        ''' </summary>
        Protected Shared Sub GetDBSettings(ByRef Provider As String, ByRef Server As String, _
                                       ByRef Database As String, ByRef Authentication As String, _
                                       ByRef IsPasswordProtected As Boolean, ByRef User As String, _
                                       ByRef password As String, ByRef Port As String, ByRef Service As String, ByVal sSource As String)
            ' The Using block disposes the reader on exit, including when a read, a Boolean
            ' conversion or a decryption throws. The exception then reaches setupDB's caller.
            Using strmRead As System.IO.StreamReader = System.IO.File.OpenText(sSource)
                strmRead.BaseStream.Seek(0, IO.SeekOrigin.Begin)
                Provider = strmRead.ReadLine
                ' Provider names are compared exactly, so case and spacing must match the three
                ' strings tested here.
                If Provider = "MS Access" Then
                    Database = strmRead.ReadLine
                    ' Visual Basic's implicit conversion turns the line into a Boolean. It must
                    ' read as True, False or a number; other text throws.
                    IsPasswordProtected = strmRead.ReadLine
                    If IsPasswordProtected Then
                        Dim objEncrypt As Utilities.Encryption64 = New Utilities.Encryption64
                        ' The password line is stored encrypted. Utilities.Encryption64.Decrypt
                        ' turns it back into the text that setupDB places in the connection
                        ' string.
                        password = Utilities.Encryption64.Decrypt(strmRead.ReadLine, "<encryption-key>")
                        objEncrypt = Nothing
                    End If
                ElseIf Provider = "MS SQL Server" Then
                    Server = strmRead.ReadLine
                    Database = strmRead.ReadLine
                    Authentication = strmRead.ReadLine
                    User = strmRead.ReadLine
                    Dim objEncrypt As Utilities.Encryption64 = New Utilities.Encryption64
                    password = Utilities.Encryption64.Decrypt(strmRead.ReadLine, "<encryption-key>")
                    objEncrypt = Nothing
                ElseIf Provider = "Oracle" Then
                    strmRead.BaseStream.Seek(0, IO.SeekOrigin.Begin)
                    Server = strmRead.ReadLine
                    Port = strmRead.ReadLine
                    Service = strmRead.ReadLine
                    User = strmRead.ReadLine
                    Dim objEncrypt As Utilities.Encryption64 = New Utilities.Encryption64
                    password = Utilities.Encryption64.Decrypt(strmRead.ReadLine, "<encryption-key>")
                    objEncrypt = Nothing
                    strmRead.Close()
                End If
                strmRead.Close()
            End Using
        End Sub
        ''' <summary>
        ''' Builds a new, unopened OleDbConnection for the settings in sSource and hands it back
        ''' through objOleDbConnection; the caller opens and disposes it. The provider line decides
        ''' both the OLE DB provider name and DBTypeCode. RefineQueryForWeb and AddParameterForWeb
        ''' later compare that same provider name with the connection's Provider property, so
        ''' renaming a provider here changes how every query is rewritten.
        ''' </summary>
        Protected Shared Sub setupDB(ByRef objOleDbConnection As OleDb.OleDbConnection, ByVal sSource As String)
            Dim password As String
            Dim Database As String
            Dim IsPasswordProtected As Boolean
            Dim Authentication As String
            Dim Port As String
            Dim Service As String
            Dim Server As String
            Dim User As String
            Dim Provider As String

            Dim ConnectionString As String
            Dim en As Object
            ' Reading the file and assigning the shared DBTypeCode are done under the lock. The
            ' connection object itself is local to each call and is not shared.
            SyncLock (objLock)

                GetDBSettings(Provider, Server, Database, Authentication, IsPasswordProtected, User, password, Port, Service, sSource)
                Dim sdb As String = Provider
                Dim sProcessor As String
                Select Case sdb
                    Case "MS Access"
                        DBTypeCode = "319"
                        Provider = "Microsoft.Jet.OLEDB.4.0"
                        ' The provider depends on the processor architecture variable. For x86,
                        ' IndexOf gives -1 and Jet stays. A value with 64 after its first
                        ' character picks the ACE provider. A value starting with 64 gives index 0
                        ' and also keeps Jet.
                        sProcessor = System.Environment.GetEnvironmentVariable("PROCESSOR_ARCHITECTURE")
                        If sProcessor.IndexOf("64") > 0 Then
                            Provider = "Microsoft.ACE.OLEDB.12.0"
                        End If
                        ' An empty path line falls back to a fixed database file in the
                        ' application's own directory.
                        If Database = "" Then
                            Database = My.Application.Info.DirectoryPath & "\eTimeTrackLite1.mdb"
                        End If
                        ' The Jet password keyword is added only when the settings flag marks the
                        ' file as protected; otherwise no password line is read from the file at
                        ' all.
                        If IsPasswordProtected Then
                            ConnectionString = "Provider=" & Provider & ";Data Source=" & Database & ";Jet OLEDB:Database password=" & password
                        Else
                            ConnectionString = "Provider=" & Provider & ";Data Source=" & Database
                        End If
                    Case "MS SQL Server"
                        DBTypeCode = "789"
                        Provider = "sqloledb"
                        ' Any authentication text other than exactly "Windows Authentication" uses
                        ' the stored user and password. That exact text switches to integrated
                        ' security and ignores both.
                        If Not Authentication = "Windows Authentication" Then
                            ConnectionString = "Provider=" & Provider & ";Server=" & Server & ";database=" & Database & ";uid=" & User & ";password=" & password
                        Else
                            ConnectionString = "Provider=" & Provider & ";Server=" & Server & ";database=" & Database & ";Integrated Security " & _
                                " = true;Integrated Security " & _
                                " = sspi "
                        End If
                        ' The pool size settings are appended after both SQL Server forms, so they
                        ' follow whichever authentication part was chosen.
                        ConnectionString = ConnectionString & ";Min Pool Size=20; Max Pool Size=1000;Incr Pool Size=10; Decr Pool Size=5;"
                    Case "Oracle"
                        DBTypeCode = "123"
                        Provider = "OraOLEDB.Oracle"
                        ' The Oracle data source is a full connect descriptor built from the host,
                        ' port and service lines. For host db1, port 1521 and service ORCL it
                        ' reads (HOST=db1)(PORT=1521) and (SERVICE_NAME=ORCL) inside the
                        ' DESCRIPTION.
                        en = "(DESCRIPTION=(ADDRESS_LIST=(ADDRESS=(PROTOCOL=TCP)(HOST=" & Server & ")(PORT=" & Port & ")))(CONNECT_DATA=(SERVICE_NAME=" & Service & ")))"
                        ConnectionString = "Provider=" & Provider & ";User ID= " & User & ";password= " & password & ";Data Source= " & en
                End Select

                ' The connection is not opened here; each caller opens it right after setupDB
                ' returns and disposes it in its own exit path.
                objOleDbConnection = New OleDbConnection(ConnectionString)

            End SyncLock
        End Sub
        ''' <summary>
        ''' Loads the settings of the second database that punch logs are copied to. It reads the
        ''' first row of ParallelDatabaseDetails into the caller's object, ignores other rows, and
        ''' leaves the object unchanged when there are none. objError must already exist, because
        ''' its Message is cleared before the Try. AddDeviceLogsForWebMonthwise later receives the
        ''' filled object and passes it to UploadLogsToParallelDatabase.
        ''' </summary>
        Public Shared Sub GetParallelDatabaseDetailsForWeb(ByRef objParallelDatabaseDetails As ParallelDatabaseDetails, ByRef objError As ErrorObj, ByVal sSource As String)
            objError.Message = ""
            Dim objOleDBCon As OleDb.OleDbConnection
            Try
                setupDB(objOleDBCon, sSource)
                objOleDBCon.Open()

                Dim objOleDbDataReader As OleDb.OleDbDataReader
                Dim objDbCommand As New OleDb.OleDbCommand

                objDbCommand.CommandText = "select * from ParallelDatabaseDetails"

                objDbCommand.CommandType = CommandType.Text
                objDbCommand.Connection = objOleDBCon


                'refine query as per tha etwork,database type
                objDbCommand.CommandText = RefineQueryForWeb(objDbCommand.CommandText, objOleDBCon)

                objOleDbDataReader = objDbCommand.ExecuteReader

                If objOleDbDataReader.Read Then

                    ' Each column is converted with CType, so a NULL in any of these columns
                    ' throws and ends the read with the exception text in objError. Fields
                    ' assigned before the failing column keep their new values.
                    objParallelDatabaseDetails.DatabaseName = CType(objOleDbDataReader("DatabaseName"), String)
                    objParallelDatabaseDetails.DatabasePassword = CType(objOleDbDataReader("DatabasePassword"), String)
                    objParallelDatabaseDetails.DatabaseType = CType(objOleDbDataReader("DatabaseType"), String)
                    ' Only the user name is trimmed here. UploadLogsToParallelDatabase compares it
                    ' with "" to choose Windows authentication for SQL Server.
                    objParallelDatabaseDetails.DatabaseUserName = Microsoft.VisualBasic.Trim(CType(objOleDbDataReader("DatabaseUserName"), String))
                    objParallelDatabaseDetails.EmployeeCode = CType(objOleDbDataReader("EmployeeCode"), String)
                    objParallelDatabaseDetails.IsReservedField1 = CType(objOleDbDataReader("IsReservedField1"), Integer)
                    objParallelDatabaseDetails.IsReservedField2 = CType(objOleDbDataReader("IsReservedField2"), Integer)
                    objParallelDatabaseDetails.Port = CType(objOleDbDataReader("Port"), String)
                    objParallelDatabaseDetails.ReservedField1 = CType(objOleDbDataReader("ReservedField1"), String)
                    objParallelDatabaseDetails.ReservedField1Value = CType(objOleDbDataReader("ReservedField1Value"), String)
                    objParallelDatabaseDetails.ReservedField2 = CType(objOleDbDataReader("ReservedField2"), String)
                    objParallelDatabaseDetails.ReservedField2Value = CType(objOleDbDataReader("ReservedField2Value"), String)
                    objParallelDatabaseDetails.ServerName = CType(objOleDbDataReader("ServerName"), String)
                    objParallelDatabaseDetails.Service = CType(objOleDbDataReader("Service"), String)
                    objParallelDatabaseDetails.TableName = CType(objOleDbDataReader("TableName"), String)
                    objParallelDatabaseDetails.WorkCode = CType(objOleDbDataReader("WorkCode"), String)
                    ' This flag is tested by AddDeviceLogsForWebMonthwise before each record is
                    ' copied to the second database.
                    objParallelDatabaseDetails.IsParallelDatabaseDowload = CType(objOleDbDataReader("IsParallelDatabaseDowload"), Integer)
                    objParallelDatabaseDetails.LogTime = CType(objOleDbDataReader("LogTime"), String)
                    objParallelDatabaseDetails.LogTimeFormat = CType(objOleDbDataReader("LogTimeFormat"), String)
                    objParallelDatabaseDetails.LogDateTime = CType(objOleDbDataReader("LogDateTime"), String)
                    objParallelDatabaseDetails.LogDateTimeFormat = CType(objOleDbDataReader("LogDateTimeFormat"), String)
                    objParallelDatabaseDetails.LogDate = CType(objOleDbDataReader("LogDate"), String)
                    objParallelDatabaseDetails.LogDateFormat = CType(objOleDbDataReader("LogDateFormat"), String)
                    objParallelDatabaseDetails.Direction = CType(objOleDbDataReader("Direction"), String)

                    objParallelDatabaseDetails.InValue = CType(objOleDbDataReader("InValue"), String)

                    objParallelDatabaseDetails.OutValue = CType(objOleDbDataReader("OutValue"), String)

                    ' The SerialNumber column is stored in SerialNumb, which
                    ' UploadLogsToParallelDatabase uses as the target column name for the device
                    ' serial.
                    objParallelDatabaseDetails.SerialNumb = CType(objOleDbDataReader("SerialNumber"), String)
                End If
                objOleDbDataReader.Close()
                objDbCommand.Dispose()

            Catch ex As Exception
                ' objError is ByRef, so the caller's variable receives this new object carrying
                ' the message.
                objError = New ErrorObj
                objError.Message = ex.Message
            Finally
                objOleDBCommand.Dispose()
                If Not objOleDBCon.State = ConnectionState.Closed Then
                    objOleDBCon.Close()
                End If
                objOleDBCon.Dispose()
            End Try
        End Sub

        ''' <summary>
        ''' Looks for any Devices row with the given serial number. IsExists is only ever set to
        ''' True here; when no row matches or the query fails, it keeps the caller's value, so
        ''' callers should set it to False first. objErrorObj must not be Nothing, because the Catch
        ''' writes to its Message directly.
        ''' </summary>
        Public Shared Sub CheckExistenceOfDevice(ByVal SerialNumber As String, ByRef IsExists As Boolean, ByRef objErrorObj As ErrorObj, ByVal sSource As String)
            Dim objOleDBCon As OleDb.OleDbConnection
            Try
                setupDB(objOleDBCon, sSource)
                objOleDBCon.Open()

                Dim objOleDbDataReader As OleDb.OleDbDataReader
                Dim objDbCommand As New OleDb.OleDbCommand

                objDbCommand.CommandType = CommandType.Text
                objDbCommand.Connection = objOleDBCon
                objDbCommand.CommandText = "select * from Devices where SerialNumber= ?"
                ' OLE DB binds ? placeholders by position, not by name, so the AddParameterForWeb
                ' calls must follow the order of the ? marks in the text. The Connection is
                ' assigned before this call so that AddParameterForWeb can detect an Oracle
                ' provider.
                AddParameterForWeb(objDbCommand, SerialNumber)
                'refine query as per tha etwork,database type
                objDbCommand.CommandText = RefineQueryForWeb(objDbCommand.CommandText, objOleDBCon)

                objOleDbDataReader = objDbCommand.ExecuteReader
                If objOleDbDataReader.Read Then
                    IsExists = True
                End If
                objOleDbDataReader.Close()
                objDbCommand.Dispose()
            Catch ex As Exception
                objErrorObj.Message = ex.Message
            Finally
                If Not objOleDBCon.State = ConnectionState.Closed Then
                    objOleDBCon.Close()
                End If
                objOleDBCon.Dispose()
            End Try

        End Sub

        ''' <summary>
        ''' Returns the DeviceId of the first Devices row with this serial number. When nothing
        ''' matches, DeviceId keeps the caller's value and no error is set.
        ''' </summary>
        Public Shared Sub GetDeviceIdBySerialNumber(ByVal SerialNumber As String, ByRef DeviceId As Integer, ByRef objError As ErrorObj, ByVal sSource As String)
            Dim objOleDBCon As OleDb.OleDbConnection
            Try
                setupDB(objOleDBCon, sSource)
                objOleDBCon.Open()

                Dim objOleDbDataReader As OleDb.OleDbDataReader
                Dim objDbCommand As New OleDb.OleDbCommand

                objDbCommand.CommandType = CommandType.Text
                objDbCommand.Connection = objOleDBCon
                objDbCommand.CommandText = "select * from Devices where SerialNumber= ?"
                AddParameterForWeb(objDbCommand, SerialNumber)

                'refine query as per tha etwork,database type
                objDbCommand.CommandText = RefineQueryForWeb(objDbCommand.CommandText, objOleDBCon)

                objOleDbDataReader = objDbCommand.ExecuteReader

                If objOleDbDataReader.Read Then
                    DeviceId = CType(objOleDbDataReader("DeviceId"), String)
                End If
                objOleDbDataReader.Close()
                objDbCommand.Dispose()

            Catch ex As Exception
                objError.Message = ex.Message
            Finally
                If Not objOleDBCon.State = ConnectionState.Closed Then
                    objOleDBCon.Close()
                End If
                objOleDBCon.Dispose()
            End Try
        End Sub

        ''' <summary>
        ''' Records that a device carried out an operation, once per pair of serial number and
        ''' execution time. The select checks for an existing pair, and the insert runs only when
        ''' none is found, so reporting the same operation again adds nothing.
        ''' DeviceOperationLogCode is an Integer and is written straight into the SQL text; the two
        ''' strings are sent as parameters.
        ''' </summary>
        Public Shared Sub AddDeviceOperationLogs(ByVal DeviceOperationLogCode As Integer, ByVal DeviceOperationLogExecutedOn As String, ByVal SerialNumber As String, ByRef objError As ErrorObj, ByVal sSource As String)
            Dim objOleDBCon As OleDb.OleDbConnection
            Try
                setupDB(objOleDBCon, sSource)
                objOleDBCon.Open()

                Dim objOleDbDataReader As OleDb.OleDbDataReader
                Dim objDbCommand As OleDb.OleDbCommand
                objDbCommand = New OleDb.OleDbCommand("Select 1 from DeviceOperationLogs where SerialNumber=? and DeviceOperationLogExecutedOn=?")

                objDbCommand.CommandType = CommandType.Text
                objDbCommand.Connection = objOleDBCon
                AddParameterForWeb(objDbCommand, SerialNumber)
                AddParameterForWeb(objDbCommand, DeviceOperationLogExecutedOn)

                'refine query as per tha etwork,database type
                objDbCommand.CommandText = RefineQueryForWeb(objDbCommand.CommandText, objOleDBCon)

                objOleDbDataReader = objDbCommand.ExecuteReader

                objDbCommand.Dispose()

                ' Read returns False only when no row matched, and that is the one case that
                ' inserts.
                If Not objOleDbDataReader.Read Then
                    Dim objOleDbCommand2 As OleDb.OleDbCommand
                    objOleDbCommand2 = New OleDb.OleDbCommand("Insert into DeviceOperationLogs(DeviceOperationLogCode, DeviceOperationLogExecutedOn, SerialNumber) values(" & DeviceOperationLogCode & _
                    ",?,?)")

                    objOleDbCommand2.CommandType = CommandType.Text
                    objOleDbCommand2.Connection = objOleDBCon
                    ' Here the order is execution time first, then serial number, the reverse of
                    ' the select above, because it follows the column list of the insert.
                    AddParameterForWeb(objOleDbCommand2, DeviceOperationLogExecutedOn)
                    AddParameterForWeb(objOleDbCommand2, SerialNumber)

                    'refine query as per tha etwork,database type
                    objOleDbCommand2.CommandText = RefineQueryForWeb(objOleDbCommand2.CommandText, objOleDBCon)

                    objOleDbCommand2.ExecuteNonQuery()
                End If
                objOleDbDataReader.Close()
            Catch ex As Exception
                objError.Message = ex.Message
            Finally
                objOleDBCommand.Dispose()
                If Not objOleDBCon.State = ConnectionState.Closed Then
                    objOleDBCon.Close()
                End If
                objOleDBCon.Dispose()
            End Try
        End Sub

        ''' <summary>
        ''' Writes what a device reported for one employee. Name, password, card and group are each
        ''' updated only when they carry a value. Fingerprint and face templates then replace any
        ''' stored with the same type and BioVer. Each statement commits on its own, so a failure
        ''' part-way leaves earlier updates in place with the message in objErrorObj. EmployeeId
        ''' goes straight into each WHERE clause as an Integer.
        ''' </summary>
        Public Shared Sub SaveEmployeeBioForWeb(ByVal sSource As String, ByVal EmployeeId As Integer, ByVal EmployeeName As String, ByVal Password As String, ByVal Card As String, ByVal Group As Integer, ByVal arrFP As ArrayList, ByVal Face As String, ByVal BioVer As String, ByRef objErrorObj As ErrorObj, Optional ByVal FromSensorId As Integer = -1)
            Dim objOleDbConnection As OleDb.OleDbConnection
            Try
                setupDB(objOleDbConnection, sSource)
                objOleDbConnection.Open()

                If Not EmployeeName = "" Then
                    Dim SProd As New OleDb.OleDbCommand("Update Employees set EmployeeName=? where EmployeeId=" & EmployeeId)
                    SProd.CommandType = CommandType.Text
                    SProd.Connection = objOleDbConnection
                    AddParameterForWeb(SProd, EmployeeName)

                    'refine query as per tha etwork,database type
                    SProd.CommandText = RefineQueryForWeb(SProd.CommandText, objOleDbConnection)

                    SProd.ExecuteNonQuery()
                    SProd.Dispose()
                End If
                ' A password of "" or "0" counts as none set and leaves the stored one alone.
                If Not Password = "" And Not Password = "0" Then
                    Dim SProd As New OleDb.OleDbCommand("Update Employees set EmployeeDevicePassword=? where EmployeeId=" & EmployeeId)

                    SProd.CommandType = CommandType.Text
                    SProd.Connection = objOleDbConnection
                    AddParameterForWeb(SProd, Password)

                    'refine query as per tha etwork,database type
                    SProd.CommandText = RefineQueryForWeb(SProd.CommandText, objOleDbConnection)

                    SProd.ExecuteNonQuery()
                    SProd.Dispose()
                End If

                ' Empty, "0" and the all-zero bracketed form count as no card, so they never
                ' overwrite a stored card number.
                If Not Card = "" And Not Card = "0" And Not Card = "[0000000000]" Then
                    Dim SProd As New OleDb.OleDbCommand("Update Employees set EmployeeRFIDNumber=? where EmployeeId=" & EmployeeId)
                    SProd.CommandType = CommandType.Text
                    SProd.Connection = objOleDbConnection
                    AddParameterForWeb(SProd, Card)

                    'refine query as per tha etwork,database type
                    SProd.CommandText = RefineQueryForWeb(SProd.CommandText, objOleDbConnection)

                    SProd.ExecuteNonQuery()
                    SProd.Dispose()
                End If

                ' Group 0 means no group. Any other value is written into the SQL text in quotes
                ' rather than as a parameter.
                If Not Group = 0 Then
                    Dim SProd As New OleDb.OleDbCommand("Update Employees set EmployeeDeviceGroup='" & Group & "' where EmployeeId=" & EmployeeId)
                    SProd.CommandType = CommandType.Text
                    SProd.Connection = objOleDbConnection

                    'refine query as per tha etwork,database type
                    SProd.CommandText = RefineQueryForWeb(SProd.CommandText, objOleDbConnection)

                    SProd.ExecuteNonQuery()
                    SProd.Dispose()
                End If

                Dim iSensor As Integer = 0
                Dim iSensor2 As Integer = 0

                ' With FromSensorId left at -1, entry i of arrFP is stored as BioId i, so three
                ' templates become BioIds 0, 1 and 2. With any other FromSensorId, only arrFP(0)
                ' is stored, as BioId FromSensorId, because the loop exits after one pass. For
                ' example, FromSensorId 5 with three templates writes arrFP(0) as BioId 5 and
                ' ignores the rest.
                If arrFP.Count > 0 Then
                    iSensor2 = FromSensorId
                    While iSensor < arrFP.Count
                        If FromSensorId = -1 Then
                            iSensor2 = iSensor
                        End If

                        ' Deleting and then inserting makes the save an overwrite for this
                        ' employee, version and finger slot. Other slots and other BioVer values
                        ' are untouched.
                        Dim SProd As New OleDb.OleDbCommand("Delete from EmployeesBio where EmployeeId=" & EmployeeId & " and BioType='Fingerprint' and BioVersion=? and BioId=" & iSensor2)
                        SProd.CommandType = CommandType.Text
                        SProd.Connection = objOleDbConnection
                        AddParameterForWeb(SProd, BioVer)
                        'refine query as per the network,database type
                        SProd.CommandText = RefineQueryForWeb(SProd.CommandText, objOleDbConnection)
                        SProd.ExecuteNonQuery()

                        Dim SProd2 As New OleDb.OleDbCommand("Insert into EmployeesBio(EmployeeId,BioType,BioVersion,BioId,Bio) values(" & EmployeeId & ",'Fingerprint',?," & iSensor2 & ",?)")
                        SProd2.CommandType = CommandType.Text
                        SProd2.Connection = objOleDbConnection
                        AddParameterForWeb(SProd2, BioVer)
                        AddParameterForWeb(SProd2, arrFP(iSensor))
                        'refine query as per the network,database type
                        SProd2.CommandText = RefineQueryForWeb(SProd2.CommandText, objOleDbConnection)
                        SProd2.ExecuteNonQuery()
                        SProd2.Dispose()

                        iSensor = iSensor + 1
                        If Not FromSensorId = -1 Then
                            Exit While
                        End If
                    End While
                End If

                ' A non-empty face template replaces every stored face of this BioVer and is
                ' always saved as BioId 0.
                If Not Face = "" Then

                    Dim SProd3 As New OleDb.OleDbCommand("Delete  from EmployeesBio where EmployeeId=" & EmployeeId & " and BioType='Face' and BioVersion=?")
                    SProd3.CommandType = CommandType.Text
                    SProd3.Connection = objOleDbConnection
                    AddParameterForWeb(SProd3, BioVer)
                    'refine query as per the network,database type
                    SProd3.CommandText = RefineQueryForWeb(SProd3.CommandText, objOleDbConnection)
                    SProd3.ExecuteNonQuery()
                    SProd3.Dispose()

                    Dim SProd2 As New OleDb.OleDbCommand("Insert into EmployeesBio(EmployeeId,BioType,BioVersion,BioId,Bio) values(" & EmployeeId & ",'Face',?,0,?)")
                    SProd2.CommandType = CommandType.Text
                    SProd2.Connection = objOleDbConnection
                    AddParameterForWeb(SProd2, BioVer)
                    AddParameterForWeb(SProd2, Face)
                    'refine query as per the network,database type
                    SProd2.CommandText = RefineQueryForWeb(SProd2.CommandText, objOleDbConnection)
                    SProd2.ExecuteNonQuery()
                    SProd2.Dispose()
                End If


            Catch ex As Exception
                objErrorObj.Message = ex.Message
            Finally
                If Not objOleDbConnection.State = ConnectionState.Closed Then
                    objOleDbConnection.Close()
                End If
                objOleDbConnection.Dispose()
            End Try
        End Sub


        ''' <summary>
        ''' Maps a code sent by a device to an active employee, trimming spaces first. On a match it
        ''' returns EmployeeId, EmployeeName and CompanyId; otherwise it inserts an employee with
        ''' default company, department and category and returns the new id. EmployeeId is reset to
        ''' 0 and objError replaced at the start, so callers may pass Nothing for objError.
        ''' </summary>
        Public Shared Sub getEmployeeIdbyDeviceCodeForWeb(ByVal sSource As String, ByVal DeviceCode As String, ByVal LoginUserId As Integer, ByRef EmployeeId As Integer, ByRef objError As ErrorObj, Optional ByRef EmployeeName As String = "", Optional ByRef CompanyId As Integer = 0)
            EmployeeId = 0
            objError = New ErrorObj
            objError.Message = ""
            Dim objOleDbConnection As OleDb.OleDbConnection
            Try
                setupDB(objOleDbConnection, sSource)
                objOleDbConnection.Open()

                Dim objOleDbDataReader As OleDb.OleDbDataReader
                Dim objDbCommand As OleDb.OleDbCommand
                objDbCommand = New OleDb.OleDbCommand("Select EmployeeId,CompanyId, EmployeeName From Employees Where EmployeeCodeInDevice=?  and RecordStatus=1 ")
                objDbCommand.CommandType = CommandType.Text
                objDbCommand.Connection = objOleDbConnection
                AddParameterForWeb(objDbCommand, Microsoft.VisualBasic.Trim(DeviceCode))

                'refine query as per tha etwork,database type
                objDbCommand.CommandText = RefineQueryForWeb(objDbCommand.CommandText, objOleDbConnection)

                objOleDbDataReader = objDbCommand.ExecuteReader

                ' When several active employees share a device code, only the first row returned
                ' is used.
                If objOleDbDataReader.Read Then
                    EmployeeId = CType(objOleDbDataReader("EmployeeId"), Integer)
                    EmployeeName = CType(objOleDbDataReader("EmployeeName"), String)
                    CompanyId = CType(objOleDbDataReader("CompanyId"), Integer)
                End If
                objDbCommand.Dispose()
                ' EmployeeId still at 0 means no active employee has this device code. A default
                ' record is then built that uses the code as name, employee code and device code.
                If EmployeeId = 0 Then
                    Dim objEmployee As New Data.Master.Employee
                    objEmployee.EmployeeCode = Microsoft.VisualBasic.Trim(DeviceCode)
                    objEmployee.EmployeeName = Microsoft.VisualBasic.Trim(DeviceCode)
                    objEmployee.DeviceCode = Microsoft.VisualBasic.Trim(DeviceCode)
                    Utilities.CommonFunctions.BreakStringIntoStringandNumber(objEmployee.EmployeeCode, objEmployee.StringCode, objEmployee.NumericCode)
                    objEmployee.CompanySName = "Default"
                    objEmployee.CompanyId = 1
                    objEmployee.DepartmentSName = "Default"
                    objEmployee.DepartmentId = 1
                    objEmployee.CategorySName = "Default"
                    objEmployee.CategoryId = 1
                    objEmployee.EmployementType = "Permanent"
                    objEmployee.Gender = "Male"
                    objEmployee.Status = "Working"
                    objEmployee.Designation = ""
                    objEmployee.HolidayGroup = -1
                    objEmployee.Grade = ""
                    objEmployee.ShiftGroupId = 0
                    objEmployee.Team = ""

                    ' The insert is skipped when an active employee already has this text as
                    ' either EmployeeCode or device code. For device code 42, a row whose
                    ' EmployeeCode is 42 but whose device code differs misses the lookup above,
                    ' yet it blocks the insert here.
                    Dim cm As New OleDbCommand("Select EmployeeId From Employees Where ( EmployeeCode=  ? or EmployeeCodeInDevice=? ) and EmployeeId <> " & objEmployee.EmployeeId & " and RecordStatus=1 ", objOleDbConnection)
                    AddParameterForWeb(cm, Microsoft.VisualBasic.Trim(objEmployee.EmployeeCode))
                    AddParameterForWeb(cm, Microsoft.VisualBasic.Trim(objEmployee.DeviceCode))
                    Dim rs As OleDbDataReader
                    rs = cm.ExecuteReader
                    If rs.Read = False Then

                        ' Gender, the ids, type, status, the dates held in objEmployee and the
                        ' other defaults are written into the SQL text. Only name, code, device
                        ' code, StringCode and NumericCode are parameters. Their
                        ' AddParameterForWeb order matches the five ? marks: two before Gender and
                        ' three after DOC.
                        Dim sSql As String = "Insert into Employees(EmployeeName,EmployeeCode,Gender,CompanyId,DepartmentId,Designation,CategoryId,EmployementType,Status,DOJ,DOR,DOC,EmployeeCodeInDevice,StringCode,NumericCode,Location,Grade,Team,HolidayGroup,ShiftGroupId,ShiftRosterId,RecordStatus) values(?,?,'" & Microsoft.VisualBasic.Trim(objEmployee.Gender) & "','" & objEmployee.CompanyId & "','" & objEmployee.DepartmentId & "','" & objEmployee.Designation & "','" & objEmployee.CategoryId & "','" & objEmployee.EmployementType & "','" & objEmployee.Status & "','" & objEmployee.DOJ.ToString("yyyy-MM-dd") & "','" & objEmployee.DOR.ToString("yyyy-MM-dd") & "','" & objEmployee.DOC.ToString("yyyy-MM-dd") & "',?,?,?,'" & objEmployee.Location & "','" & objEmployee.Grade & "','" & objEmployee.Team & "'," & objEmployee.HolidayGroup & "," & objEmployee.ShiftGroupId & "," & objEmployee.ShiftRosterId & ",1)"
                        Dim cmAdd As New OleDbCommand
                        cmAdd.Connection = objOleDbConnection
                        cmAdd.CommandText = RefineQueryForWeb(sSql, objOleDbConnection)
                        AddParameterForWeb(cmAdd, Microsoft.VisualBasic.Trim(objEmployee.EmployeeName))
                        AddParameterForWeb(cmAdd, Microsoft.VisualBasic.Trim(objEmployee.EmployeeCode))
                        AddParameterForWeb(cmAdd, Microsoft.VisualBasic.Trim(objEmployee.DeviceCode))
                        AddParameterForWeb(cmAdd, objEmployee.StringCode)
                        AddParameterForWeb(cmAdd, objEmployee.NumericCode)
                        Try
                            cmAdd.ExecuteNonQuery()
                            ' The new id is read back as the highest active EmployeeId with this device code.
                            Dim strsql As String = "Select max(EmployeeId) From Employees Where EmployeeCodeInDevice=? and RecordStatus=1"
                            Dim cm1 As New OleDbCommand
                            cm1.Connection = objOleDbConnection
                            cm1.CommandText = RefineQueryForWeb(strsql, objOleDbConnection)
                            AddParameterForWeb(cm1, Microsoft.VisualBasic.Trim(objEmployee.DeviceCode))
                            Dim rs1 As OleDbDataReader = cm1.ExecuteReader
                            If rs1.Read Then
                                objEmployee.EmployeeId = rs1(0)
                            End If
                        Catch ex As Exception
                            ' If the insert throws, the id is taken from any active employee that
                            ' holds this code or device code. When there is none,
                            ' objEmployee.EmployeeId keeps its earlier value.
                            cm = New OleDbCommand("Select EmployeeId From Employees Where ( EmployeeCode=  ? or EmployeeCodeInDevice=? ) and EmployeeId <> " & objEmployee.EmployeeId & " and RecordStatus=1 ", objOleDbConnection)
                            AddParameterForWeb(cm, Microsoft.VisualBasic.Trim(objEmployee.EmployeeCode))
                            AddParameterForWeb(cm, Microsoft.VisualBasic.Trim(objEmployee.DeviceCode))
                            Dim rsDevice As OleDbDataReader
                            rsDevice = cm.ExecuteReader
                            If rsDevice.Read Then
                                objEmployee.EmployeeId = rsDevice(0)
                            End If
                        End Try


                        cmAdd.Dispose()
                    End If
                    ' This assignment covers every no-match path. When the duplicate check found a
                    ' row, nothing was inserted and the value comes from objEmployee as it was
                    ' built.
                    EmployeeId = objEmployee.EmployeeId
                End If

                objOleDbDataReader.Close()

            Catch ex As Exception
                objError.Message = ex.Message

            Finally
                objOleDBCommand.Dispose()
                If Not objOleDbConnection.State = ConnectionState.Closed Then
                    objOleDbConnection.Close()
                End If
                objOleDbConnection.Dispose()
            End Try

        End Sub

        ''' <summary>
        ''' Appends one row per call to DeviceErrorMessages with no duplicate check. CreatedDate is
        ''' bound as text exactly as the caller gives it.
        ''' </summary>
        Public Shared Sub AddDeviceErrorMessage(ByVal SerialNumber As String, ByVal ErrorMessage As String, ByVal LogStream As String, ByVal CreatedDate As String, ByRef objError As ErrorObj, ByVal sSource As String)
            Dim objOleDbConnection As OleDb.OleDbConnection
            Try
                setupDB(objOleDbConnection, sSource)
                objOleDbConnection.Open()

                Dim objDbCommand As New OleDbCommand
                objDbCommand.CommandType = CommandType.Text
                objDbCommand.Connection = objOleDbConnection
                objDbCommand.CommandText = ("insert into DeviceErrorMessages(SerialNumber,ErrorMessage,LogStream,CreatedDate) values(?,?,?,?)")
                AddParameterForWeb(objDbCommand, SerialNumber)
                AddParameterForWeb(objDbCommand, ErrorMessage)
                AddParameterForWeb(objDbCommand, LogStream)
                AddParameterForWeb(objDbCommand, CreatedDate)


                'refine query as per tha etwork,database type
                objDbCommand.CommandText = RefineQueryForWeb(objDbCommand.CommandText, objOleDbConnection)


                objDbCommand.ExecuteNonQuery()
                objDbCommand.Dispose()

            Catch ex As Exception
                objError.Message = ex.Message

            Finally
                If Not objOleDbConnection.State = ConnectionState.Closed Then
                    objOleDbConnection.Close()
                End If
                objOleDbConnection.Dispose()
            End Try
        End Sub

        ''' <summary>
        ''' Stores the stamp on every Devices row with this serial number. No matching row is not an
        ''' error, and OpStamp, though ByRef, is only read.
        ''' </summary>
        Public Shared Sub UpdateDeviceOpStampBySerialNumber(ByVal SerialNumber As String, ByRef OpStamp As String, ByRef objErrorObj As ErrorObj, ByVal sSource As String)
            Dim objOleDbConnection As OleDb.OleDbConnection
            Try
                setupDB(objOleDbConnection, sSource)
                objOleDbConnection.Open()

                Dim objDbCommand As New OleDbCommand
                objDbCommand.CommandType = CommandType.Text
                objDbCommand.Connection = objOleDbConnection
                objDbCommand.CommandText = "Update Devices set OpStamp=? where SerialNumber= ?"
                AddParameterForWeb(objDbCommand, OpStamp)
                AddParameterForWeb(objDbCommand, SerialNumber)
                'refine query as per tha etwork,database type
                objDbCommand.CommandText = RefineQueryForWeb(objDbCommand.CommandText, objOleDbConnection)

                objDbCommand.ExecuteNonQuery()
                objDbCommand.Dispose()

            Catch ex As Exception
                objErrorObj.Message = ex.Message

            Finally
                If Not objOleDbConnection.State = ConnectionState.Closed Then
                    objOleDbConnection.Close()
                End If
                objOleDbConnection.Dispose()
            End Try
        End Sub

        ''' <summary>
        ''' Parses a block of punch records from device DeviceId and inserts each into the table for
        ''' its month, DeviceLogs_&lt;month&gt;_&lt;year&gt;, creating that table on first use. Each
        ''' record is a line of tab-separated fields: device employee code and date-time, then
        ''' optional status, upload code and work code. After each insert it creates an employee for
        ''' an unknown code and, when enabled, copies the record to the second database. isDirty
        ''' becomes True once any insert succeeds.
        ''' </summary>
        Public Shared Sub AddDeviceLogsForWebMonthwise(ByVal DeviceId As Integer, ByRef strData As String, ByRef isDirty As Boolean, ByRef objErrorObj As ErrorObj, ByVal oParallelDatabaseDetails As ParallelDatabaseDetails, ByVal sSource As String, ByVal sSerialNo As String)
            Dim objOleDBCon As OleDb.OleDbConnection
            Dim strDirection As String
            isDirty = False
            ' Line feeds become CR LF and the text is split on CR, so both CR LF and a bare LF
            ' separate records. The text A, tab, T1, LF, B, tab, T2 splits into "A tab T1" and "LF
            ' B tab T2"; the leading LF is removed from the employee code below.
            strData = strData.Replace(Chr(10), Chr(13) & Chr(10))
            Dim arrData As String() = strData.Split(Chr(13))

            Dim objDeviceLogs As DeviceLogs
            Dim i As Integer

            ' Both values start at 0, so the first record always counts as a new month and
            ' sLogTable is set before the first insert.
            Dim priviousMonth As Integer = 0
            Dim currentMonth As Integer = 0
            Dim priviousYear As Integer = 0
            Dim currentYear As Integer = 0
            Dim sLogTable As String
            Try
                setupDB(objOleDBCon, sSource)
                objOleDBCon.Open()
                Dim sStatus As String = ""
                ' The upper bound covers every piece; the piece after a final line break is only
                ' the leftover LF and is skipped by the field-count check.
                For i = 0 To arrData.Length - 1

                    'get each log from the string
                    arrData(i) = arrData(i).Replace(Chr(9), Chr(9))
                    Dim arrTempData As String() = arrData(i).Split(Chr(9))
                    ' A piece needs at least a code and a date-time. Pieces with a single field,
                    ' such as an empty or trailing one, are skipped without error.
                    If arrTempData.Length > 1 Then

                        Dim sAttDirection As String
                        Dim sUploadCode As String
                        objDeviceLogs = New Data.Master.DeviceLogs
                        ' Replaced once per record, so an error left on it by an earlier record
                        ' does not carry over to the next.
                        objErrorObj = New ErrorObj
                        objDeviceLogs.DeviceId = DeviceId

                        objDeviceLogs.DeviceDirection = "altinout"
                        objDeviceLogs.DeviceEmpCode = Microsoft.VisualBasic.Trim(arrTempData(0))
                        ' Visual Basic Trim removes only spaces, so the LF that begins every
                        ' record after the first is stripped here.
                        objDeviceLogs.DeviceEmpCode = objDeviceLogs.DeviceEmpCode.Replace(Chr(10), "")
                        ' CDate parses the date-time with the current culture, and the result is
                        ' stored in a fixed yyyy-MM-dd HH:mm:ss form used by the insert and by the
                        ' month-table choice. A value that does not parse throws outside the
                        ' per-record Try, jumps to the outer Catch and stops the whole batch.
                        objDeviceLogs.LogDateInString = CDate(arrTempData(1)).ToString("yyyy-MM-dd HH:mm:ss")

                        ' A record with exactly two fields has no status: it gets an empty one
                        ' and keeps PunchDirectionId 0.
                        If arrTempData.Length > 2 Then
                            sStatus = arrTempData(2)
                            objDeviceLogs.PunchDirectionId = sStatus
                        Else
                            sStatus = ""
                        End If


                        ' Status "0" marks the punch as in. Any other status, including an absent
                        ' one, marks it out.
                        If sStatus = "0" Then
                            objDeviceLogs.DeviceDirection = "in"
                        Else
                            objDeviceLogs.DeviceDirection = "out"
                        End If


                        sAttDirection = ""
                        sUploadCode = ""
                        ' Fields 2 to 4 are read by index inside their own Try blocks. A short
                        ' record therefore gets empty text for a missing attendance direction or
                        ' upload code, and "0" for a missing work code, instead of failing.
                        Try
                            sAttDirection = arrTempData(2)
                        Catch ex As Exception
                            sAttDirection = ""
                        End Try
                        Try
                            sUploadCode = arrTempData(3)
                        Catch ex As Exception
                            sUploadCode = ""
                        End Try
                        Try
                            objDeviceLogs.WorkCode = Microsoft.VisualBasic.Trim(arrTempData(4))
                        Catch ex As Exception
                            objDeviceLogs.WorkCode = "0"
                        End Try

                        objDeviceLogs.DeviceId = DeviceId

                        objDeviceLogs.DownloadDate = Now.ToString("yyyy-MM-dd HH:mm:ss")

                        ' The device's own setting decides the Direction column. "in" or "out"
                        ' force that value for every punch, "altinout" leaves it empty, and
                        ' "inout" uses the per-punch in or out taken from the status field. This
                        ' query runs once for every record.
                        Dim objDbCommand As New OleDb.OleDbCommand("Select DeviceDirection from Devices where DeviceId=" & objDeviceLogs.DeviceId)
                        objDbCommand.CommandType = CommandType.Text
                        objDbCommand.Connection = objOleDBCon

                        'refine query as per tha etwork,database type
                        objDbCommand.CommandText = RefineQueryForWeb(objDbCommand.CommandText, objOleDBCon)
                        Dim reader As OleDbDataReader = objDbCommand.ExecuteReader

                        If reader.Read Then
                            Select Case reader.Item("DeviceDirection")
                                Case "in"
                                    strDirection = "in"
                                Case "out"
                                    strDirection = "out"
                                Case "altinout"
                                    strDirection = ""
                                Case "inout"
                                    strDirection = objDeviceLogs.DeviceDirection
                            End Select
                        End If
                        objDbCommand.Dispose()
                        reader.Close()
                        ' The month table changes only when the month or year differs from the
                        ' previous record. A block sorted by time therefore names and creates each
                        ' table once, while a block that alternates between months enters this
                        ' branch at every switch. For a punch in the third month the name is
                        ' DeviceLogs_3_ followed by the four-digit year, with no padding on the
                        ' month.
                        If priviousMonth <> CDate(objDeviceLogs.LogDateInString).Month Or priviousYear <> CDate(objDeviceLogs.LogDateInString).Year Then
                            currentMonth = Convert.ToDateTime(objDeviceLogs.LogDateInString).Month
                            currentYear = Convert.ToDateTime(objDeviceLogs.LogDateInString).Year
                            sLogTable = currentMonth & "_" & currentYear
                            sLogTable = "DeviceLogs_" & sLogTable

                            ' CREATE TABLE fails when the table already exists, and the empty
                            ' catch turns that into a no-op, so each month table is created on
                            ' first use. sLogTable keeps its value for later records of the same
                            ' month.
                            Try
                                Dim sSql As String
                                Dim oCreateTableCommand As New OleDbCommand
                                ' DBTypeCode, set by setupDB, picks the dialect. All three create
                                ' the same columns with a primary key on UserId and LogDate, so
                                ' one employee cannot have two punches in the same second in a
                                ' month table.
                                Select Case DBTypeCode
                                    Case "123" 'Oracle
                                        sSql = "CREATE TABLE " & sLogTable & " (DeviceLogId NUMBER(10,0) NOT NULL ENABLE, " & _
                                                "DownloadDate DATE, DeviceId NUMBER(10,0), " & _
                                                "UserId VARCHAR2(50) NOT NULL ENABLE," & _
                                                "LogDate DATE NOT NULL ENABLE," & _
                                                "Direction VARCHAR2(100)," & _
                                                "AttDirection VARCHAR2(255)," & _
                                                "C1 VARCHAR2(255)," & _
                                                "C2 VARCHAR2(255)," & _
                                                "C3 VARCHAR2(255)," & _
                                                "C4 VARCHAR2(255)," & _
                                                "C5 VARCHAR2(255)," & _
                                                "C6 VARCHAR2(255)," & _
                                                "C7 VARCHAR2(255)," & _
                                                "WorkCode VARCHAR2(100)," & _
                                                "UpdateFlag NUMBER(10,0)," & _
                                                "Constraint " & sLogTable & "_PK Primary Key (UserId, LogDate))"
                                        oCreateTableCommand.CommandText = sSql
                                        oCreateTableCommand.CommandType = CommandType.Text
                                        oCreateTableCommand.Connection = objOleDBCon
                                        oCreateTableCommand.ExecuteNonQuery()

                                        ' This schema has no identity column on Oracle. The
                                        ' trigger fills DeviceLogId with one more than the current
                                        ' highest value whenever an insert leaves it NULL, as the
                                        ' insert below does.
                                        sSql = "CREATE OR REPLACE TRIGGER TGR_" & sLogTable.ToUpper & _
                                        " BEFORE insert on " & sLogTable.ToUpper & _
                                        " for each row WHEN (new.DeviceLogId IS NULL) begin SELECT (SELECT NVL(MAX(DeviceLogId),0)+1 FROM " & sLogTable.ToUpper & _
                                            ") INTO :new.DeviceLogId FROM dual; end;"

                                        oCreateTableCommand.CommandText = sSql
                                        oCreateTableCommand.CommandType = CommandType.Text
                                        oCreateTableCommand.Connection = objOleDBCon
                                        oCreateTableCommand.ExecuteNonQuery()

                                        sSql = "ALTER TRIGGER TGR_" & sLogTable.ToUpper & " ENABLE"
                                        oCreateTableCommand.CommandText = sSql
                                        oCreateTableCommand.CommandType = CommandType.Text
                                        oCreateTableCommand.Connection = objOleDBCon
                                        oCreateTableCommand.ExecuteNonQuery()
                                    Case "789" 'MSSQL
                                        sSql = "CREATE TABLE " & sLogTable & " (DeviceLogId int IDENTITY(1,1) NOT NULL, DownloadDate datetime NULL," & _
                                        " DeviceId int NULL, " & _
                                        "UserId nvarchar(50) NOT NULL," & _
                                        "LogDate datetime NOT NULL," & _
                                        "Direction nvarchar(100)," & _
                                        "AttDirection nvarchar(255)," & _
                                        "C1 nvarchar(255)," & _
                                        "C2 nvarchar(255)," & _
                                        "C3 nvarchar(255)," & _
                                        "C4 nvarchar(255)," & _
                                        "C5 nvarchar(255)," & _
                                        "C6 nvarchar(255)," & _
                                        "C7 nvarchar(255)," & _
                                        "WorkCode nvarchar(100)," & _
                                        "UpdateFlag int NULL, " & _
                                        "CONSTRAINT [PK_" & sLogTable & "_1] " & _
                                        "PRIMARY KEY CLUSTERED ([UserId] ASC,[LogDate] ASC)WITH (PAD_INDEX = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]) ON [PRIMARY] "
                                        oCreateTableCommand.CommandText = sSql
                                        oCreateTableCommand.CommandType = CommandType.Text
                                        oCreateTableCommand.Connection = objOleDBCon
                                        oCreateTableCommand.ExecuteNonQuery()
                                    Case "319" 'MS Access
                                        sSql = "CREATE TABLE " & sLogTable & " (DeviceLogId AUTOINCREMENT Not Null, DownloadDate Datetime," & _
                                        " DeviceId Number, " & _
                                        "UserId Text(50) Not Null," & _
                                        "LogDate Datetime Not Null," & _
                                        "Direction Text(100)," & _
                                        "AttDirection Text(255)," & _
                                        "C1 Text(255)," & _
                                        "C2 Text(255)," & _
                                        "C3 Text(255)," & _
                                        "C4 Text(255)," & _
                                        "C5 Text(255)," & _
                                        "C6 Text(255)," & _
                                        "C7 Text(255)," & _
                                        "WorkCode Text(100)," & _
                                        "UpdateFlag Number, " & _
                                        "Constraint " & sLogTable & "_PK Primary Key (UserId, LogDate))"

                                        oCreateTableCommand.CommandText = sSql
                                        oCreateTableCommand.CommandType = CommandType.Text
                                        oCreateTableCommand.Connection = objOleDBCon
                                        oCreateTableCommand.ExecuteNonQuery()
                                End Select

                            Catch ex As Exception
                            End Try
                        End If

                        priviousMonth = CDate(objDeviceLogs.LogDateInString).Month
                        priviousYear = CDate(objDeviceLogs.LogDateInString).Year

                        Try

                            ' The record goes into the current month table. LogDate, Direction,
                            ' DownloadDate and the per-punch direction are in the SQL text, while
                            ' UserId, WorkCode, C4 and C5 are the four ? parameters, in that
                            ' order. C1 holds the per-punch in or out, C4 the raw status field and
                            ' C5 the upload code, and UpdateFlag starts at 0.
                            Dim AddCommand As New OleDb.OleDbCommand("Insert into " & sLogTable & "(DeviceId,LogDate,UserId,Direction,DownloadDate,WorkCode,C1,C4,C5,UpdateFlag) values(" & objDeviceLogs.DeviceId & _
                                                                        ",'" & objDeviceLogs.LogDateInString & _
                                                                        "',?" & _
                                                                        ",'" & strDirection & _
                                                                        "','" & objDeviceLogs.DownloadDate & _
                                                                        "',?" & _
                                                                        ",'" & objDeviceLogs.DeviceDirection & "',?,?,0" & _
                                                                        ")")
                            AddCommand.CommandType = CommandType.Text
                            AddCommand.Connection = objOleDBCon
                            AddParameterForWeb(AddCommand, Microsoft.VisualBasic.Trim(objDeviceLogs.DeviceEmpCode))
                            AddParameterForWeb(AddCommand, objDeviceLogs.WorkCode)
                            AddParameterForWeb(AddCommand, sAttDirection)
                            AddParameterForWeb(AddCommand, sUploadCode)

                            'refine query as per tha etwork,database type
                            AddCommand.CommandText = RefineQueryForWeb(AddCommand.CommandText, objOleDBCon)

                            AddCommand.ExecuteNonQuery()
                            AddCommand.Dispose()
                            ' Set only after a successful insert, so it tells the caller whether
                            ' at least one record was stored.
                            isDirty = True

                            Dim oCommand As OleDbCommand
                            ' This lookup has no RecordStatus filter, so any employee row with
                            ' this device code, active or not, prevents an auto-created employee.
                            oCommand = New OleDbCommand("Select EmployeeId From Employees Where EmployeeCodeInDevice=? ")

                            oCommand.CommandType = CommandType.Text
                            oCommand.Connection = objOleDBCon
                            AddParameterForWeb(oCommand, Microsoft.VisualBasic.Trim(objDeviceLogs.DeviceEmpCode))

                            'refine query as per tha etwork,database type
                            oCommand.CommandText = RefineQueryForWeb(oCommand.CommandText, objOleDBCon)

                            Dim oReader As OleDbDataReader = oCommand.ExecuteReader

                            If Not oReader.Read Then

                                Dim objEmployee As New Data.Master.Employee
                                objEmployee.EmployeeCode = Microsoft.VisualBasic.Trim(Microsoft.VisualBasic.Trim(objDeviceLogs.DeviceEmpCode))
                                objEmployee.EmployeeName = Microsoft.VisualBasic.Trim(Microsoft.VisualBasic.Trim(objDeviceLogs.DeviceEmpCode))
                                objEmployee.DeviceCode = Microsoft.VisualBasic.Trim(Microsoft.VisualBasic.Trim(objDeviceLogs.DeviceEmpCode))
                                Utilities.CommonFunctions.BreakStringIntoStringandNumber(objEmployee.EmployeeCode, objEmployee.StringCode, objEmployee.NumericCode)
                                objEmployee.CompanySName = "Default"
                                objEmployee.CompanyId = 1
                                objEmployee.DepartmentSName = "Default"
                                objEmployee.DepartmentId = 1
                                objEmployee.CategorySName = "Default"
                                objEmployee.CategoryId = 1
                                objEmployee.EmployementType = "Permanent"
                                objEmployee.Gender = "Male"
                                objEmployee.Status = "Working"
                                objEmployee.Designation = ""
                                objEmployee.HolidayGroup = -1
                                objEmployee.Grade = ""
                                objEmployee.ShiftGroupId = 0
                                objEmployee.Team = ""

                                Dim objCommand As New OleDbCommand
                                ' The employee insert runs in its own Try with an empty Catch, so
                                ' a failure here affects neither the saved log nor the rest of the
                                ' batch.
                                Try
                                    Dim sSql As String = "Insert into Employees(EmployeeName,EmployeeCode,Gender,CompanyId,DepartmentId,Designation,CategoryId,EmployementType,Status,DOJ,DOR,DOC,EmployeeCodeInDevice,StringCode,NumericCode,Location,Grade,Team,HolidayGroup,ShiftGroupId,ShiftRosterId,RecordStatus) values(?,?,'" & Microsoft.VisualBasic.Trim(objEmployee.Gender) & "','" & objEmployee.CompanyId & "','" & objEmployee.DepartmentId & "','" & objEmployee.Designation & "','" & objEmployee.CategoryId & "','" & objEmployee.EmployementType & "','" & objEmployee.Status & "','" & objEmployee.DOJ.ToString("yyyy-MM-dd") & "','" & objEmployee.DOR.ToString("yyyy-MM-dd") & "','" & objEmployee.DOC.ToString("yyyy-MM-dd") & "',?,?,?,'" & objEmployee.Location & "','" & objEmployee.Grade & "','" & objEmployee.Team & "'," & objEmployee.HolidayGroup & "," & objEmployee.ShiftGroupId & "," & objEmployee.ShiftRosterId & ",1)"
                                    objCommand.Connection = objOleDBCon
                                    objCommand.CommandText = RefineQueryForWeb(sSql, objOleDBCon)
                                    AddParameterForWeb(objCommand, Microsoft.VisualBasic.Trim(objEmployee.EmployeeName))
                                    AddParameterForWeb(objCommand, Microsoft.VisualBasic.Trim(objEmployee.EmployeeCode))
                                    AddParameterForWeb(objCommand, Microsoft.VisualBasic.Trim(objEmployee.DeviceCode))
                                    AddParameterForWeb(objCommand, objEmployee.StringCode)
                                    AddParameterForWeb(objCommand, objEmployee.NumericCode)
                                    objCommand.ExecuteNonQuery()
                                Catch
                                End Try

                                objCommand.Dispose()

                            End If
                            oReader.Close()

                            oCommand.Dispose()

                        Catch ex As Exception
                            ' strData is overwritten with the failed record before the cause is
                            ' examined. A duplicate key is recognised from the provider's message
                            ' text: the message ends empty, the record is skipped, the loop
                            ' continues, and the parallel copy below still runs for it.
                            strData = arrData(i)
                            'log for Duplicate Entry
                            If ex.Message.ToUpper.Contains("PRIMARY KEY") Then
                                objErrorObj = New ErrorObj
                                objErrorObj.Message = "PRIMARY KEY"
                                objErrorObj.Message = ""
                            ElseIf ex.Message.ToUpper.Contains("UNIQUE CONSTRAINT") Then
                                objErrorObj = New ErrorObj
                                objErrorObj.Message = "PRIMARY KEY"
                                objErrorObj.Message = ""
                            Else
                                ' Any other insert failure closes the connection and returns at
                                ' once, leaving later records unprocessed and the exception text
                                ' in objErrorObj.
                                objErrorObj = New ErrorObj
                                objErrorObj.Message = "AddDeviceLogsToDB Web: " & ex.Message
                                If Not objOleDBCon.State = ConnectionState.Closed Then
                                    objOleDBCon.Close()
                                End If
                                objOleDBCon.Dispose()
                                Return

                            End If
                        End Try


                        ' The copy to the second database runs for each record that reaches this
                        ' point. Its failures are ignored, so it never affects the main insert or
                        ' the loop.
                        Try
                            If oParallelDatabaseDetails.IsParallelDatabaseDowload Then
                                UploadLogsToParallelDatabase(objDeviceLogs, oParallelDatabaseDetails, sSerialNo)

                            End If
                        Catch ex As Exception

                        End Try
                    End If
                Next

            Catch ex As Exception
                ' Reached for failures outside the per-record insert, such as a connection that
                ' will not open, a date-time that does not parse, or a failed device direction
                ' query. The whole batch stops here.
                If Not objOleDBCon.State = ConnectionState.Closed Then
                    objOleDBCon.Close()
                End If
                objOleDBCon.Dispose()
                objErrorObj = New ErrorObj
                objErrorObj.Message = "AddDeviceLogsToDB Web: " & ex.Message
                Return
            End Try

            ' On a normal end the connection is closed here rather than in a Finally, because the
            ' Catch paths above already close it before returning.
            If Not objOleDBCon.State = ConnectionState.Closed Then
                objOleDBCon.Close()
            End If
            objOleDBCon.Dispose()

        End Sub


        ''' <summary>
        ''' Stores the transaction stamp on every Devices row with this serial number.
        ''' TransactionStamp, though ByRef, is only read, and no matching row is not an error.
        ''' </summary>
        Public Shared Sub UpdateDeviceTransactionStampBySerialNumber(ByVal SerialNumber As String, ByRef TransactionStamp As String, ByRef objErrorObj As ErrorObj, ByVal sSource As String)
            Dim objOleDbConnection As OleDb.OleDbConnection
            Try
                setupDB(objOleDbConnection, sSource)
                objOleDbConnection.Open()

                Dim objDbCommand As New OleDbCommand
                objDbCommand.CommandType = CommandType.Text
                objDbCommand.Connection = objOleDbConnection
                objDbCommand.CommandText = "Update Devices set TransactionStamp=? where SerialNumber= ?"
                AddParameterForWeb(objDbCommand, TransactionStamp)
                AddParameterForWeb(objDbCommand, SerialNumber)
                'refine query as per tha etwork,database type
                objDbCommand.CommandText = RefineQueryForWeb(objDbCommand.CommandText, objOleDbConnection)

                objDbCommand.ExecuteNonQuery()
                objDbCommand.Dispose()

            Catch ex As Exception
                objErrorObj.Message = ex.Message

            Finally
                objOleDBCommand.Dispose()

                If Not objOleDbConnection.State = ConnectionState.Closed Then
                    objOleDbConnection.Close()
                End If
                objOleDbConnection.Dispose()
            End Try
        End Sub
        ''' <summary>
        ''' Adapts SQL written in the Access style to the connection's provider, matched against the
        ''' provider names that setupDB writes into the connection string. Access text is returned
        ''' unchanged. For SQL Server and Oracle, # marks after WHERE become single quotes, turning
        ''' Access date delimiters into ordinary string literals.
        ''' </summary>
        Private Shared Function RefineQueryForWeb(ByVal SQLString As String, ByVal objOLEConnection As OleDbConnection) As String
            If objOLEConnection.Provider = "sqloledb" Or objOLEConnection.Provider = "OraOLEDB.Oracle" Then
                SQLString = ReplaceHashAfterWhereForWeb(SQLString)
            End If

            If objOLEConnection.Provider = "OraOLEDB.Oracle" Then
                ' Oracle treats an empty string as NULL. An empty literal '' becomes a single
                ' space, matching the space AddParameterForWeb sends for empty parameters.
                SQLString = DatabaseConnection.SpaceEmptyLiterals(SQLString)
                ' Oracle joins strings with || rather than +, so this one prefix pattern is
                ' rewritten; other + concatenations are left as they are.
                SQLString = SQLString.Replace("'del_'+", "'del_' ||")
            End If

            Return SQLString
        End Function
        ''' <summary>
        ''' Appends one positional parameter named ?; only the order of calls matters for binding.
        ''' Nothing becomes an empty string, and on an Oracle connection an empty string is then
        ''' sent as a single space so that it is not stored as NULL. The Oracle check reads
        ''' objCommand.Connection, so it applies only when the connection is set before this call.
        ''' </summary>
        Private Shared Sub AddParameterForWeb(ByVal objCommand As OleDbCommand, ByVal Value As Object)
            If Value Is Nothing Then
                Value = ""
            End If
            'empty text is stored as a single space on Oracle
            If TypeOf Value Is String AndAlso CStr(Value) = "" AndAlso Not objCommand.Connection Is Nothing AndAlso objCommand.Connection.Provider = "OraOLEDB.Oracle" Then
                Value = " "
            End If
            objCommand.Parameters.AddWithValue("?", Value)
        End Sub
        ''' <summary>
        ''' Replaces # outside string values with ' from the first "where" onward, matched
        ''' case-insensitively; text before it is untouched. "select #a# from t where d=#1#" gives "select #a# from t where d='1'".
        ''' Without a where, the string is returned as is.
        ''' </summary>
        Public Shared Function ReplaceHashAfterWhereForWeb(ByVal str As String) As String
            Return DatabaseConnection.ReplaceHashAfterWhere(str)
        End Function

        ''' <summary>
        ''' Prepares text for a single-quoted literal in SQL sent to the second database. Single
        ''' quotes are doubled for every type. For "My Sql", backslashes are doubled first, since
        ''' MySQL treats a backslash as an escape inside string literals. There, a\b'c becomes
        ''' a\\b''c. Nothing becomes an empty string.
        ''' </summary>
        Private Shared Function EscapeLiteralForParallel(ByVal Value As String, ByVal DatabaseType As String) As String
            If Value Is Nothing Then
                Return ""
            End If
            If DatabaseType = "My Sql" Then
                Value = Value.Replace("\", "\\")
            End If
            Return Value.Replace("'", "''")
        End Function

        ''' <summary>
        ''' Copies one saved punch to the second database described by oParallelDatabaseDetails,
        ''' whose fields hold the target table and column names. It builds an INSERT whose column
        ''' list and value list take the same optional columns in the same order, plus a SELECT in
        ''' sSql2 on the employee code and the configured date and time columns. Both go to
        ''' DeviceManagement with a connection string. Every exception is caught and dropped, so a
        ''' failed copy stays silent.
        ''' </summary>
        Private Shared Sub UploadLogsToParallelDatabase(ByVal objDeviceLogs As DeviceLogs, ByVal oParallelDatabaseDetails As ParallelDatabaseDetails, ByVal sSerialNumb As String)

            Dim sSql As String = ""
            With oParallelDatabaseDetails
                Try
                    sSql = "Insert Into " & .TableName & "("
                    Dim sSql2 As String
                    Dim objError As ErrorObj
                    sSql2 = "Select 1 from " & .TableName
                    objError = New ErrorObj
                    ' A column is used only when its configured name is neither empty nor a single
                    ' space. The same test is repeated in the values part below so that the two
                    ' lists stay aligned; changing one test without the other shifts every later
                    ' value into the wrong column.
                    If Not .EmployeeCode = "" And Not .EmployeeCode = " " Then
                        sSql = sSql & .EmployeeCode & ","
                        sSql2 = sSql2 & " where " & .EmployeeCode & "='" & EscapeLiteralForParallel(objDeviceLogs.DeviceEmpCode, .DatabaseType) & "'"
                    End If
                    If Not .LogDateTime = "" And Not .LogDateTime = " " Then
                        sSql = sSql & .LogDateTime & ","
                        ' The log time is parsed again and formatted with the configured .NET
                        ' format string for each date or time column. A LogDateTimeFormat of
                        ' yyyyMMddHHmmss, for example, writes fourteen digits inside quotes.
                        sSql2 = sSql2 & " and " & .LogDateTime & "='" & CDate(objDeviceLogs.LogDateInString).ToString(.LogDateTimeFormat) & "'"
                    End If
                    If Not .LogDate = "" And Not .LogDate = " " Then
                        sSql = sSql & .LogDate & ","
                        sSql2 = sSql2 & " and " & .LogDate & "='" & CDate(objDeviceLogs.LogDateInString).ToString(.LogDateFormat) & "'"
                    End If
                    If Not .LogTime = "" And Not .LogTime = " " Then
                        sSql = sSql & .LogTime & ","
                        sSql2 = sSql2 & " and " & .LogTime & "='" & CDate(objDeviceLogs.LogDateInString).ToString(.LogTimeFormat) & "'"
                    End If

                    If Not .Direction = "" And Not .Direction = " " Then
                        sSql = sSql & .Direction & ","
                    End If
                    If Not .WorkCode = "" And Not .WorkCode = " " Then
                        sSql = sSql & .WorkCode & ","
                    End If

                    If Not .SerialNumb = "" And Not .SerialNumb = " " Then
                        sSql = sSql & .SerialNumb & ","
                    End If

                    ' A reserved column needs both a non-zero flag and a column name.
                    If .IsReservedField1 <> 0 AndAlso (Not .ReservedField1 = "" And Not .ReservedField1 = " ") Then
                        sSql = sSql & .ReservedField1 & ","
                    End If
                    If .IsReservedField2 <> 0 AndAlso (Not .ReservedField2 = "" And Not .ReservedField2 = " ") Then
                        sSql = sSql & .ReservedField2 & ","
                    End If

                    ' Cuts the final comma from the column list. With no column configured,
                    ' LastIndexOf gives -1, Remove throws, and the Catch ends the copy with
                    ' nothing sent.
                    sSql = sSql.Remove(sSql.LastIndexOf(","))
                    sSql = sSql & ") "
                    sSql = sSql & "Values("

                    If Not .EmployeeCode = "" And Not .EmployeeCode = " " Then
                        sSql = sSql & "'" & EscapeLiteralForParallel(objDeviceLogs.DeviceEmpCode, .DatabaseType) & "',"
                    End If
                    If Not .LogDateTime = "" And Not .LogDateTime = " " Then
                        sSql = sSql & "'" & CDate(objDeviceLogs.LogDateInString).ToString(.LogDateTimeFormat) & "',"
                    End If
                    If Not .LogDate = "" And Not .LogDate = " " Then
                        sSql = sSql & "'" & CDate(objDeviceLogs.LogDateInString).ToString(.LogDateFormat) & "',"
                    End If
                    If Not .LogTime = "" And Not .LogTime = " " Then
                        sSql = sSql & "'" & CDate(objDeviceLogs.LogDateInString).ToString(.LogTimeFormat) & "',"
                    End If
                    If Not .Direction = "" And Not .Direction = " " Then
                        ' The direction column gets the configured InValue for an "in" punch and
                        ' OutValue for every other punch.
                        sSql = sSql & "'" & IIf(objDeviceLogs.DeviceDirection = "in", .InValue, .OutValue) & "'" & ","
                    End If
                    If Not .WorkCode = "" And Not .WorkCode = " " Then
                        Dim lWorkCode As Long
                        ' A work code that parses as a Long is written unquoted, so 15 stays 15.
                        ' Anything else is escaped and quoted, so A1 becomes 'A1'.
                        If Long.TryParse(objDeviceLogs.WorkCode, lWorkCode) Then
                            sSql = sSql & objDeviceLogs.WorkCode & ","
                        Else
                            sSql = sSql & "'" & EscapeLiteralForParallel(objDeviceLogs.WorkCode, .DatabaseType) & "',"
                        End If
                    End If

                    If Not .SerialNumb = "" And Not .SerialNumb = " " Then
                        sSql = sSql & "'" & EscapeLiteralForParallel(sSerialNumb, .DatabaseType) & "',"
                    End If

                    If .IsReservedField1 <> 0 AndAlso (Not .ReservedField1 = "" And Not .ReservedField1 = " ") Then
                        ' Reserved values are inserted exactly as written in the settings, with no
                        ' quotes or escaping, so they must already be valid SQL literals or
                        ' expressions.
                        sSql = sSql & .ReservedField1Value & ","
                    End If
                    If .IsReservedField2 <> 0 AndAlso (Not .ReservedField2 = "" And Not .ReservedField2 = " ") Then
                        sSql = sSql & .ReservedField2Value & ","
                    End If

                    sSql = sSql.Remove(sSql.LastIndexOf(","))
                    sSql = sSql & ") "
                    Dim sProvider As String = ""
                    Dim sConStr As String = ""
                    ' The second database's stored password is decrypted the same way as the
                    ' passwords in the settings file.
                    Dim sDatabasePassword As String = Utilities.Encryption64.Decrypt(.DatabasePassword, "<encryption-key>")

                    If .DatabaseType = "Oracle" Then
                        sProvider = "OraOLEDB.Oracle"
                        ' Uses the same connect-descriptor form as setupDB, built from ServerName,
                        ' Port and Service, with the user name trimmed.
                        Dim en As Object = "(DESCRIPTION=(ADDRESS_LIST=(ADDRESS=(PROTOCOL=TCP)(HOST=" & .ServerName & ")(PORT=" & .Port & ")))(CONNECT_DATA=(SERVICE_NAME=" & .Service & ")))"
                        sConStr = "Provider=" & sProvider & ";User ID= " & Microsoft.VisualBasic.Trim(.DatabaseUserName) & ";password= " & sDatabasePassword & ";Data Source= " & en
                    ElseIf .DatabaseType = "MS SQL Server" Then
                        ' An empty user name selects integrated Windows security for SQL Server;
                        ' any other name selects a SQL Server login with the decrypted password.
                        Dim Authentication As String = IIf(.DatabaseUserName = "", "Windows Authentication", "SQL Server Authentication")
                        If Not Authentication = "Windows Authentication" Then
                            sProvider = "sqloledb"
                            sConStr = "Provider=" & sProvider & ";Server=" & .ServerName & ";database=" & .DatabaseName & ";uid=" & .DatabaseUserName & ";password=" & sDatabasePassword
                        Else
                            sProvider = "sqloledb"
                            sConStr = "Provider=" & sProvider & ";Server=" & .ServerName & ";database=" & .DatabaseName & ";Integrated Security = true;Integrated Security = sspi"
                        End If
                    ' MySQL is reached through an ODBC driver string, so it goes to a separate
                    ' DeviceManagement method below. Oracle and SQL Server use OLE DB provider
                    ' strings.
                    ElseIf .DatabaseType = "My Sql" Then
                        sConStr = "DRIVER={MySQL ODBC 5.1 Driver};" & _
                                                     "SERVER=" & .ServerName & ";Port=" & .Port & ";DATABASE=" & .DatabaseName & ";" & _
                                                     "UID=" & .DatabaseUserName & ";PASSWORD=" & sDatabasePassword & ";"
                    End If

                    objError.Message = ""
                    If .DatabaseType = "My Sql" Then

                        DeviceManagement.AddDeviceLogsToParallelMySqlDatabase(sSql, sSql2, sConStr, objError)
                    Else
                        DeviceManagement.AddDeviceLogsToParallelDatabase(sSql, sSql2, sConStr, objError)
                    End If
                Catch ex As Exception

                End Try
            End With
        End Sub

    End Class
End Namespace
