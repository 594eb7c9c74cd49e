Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Data.Master

Namespace Manage
''' <summary>
''' Punches as the log pages read and correct them. The importers write each punch to its month's
''' table DeviceLogs_M_YYYY (month not padded, e.g. DeviceLogs_3_2024); the main table DeviceLogs
''' may hold more. Errors come back in objError.Message, "" meaning success.
''' </summary>
Public Class ManualEntryManagement
    Inherits DatabaseConnection

    ''' <summary>
    ''' The month's punches with employee and device (vw_DeviceLogList1 over the month's table)
    ''' matching FilterExpression, a condition in SQL; LogTableName carries the table's name for
    ''' UpdateManualEntryById and DeleteManualEntryById. CompanyIdList ("" for all) limits the
    ''' employees' companies.
    ''' </summary>
    Public Shared Sub GetEmployeeLogDetailsWithFilterExperession(ByRef objDataView As DataView, ByVal CompanyIdList As String, ByVal FilterExpression As String, ByRef objError As ErrorObj, ByVal Month As String, ByVal Year As String)
        Try
            setupDB()
            Dim strTableName As String = DeviceManagement.GetDeviceLogTableName(CInt(Month).ToString(), CInt(Year).ToString())
            Dim objCommand As New OleDbCommand
            objCommand.Parameters.AddWithValue("?", strTableName)
            objCommand.CommandText = "select a.*, ? as LogTableName from ( " & vw_DeviceLogList1.Replace("DeviceLogs", strTableName) & " ) a where " & FilterExpression & EmployeeManagement.CompanyCondition(objCommand, CompanyIdList, True) & " order by LogDate"
            Dim objDataSet As New DataSet
            MyFill(objCommand, objDataSet)
            objDataView = objDataSet.Tables(0).DefaultView
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    ''' <summary>
    ''' The punches of all devices from FromDate to the end of ToDate (both "yyyy-MM-dd"), from
    ''' DeviceLogs and the month tables of the span, with employee and device (vw_DeviceLogList1).
    ''' </summary>
    Public Shared Sub GetDeviceLogEntryDetailsByFromAndTodate1(ByRef objDataView As DataView, ByVal FromDate As String, ByVal ToDate As String, ByRef objError As ErrorObj)
        Try
            setupDB()
            Dim dtFrom As Date = CDate(FromDate)
            Dim dtTo As Date = CDate(ToDate)
            Dim objDataSet As New DataSet
            MyFill(GetDeviceLogCommand("DeviceLogs", dtFrom, dtTo), objDataSet)
            Dim dtMonth As New Date(dtFrom.Year, dtFrom.Month, 1)
            Do While dtMonth <= dtTo
                Try
                    MyFill(GetDeviceLogCommand(DeviceManagement.GetDeviceLogTableName(dtMonth.Month.ToString(), dtMonth.Year.ToString()), dtFrom, dtTo), objDataSet)
                Catch ex As Exception
                    ' A month without punches has no table.
                End Try
                dtMonth = dtMonth.AddMonths(1)
            Loop
            objDataView = objDataSet.Tables(0).DefaultView
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    Private Shared Function GetDeviceLogCommand(ByVal TableName As String, ByVal FromDate As Date, ByVal ToDate As Date) As OleDbCommand
        Dim objCommand As New OleDbCommand(vw_DeviceLogList1.Replace("DeviceLogs", TableName) & " and " & TableName & ".LogDate>=? and " & TableName & ".LogDate<?")
        objCommand.Parameters.AddWithValue("?", FromDate.ToString("yyyy-MM-dd"))
        objCommand.Parameters.AddWithValue("?", ToDate.AddDays(1).ToString("yyyy-MM-dd"))
        Return objCommand
    End Function

    ''' <summary>
    ''' Saves a corrected punch in its table (EntryTableName): device, device code (UserId),
    ''' time, direction and work code, with who entered it in C2 and its status in C3.
    ''' </summary>
    Public Shared Sub UpdateManualEntryById(ByVal objManualEntry As ManualEntry, ByRef objError As ErrorObj)
        Try
            setupDB()
            Dim objCommand As New OleDbCommand("Update " & CheckLogTableName(objManualEntry.EntryTableName) & " set DeviceId=?,UserId=?,LogDate=?,Direction=?,WorkCode=?,C2=?,C3=? where DeviceLogId=?")
            With objManualEntry
                For Each objValue As Object In New Object() {.DeviceId, Trim(If(.UserId, "")), .ManualEntryDate.ToString("yyyy-MM-dd HH:mm:ss"), If(.Direction, ""), If(.WorkCode, ""), If(.EntryBy, ""), If(.EntryStatus, ""), .ManualEntryId}
                    objCommand.Parameters.AddWithValue("?", objValue)
                Next
            End With
            MyExecuteNonQuery(objCommand)
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    Public Shared Sub DeleteManualEntryById(ByVal ManualEntryId As Integer, ByRef objError As ErrorObj, ByVal EntryTableName As String)
        Try
            setupDB()
            Dim objCommand As New OleDbCommand("Delete From " & CheckLogTableName(EntryTableName) & " where DeviceLogId=?")
            objCommand.Parameters.AddWithValue("?", ManualEntryId)
            MyExecuteNonQuery(objCommand)
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    ''' <summary>
    ''' The manual-entry devices 1 and 2 (attendance and canteen): Id the DeviceId, Name the short
    ''' name.
    ''' </summary>
    Public Shared Sub GetManualEntriersDeviceList(ByRef objDeviceList As ArrayList, ByRef objError As ErrorObj)
        GetDeviceRecordList(objDeviceList, "select DeviceId,DeviceSName from Devices where DeviceId in (1,2)", objError)
    End Sub

    ''' <summary>
    ''' All devices, the manual-entry ones included: Id the DeviceId, Name the short name.
    ''' </summary>
    Public Shared Sub GetDeviceList(ByRef objDeviceList As ArrayList, ByRef objError As ErrorObj)
        GetDeviceRecordList(objDeviceList, "select DeviceId,DeviceSName from Devices", objError)
    End Sub

    Private Shared Sub GetDeviceRecordList(ByVal objDeviceList As ArrayList, ByVal SQLString As String, ByRef objError As ErrorObj)
        Try
            setupDB()
            Dim objReader As OleDbDataReader = MyExecuteReader(New OleDbCommand(SQLString))
            Do While objReader.Read
                Dim objRecordList As New RecordList
                objRecordList.Id = objReader("DeviceId")
                objRecordList.Name = objReader("DeviceSName")
                objDeviceList.Add(objRecordList)
            Loop
            objReader.Close()
        Catch ex As Exception
            objError.Message = ex.Message
        Finally
            UnloadDB(True)
        End Try
    End Sub

    ''' <summary>
    ''' The table name comes back from the page, so only DeviceLogs and DeviceLogs_M_YYYY pass.
    ''' </summary>
    Private Shared Function CheckLogTableName(ByVal TableName As String) As String
        If Not Regex.IsMatch(If(TableName, ""), "^DeviceLogs(_\d{1,2}_\d{4})?\z") Then Throw New ArgumentException("Invalid device log table.")
        Return TableName
    End Function

End Class
End Namespace
