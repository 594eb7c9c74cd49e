' Shared data-access routines read and change device records, device commands, operation and error
' logs, and the monthly device log tables. Most methods call setupDB, pass a command to MyFill,
' MyTableFill, MyExecuteReader or MyExecuteNonQuery, and release in a Finally block with UnloadDB.
' A few methods instead open a connection of their own through setupDB1, bind positional
' parameters, and pass the SQL text through RefineQueryForWeb so it suits the provider. Monthly
' log tables are named by GetDeviceLogTableName, and their text must match what other code
' creates. Failures are generally reported through ErrorObj.Message rather than thrown.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web


Namespace Manage
Partial Public Class DeviceManagement
    Inherits DatabaseConnection

    ''' <summary>
    ''' Looks up one device by serial number and returns three stamp columns through ByRef
    ''' arguments. It uses its own connection rather than the shared one, and it closes that
    ''' connection in Finally whether or not the lookup succeeds.
    ''' </summary>
    Public Shared Sub GetDeviceTransactionStampAndOpStampAndTimeZoneBySerialNumber(ByVal SerialNumber As String, ByRef TransactionStamp As String, ByRef TimeZone As String, ByRef OpStamp As String, ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
        Dim objOLEDBConnection As OleDb.OleDbConnection

        Try
            ' setupDB1 must assign the local connection, because the connection is opened on the
            ' next line.
            setupDB1(objOLEDBConnection)
            objOLEDBConnection.Open()

            Dim objOLEDBDataReader As OleDb.OleDbDataReader
            Dim objOleDbCommand As OleDb.OleDbCommand
            objOleDbCommand = New OleDb.OleDbCommand
            objOleDbCommand.CommandText = "select * from Devices where SerialNumber= ?"
            ' OLE DB binds ? placeholders by position, so the parameter name is only a label. A
            ' null serial number is sent as an empty string.
            objOleDbCommand.Parameters.AddWithValue("@SerialNumber", If(SerialNumber, ""))
            objOleDbCommand.CommandType = CommandType.Text
            objOleDbCommand.Connection = objOLEDBConnection
            ' The provider of the open connection decides how the text is rewritten, so this runs
            ' only after Connection is set.
            objOleDbCommand.CommandText = RefineQueryForWeb(objOleDbCommand.CommandText, objOLEDBConnection)
            objOLEDBDataReader = objOleDbCommand.ExecuteReader()
            ' Only the first matching row is read. With no match, the three ByRef outputs keep
            ' whatever the caller passed in.
            If (objOLEDBDataReader.Read()) Then
                ' A DBNull in any of these columns fails the conversion to String, and the message
                ' ends up in objError.
                TransactionStamp = objOLEDBDataReader.Item("TransactionStamp")
                OpStamp = objOLEDBDataReader.Item("OpStamp")
                TimeZone = objOLEDBDataReader.Item("TimeZone")
            End If
            objOLEDBDataReader.Close()
            objOleDbCommand.Dispose()
        Catch ex As Exception
            ' objError is not created here, so the caller must pass an existing instance.
            objError.Message = ex.Message
        Finally
            objOleDBCommand.Dispose()
            If objOLEDBConnection.State <> ConnectionState.Closed Then
                objOLEDBConnection.Close()
            End If
            objOLEDBConnection.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The text is changed only for the SQL Server (sqloledb) and Oracle providers. Both get
    ''' ReplaceHashAfterWhere. Oracle also gets SpaceEmptyLiterals and concatenation rewriting. For
    ''' any other provider the string comes back unchanged.
    ''' </summary>
    Private Shared Function RefineQueryForWeb(ByVal SQLString As String, ByVal objOLEConnection As OleDb.OleDbConnection) As String
        If objOLEConnection.Provider = "sqloledb" Or objOLEConnection.Provider = "OraOLEDB.Oracle" Then
            SQLString = ReplaceHashAfterWhereForWeb(SQLString)
        End If

        If objOLEConnection.Provider = "OraOLEDB.Oracle" Then
            'replace empty string with space for oracle concatenate
            SQLString = SpaceEmptyLiterals(SQLString)
            ' Oracle concatenates with || rather than +, so a 'del_' prefix joined with + is
            ' rewritten to that operator.
            SQLString = SQLString.Replace("'del_'+", "'del_' ||")
        End If
        Return SQLString
    End Function

    ''' <summary>
    ''' Gives outside callers the same hash rewriting that RefineQueryForWeb applies internally.
    ''' </summary>
    Public Shared Function ReplaceHashAfterWhereForWeb(ByVal str As String) As String
        Return ReplaceHashAfterWhere(str)
    End Function

    ''' <summary>
    ''' Builds a list of distinct device users. It first reads the current view, then adds users
    ''' found in each table whose name contains DeviceLogs_. A user from a later table is added only
    ''' when its EmployeeCodeInDevice is not already in the list.
    ''' </summary>
    Public Shared Sub GetDeviceUsersListByDeviceId(ByRef SourceDataSet As DataSet, ByVal FilterExperession As String, ByRef objError As eBioServerLibrary.Data.Common.ErrorObj, Optional ByVal AscDesc As String = " asc")
        Try
            setupDB()
            Dim objOleDbCommand As OleDb.OleDbCommand
            objOleDbCommand = New OleDb.OleDbCommand
            ' An empty filter drops the where clause, so every row of the view is read.
            If FilterExperession <> "" Then
                objOleDbCommand.CommandText = "select distinct EmployeeId,EmployeeName,EmployeeCodeInDevice,EmployeeCode,CompanyId,DepartmentId,Location,CategoryId,EmployeesStatus,EmployementType,SerialNumber,DeviceLocation,EmployeeRFIDNumber from (select * from  ( " & vw_DeviceLogList1 & " )  a  where " & FilterExperession & ") b"
            Else
                'if the filterstring empty, then get all the records in that table
                objOleDbCommand.CommandText = "select distinct EmployeeId,EmployeeName,EmployeeCodeInDevice,EmployeeCode,CompanyId,DepartmentId,Location,CategoryId,EmployeesStatus,EmployementType,SerialNumber,DeviceLocation,EmployeeRFIDNumber from (select * from  ( " & vw_DeviceLogList1 & " ) a ) b"
            End If
            MyFill(objOleDbCommand, SourceDataSet)

            ' The key makes Rows.Find work in GetDuplicateUser. It requires EmployeeCodeInDevice
            ' to be unique and non-null in the first result. Otherwise the setter throws and the
            ' outer catch records the message.
            SourceDataSet.Tables(0).PrimaryKey = New DataColumn() {SourceDataSet.Tables(0).Columns("EmployeeCodeInDevice")}

            'for finding all DeviceLogs extension tables
            Dim iCount_Table As Integer
            ' The fourth OLE DB schema restriction is TABLE_TYPE, so only base tables are listed
            ' and views are excluded.
            Dim arr_Restritions() As String = New String() {Nothing, Nothing, Nothing, "TABLE"}
            Dim dt_TABLES As DataTable = objOLEConnection.GetSchema("tables", arr_Restritions)
            Dim dv_Data As New DataView
            Dim str_StatementReplaced As String
            ' In a DataView filter the underscore is a literal character, not a wildcard. So the
            ' base DeviceLogs table is not matched, while a table named like DeviceLogs_3_
            ' followed by a year is.
            dv_Data = New DataView(dt_TABLES, "TABLE_NAME like  '%DeviceLogs_%'", "", DataViewRowState.CurrentRows)
            For iCount_Table = 0 To dv_Data.ToTable.Rows.Count - 1
                ' Every occurrence of DeviceLogs in the view text is replaced, so the same view
                ' query reads the monthly table instead.
                str_StatementReplaced = vw_DeviceLogList1.Replace("DeviceLogs", CStr(dv_Data.ToTable.Rows(iCount_Table).Item("TABLE_NAME")))
                If FilterExperession <> "" Then
                    objOleDbCommand.CommandText = "select distinct EmployeeId,EmployeeName,EmployeeCodeInDevice,EmployeeCode,CompanyId,DepartmentId,Location,CategoryId,EmployeesStatus,EmployementType,SerialNumber,DeviceLocation,EmployeeRFIDNumber from (select * from  ( " & str_StatementReplaced & " )  a  where " & FilterExperession & ") b"
                Else
                    'if the filterstring empty, then get all the records in that table
                    objOleDbCommand.CommandText = "select distinct EmployeeId,EmployeeName,EmployeeCodeInDevice,EmployeeCode,CompanyId,DepartmentId,Location,CategoryId,EmployeesStatus,EmployementType,SerialNumber,DeviceLocation,EmployeeRFIDNumber from (select * from  ( " & str_StatementReplaced & " )  a ) b"
                End If
                ' If the first result had rows, monthly rows are merged one by one with a
                ' duplicate check. Otherwise the monthly result is filled straight into the empty
                ' table. Either way, a failure in one monthly table is swallowed so the loop moves
                ' on to the next table.
                If SourceDataSet.Tables(0).Rows.Count > 0 Then
                    Dim objDataTable As DataTable
                    Dim iCountRecord As Integer
                    Dim objDataRow As DataRow

                    Try
                        objDataTable = New DataTable
                        MyTableFill(objOleDbCommand, objDataTable)
                        Dim obj_dataview As DataView
                        obj_dataview = objDataTable.DefaultView
                        For iCountRecord = 0 To obj_dataview.Count - 1
                            ' Find returns Nothing when the code is absent. Only then is the row
                            ' imported, which keeps the primary key from rejecting a duplicate.
                            objDataRow = GetDuplicateUser(SourceDataSet.Tables(0), obj_dataview(iCountRecord).Item("EmployeeCodeInDevice"))
                            If objDataRow Is Nothing Then
                                SourceDataSet.Tables(0).ImportRow(obj_dataview(iCountRecord).Row)
                            End If
                        Next
                    Catch ex As Exception

                    End Try
                Else
                    Try
                        'this error is appearing when using web
                        MyTableFill(objOleDbCommand, SourceDataSet.Tables(0))
                    Catch ex As Exception

                    End Try
                End If
            Next
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the monthly log table name and checks each part, because the name goes straight into
    ''' SQL text. A character that is not a letter or digit in either part raises ArgumentException.
    ''' A null or empty part passes and adds nothing, so "3" and an empty year give DeviceLogs_3_.
    ''' The month must be unpadded, "3" rather than "03", to match the tables AddDeviceLogsForWeb
    ''' creates.
    ''' </summary>
    Friend Shared Function GetDeviceLogTableName(ByVal strMonth As String, ByVal strYear As String) As String
        For Each strPart As String In New String() {strMonth, strYear}
            If strPart IsNot Nothing Then
                For Each chPart As Char In strPart
                    If Not Char.IsLetterOrDigit(chPart) Then
                        Throw New ArgumentException("Invalid month or year for device log table.")
                    End If
                Next
            End If
        Next
        Return "DeviceLogs_" & strMonth & "_" & strYear
    End Function

    ''' <summary>
    ''' dt_Data must have a single-column primary key, because Rows.Find matches against that key.
    ''' </summary>
    Public Shared Function GetDuplicateUser(ByVal dt_Data As DataTable, ByVal EmployeeCodeInDevice As String) As DataRow
        Return dt_Data.Rows.Find(New Object() {EmployeeCodeInDevice})
    End Function
    ''' <summary>
    ''' Wraps the device command view as derived table a and applies the filter. FilterExpression
    ''' must be a non-empty condition, because it is appended directly after "where". The caller
    ''' receives the default view of the first result table.
    ''' </summary>
    Public Shared Sub GetDeviceCommands(ByRef objdataview As DataView, ByVal FilterExpression As String, ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
        Try
            setupDB()
            Dim objOleDbCommand As OleDb.OleDbCommand
            objOleDbCommand = New OleDb.OleDbCommand
            objOleDbCommand.CommandText = "select * from  ( " & vw_DeviceCommands & " )  a  where " & FilterExpression
            Dim ds_DataSet As DataSet
            ds_DataSet = New DataSet
            MyFill(objOleDbCommand, ds_DataSet)
            objdataview = ds_DataSet.Tables(0).DefaultView
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB()
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as GetDeviceCommands, over the device operation log view.
    ''' </summary>
    Public Shared Sub GetDeviceOperationLogs(ByRef objdataview As DataView, ByVal FilterExpression As String, ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
        Try
            setupDB()
            Dim objOleDbCommand As OleDb.OleDbCommand
            objOleDbCommand = New OleDb.OleDbCommand
            objOleDbCommand.CommandText = "select * from  ( " & vw_DeviceOperationLogs & " )  a  where " & FilterExpression
            Dim ds_DataSet As DataSet
            ds_DataSet = New DataSet
            MyFill(objOleDbCommand, ds_DataSet)
            objdataview = ds_DataSet.Tables(0).DefaultView
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as GetDeviceCommands, over the device error message view.
    ''' </summary>
    Public Shared Sub GetDeviceErrorMesages(ByRef objdataview As DataView, ByVal FilterExpression As String, ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
        Try
            setupDB()
            Dim objOleDbCommand As OleDb.OleDbCommand
            objOleDbCommand = New OleDb.OleDbCommand
            objOleDbCommand.CommandText = "select * from  ( " & vw_DeviceErrorMessages & " )  a  where " & FilterExpression
            Dim ds_DataSet As DataSet
            ds_DataSet = New DataSet
            MyFill(objOleDbCommand, ds_DataSet)
            objdataview = ds_DataSet.Tables(0).DefaultView
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB()
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the lookup methods, this method and GetDeviceCommandById put a new ErrorObj into
    ''' objError on failure. The caller may therefore pass Nothing.
    ''' </summary>
    Public Shared Sub DeleteDeviceCommandById(ByVal DeviceCommandId As Integer, ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
        Try
            setupDB()
            Dim objOleDbCommand As OleDb.OleDbCommand
            objOleDbCommand = New OleDb.OleDbCommand
            objOleDbCommand.CommandText = "Delete  from DeviceCommands where DeviceCommandId= " & DeviceCommandId
            MyExecuteNonQuery(objOleDbCommand)
        Catch ex As Exception
            objError = New eBioServerLibrary.Data.Common.ErrorObj
            objError.Message = ex.Message
        Finally
            UnloadDB()
        End Try
    End Sub

    ''' <summary>
    ''' The caller supplies DeviceCommandId on objDeviceCommand, and the object is replaced with the
    ''' stored values.
    ''' </summary>
    Public Shared Sub GetDeviceCommandById(ByRef objDeviceCommand As eBioServerLibrary.Data.Master.DeviceCommand, ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
        Try
            setupDB()
            Dim objOleDbCommand As OleDb.OleDbCommand
            objOleDbCommand = New OleDb.OleDbCommand
            objOleDbCommand.CommandText = "select * from DeviceCommands where DeviceCommandId= " & objDeviceCommand.DeviceCommandId
            Dim objOledbDataReader As OleDb.OleDbDataReader
            objOledbDataReader = MyExecuteReader(objOleDbCommand)
            While objOledbDataReader.Read()
                ' A new object is created for each row read, so with several rows the last one
                ' wins. With none, the passed object is left as it was.
                objDeviceCommand = New eBioServerLibrary.Data.Master.DeviceCommand
                objDeviceCommand.DeviceCommandId = objOledbDataReader.Item("DeviceCommandId")
                objDeviceCommand.Type = objOledbDataReader.Item("Type")
                objDeviceCommand.Title = objOledbDataReader.Item("Title")
                objDeviceCommand.DeviceCommand = objOledbDataReader.Item("DeviceCommand")
            End While
        Catch ex As Exception
            objError = New eBioServerLibrary.Data.Common.ErrorObj
            objError.Message = ex.Message
        Finally
            UnloadDB()
        End Try
    End Sub

    ''' <summary>
    ''' LocationList is filled in place, since the caller's ArrayList is a reference. Any previous
    ''' message is cleared before the query runs. On failure the message holds the full exception
    ''' text, including the stack trace.
    ''' </summary>
    Public Shared Sub GetLocationlist(ByVal LocationList As ArrayList, ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
        objError.Message = ""
        Try
            setupDB()
            Dim objOledbDataReader As OleDb.OleDbDataReader
            Dim objOleDbCommand As New OleDb.OleDbCommand("Select distinct DeviceLocation from Devices order by DeviceLocation")
            objOledbDataReader = MyExecuteReader(objOleDbCommand)
            While objOledbDataReader.Read()
                Dim Str As String = ""
                ' A null location is added as an empty string, so each distinct value in Devices
                ' yields one entry, in sorted order.
                If Not IsDBNull(objOledbDataReader.Item("DeviceLocation")) Then
                    Str = objOledbDataReader.Item("DeviceLocation")
                End If
                LocationList.Add(Str)
            End While
        Catch ex As Exception
            objError.Message = ex.ToString
        Finally
            UnloadDB()
        End Try
    End Sub

    ''' <summary>
    ''' Reads one month's device log joined to Devices. The optional filter is added with " and ",
    ''' and so is a device restriction when strDeviceId is neither empty nor "0". Both filter
    ''' conditions refer to the alias dl.
    ''' </summary>
    Public Shared Sub GetDeviceLogList(ByRef objdataview As DataView, ByVal strMonth As String, ByVal strYear As String, ByVal strDeviceId As String, ByRef objError As eBioServerLibrary.Data.Common.ErrorObj, ByVal strDataLimit As String, ByVal FilterExpression As String)
        Try
            setupDB()
            Dim strDeviceLogTable As String = GetDeviceLogTableName(strMonth, strYear)
            Dim strSQLQuery As String
            Dim objOleDbCommand As OleDb.OleDbCommand
            objOleDbCommand = New OleDb.OleDbCommand


            ' The three codes build different query shapes. Code "123" wraps the join in a
            ' subquery and drops rows whose UserId is empty. The other two cases produce identical
            ' text, and any other code leaves CommandText empty.
            Select Case DBTypeCode
                Case "123"
                    strSQLQuery = "Select " & strDeviceLogTable & ".*,Devices.DeviceFName,Devices.DeviceSName,Devices.SerialNumber from " & strDeviceLogTable & " INNER JOIN Devices ON " & strDeviceLogTable & ".DeviceId=Devices.DeviceId"
                    objOleDbCommand.CommandText = "select dl.* from( " & strSQLQuery & ")dl where dl.UserId <>''  "
                    If FilterExpression <> "" Then
                        objOleDbCommand.CommandText &= " and " & FilterExpression & ""
                    End If
                    If Not (String.IsNullOrEmpty(strDeviceId)) And strDeviceId <> "0" Then
                        objOleDbCommand.CommandText &= " and dl.DeviceId='" & strDeviceId.Replace("'", "''") & "'"
                    End If
                Case "789"
                    objOleDbCommand.CommandText = "select * from " & strDeviceLogTable & " as dl,Devices as d where dl.DeviceId=d.DeviceId"
                    If FilterExpression <> "" Then
                        objOleDbCommand.CommandText &= " and " & FilterExpression & " "
                    End If
                    If Not (String.IsNullOrEmpty(strDeviceId)) And strDeviceId <> "0" Then
                        objOleDbCommand.CommandText &= " and dl.DeviceId='" & strDeviceId.Replace("'", "''") & "'"
                    End If
                Case "319"

                    objOleDbCommand.CommandText = "select * from " & strDeviceLogTable & " as dl,Devices as d where dl.DeviceId=d.DeviceId"
                    If FilterExpression <> "" Then
                        objOleDbCommand.CommandText &= " and " & FilterExpression & " "
                    End If
                    If Not (String.IsNullOrEmpty(strDeviceId)) And strDeviceId <> "0" Then
                        objOleDbCommand.CommandText &= " and dl.DeviceId='" & strDeviceId.Replace("'", "''") & "'"
                    End If
            End Select
            Dim ds_DataSet As DataSet
            ds_DataSet = New DataSet
            MyFill(objOleDbCommand, ds_DataSet)
            objdataview = ds_DataSet.Tables(0).DefaultView
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB()
        End Try
    End Sub

    ''' <summary>
    ''' Returns one page of a month's device log, newest first by DownloadDate. intPageIndex is
    ''' 1-based, and intGettingRecords is how many rows that page actually holds.
    ''' </summary>
    Public Shared Sub GetDeviceLogList1(ByRef objdataview As DataView, ByVal strMonth As String, ByVal strYear As String, ByVal strDeviceId As String, ByRef objError As eBioServerLibrary.Data.Common.ErrorObj, ByVal intPageIndex As Integer, ByVal intPageSize As Integer, ByVal intGettingRecords As Integer)
        Try
            setupDB()
            Dim strDeviceLogTable As String = GetDeviceLogTableName(strMonth, strYear)
            Dim strSQLQuery As String
            Dim objOleDbCommand As OleDb.OleDbCommand
            objOleDbCommand = New OleDb.OleDbCommand
            Dim strQueryCriteria As String
            strQueryCriteria = ""
            If Not (String.IsNullOrEmpty(strDeviceId)) And strDeviceId <> "0" Then
                strQueryCriteria = " and dl.DeviceId='" & strDeviceId.Replace("'", "''") & "'"
            End If
            ' The three nested TOPs select one page. With 25 rows, page 3 and size 10, the inner
            ' query keeps the newest 25 of a possible 30. With intGettingRecords at 5, the middle
            ' query keeps ranks 21 to 25. The outer query then puts them back in newest-first
            ' order.
            strSQLQuery = "Select DeviceLogId,DownloadDate,UserId,LogDate,DeviceSName,SerialNumber from( select top  " & intGettingRecords & " DeviceLogId,DownloadDate,UserId,LogDate,DeviceSName,SerialNumber "
            strSQLQuery &= "  from( select top " & intPageIndex * intPageSize & " dl.DeviceLogId,dl.DownloadDate,dl.UserId,dl.LogDate,d.DeviceSName,d.SerialNumber from Devices as d, " & strDeviceLogTable & " as dl  where dl.DeviceId=d.DeviceId " & strQueryCriteria & " "
            strSQLQuery &= " order by DownloadDate Desc ) as Device1 order by DownloadDate Asc) as Device2  order by DownloadDate Desc"
            objOleDbCommand.CommandText = strSQLQuery
            Dim ds_DataSet As DataSet
            ds_DataSet = New DataSet
            MyFill(objOleDbCommand, ds_DataSet)
            objdataview = ds_DataSet.Tables(0).DefaultView
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB()
        End Try
    End Sub

    ''' <summary>
    ''' Counts the joined log rows for one month. Any failure, including an invalid month or year,
    ''' leaves the result at 0.
    ''' </summary>
    Public Shared Function GetDevicesCount(ByVal strMonth As String, ByVal strYear As String) As Long
        GetDevicesCount = 0
        Try
            setupDB()
            Dim strDeviceLogTable As String = GetDeviceLogTableName(strMonth, strYear)
            Dim objOleDbCommand As OleDb.OleDbCommand
            objOleDbCommand = New OleDb.OleDbCommand
            objOleDbCommand.CommandText = "select Count(1) as RCount from "
            objOleDbCommand.CommandText &= strDeviceLogTable & " as dl,Devices as d where dl.DeviceId=d.DeviceId"
            Dim ds_DataSet As DataSet
            ds_DataSet = New DataSet
            MyFill(objOleDbCommand, ds_DataSet)
            GetDevicesCount = Convert.ToInt64(ds_DataSet.Tables(0).Rows(0).Item("RCount"))
        Catch ex As Exception
        Finally
            UnloadDB()
        End Try
    End Function

    ''' <summary>
    ''' The caller reads the single "count" column from the first row of the returned view.
    ''' </summary>
    Public Shared Sub GetCountOfDeviceCommands(ByRef objdataview As DataView, ByVal FilterExpression As String, ByRef objError As eBioServerLibrary.Data.Common.ErrorObj)
        Try
            setupDB()
            Dim objOleDbCommand As OleDb.OleDbCommand
            objOleDbCommand = New OleDb.OleDbCommand
            objOleDbCommand.CommandText = "select count(*) as count from  ( " & vw_DeviceCommands & " )  a  where " & FilterExpression
            Dim ds_DataSet As DataSet
            ds_DataSet = New DataSet
            MyFill(objOleDbCommand, ds_DataSet)
            objdataview = ds_DataSet.Tables(0).DefaultView
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB()
        End Try
    End Sub

    ''' <summary>
    ''' Pages device commands by highest DeviceCommandId first. The same filter is applied inside
    ''' and outside the NOT IN, so the rows skipped come from the same filtered list.
    ''' </summary>
    Public Shared Sub GetDeviceCommandsPagewise(ByRef objdataview As DataView, ByVal FilterExpression As String, ByRef objError As eBioServerLibrary.Data.Common.ErrorObj, ByVal PageSize As Integer, ByVal PrevPageLimit As Integer)
        Try
            setupDB()
            Dim objOleDbCommand As OleDb.OleDbCommand
            objOleDbCommand = New OleDb.OleDbCommand
            objOleDbCommand.CommandText = "Select Top " & PageSize & " "
            objOleDbCommand.CommandText &= " *  from "
            objOleDbCommand.CommandText &= "( " & vw_DeviceCommands & " )  a  where " & FilterExpression & ""
            ' With PageSize 10 and PrevPageLimit 20, the 20 highest ids are excluded and ranks 21
            ' to 30 are returned. With PrevPageLimit 0 the first page is returned.
            If PrevPageLimit <> "0" Then
                objOleDbCommand.CommandText &= "  and  DeviceCommandId  Not In (Select Top " & PrevPageLimit & " DeviceCommandId From ( " & vw_DeviceCommands & " )  a  where " & FilterExpression & " Order by DeviceCommandId desc) Order by DeviceCommandId desc"
            Else
                objOleDbCommand.CommandText &= " Order by DeviceCommandId desc"
            End If
            Dim ds_DataSet As DataSet
            ds_DataSet = New DataSet
            MyFill(objOleDbCommand, ds_DataSet)
            objdataview = ds_DataSet.Tables(0).DefaultView
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB()
        End Try
    End Sub

    ''' <summary>
    ''' Sets IsExists when another device already uses SerialNumber. It only ever sets the flag to
    ''' True, so the caller must start it at False.
    ''' </summary>
    Public Shared Sub CheckExistenceOfDevice1(ByVal SerialNumber As String, ByRef IsExists As Boolean, ByRef objErrorObj As eBioServerLibrary.Data.Common.ErrorObj, ByVal Operation As String, ByVal DeviceId As String)
        Dim objOLEDBConnection As OleDb.OleDbConnection
        Try
            setupDB1(objOLEDBConnection)
            objOLEDBConnection.Open()

            Dim objOLEDBDataReader As OleDb.OleDbDataReader
            Dim objOleDbCommand As OleDb.OleDbCommand
            objOleDbCommand = New OleDb.OleDbCommand
            objOleDbCommand.CommandType = CommandType.Text
            objOleDbCommand.Connection = objOLEDBConnection
            ' "Add" checks all devices. Any other operation excludes the device being edited, so
            ' an unchanged serial number does not count as a clash with itself.
            If Operation = "Add" Then
                objOleDbCommand.CommandText = "select * from Devices where SerialNumber= ?"
                objOleDbCommand.Parameters.AddWithValue("@SerialNumber", If(SerialNumber, ""))
            Else
                objOleDbCommand.CommandText = "select * from Devices where DeviceId<> ? and  SerialNumber= ?"
                ' The parameters are added in the same order as the placeholders, DeviceId first.
                ' A non-numeric DeviceId fails in CInt and ends up in the error message.
                objOleDbCommand.Parameters.AddWithValue("@DeviceId", CInt(DeviceId))
                objOleDbCommand.Parameters.AddWithValue("@SerialNumber", If(SerialNumber, ""))
            End If
            objOleDbCommand.CommandText = RefineQueryForWeb(objOleDbCommand.CommandText, objOLEDBConnection)
            objOLEDBDataReader = objOleDbCommand.ExecuteReader()
            If (objOLEDBDataReader.Read()) Then
                IsExists = True
            End If
            objOLEDBDataReader.Close()
            objOleDbCommand.Dispose()
        Catch ex As Exception
            objErrorObj.Message = ex.Message
        Finally
            If objOLEDBConnection.State <> ConnectionState.Closed Then
                objOLEDBConnection.Close()
            End If
            objOLEDBConnection.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the caller's dataset with the device row, if there is one. Errors are not reported.
    ''' </summary>
    Public Shared Sub GetDeviceDetailsByIdToDataset(ByVal DeviceId As Integer, ByRef dsSet As DataSet)
        Try
            setupDB()
            Dim objOleDbCommand As OleDb.OleDbCommand
            objOleDbCommand = New OleDb.OleDbCommand
            objOleDbCommand.CommandText = "select * from Devices where DeviceId= " & DeviceId & ""
            MyFill(objOleDbCommand, dsSet)
        Catch ex As Exception
        Finally
            UnloadDB(True)
        End Try
    End Sub
End Class
End Namespace
