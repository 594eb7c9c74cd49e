' Tests punch storage through ServiceManagement.AddDeviceLogsForWebMonthwise, which takes a device
' id, tab-separated punch lines (device code, time, status, verify mode, work code), the path of
' the fresh database's Settings.txt and a serial number. Punches land in a month table named
' DeviceLogs_<month>_<year>, taken from the punch times. Device codes with no employee behind them
' become employees. DeviceManagement.GetLastDirection then reads directions back from those
' tables.
Imports eBioServerLibrary.Data.Master

''' <summary>
''' Punches imported as the import loops import a device's attendance file (ServiceManagement with the path of
''' Settings.txt).
''' </summary>
Public Class ImportTests
    Implements IDisposable

    ''' <summary>
    ''' A new database for each test, removed in Dispose.
    ''' </summary>
    Private ReadOnly Db As New FreshDatabase

    Public Sub Dispose() Implements IDisposable.Dispose
        Db.Dispose()
    End Sub

    <Fact>
    Public Sub PunchesLandInTheMonthTableOnceAndUnknownPinsBecomeEmployees()
        Dim objError As New ErrorObj
        Dim intDeviceId As Integer
        DeviceManagement.AddDevice(intDeviceId, DeviceTests.NewDevice("Gate", "SN-GATE"), objError)
        ' The first two lines are identical, and the third uses a pin that has no employee.
        Dim strPunches As String = "1" & vbTab & "2024-01-15 08:30:00" & vbTab & "0" & vbTab & "1" & vbTab & "0" & vbLf &
                                   "1" & vbTab & "2024-01-15 08:30:00" & vbTab & "0" & vbTab & "1" & vbTab & "0" & vbLf &
                                   "77" & vbTab & "2024-01-15 17:45:10" & vbTab & "1" & vbTab & "1" & vbTab & "0" & vbLf

        ' The same text is imported twice. Each pass passes its own variable, so whatever the call
        ' does to its argument, the second pass starts from the original text.
        For intPass As Integer = 1 To 2
            Dim strData As String = strPunches
            ServiceManagement.AddDeviceLogsForWebMonthwise(intDeviceId, strData, False, objError, New ParallelDatabaseDetails, Db.SettingsFile, "SN-GATE")
            Assert.Equal("", objError.Message)
        Next

        ' January 2024 gives DeviceLogs_1_2024. The duplicate line and the whole second pass add
        ' nothing, which leaves 2 rows.
        Assert.Equal(2L, Db.Execute("select count(*) from DeviceLogs_1_2024"))
        ' A status of 1 is stored as "out" in column C1.
        Assert.Equal("out", Db.Execute("select C1 from DeviceLogs_1_2024 where UserId='77'"))
        ' Pins 1 and 77 each become exactly one active employee.
        Assert.Equal(2L, Db.Execute("select count(*) from Employees where EmployeeCodeInDevice in ('1','77') and RecordStatus=1"))
    End Sub

    <Fact>
    Public Sub TheLastDirectionCountsTheDaysPunchesInTheMonthTable()
        Dim objError As New ErrorObj
        Dim strData As String = "1" & vbTab & "2024-01-15 08:30:00" & vbTab & "0" & vbTab & "1" & vbTab & "0" & vbLf
        ServiceManagement.AddDeviceLogsForWebMonthwise(1, strData, False, objError, New ParallelDatabaseDetails, Db.SettingsFile, "")
        ' At noon, the last punch of the day is the 08:30 "in", so the result is "in". At 08:00
        ' there is no earlier punch that day, and the answer is "out".
        Assert.Equal("in", DeviceManagement.GetLastDirection(CDate("2024-01-15 12:00:00"), "1", objError))
        Assert.Equal("out", DeviceManagement.GetLastDirection(CDate("2024-01-15 08:00:00"), "1", objError))
        Assert.Equal("", objError.Message)
    End Sub

End Class
