' Drives the started site as a push device does: handshakes and uploads to cData.ashx, fetching
' commands from getrequest.aspx and reporting results to devicecmd.aspx. The database is checked
' afterwards. An upload is answered at once but left as a file in the DeviceInfo folder until the
' site's own import loop takes it, so tests wait through Imported before querying. The Site
' collection shares one SiteFixture with the other site classes and keeps their tests from running
' in parallel. Dispose removes each test's devices.
Imports System.Threading
Imports eBioServerLibrary.Data.Master

''' <summary>
''' What a push device does against the started site: handshake, uploads imported by the application's loop,
''' commands fetched and their results reported.
''' </summary>
<Collection("Site")>
Public Class DeviceEndpointTests
    Implements IDisposable

    Private ReadOnly Site As SiteFixture
    Private ReadOnly Device As Browser

    Public Sub New(ByVal Fixture As SiteFixture)
        Site = Fixture
        Site.Db.Use()
        Device = New Browser(Site.Url)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Site.RemoveDevices()
    End Sub

    Private Function Upload(ByVal SerialNumber As String, ByVal Query As String, ByVal Body As String) As String
        ' Every upload is plain text posted with the serial number first. Query carries the table
        ' name and the device's stamp, for example "table=ATTLOG&Stamp=5001".
        Return Device.Send("POST", "cData.ashx?SN=" & SerialNumber & "&" & Query, Body, "text/plain")
    End Function

    ''' <summary>Waits for the application's import loop (it starts about 10 s after the site) to take the device's files.</summary>
    Private Function Imported(ByVal SerialNumber As String) As Boolean
        ' Polls every 250 ms for up to 60 s. It returns True as soon as no file named with _SN_
        ' remains, and False if any is still there at the deadline.
        Dim dtmUntil As Date = Now.AddSeconds(60)
        Do
            If Not Directory.GetFiles(Path.Combine(Site.Folder, "DeviceInfo"), "*_" & SerialNumber & "_*").Any() Then Return True
            Thread.Sleep(250)
        Loop While Now < dtmUntil
        Return False
    End Function

    <Fact>
    Public Sub TheHandshakeAnswersTheDeviceStampsAndTimeZoneAndRecordsThePing()
        Site.AddDevice("HS-1")
        ' A device that has never uploaded reports both stamps as 0. The handshake must also move
        ' LastPing off 1900-01-01.
        Dim strOptions As String = Device.Get("cData.ashx?SN=HS-1&options=all")
        Assert.StartsWith("Stamp=0" & vbCr & "OpStamp=0" & vbCr, strOptions)
        Assert.Contains("TimeZone=330" & vbCr, strOptions)
        Assert.NotEqual("1900-01-01", Left(CStr(Site.Db.Execute("select LastPing from Devices where SerialNumber='HS-1'")), 10))
    End Sub

    <Fact>
    Public Sub AttendanceUploadsAreImportedAndTheNextHandshakeGivesTheNewStamp()
        Site.AddDevice("ATT-1")
        ' The second record carries only a user and a time, yet both rows must be imported. The OK
        ' reply comes back before any import happens.
        Assert.Equal("OK" & vbCr, Upload("ATT-1", "table=ATTLOG&Stamp=5001", "901" & vbTab & "2024-03-04 08:30:00" & vbTab & "0" & vbTab & "1" & vbTab & "0" & vbLf & "903" & vbTab & "2024-03-04 08:32:00"))
        ' A serial number without a device row is still answered OK. Its file is never imported
        ' and stays in DeviceInfo, which the last assertion counts.
        Assert.Equal("OK" & vbCr, Upload("UNKNOWN-1", "table=ATTLOG&Stamp=5002", "902" & vbTab & "2024-03-04 08:31:00" & vbTab & "0" & vbTab & "1" & vbTab & "0" & vbLf))

        Assert.True(Imported("ATT-1"))
        ' Punches dated March 2024 are looked up in DeviceLogs_3_2024. User 901 must also have
        ' become exactly one employee.
        Assert.Equal(2L, Site.Db.Execute("select count(*) from DeviceLogs_3_2024 where UserId in ('901', '903')"))
        Assert.Equal(1L, Site.Db.Execute("select count(*) from Employees where EmployeeCodeInDevice='901'"))
        ' The next handshake hands back the stamp of the imported upload.
        Assert.StartsWith("Stamp=5001" & vbCr, Device.Get("cData.ashx?SN=ATT-1&options=all"))
        Assert.Single(Directory.GetFiles(Path.Combine(Site.Folder, "DeviceInfo"), "*_UNKNOWN-1_*"))
    End Sub

    <Fact>
    Public Sub OperationUploadsStoreOperationsUsersAndFingerprints()
        Site.AddDevice("OP-1")
        ' One upload mixes an OPLOG record, a USER record and an FP record, one per LF-ended line.
        Assert.Equal("OK" & vbCr, Upload("OP-1", "table=OPERLOG&OpStamp=6001",
            "OPLOG 4" & vbTab & "0" & vbTab & "2024-03-04 09:00:00" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbLf &
            "USER PIN=905" & vbTab & "Name=Asha" & vbTab & "Pri=0" & vbTab & "Passwd=4321" & vbTab & "Card=[00B0C1D2E3]" & vbTab & "Grp=2" & vbLf &
            "FP PIN=905" & vbTab & "FID=6" & vbTab & "Size=1024" & vbTab & "Valid=1" & vbTab & "TMP=TWFkZVVwVGVtcGxhdGU=" & vbLf))

        Assert.True(Imported("OP-1"))
        Assert.Equal(1L, Site.Db.Execute("select count(*) from DeviceOperationLogs where SerialNumber='OP-1' and DeviceOperationLogCode=4"))
        ' The USER fields Name, Passwd and Grp become the employee's name, device password and
        ' group.
        Assert.Equal("Asha|4321|2", Site.Db.Execute("select EmployeeName||'|'||EmployeeDevicePassword||'|'||EmployeeDeviceGroup from Employees where EmployeeCodeInDevice='905'"))
        ' The FP template text is stored unchanged as the Bio of type Fingerprint, with FID 6 as
        ' its BioId.
        Assert.Equal("TWFkZVVwVGVtcGxhdGU=", Site.Db.Execute("select Bio from EmployeesBio where BioType='Fingerprint' and BioId=6 and EmployeeId=(select EmployeeId from Employees where EmployeeCodeInDevice='905')"))
        ' The OpStamp saved for the device is the one from the query string.
        Assert.Equal("6001", Site.Db.Execute("select OpStamp from Devices where SerialNumber='OP-1'"))
    End Sub

    <Fact>
    Public Sub QueuedCommandsAreFetchedByTheDeviceAndMarkedByItsResults()
        Dim objError As New ErrorObj
        For Each strCommand As String In {"REBOOT", "CHECK"}
            ' Each command is queued with a UniqueId placeholder. getrequest.aspx hands it out
            ' with its DeviceCommandId in that place, and the regex below captures those ids.
            DeviceManagement.AddDeviceCommand("CMD-1", New DeviceCommand With {.Title = strCommand, .Type = strCommand, .DeviceCommand = "C:UniqueId:" & strCommand & vbLf}, Now.ToString("yyyy-MM-dd HH:mm"), "1900-01-01", objError)
        Next
        Dim strCommands As String = Device.Get("getrequest.aspx?SN=CMD-1")
        Dim arrIds As String() = (From objMatch As Match In Regex.Matches(strCommands, "^C:(\d+):(REBOOT|CHECK)\n", RegexOptions.Multiline) Select objMatch.Groups(1).Value).ToArray()
        Assert.Equal(2, arrIds.Length)
        ' The command lines are followed by a closing OK line.
        Assert.EndsWith("OK" & vbLf, strCommands)

        ' Results are matched by ID: Return 0 marks Success and -1002 marks Failure. Both CRLF and
        ' LF line ends must be parsed.
        Device.Send("POST", "devicecmd.aspx?SN=CMD-1", "ID=" & arrIds(0) & "&Return=0&CMD=REBOOT" & vbCrLf & "ID=" & arrIds(1) & "&Return=-1002&CMD=CHECK" & vbLf, "text/plain")
        Assert.Equal("Success", Site.Db.Execute("select Status from DeviceCommands where DeviceCommandId=?", arrIds(0)))
        Assert.Equal("Failure", Site.Db.Execute("select Status from DeviceCommands where DeviceCommandId=?", arrIds(1)))
        ' Once their results are reported, neither command is handed out again, so only OK
        ' remains.
        Assert.Equal("OK" & vbLf, Device.Get("getrequest.aspx?SN=CMD-1"))
    End Sub

End Class
