' Calls DeviceManagement directly against a database owned by one test instance. Devices are
' added, updated, listed and deleted; commands are queued per serial number and marked done; and
' status and connectivity history is recorded and then read back through filter expressions.
' NewDevice builds a device with fixed field values and is shared with the site tests. ListedNames
' reads the device list sorted by full name, so assertions do not depend on stored order. Every
' call reports failure through ErrorObj.Message, which is "" on success.
Imports eBioServerLibrary.Data.Master

''' <summary>
''' Devices and their command queue, through DeviceManagement as the device list page and the endpoints call it.
''' </summary>
Public Class DeviceTests
    Implements IDisposable

    Private ReadOnly Db As New FreshDatabase

    Public Sub Dispose() Implements IDisposable.Dispose
        Db.Dispose()
    End Sub

    ''' <summary>
    ''' Only the names and the serial number vary. Connection, address, direction, type, time zone,
    ''' location and timeout are the same for every device built here.
    ''' </summary>
    Friend Shared Function NewDevice(ByVal Name As String, ByVal SerialNumber As String) As Device
        Return New Device With {.DeviceFName = Name, .DeviceSName = Name, .SerialNumber = SerialNumber, .ConnectionType = "Tcp/IP",
            .IpAddress = "192.0.2.10", .CommKey = "0", .DeviceDirection = "in", .DeviceType = "Time Attendance", .TimeZone = "330",
            .DeviceLocation = "Head Office", .TimeOut = "30"}
    End Function

    Private Shared Function ListedNames() As String()
        Dim objError As New ErrorObj
        Dim dvDevices As DataView = Nothing
        DeviceManagement.GetDeviceDetails(dvDevices, objError)
        Assert.Equal("", objError.Message)
        ' The view is sorted by DeviceFName before reading, so Canteen comes before Gate whatever
        ' order the rows were added in.
        dvDevices.Sort = "DeviceFName"
        Return (From objRow As DataRowView In dvDevices Select CStr(objRow("DeviceFName"))).ToArray()
    End Function

    <Fact>
    Public Sub DevicesAreAddedEditedListedAndDeleted()
        Dim objError As New ErrorObj
        Dim intGate, intCanteen As Integer
        ' The new device's id comes back through the first argument, and the update and delete
        ' below use it.
        DeviceManagement.AddDevice(intGate, NewDevice("Gate", "SN-GATE"), objError)
        DeviceManagement.AddDevice(intCanteen, NewDevice("Canteen", "SN-CANTEEN"), objError)
        Assert.Equal("", objError.Message)
        Assert.Equal({"Canteen", "Gate"}, ListedNames())

        Dim objGate As Device = NewDevice("Main Gate", "SN-GATE")
        objGate.DeviceId = intGate
        ' The update finds the device by DeviceId and keeps the same serial number while changing
        ' the name.
        DeviceManagement.UpdateDeviceById(objGate, objError)
        Assert.Equal("", objError.Message)
        DeviceManagement.DeleteDeviceById(intCanteen, objError)
        Assert.Equal("", objError.Message)
        Assert.Equal({"Main Gate"}, ListedNames())
    End Sub

    <Fact>
    Public Sub ADeviceWithoutSerialNumberIsRefused()
        Dim objError As New ErrorObj
        ' A serial number of a single space is refused like an empty one, and no device is stored.
        DeviceManagement.AddDevice(0, NewDevice("Gate", " "), objError)
        Assert.Equal("Please Enter Device Serial Number.", objError.Message)
        Assert.Empty(ListedNames())
    End Sub

    <Fact>
    Public Sub AQueuedCommandIsReadBackForItsDeviceAndMarkedDone()
        Dim objError As New ErrorObj
        ' Two commands are queued for different serial numbers, and reading SN-GATE's queue must
        ' return only its own.
        DeviceManagement.AddDeviceCommand("SN-GATE", New DeviceCommand With {.Title = "Reboot", .Type = "Reboot", .DeviceCommand = "C:UniqueId:REBOOT" & vbLf}, "2024-01-15 08:00", "1900-01-01", objError)
        DeviceManagement.AddDeviceCommand("SN-OTHER", New DeviceCommand With {.Title = "Check", .Type = "Check", .DeviceCommand = "C:UniqueId:CHECK" & vbLf}, "2024-01-15 08:00", "1900-01-01", objError)
        Assert.Equal("", objError.Message)

        Dim arrCommands As New ArrayList
        DeviceManagement.GetDeviceCommandsBySerialNumber("SN-GATE", arrCommands, objError)
        Assert.Equal("", objError.Message)
        Dim objCommand As DeviceCommand = Assert.Single(arrCommands.Cast(Of DeviceCommand))
        Assert.Equal("C:UniqueId:REBOOT" & vbLf, objCommand.DeviceCommand)

        ' Once marked Success, the command is no longer returned for its serial number, but the
        ' row stays in DeviceCommands with its new status.
        DeviceManagement.UpdateDeviceCommandStatus(objCommand.DeviceCommandId, "Success", "2024-01-15 08:01", objError)
        Assert.Equal("", objError.Message)
        arrCommands.Clear()
        DeviceManagement.GetDeviceCommandsBySerialNumber("SN-GATE", arrCommands, objError)
        Assert.Empty(arrCommands)
        Assert.Equal("Success", Db.Execute("select Status from DeviceCommands where DeviceCommandId=?", objCommand.DeviceCommandId))
    End Sub

    <Fact>
    Public Sub StatusChangesAndConnectionsAreKeptAsTheDevicesHistory()
        Dim objError As New ErrorObj
        Dim intDeviceId As Integer
        DeviceManagement.AddDevice(intDeviceId, NewDevice("Gate", "SN-GATE"), objError)
        ' Online is recorded twice and then Offline, yet the history reads Online, Offline, so a
        ' status equal to the previous one adds no row.
        For Each strStatus As String In {"Online", "Online", "Offline"}
            DeviceManagement.AddDeviceStatus(intDeviceId, strStatus, objError)
        Next
        DeviceManagement.AddDeviceConnectivityStatus("2024-01-15 08:00:00", CStr(intDeviceId), "Connected", "192.0.2.10", objError)
        Assert.Equal("", objError.Message)

        Dim dvHistory As DataView = Nothing
        ' The filter is a condition on Devices columns. The same DataView variable is filled again
        ' by the connectivity query below.
        DeviceManagement.GetDeviceStatusLogsWithFilterExpression(dvHistory, "Devices.SerialNumber='SN-GATE'", objError)
        Assert.Equal({"Online", "Offline"}, From objRow As DataRowView In dvHistory Select CStr(objRow("DeviceStatus")))
        DeviceManagement.GetDeviceConnectivityLogStatusWithFilterExpression(dvHistory, "Devices.SerialNumber='SN-GATE'", objError)
        Assert.Equal("", objError.Message)
        ' The single connectivity record comes back joined with its device's full name, e.g. "Gate
        ' Connected".
        Assert.Equal({"Gate Connected"}, From objRow As DataRowView In dvHistory Select objRow("DeviceFName") & " " & objRow("Status"))
    End Sub

End Class
