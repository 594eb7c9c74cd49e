' Drives the device pages with two clients. User, logged in as admin, posts form fields and grid
' events the way the pages' scripts do. Device, not logged in, fetches queued commands from
' getrequest.aspx. Most tests follow one path: set up devices and employees through the fixture or
' DeviceManagement, select grid rows found by Row, press a button or menu link, then compare
' Fetched with the exact command text expected. The expected USER and FP lines depend on the
' values AddEmployee gives, and Dispose removes the devices each test added.
Imports System.Net
Imports eBioServerLibrary.Data.Master

''' <summary>
''' The device pages against the started site, as the administrator's browser uses them: the device list (devices
''' added, edited, deleted, listed by location; commands for the selected devices), the users on a device,
''' users uploaded to devices, a personal greeting assigned to employees, and the errors the device endpoints
''' recorded. Queued commands are read back as the device fetches them from getrequest.aspx.
''' </summary>
<Collection("Site")>
Public Class DevicePageTests
    Implements IDisposable

    Private ReadOnly Site As SiteFixture
    Private ReadOnly User As Browser
    Private ReadOnly Device As Browser

    Public Sub New(ByVal Fixture As SiteFixture)
        Site = Fixture
        Site.Db.Use()
        User = New Browser(Site.Url)
        User.LogIn("admin", "admin")
        Device = New Browser(Site.Url)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Site.RemoveDevices()
    End Sub

    ''' <summary>An employee as a device's upload leaves it: device password P&lt;code&gt;, card 88&lt;code&gt;, group 2, fingerprint 6.</summary>
    Private Sub AddEmployee(ByVal DeviceCode As String, ByVal Name As String)
        Dim objError As New ErrorObj
        Dim objBio As New EmployeeBio With {.EmployeeCodeInDevice = DeviceCode, .BioType = "Fingerprint", .BioVersion = "10", .BioId = 6, .Bio = "TMP-" & DeviceCode, .Group = "2"}
        ' Passing only the device code creates the employee the way an upload would, named after
        ' that code, so the wanted name is set afterwards by SQL.
        DeviceManagement.AddEmployeeBio(objBio, "P" & DeviceCode, "88" & DeviceCode, "", objError)
        Assert.Equal("", objError.Message)
        Site.Db.Execute("update Employees set EmployeeName=? where EmployeeCodeInDevice=?", Name, DeviceCode)
    End Sub

    ''' <summary>The commands getrequest.aspx hands the device, without their ids.</summary>
    Private Function Fetched(ByVal SerialNumber As String) As String
        ' Command ids differ from run to run, so each line's "C:<digits>:" is cut back to "C:"
        ' before comparing. Multiline makes ^ match at every line start.
        Return Regex.Replace(Device.Get("getrequest.aspx?SN=" & SerialNumber), "^C:\d+:", "C:", RegexOptions.Multiline)
    End Function

    ''' <summary>The row index (data-index) of the grid's row that has a cell with this text, paging through the grid as needed.</summary>
    Private Function Row(ByVal Grid As String, ByVal CellText As String) As String
        ' Pass -1 searches the page as it stands. Passes 0 to 100 post a page change, but only to
        ' pages the grid offers a goToPage link for.
        For intPage As Integer = -1 To 100
            ' The markup is cut from the grid's div to its ObGrid.init call, so rows of other
            ' grids on the same page cannot match.
            Dim strGrid As String = Regex.Match(User.Page, "<div id=""" & Grid & """.*?ObGrid\.init\('" & Grid & "'", RegexOptions.Singleline).Value
            If intPage >= 0 Then
                If Not strGrid.Contains(".goToPage(" & intPage & ")") Then Continue For
                User.PostBack("__EVENTTARGET", Grid, "__EVENTARGUMENT", "page:" & intPage)
                strGrid = Regex.Match(User.Page, "<div id=""" & Grid & """.*?ObGrid\.init\('" & Grid & "'", RegexOptions.Singleline).Value
            End If
            ' The tempered pattern never crosses </tr>, so the cell found belongs to the row whose
            ' data-index is returned. The text is HTML-encoded first because the page encodes
            ' cells, so "A & B" is looked for as "A &amp; B".
            Dim objRow As Match = Regex.Match(strGrid, "data-index=""(\d+)"">(?:(?!</tr>).)*<td[^>]*>" & Regex.Escape(WebUtility.HtmlEncode(CellText)) & "</td>", RegexOptions.Singleline)
            If objRow.Success Then Return objRow.Groups(1).Value
        Next
        ' An empty result means no page held the text. One caller asserts on this, while the
        ' others would post an empty selection.
        Return ""
    End Function

    ''' <summary>Fills the device list's device window and saves it as its Save button does; DeviceId "0" adds a device.</summary>
    Private Sub SaveDevice(ByVal DeviceId As String, ByVal Name As String, ByVal SerialNumber As String, ByVal Location As String)
        ' Location and shift type travel in the grid's insert argument. They are escaped so that
        ' "Hall #DL" is sent as "Hall%20%23DL". The edit test checks that "Out Device" is saved as
        ' out and the shift type as DeviceType.
        User.PostBack("Hdn_DeviceId", DeviceId, "txt_DeviceFName", Name, "txt_DeviceShortName", Name, "txt_SerialNo", SerialNumber,
            "drp_ConnectionType", "Tcp/IP", "txt_IpAddress", "192.0.2.20", "drp_DeviceDiretion", "Out Device", "txt_TimeZone", "330", "txt_TimeOut", "30",
            "__EVENTTARGET", "grid_Devices", "__EVENTARGUMENT", "insert:Location=" & Uri.EscapeDataString(Location) & "&ShiftType=Access%20Control")
    End Sub

    Private Sub Delete(ByVal DeviceId As Integer)
        ' The id goes both into the hidden field and into the grid's delete argument.
        User.PostBack("Hdn_DeviceId", DeviceId, "__EVENTTARGET", "grid_Devices", "__EVENTARGUMENT", "delete:DeviceId=" & DeviceId)
    End Sub

    <Fact>
    Public Sub DevicesAreAddedListedByLocationAPageAtATimeEditedAndDeleted()
        User.Get("Manage/DeviceList.aspx")
        For Each strSerialNumber As String In {"DL-1", "DL-2", "DL-3"}
            SaveDevice("0", "Device " & strSerialNumber, strSerialNumber, "Hall #DL")
            Assert.Contains("Device Added Successfully", User.Page)
        Next

        User.Get("DeviceList.aspx")
        ' A page size of 2 with three devices in the location shows two rows, while the footer
        ' counts all three.
        User.PostBack("txtPageSize", "2", "drp_FilterLocation", "Hall #DL", "__EVENTTARGET", "drp_FilterLocation")
        Assert.Equal(2, Regex.Matches(User.Page, "<tr class=""ob_gRow""").Count)
        Assert.Contains("(3 records)", User.Page)
        Assert.Contains(">Device DL-1</td>", User.Page)
        Assert.Contains("background-color: Red;", User.Page)

        Dim intId As Integer = Site.Db.Execute("select DeviceId from Devices where SerialNumber='DL-2'")
        ' Saving with an existing DeviceId updates that row: its serial number and location both
        ' change.
        SaveDevice(intId, "Device DL-2B", "DL-2B", "Hall DL-B")
        Assert.Contains("Device Updated Successfully", User.Page)
        Assert.Equal("DL-2B|out|Access Control|Hall DL-B", Site.Db.Execute("select SerialNumber||'|'||DeviceDirection||'|'||DeviceType||'|'||DeviceLocation from Devices where DeviceId=?", intId))

        Delete(intId)
        Assert.Contains("Device deleted successfully.", User.Page)
        Assert.Equal(0L, Site.Db.Execute("select count(*) from Devices where DeviceId=?", intId))
    End Sub

    <Fact>
    Public Sub ADeviceWithoutSerialNumberOrWithPunchesIsRefused()
        Dim intId As Integer = Site.AddDevice("DLP-1", "Hall DLP")
        ' One imported punch is enough for the delete below to be refused, leaving the device row
        ' in place.
        Site.Import(intId, "DLP-1", "7401 | 2023-05-02 09:00:00 | 0 | 1 | 0")
        User.Get("Manage/DeviceList.aspx")

        ' An empty serial number is refused before anything is inserted.
        SaveDevice("0", "Device DLP-2", "", "Hall DLP")
        Assert.Contains("Please Enter Device Serial Number.", User.Page)
        Assert.Equal(0L, Site.Db.Execute("select count(*) from Devices where DeviceFName='Device DLP-2'"))

        Delete(intId)
        Assert.Contains("Log records exists for this device.", User.Page)
        Assert.Equal(1L, Site.Db.Execute("select count(*) from Devices where DeviceId=?", intId))
    End Sub

    <Fact>
    Public Sub CommandsForTheSelectedDevicesAreQueuedAndHandedToTheDevices()
        Site.AddDevice("CMD-A", "Hall CMD")
        Site.AddDevice("CMD-B", "Hall CMD")
        ' The non-zero stamps let the two reset links show their effect: both must end as 0.
        Site.Db.Execute("update Devices set OpStamp='77', TransactionStamp='88' where SerialNumber in ('CMD-A','CMD-B')")
        User.Get("Manage/DeviceList.aspx")
        User.PostBack("drp_FilterLocation", "Hall CMD", "__EVENTTARGET", "drp_FilterLocation")
        ' Rows are picked by serial number. The selection posted to grid_Devices is their
        ' data-index values joined by a comma.
        Dim strRowA As String = Row("grid_Devices", "CMD-A")
        Dim strBoth As String = strRowA & "," & Row("grid_Devices", "CMD-B")

        ' Each link queues for both selected devices. The two stamp resets each queue a CHECK, so
        ' two CHECK lines follow CLEAR LOG and REBOOT. A1 adds no line to the fetched text.
        For Each strMenuLink As String In {"btn_ClearLogsFromDevice", "btn_RestartDevice", "btn_ResetOpStamp", "btn_ResetTransactionStamp", "A1"}
            User.PostBack("grid_Devices", strBoth, "__EVENTTARGET", strMenuLink)
            Assert.Contains("alert('Command Added Succesfully.')", User.Page)
        Next
        For Each strSetting As String() In {({"Ip Address", "192.0.2.99"}), ({"SubnetMask", "255.255.255.0"}), ({"GateWay", "192.0.2.1"}),
                                              ({"Card Key", "1234"}), ({"WebServerIP", "192.0.2.5"}), ({"WebServerPort", "8081"})}
            ' The setting's label goes in hdn_DeviceComm and its value in txt_ChangeIpAddress.
            ' Labels become option names in the SET OPTION lines, for example SubnetMask becomes
            ' NetMask and GateWay becomes GATEIPAddress.
            User.PostBack("grid_Devices", strBoth, "hdn_DeviceComm", strSetting(0), "txt_ChangeIpAddress", strSetting(1), "btn_SaveChange", "")
            Assert.Contains("alert('Command Added Succesfully.')", User.Page)
        Next
        ' A grid add event with Action RestartDevice queues REBOOT only for the row posted, so
        ' only CMD-A gets the extra line.
        User.PostBack("grid_Devices", strRowA, "__EVENTTARGET", "grid_Devices", "__EVENTARGUMENT", "add:Action=RestartDevice")
        Assert.Contains("Command Added Successfully", User.Page)

        Dim strQueued As String = "C:CLEAR LOG" & vbLf & "C:REBOOT" & vbLf & "C:CHECK" & vbLf & "C:CHECK" & vbLf &
            "C:SET OPTION IPAddress=192.0.2.99" & vbLf & "C:SET OPTION NetMask=255.255.255.0" & vbLf & "C:SET OPTION GATEIPAddress=192.0.2.1" & vbLf &
            "C:SET OPTION CardKey=1234" & vbLf & "C:SET OPTION WebServerIP=192.0.2.5" & vbLf & "C:SET OPTION WebServerPort=8081" & vbLf
        ' Commands come back in the order they were queued, followed by OK.
        Assert.Equal(strQueued & "C:REBOOT" & vbLf & "OK" & vbLf, Fetched("CMD-A"))
        Assert.Equal(strQueued & "OK" & vbLf, Fetched("CMD-B"))
        ' A command titled Clear Admin Privilege is queued for CMD-A even though no fetched line
        ' shows it.
        Assert.Equal(1L, Site.Db.Execute("select count(*) from DeviceCommands where SerialNumber='CMD-A' and Title='Clear Admin Privilege'"))
        ' The stamp resets set both stamps to 0 in the database, and the IP setting is also
        ' written to the device's IpAddress column.
        Assert.Equal("0|0|192.0.2.99", Site.Db.Execute("select OpStamp||'|'||TransactionStamp||'|'||IpAddress from Devices where SerialNumber='CMD-B'"))
    End Sub

    <Fact>
    Public Sub TheUsersOfADeviceAreThoseWhosePunchesCameFromItAndTheirCommandsAreQueued()
        Dim intId As Integer = Site.AddDevice("DU-1", "Hall DU")
        Dim intOtherId As Integer = Site.AddDevice("DU-2", "Hall DU")
        AddEmployee("7501", "Asha")
        AddEmployee("7502", "Ben")
        ' Each employee punches on a different device, so only the DU-1 employee counts as that
        ' device's user.
        Site.Import(intId, "DU-1", "7501 | 2023-05-02 09:00:00 | 0 | 1 | 0")
        Site.Import(intOtherId, "DU-2", "7502 | 2023-05-02 09:00:00 | 0 | 1 | 0")

        User.Get("Manage/DeviceUsers.aspx?DeviceId=" & intId & "&SerialNumber=DU-1")
        Assert.Contains(">Asha</td>", User.Page)
        Assert.DoesNotContain(">Ben</td>", User.Page)
        Dim strRow As String = Row("Dg_Employees", "7501")
        ' Save with privilege 14 queues a USER record that carries the employee's device password.
        ' The delete confirmation then queues a DEL_USER record, and DU-2 receives neither.
        User.PostBack("Dg_Employees", strRow, "drp_Privilage", "14", "btn_Save", "Save")
        Assert.Contains("Command Added Successfully", User.Page)
        User.PostBack("Dg_Employees", strRow, "btn_DelYes", "Yes")
        Assert.Contains("Command Added Successfully. Please Restart the Device for Proper Update.", User.Page)

        Assert.Equal("C:DATA USER PIN=7501" & vbTab & "Pri=14" & vbTab & "Passwd=P7501" & vbLf & "C:DATA DEL_USER PIN=7501" & vbLf & "OK" & vbLf, Fetched("DU-1"))
        Assert.Equal("OK" & vbLf, Fetched("DU-2"))
    End Sub

    <Fact>
    Public Sub UsersAreUploadedToTheDevicesSelectedInTheDeviceListWithCardAndFingerprintsAsTicked()
        Site.AddDevice("UP-1", "Hall UP")
        Site.AddDevice("UP-2", "Hall UP")
        AddEmployee("7601", "Chandra")
        AddEmployee("7602", "Devi")
        User.Get("Manage/DeviceList.aspx")
        User.PostBack("drp_FilterLocation", "Hall UP", "__EVENTTARGET", "drp_FilterLocation")
        ' The upload button's name is read from the page and posted with both selected devices.
        ' The page answers by moving to UploadUsersToDevice.aspx.
        Dim strButton As String = Regex.Match(User.Page, "name=""([^""]+)"" value=""Upload Users In Device""").Groups(1).Value
        User.PostBack("grid_Devices", Row("grid_Devices", "UP-1") & "," & Row("grid_Devices", "UP-2"), strButton, "Upload Users In Device")
        Assert.Contains("/Manage/UploadUsersToDevice.aspx?DeviceId=", User.Address)

        ' Card and fingerprints are ticked but password is not, so Passwd goes out empty. The card
        ' is sent as ten hex digits in brackets, 887601 becoming 00000D8B31. Each employee's USER
        ' line is followed by its FP line.
        User.PostBack("Dg_Employees", Row("Dg_Employees", "7601") & "," & Row("Dg_Employees", "7602"), "chk_Card", "on", "chk_FingerPrints", "on", "btn_Upload", "Upload")
        Assert.Contains("alert('Command Added Successfully.')", User.Page)
        Dim strQueued As String = ""
        For Each strCode As String In {"7601", "7602"}
            strQueued &= "C:DATA USER PIN=" & strCode & vbTab & "Name=" & If(strCode = "7601", "Chandra", "Devi") & vbTab & "Pri=0" & vbTab & "Passwd=" & vbTab & "Card=" & If(strCode = "7601", "[00000D8B31]", "[00000D8B32]") & vbTab & "Grp=2" & vbLf &
                "C:DATA FP PIN=" & strCode & vbTab & "FID=6" & vbTab & "TMP=TMP-" & strCode & vbLf
        Next
        Assert.Equal(strQueued & "OK" & vbLf, Fetched("UP-1"))
        ' Both selected devices get the same queue.
        Assert.Equal(strQueued & "OK" & vbLf, Fetched("UP-2"))
    End Sub

    <Fact>
    Public Sub UsersAreUploadedWithTheirPasswordToTheDevicesChosenInTheSecondGrid()
        Site.AddDevice("UM-1", "Hall UM")
        Site.AddDevice("UM-2", "Hall UM")
        AddEmployee("7701", "Esha")
        User.Get("Manage/UploadUsersToMultipleDevice.aspx")
        ' This page's device grid is filtered by location too, so devices from other tests, such
        ' as UP-1, drop out.
        User.PostBack("drp_FilterLocation", "Hall UM", "__EVENTTARGET", "drp_FilterLocation")
        Assert.Contains(">UM-1</td>", User.Page)
        Assert.DoesNotContain(">UP-1</td>", User.Page)

        ' Employees and devices are selected in two separate grids, and only UM-2 is ticked.
        ' Password and card are ticked but fingerprints are not, so no FP line follows; card
        ' 887701 is sent as 00000D8B95.
        User.PostBack("Dg_Employees", Row("Dg_Employees", "7701"), "grid_Devices", Row("grid_Devices", "UM-2"), "chk_Password", "on", "chk_Card", "on", "btn_Upload", "Upload")
        Assert.Contains("alert('Command Added Successfully.')", User.Page)
        Assert.Equal("C:DATA USER PIN=7701" & vbTab & "Name=Esha" & vbTab & "Pri=0" & vbTab & "Passwd=P7701" & vbTab & "Card=[00000D8B95]" & vbTab & "Grp=2" & vbLf & "OK" & vbLf, Fetched("UM-2"))
        ' UM-1 is listed but was not selected, so it receives nothing.
        Assert.Equal("OK" & vbLf, Fetched("UM-1"))
    End Sub

    <Fact>
    Public Sub APersonalGreetingIsAssignedToTheEmployeesTickedOnItsDevice()
        Dim intDevice As Integer = Site.AddDevice("GR-1")
        AddEmployee("7801", "Farah")
        AddEmployee("7802", "Gita")
        Dim objError As New ErrorObj
        ' Both greetings share content and device. The second one added is the one
        ' max(DeviceGreetingId) returns, and the one Row picks below by its start time.
        For Each strStart As String In {"2027-02-13 09:30:00", "2027-02-14 09:30:00"}
            DeviceGreetingManagement.AddDeviceGreeting(New DeviceGreeting With {.GreetingType = "Personal", .Content = "Welcome back", .StartTime = strStart, .ValidMinutes = 120, .DeviceId = intDevice}, objError)
        Next
        Assert.Equal("", objError.Message)
        Dim strId As String = CStr(Site.Db.Execute("select max(DeviceGreetingId) from DeviceGreetings"))

        User.Get("Manage/DeviceGreeting.aspx")
        ' The grid shows the start time to the minute, so "2027-02-14 09:30" finds the row. A1
        ' opens the assignment page with content, serial number and minutes in the query string.
        User.PostBack("Dg_DeviceGreeting", Row("Dg_DeviceGreeting", "2027-02-14 09:30"), "__EVENTTARGET", "A1")
        Assert.Contains("/Manage/AssignGreetingToEmployees.aspx?Content=Welcome back&SerialNumber=GR-1&ValidMinutes=120", User.Address)
        Assert.Contains(">Welcome back</span>", User.Page)

        ' Uploading with no employee selected only shows an alert and queues nothing.
        User.PostBack("btn_Upload", "Upload")
        Assert.Contains("alert('Please select any employee to upload')", User.Page)
        Assert.Equal("OK" & vbLf, Fetched("GR-1"))

        User.PostBack("Dg_Employees", Row("Dg_Employees", "7801") & "," & Row("Dg_Employees", "7802"), "btn_Upload", "Upload")
        Assert.Contains("alert('Command Added Successfully.')", User.Page)
        ' The greeting goes out once as an SMS record, with the greeting id as UID. It is followed
        ' by one USER_SMS line per selected employee carrying that same UID.
        Assert.Equal("C:DATA SMS MSG=Welcome back" & vbTab & "TAG=254" & vbTab & "UID=" & strId & vbTab & "MIN=120" & vbTab & "StartTime=2027-02-14 09:30:00" & vbLf &
            "C:DATA USER_SMS PIN=7801" & vbTab & "UID=" & strId & vbLf & "C:DATA USER_SMS PIN=7802" & vbTab & "UID=" & strId & vbLf & "OK" & vbLf, Fetched("GR-1"))
    End Sub

    <Fact>
    Public Sub TheErrorsTheDeviceEndpointsRecordedAreListedByDevice()
        Dim intId As Integer = Site.AddDevice("ERR-1", "Hall ERR")
        Site.AddDevice("ERR-2", "Hall ERR")
        ' A non-numeric command ID makes the endpoint record a conversion error against the device
        ' that posted it.
        Device.Send("POST", "devicecmd.aspx?SN=ERR-1", "ID=abc&Return=0&CMD=REBOOT" & vbLf, "text/plain")
        Device.Send("POST", "devicecmd.aspx?SN=ERR-2", "ID=xyz&Return=0&CMD=REBOOT" & vbLf, "text/plain")

        User.Get("Manage/DeviceErrorMessages.aspx")
        Assert.NotEqual("", Row("Dg_DeviceErrorMessages", "Device ERR-2"))
        ' Unfiltered, the errors of both devices are listed. Choosing ERR-1's id in drp_Devices
        ' narrows the grid to that device's errors, whose text names devicecmd as their source.
        User.PostBack("drp_Devices", intId, "__EVENTTARGET", "drp_Devices")
        Assert.Contains(">Device ERR-1</td>", User.Page)
        Assert.Contains("from devicecmd:-Conversion from string &quot;abc&quot;", User.Page)
        Assert.DoesNotContain(">Device ERR-2</td>", User.Page)
    End Sub

End Class
