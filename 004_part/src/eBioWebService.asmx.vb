' Exposes SOAP web methods that read devices, users, logs, locations and queued commands, and that
' queue user, fingerprint and control commands for devices identified by serial number. All
' storage is delegated to DeviceManagement, EmployeeManagement and ManualEntryManagement. Most
' methods create a fresh ErrorObj and pass it into one library call. They then either ignore it or
' treat an empty Message as success. Read methods copy a filled DataView into a new DataSet.
' GetDeviceLogs refills the two shared dictionaries before using them to translate log codes.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports eBioServerLibrary.Manage
Imports eBioServerLibrary.Data.Master
Imports eBioServerLibrary.Utilities
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Masters
Imports eBioServerLibrary.Transactions
Imports System.Collections.Generic

<System.Web.Services.WebService(Namespace:="http://tempuri.org/")> _
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<System.Web.Services.WebServiceBinding(ConformsTo:=WsiProfiles.BasicProfile1_1)> _
Public Class eBioWebService
    Inherits System.Web.Services.WebService
    ''' <summary>
    ''' These are shared across every request and instance in the application domain. GetDeviceLogs
    ''' replaces each one with a freshly loaded dictionary, then uses it to map a code's text to the
    ''' value written into the AttState or VerifyMode column.
    ''' </summary>
    Shared dictVerifyMode As New Dictionary(Of String, String)
    Shared dictAttendanceState As New Dictionary(Of String, String)
    <WebMethod()> _
    Public Function GetDeviceList() As DataSet
        Dim dsDevices As DataSet = New DataSet()
        Dim dvDeviceDetails As New DataView
        Dim errObj As New Data.Common.ErrorObj
        Dim strFilterExpression As String = ""
        ' An empty filter is passed. The view is copied into the returned table whatever errObj
        ' reports.
        DeviceManagement.GetDeviceDetails(dvDeviceDetails, errObj, strFilterExpression)
        dsDevices.Tables.Add(dvDeviceDetails.ToTable())
        Return dsDevices
    End Function

    <WebMethod()> _
    Public Function GetAllDeviceUsers() As DataSet
        Dim err As New ErrorObj
        Dim ds As New DataSet
        Dim dv As New DataView
        Dim strFilterExpression As String = ""
        ' Fills ds directly rather than through a view, passing an empty filter and " asc" as the
        ' sort argument.
        DeviceManagement.GetDeviceUsersListByDeviceId(ds, strFilterExpression, err, " asc")
        Return ds
    End Function

    <WebMethod()> _
    Public Function GetDeviceLogs(ByVal FromDate As DateTime, ByVal ToDate As DateTime) As DataSet
        ' Both lookups must be loaded before the loop below, because each row's C4 and C5 codes
        ' are resolved through them.
        LoadAttendanceStates()
        LoadVerificationMode()
        Dim dsDevices As DataSet = New DataSet()
        Dim dvDeviceDetails As New DataView
        Dim errObj As New Data.Common.ErrorObj
        ' Only the date part of each bound is sent, formatted as yyyy-MM-dd, so any time of day in
        ' FromDate or ToDate has no effect.
        ManualEntryManagement.GetDeviceLogEntryDetailsByFromAndTodate1(dvDeviceDetails, FromDate.ToString("yyyy-MM-dd"), ToDate.ToString("yyyy-MM-dd"), errObj)
        dsDevices.Tables.Add(dvDeviceDetails.ToTable())

        ' The two appended string columns start as DBNull in every row. A row with an empty C4 or
        ' C5 keeps DBNull in the matching column. A code absent from its dictionary makes the
        ' indexer throw KeyNotFoundException, which ends the call.
        dsDevices.Tables(0).Columns.Add("AttState", Type.[GetType]("System.String"))
        dsDevices.Tables(0).Columns.Add("VerifyMode", Type.[GetType]("System.String"))

        Dim i As Integer
        For i = 0 To dsDevices.Tables(0).Rows.Count - 1
            If Not String.IsNullOrEmpty(dsDevices.Tables(0).Rows(i)("C4")) Then
                dsDevices.Tables(0).Rows(i)("AttState") = dictAttendanceState(dsDevices.Tables(0).Rows(i)("C4").ToString())
            End If
            If Not String.IsNullOrEmpty(dsDevices.Tables(0).Rows(i)("C5")) Then
                dsDevices.Tables(0).Rows(i)("VerifyMode") = dictVerifyMode(dsDevices.Tables(0).Rows(i)("C5").ToString())
            End If
        Next

        Return dsDevices
    End Function

    ''' <summary>
    ''' Swaps the shared reference to a new empty dictionary and lets the library fill it.
    ''' </summary>
    Private Sub LoadVerificationMode()
        dictVerifyMode = New Dictionary(Of String, String)()
        DeviceManagement.GetVerificationMode(dictVerifyMode)
    End Sub

    Private Sub LoadAttendanceStates()
        dictAttendanceState = New Dictionary(Of String, String)()
        DeviceManagement.GetAttendanceStates(dictAttendanceState)
    End Sub

    <WebMethod()> _
    Public Function GetDeviceCommandsCount() As Integer
        Dim dvDeviceCommands As New DataView
        Dim errObj As New Data.Common.ErrorObj
        Dim strFilterExpression As String = ""
        ' Only commands with a positive DeviceId are counted.
        strFilterExpression = " DeviceId>0"
        DeviceManagement.GetCountOfDeviceCommands(dvDeviceCommands, strFilterExpression, errObj)
        ' A reported error yields 0. Otherwise the count column of the first row is returned,
        ' converted implicitly to Integer.
        If errObj.Message <> "" Then
            Return 0
        Else
            Return dvDeviceCommands.ToTable().Rows(0)("count")
        End If
    End Function
    <WebMethod()> _
    Public Function GetDeviceCommands(ByVal PageSize As Integer, ByVal PreviouspageLimit As Integer) As DataSet
        Dim dsDeviceCommands As DataSet = New DataSet()
        Dim dvDeviceCommands As New DataView
        Dim errObj As New Data.Common.ErrorObj
        Dim strFilterExpression As String = ""
        strFilterExpression = " DeviceId>0 "
        ' Paging is done by the library from PageSize and PreviouspageLimit. The same
        ' positive-DeviceId filter as the count method is used, so the count matches the rows
        ' paged here.
        DeviceManagement.GetDeviceCommandsPagewise(dvDeviceCommands, strFilterExpression, errObj, PageSize, PreviouspageLimit)
        dsDeviceCommands.Tables.Add(dvDeviceCommands.ToTable())
        Return dsDeviceCommands
    End Function

    <WebMethod()> _
    Public Function AddDeviceCommand(ByVal SerialNo As String, ByVal Type As String, ByVal DeviceCommand As String, ByVal Title As String) As Boolean
        Dim blnCommandAdded As Boolean = False
        Dim errObj As New Data.Common.ErrorObj
        Dim objDeviceCommand As New eBioServerLibrary.Data.Master.DeviceCommand
        Dim strCommandInitialTime As String
        Dim strCommandExecutionTime As String
        ' The creation time is the current local time truncated to the minute; for example, a
        ' command queued at 14:07:59 is stamped 14:07. The execution time is a fixed constant also
        ' used by the other queuing methods.
        strCommandInitialTime = Now.ToString("yyyy-MM-dd HH:mm")
        strCommandExecutionTime = "1900-01-01"
        objDeviceCommand.Title = Title
        objDeviceCommand.DeviceCommand = DeviceCommand
        objDeviceCommand.Type = Type
        DeviceManagement.AddDeviceCommand(SerialNo, objDeviceCommand, strCommandInitialTime, strCommandExecutionTime, errObj)
        ' The stamp resets run only after the command row was stored without error. Their errObj
        ' is a new object that is never checked, so the result reflects only the insert.
        If errObj.Message = "" Then
            ' Type is compared exactly and case-sensitively. Any other type only queues the
            ' command.
            If Type = "Reset OpStamp" Then
                Dim sStamp As String
                sStamp = "0"
                errObj = New Data.Common.ErrorObj
                DeviceManagement.UpdateDeviceOpStampBySerialNumber(SerialNo, sStamp, errObj)
            ElseIf Type = "Reset Transaction Stamp" Then
                Dim sStamp As String
                sStamp = "0"
                errObj = New Data.Common.ErrorObj
                DeviceManagement.UpdateDeviceTransactionStampBySerialNumber(SerialNo, sStamp, errObj)
            End If
            blnCommandAdded = True
        End If
        Return blnCommandAdded
    End Function

    <WebMethod()> _
    Public Function GetUploadUsers(ByVal IsListAllEmployeesWithBioDetails As Boolean) As DataSet
        Dim dsUsers As DataSet = New DataSet()
        Dim dv As New DataView
        Dim errObj As New Data.Common.ErrorObj
        Dim strFilterExpression As String = ""
        ' Only employees with a positive EmployeeId are listed, in ascending order. The caller's
        ' flag passes through unchanged.
        strFilterExpression = " EmployeeId>0 "
        EmployeeManagement.GetEmployeeBioDetailsWithFilterExperession(dv, "", True, strFilterExpression, errObj, IsListAllEmployeesWithBioDetails, " asc")
        dsUsers.Tables.Add(dv.ToTable())
        Return dsUsers
    End Function

    <WebMethod()> _
    Public Function GetUsersBioDetails(ByVal FilterExpression As String) As DataSet
        Dim dsUsers As DataSet = New DataSet()
        Dim dv As New DataView
        Dim errObj As New Data.Common.ErrorObj
        ' The caller's filter text is passed unchanged to the library.
        EmployeeManagement.GetEmployeeBioWithFilterExperession(dv, FilterExpression, errObj)
        dsUsers.Tables.Add(dv.ToTable())
        Return dsUsers
    End Function

    <WebMethod()> _
    Public Sub ExecuteDeviceCommands_AddUser(ByVal UserPin As String, ByVal UserName As String, ByVal Privilege As String, ByVal Password As String, ByVal Card As String, ByVal UserGroup As String, ByVal SerialNumbers As String)
        ' Every user field is trimmed, but SerialNumbers is not. A list such as "A1, B2" therefore
        ' yields the serial " B2" with its leading space.
        ExecuteDeviceCommands_AddUserToDB(Trim(UserPin), Trim(UserName), Trim(Privilege), Trim(Password), Trim(Card), Trim(UserGroup), SerialNumbers)
    End Sub

    <WebMethod()> _
    Public Sub ExecuteDeviceCommands_AddUserFingerPrint(ByVal UserPin As String, ByVal FID As String, ByVal FingerPrint As String, ByVal SerialNumbers As String)

        ' Only UserPin is trimmed; FID and the fingerprint template go through exactly as sent.
        ExecuteDeviceCommands_AddUserFingerPrintToDB(Trim(UserPin), FID, FingerPrint, SerialNumbers)
    End Sub

    Public Sub ExecuteDeviceCommands_AddUserToDB(ByVal UserPin As String, ByVal UserName As String, ByVal Privilege As String, ByVal Password As String, ByVal Card As String, ByVal UserGroup As String, ByVal SerialNumbers As String)
        Dim strCommandInitialTime As String
        Dim strCommandExecutionTime As String
        Dim errObj As New Data.Common.ErrorObj
        Dim strHexCard As String = ""
        ' An empty Card leaves the Card= field empty. A card containing any ASCII letter is taken
        ' as already hex and sent unchanged. A digits-only card is parsed with CInt and converted,
        ' so a value beyond the Integer range throws OverflowException before any command is
        ' queued.
        If Card <> "" Then
            If System.Text.RegularExpressions.Regex.IsMatch(Card, "[a-zA-Z]") = True Then
                strHexCard = Card
            Else
                CommonFunctions.ConvertToHex(CInt(Card), strHexCard)
            End If
        End If
        Dim objDeviceCommand As New eBioServerLibrary.Data.Master.DeviceCommand
        ' Fields are tab-separated and the text ends with a line feed. For example, PIN 7 gives
        ' text beginning "DATA USER PIN=7" followed by a tab and "Name=".
        objDeviceCommand.DeviceCommand = "C:UniqueId:DATA USER PIN=" & UserPin & vbTab & "Name=" & UserName & vbTab & "Pri=" & Privilege & vbTab & "Passwd=" & Password & vbTab & "Card=" & strHexCard & vbTab & "Grp=" & UserGroup & vbLf
        objDeviceCommand.Type = "Add User"
        strCommandExecutionTime = "1900-01-01"
        ' Both times are computed once, so every device in the list gets the same creation minute.
        strCommandInitialTime = Now.ToString("yyyy-MM-dd HH:mm")
        ' Split keeps empty entries and the check below skips them, so "A1,,B2," queues for A1 and
        ' B2 only. One errObj is shared by all iterations. The first reported error stops queuing
        ' for the remaining serials, while commands already stored stay queued. The Sub reports
        ' nothing back to the caller.
        For Each sSerialNumner As String In SerialNumbers.Split(",")
            If sSerialNumner <> "" Then
                ' The title is the same on every iteration, for example "Add User 7".
                objDeviceCommand.Title = objDeviceCommand.Type & " " & UserPin
                DeviceManagement.AddDeviceCommand(sSerialNumner, objDeviceCommand, strCommandInitialTime, strCommandExecutionTime, errObj)
                If errObj.Message <> "" Then
                    Exit For
                End If
            End If
        Next
    End Sub

    Public Sub ExecuteDeviceCommands_AddUserFingerPrintToDB(ByVal UserPin As String, ByVal FID As String, ByVal FingerPrint As String, ByVal SerialNumbers As String)
        Dim strCommandInitialTime As String
        Dim strCommandExecutionTime As String
        Dim errObj As New Data.Common.ErrorObj
        Dim objDeviceCommand As New eBioServerLibrary.Data.Master.DeviceCommand
        ' Uses the same layout as the user command: PIN, FID and TMP fields separated by tabs,
        ' ending in a line feed.
        objDeviceCommand.DeviceCommand = "C:UniqueId:DATA FP PIN=" & UserPin & vbTab & "FID=" & FID & vbTab & "TMP=" & FingerPrint & vbLf
        objDeviceCommand.Type = "Add User Fingerprint"
        strCommandExecutionTime = "1900-01-01"
        strCommandInitialTime = Now.ToString("yyyy-MM-dd HH:mm")
        For Each sSerialNumner As String In SerialNumbers.Split(",")
            If sSerialNumner <> "" Then
                ' PIN 7 with FID 3 gives the title "Add User 7 Fingerprint 3".
                objDeviceCommand.Title = "Add User " & UserPin & " Fingerprint " & FID
                DeviceManagement.AddDeviceCommand(sSerialNumner, objDeviceCommand, strCommandInitialTime, strCommandExecutionTime, errObj)
                If errObj.Message <> "" Then
                    Exit For
                End If
            End If
        Next
    End Sub

    <WebMethod()> _
        Public Sub ExecuteDeviceCommands_DeleteUser(ByVal UserPin As String, ByVal SerialNumber As String)
        Dim strCommandInitialTime As String
        Dim strCommandExecutionTime As String
        Dim errObj As New Data.Common.ErrorObj
        Dim objDeviceCommand As New eBioServerLibrary.Data.Master.DeviceCommand
        ' Targets a single serial number, unlike the add methods. Nothing in errObj is returned to
        ' the caller.
        objDeviceCommand.DeviceCommand = "C:UniqueId:DATA DEL_USER PIN=" & UserPin & vbLf
        objDeviceCommand.Type = "Delete User"
        strCommandExecutionTime = "1900-01-01"
        strCommandInitialTime = Now.ToString("yyyy-MM-dd HH:mm")
        objDeviceCommand.Title = objDeviceCommand.Type & " " & UserPin
        DeviceManagement.AddDeviceCommand(SerialNumber, objDeviceCommand, strCommandInitialTime, strCommandExecutionTime, errObj)
    End Sub

    <WebMethod()> _
        Public Function DeleteDevice(ByVal DeviceId As Integer) As Boolean
        Dim errObj As New Data.Common.ErrorObj
        ' Returns True exactly when the library leaves errObj.Message empty.
        DeviceManagement.DeleteDeviceById(DeviceId, errObj)
        If errObj.Message <> "" Then
            Return False
        Else
            Return True
        End If
    End Function

    <WebMethod()> _
        Public Function GetDeviceLocations() As DataSet
        Dim dsDevices As DataSet = New DataSet()
        Dim arrList As New ArrayList()
        Dim errObj As New Data.Common.ErrorObj
        Dim strFilterExpression As String = ""
        DeviceManagement.GetLocationlist(arrList, errObj)
        Dim DeviceLocationTable As New DataTable
        DeviceLocationTable.Columns.Add("DeviceLocation", Type.[GetType]("System.String"))
        ' The one-column table is always returned. On a reported error it has no rows.
        If errObj.Message = "" Then
            For Each sLocation As String In arrList
                Dim dr As DataRow = DeviceLocationTable.NewRow
                dr("DeviceLocation") = sLocation
                DeviceLocationTable.Rows.Add(dr)
            Next
        End If
        dsDevices.Tables.Add(DeviceLocationTable)
        Return dsDevices
    End Function

    <WebMethod()> _
        Public Function GetDeviceDetail(ByVal DeviceId As Integer) As DataSet
        Dim ds As New DataSet
        ' The library fills ds itself; no error object is involved.
        DeviceManagement.GetDeviceDetailsByIdToDataset(DeviceId, ds)
        Return ds
    End Function

    <WebMethod()> _
    Public Function CheckDeviceAlreadyExists(ByVal SerialNumber As String, ByVal DeviceId As Integer, ByVal Operation As String) As Boolean
        Dim errObj As New Data.Common.ErrorObj
        Dim Exists As Boolean = False
        ' Operation and DeviceId are passed through to the library check. Exists stays False
        ' unless the library sets it, and the same value is returned whether or not an error was
        ' reported.
        DeviceManagement.CheckExistenceOfDevice1(SerialNumber, Exists, errObj, Operation, DeviceId)
        If errObj.Message <> "" Then
            Return Exists
        End If
        Return Exists
    End Function

    <WebMethod()> _
    Public Function AddOrUpdateDevice(ByVal DeviceId As Integer, ByVal SerilNumber As String, ByVal ConnectionType As String, _
                                      ByVal DeviceDiretion As String, ByVal DeviceFName As String, ByVal DeviceShortName As String, ByVal TimeZone As String, ByVal TimeOut As String, _
                                      ByVal DeviceLocation As String, ByVal IpAddress As String, ByVal DeviceType As String) As Boolean
        Dim blnDeviceAdded As Boolean = False
        Dim errObj As New Data.Common.ErrorObj
        Dim objDevice As New eBioServerLibrary.Data.Master.Device
        Dim strType As String = ""
        objDevice.ConnectionType = ConnectionType
        ' The four display labels are mapped to stored direction codes. Any other label leaves
        ' DeviceDirection unassigned here.
        If DeviceDiretion = "In Device" Then
            objDevice.DeviceDirection = "in"
        ElseIf DeviceDiretion = "Out Device" Then
            objDevice.DeviceDirection = "out"
        ElseIf DeviceDiretion = "Alternate In/Out Device" Then
            objDevice.DeviceDirection = "altinout"
        ElseIf DeviceDiretion = "System Direction(In/Out) Device" Then
            objDevice.DeviceDirection = "inout"
        End If
        objDevice.DeviceFName = Trim(DeviceFName)
        objDevice.DeviceSName = Trim(DeviceShortName)
        objDevice.TimeZone = Trim(TimeZone)
        objDevice.TimeOut = Trim(TimeOut)
        objDevice.DeviceLocation = DeviceLocation
        ' Only an exact "Tcp/IP" keeps the trimmed IP address; any other connection type stores an
        ' empty one. BaudRate and ComPort are emptied in both branches.
        If objDevice.ConnectionType = "Tcp/IP" Then
            objDevice.IpAddress = Trim(IpAddress)
            objDevice.BaudRate = ""
            objDevice.ComPort = ""
        Else
            objDevice.IpAddress = ""
            objDevice.BaudRate = ""
            objDevice.ComPort = ""
        End If
        objDevice.SerialNumber = Trim(SerilNumber)
        objDevice.DeviceType = DeviceType
        objDevice.DeviceId = DeviceId
        objDevice.CommKey = "0"
        ' DeviceId 0 adds a new device. Any other value updates the device with that Id.
        If DeviceId <> 0 Then
            DeviceManagement.UpdateDeviceById(objDevice, errObj)
            strType = "Updated"
        Else
            DeviceManagement.AddDevice(DeviceId, objDevice, errObj)
            strType = "Added"
        End If
        ' True for an add or an update whenever errObj.Message stays empty.
        If errObj.Message = "" Then
            blnDeviceAdded = True
        Else
            blnDeviceAdded = False
        End If

        Return blnDeviceAdded
    End Function

End Class
