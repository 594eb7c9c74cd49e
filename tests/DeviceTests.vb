' Checks a device's status and connection history as DeviceManagement records it and reads it back
' filtered. A device is added first so that its id can key the status and connectivity rows. Both
' histories are then read through filter expressions on Devices.SerialNumber, and each test's
' FreshDatabase is disposed after it.
Imports eBioServerLibrary.Data.Master

''' <summary>
''' A device's status and connection history, through DeviceManagement as the endpoints call it.
''' </summary>
Public Class DeviceTests
    Implements IDisposable

    Private ReadOnly Db As New FreshDatabase

    Public Sub Dispose() Implements IDisposable.Dispose
        Db.Dispose()
    End Sub

    ''' <summary>
    ''' Builds a complete device record. It is Friend and Shared so other test classes in the
    ''' assembly can call it.
    ''' </summary>
    Friend Shared Function NewDevice(ByVal Name As String, ByVal SerialNumber As String) As Device
        Return New Device With {.DeviceFName = Name, .DeviceSName = Name, .SerialNumber = SerialNumber, .ConnectionType = "Tcp/IP",
            .IpAddress = "192.0.2.10", .CommKey = "0", .DeviceDirection = "in", .DeviceType = "Time Attendance", .TimeZone = "330",
            .DeviceLocation = "Head Office", .TimeOut = "30"}
    End Function

    <Fact>
    Public Sub StatusChangesAndConnectionsAreKeptAsTheDevicesHistory()
        Dim objError As New ErrorObj
        Dim intDeviceId As Integer
        DeviceManagement.AddDevice(intDeviceId, NewDevice("Gate", "SN-GATE"), objError)
        ' The repeated Online is logged only once, so the history below reads Online, Offline.
        For Each strStatus As String In {"Online", "Online", "Offline"}
            DeviceManagement.AddDeviceStatus(intDeviceId, strStatus, objError)
        Next
        ' Unlike the status calls, this one takes the device id as text.
        DeviceManagement.AddDeviceConnectivityStatus("2024-01-15 08:00:00", CStr(intDeviceId), "Connected", "192.0.2.10", objError)
        Assert.Equal("", objError.Message)

        Dim dvHistory As DataView = Nothing
        DeviceManagement.GetDeviceStatusLogsWithFilterExpression(dvHistory, "Devices.SerialNumber='SN-GATE'", objError)
        Assert.Equal({"Online", "Offline"}, From objRow As DataRowView In dvHistory Select CStr(objRow("DeviceStatus")))
        DeviceManagement.GetDeviceConnectivityLogStatusWithFilterExpression(dvHistory, "Devices.SerialNumber='SN-GATE'", objError)
        Assert.Equal("", objError.Message)
        ' Connectivity rows are joined to their device, so the device's name appears beside each
        ' status.
        Assert.Equal({"Gate Connected"}, From objRow As DataRowView In dvHistory Select objRow("DeviceFName") & " " & objRow("Status"))
    End Sub

End Class
