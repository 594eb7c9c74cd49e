' Runs the importer service through its shell script against a fresh database and a web folder
' that has a DeviceInfo directory. The test drops an attendance file, a user file and a malformed
' attendance file into that directory, then checks that the good files are imported and removed.
' The malformed one stays behind, with its error written to ErrorFiles. Dispose stops the service
' before removing the database.
Imports System.Threading

''' <summary>
''' The importer service (part 002) started as the README starts it, importing the device files of a web folder.
''' </summary>
Public Class ServiceTests
    Implements IDisposable

    Private ReadOnly Db As New FreshDatabase
    ''' <summary>
    ''' The web folder the service is pointed at; it gets the database's Settings.txt copied in.
    ''' </summary>
    Private ReadOnly Site As String = Path.Combine(Db.Folder, "site")

    Public Sub Dispose() Implements IDisposable.Dispose
        Run("002_eTimeTrackWebService/service.sh", "stop")
        Db.Dispose()
    End Sub

    <Fact>
    Public Sub DroppedDeviceFilesAreImportedAndRemovedAndErrorsLogged()
        Dim strInfo As String = Path.Combine(Site, "DeviceInfo")
        Directory.CreateDirectory(strInfo)
        File.Copy(Db.SettingsFile, Path.Combine(Site, "Settings.txt"))
        DeviceManagement.AddDevice(0, DeviceTests.NewDevice("Gate", "ABC123"), New ErrorObj)
        ' One file holds a full punch for user 1 and a second line for user 3 with only an ID and
        ' a time; both must still be stored.
        File.WriteAllText(Path.Combine(strInfo, "stamp_9999_ABC123_2024_01_15_08_30_01_0000001.txt"),
                          "1" & vbTab & "2024-01-15 08:30:00" & vbTab & "0" & vbTab & "1" & vbTab & "0" & vbLf & "3" & vbTab & "2024-01-15 08:31:00")
        File.WriteAllText(Path.Combine(strInfo, "opstamp_10000_ABC123_2024_01_15_08_30_02_0000001.txt"),
                          "USER PIN=5" & vbTab & "Name=John" & vbTab & "Pri=0" & vbTab & "Passwd=1234" & vbTab & "Card=[00B0C1D2E3]" & vbTab & "Grp=1" & vbLf)
        Dim strBad As String = Path.Combine(strInfo, "stamp_9998_ABC123_2024_01_15_08_30_03_0000001.txt")
        ' "X" in the status field makes this file fail, so it must remain in the folder.
        File.WriteAllText(strBad, "2" & vbTab & "2024-01-15 09:00:00" & vbTab & "X" & vbTab & "1" & vbTab & "0" & vbLf)

        Dim strNoDeviceInfo As String = Path.Combine(Db.Folder, "other")
        Directory.CreateDirectory(strNoDeviceInfo)
        ' A folder without DeviceInfo is passed first and the site folder second, so the service
        ' must find the folder that has one.
        Assert.Equal(0, Run("002_eTimeTrackWebService/service.sh", "start """ & strNoDeviceInfo & """ """ & Site & """"))
        Dim dtmUntil As Date = Now.AddSeconds(30)
        ' Waits until only one file is left, or 30 seconds have passed.
        While Directory.GetFiles(strInfo).Length > 1 AndAlso Now < dtmUntil
            Thread.Sleep(250)
        End While

        Assert.Equal({strBad}, Directory.GetFiles(strInfo))
        Assert.Equal(2L, Db.Execute("select count(*) from DeviceLogs_1_2024 where UserId in ('1', '3')"))
        Assert.Equal("John", Db.Execute("select EmployeeName from Employees where EmployeeCodeInDevice='5'"))
        ' The stamp stored for the device is 9999, taken from the good attendance file's name.
        Assert.Equal("9999", Db.Execute("select TransactionStamp from Devices where SerialNumber='ABC123'"))
        Assert.Contains("AddMonthwiseDeviceLogs", File.ReadAllText(Directory.GetFiles(Path.Combine(Site, "ErrorFiles"), "error_*.txt").Single()))
    End Sub

End Class
