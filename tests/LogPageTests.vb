' Drives the site's log, import, work-code and greeting pages the way a browser would, then checks
' both the rendered HTML and the database rows behind it. Each test logs in with a Browser against
' the shared SiteFixture, posts form fields and grid event arguments, and reads the reply through
' User.Page. GridRows flattens the grid's HTML rows into pipe-joined cell texts, so assertions
' compare plain strings. GridCommand raises a grid's insert or delete event as a postback. Tests
' that edit or delete a row first read its ID from the database and send it back as a hidden
' field, and Dispose removes the devices the tests added.
Imports System.Net
Imports eBioServerLibrary.Data.Admin
Imports eBioServerLibrary.Data.Master
Imports eBioServerLibrary.Utilities

''' <summary>
''' The log and code pages of the started site, as the administrator uses them in a browser: punch logs (viewed,
''' corrected as manual entries, deleted), punch files imported, work codes and device greetings.
''' </summary>
<Collection("Site")>
Public Class LogPageTests
    Implements IDisposable

    ' Punches of last year: the year lists of the pages' forms run from ten years back to ten years ahead.
    Private Shared ReadOnly Year As String = CStr(Now.Year - 1)

    Private ReadOnly Site As SiteFixture
    ''' <summary>
    ''' The administrator's session; GridRows and GridCommand both work on its last page, so a grid
    ''' is parsed from whatever this browser loaded or posted most recently.
    ''' </summary>
    Private ReadOnly User As Browser

    Public Sub New(ByVal Fixture As SiteFixture)
        Site = Fixture
        ' Done in the constructor, so it precedes every test, since xUnit builds a new instance of
        ' the class for each one.
        Site.Db.Use()
        User = New Browser(Site.Url)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Devices left behind would count towards the device limit that LoginPageTests checks with
        ' six devices in the same collection.
        Site.RemoveDevices()
    End Sub

    ''' <summary>The data rows of the page's grid, each as its cells' texts joined by "|".</summary>
    Private Function GridRows() As String()
        ' Singleline lets the lazy .*? span line breaks inside a row; nested tags are stripped,
        ' entities decoded and texts trimmed, so an empty cell leaves an empty field, as in
        ' "0|0||Edit|Delete".
        Return (From objRow As Match In Regex.Matches(User.Page, "<tr class=""ob_gRow""[^>]*>(.*?)</tr>", RegexOptions.Singleline)
                Select String.Join("|", From objCell As Match In Regex.Matches(objRow.Groups(1).Value, "<td[^>]*>(.*?)</td>", RegexOptions.Singleline)
                                        Select WebUtility.HtmlDecode(Regex.Replace(objCell.Groups(1).Value, "<[^>]*>", "")).Trim())).ToArray()
    End Function

    ''' <summary>
    ''' NamesAndValues alternate name and value, as PostBack expects, after the event target and
    ''' argument; the page text of the reply is returned.
    ''' </summary>
    Private Function GridCommand(ByVal Grid As String, ByVal Argument As String, ParamArray NamesAndValues As String()) As String
        Return User.PostBack({"__EVENTTARGET", Grid, "__EVENTARGUMENT", Argument}.Concat(NamesAndValues).ToArray())
    End Function

    <Fact>
    Public Sub PunchLogsOfTheChosenDeviceAndMonthShowVerifyModeAndStateAsWordsAndDeleteOnlyWithThePermission()
        Dim intDevice As Integer = Site.AddDevice("LOGS-1")
        ' Two punches on LOGS-1 and one on LOGS-2, so the device filter has a row to leave out;
        ' the third and fourth fields come back as Check-In/VS_FP and Check-Out/VS_FACE.
        Site.Import(intDevice, "LOGS-1", "801 | " & Year & "-04-05 08:30:00 | 0 | 1 | 0", "801 | " & Year & "-04-05 17:45:00 | 1 | 15 | 0")
        Site.Import(Site.AddDevice("LOGS-2"), "LOGS-2", "802 | " & Year & "-04-06 09:00:00 | 0 | 1 | 0")

        User.LogIn("admin", "admin")
        User.Get("Manage/EmployeeDeviceLogs.aspx")
        ' Month 4 of last year on LOGS-1 only, so 802 from LOGS-2 must not appear.
        User.PostBack("drp_FilterDevice", CStr(intDevice), "drp_SelectMonth", "4", "txt_Year", Year, "btn_Go", "Go")
        Assert.Equal({"801|801|801|" & Year & "-04-05 08:30:00|in|Device LOGS-1|0|||Edit|Delete|Check-In|VS_FP",
                      "801|801|801|" & Year & "-04-05 17:45:00|in|Device LOGS-1|0|||Edit|Delete|Check-Out|VS_FACE"},
                     From strRow As String In GridRows() Select Regex.Replace(strRow, "\|\d{4}-\d\d-\d\d \d\d:\d\d:\d\d\|Edit", "|Edit"))

        Dim objError As New ErrorObj
        Dim objViewer As New User With {.Login = "logs-viewer", .Password = EncryptPassword.getEncryptedPassword("pw"), .RoleName = "Clerk"}
        ' The clerk gets this one permission and no other, so the page must show the rows but not
        ' the delete command.
        objViewer.PermissionList.Add(69) ' ViewLogRecords
        UserManagement.AddUser(objViewer, objError)
        Assert.Equal("", objError.Message)
        Dim objViewerBrowser As New Browser(Site.Url)
        objViewerBrowser.LogIn("logs-viewer", "pw")
        objViewerBrowser.Get("Manage/EmployeeDeviceLogs.aspx")
        objViewerBrowser.PostBack("drp_FilterDevice", CStr(intDevice), "drp_SelectMonth", "4", "txt_Year", Year, "btn_Go", "Go")
        Assert.Equal(2, Regex.Matches(objViewerBrowser.Page, "<tr class=""ob_gRow""").Count)
        Assert.DoesNotContain("ObGrid.del(", objViewerBrowser.Page)
        Assert.Contains("ObGrid.del(", User.Page)
    End Sub

    <Fact>
    Public Sub APunchIsCorrectedAsAManualEntryAndAnotherDeleted()
        ' Punches are stored in one table per month and year, so the August punches go to
        ' DeviceLogs_8_ followed by the year.
        Dim strTable As String = "DeviceLogs_8_" & Year
        Site.Import(Site.AddDevice("LOGS-3"), "LOGS-3", "811 | " & Year & "-08-09 08:30:00 | 0 | 1 | 0", "812 | " & Year & "-08-09 08:35:00 | 0 | 1 | 0")
        ' The IDs of the two punches are read back because the edit and delete posts name the row
        ' by DeviceLogId.
        Dim strEdited As String = CStr(Site.Db.Execute("select DeviceLogId from " & strTable & " where UserId='811'"))
        Dim strDeleted As String = CStr(Site.Db.Execute("select DeviceLogId from " & strTable & " where UserId='812'"))
        User.LogIn("admin", "admin")
        User.Get("Manage/EmployeeDeviceLogs.aspx")
        User.PostBack("drp_SelectMonth", "8", "txt_Year", Year, "btn_Go", "Go")

        ' Name and value pairs: index 13 is the month and 15 the day, so this first post asks for
        ' 31 February.
        Dim arrForm As String() = {"hdn_EmployeeManulEntryId", strEdited, "hdn_LogTableName", strTable, "txt_EmployeeCode", "811",
            "drp_WorkCode", "0", "drp_DeviceName", "1", "drp_Year", Year, "drp_Month", "02", "drp_Day", "31", "drp_Hour", "10", "drp_Minuts", "15",
            "drp_Direcion", "out", "txtApprovedBy", "manager", "txtStatus", "approved"}
        ' An "insert:" event with the hidden entry ID set to an existing log updates that row
        ' rather than adding one.
        GridCommand("Dg_EmployeeLogRecords", "insert:", arrForm)
        Assert.Contains("Please enter valid DateTime", User.Page)
        ' Turns the date into 9 August, which is valid, so the same post now updates the entry.
        arrForm(13) = "08" : arrForm(15) = "09"
        GridCommand("Dg_EmployeeLogRecords", "insert:", arrForm)
        Assert.Contains("Manual Entry Updated Successfully.", User.Page)
        ' The corrected punch keeps its ID but now has device 1, 10:15, "out", and the approver
        ' and status in C2 and C3.
        Assert.Equal("1|811|" & Year & "-08-09 10:15:00|out|manager|approved",
                     Site.Db.Execute("select DeviceId||'|'||UserId||'|'||LogDate||'|'||Direction||'|'||C2||'|'||C3 from " & strTable & " where DeviceLogId=?", strEdited))
        ' In the grid the corrected punch shows ME(Attendance) where an imported one shows its
        ' device name.
        Assert.Contains(GridRows(), Function(strRow) strRow.StartsWith("811|811|811|" & Year & "-08-09 10:15:00|out|ME(Attendance)|0|manager|approved|"))

        ' The delete post names the row both in the event argument and in the hidden fields,
        ' together with its month table.
        GridCommand("Dg_EmployeeLogRecords", "delete:DeviceLogId=" & strDeleted, "hdn_EmployeeManulEntryId", strDeleted, "hdn_LogTableName", strTable)
        Assert.Contains("Device Log Deleted Successfully.", User.Page)
        ' The count comes back as a Long, hence 0L.
        Assert.Equal(0L, Site.Db.Execute("select count(*) from " & strTable & " where DeviceLogId=?", strDeleted))
        Assert.DoesNotContain(GridRows(), Function(strRow) strRow.StartsWith("812|"))
    End Sub

    <Fact>
    Public Sub ALogFileIsImportedForTheChosenDeviceAndAMalformedLineIsReported()
        Dim intDevice As Integer = Site.AddDevice("IMPORT-1")
        User.LogIn("admin", "admin")
        User.Get("Utilities/ImportLogs.aspx")
        User.PostFile("fleup_Employee", "logs.txt",
            "821" & vbTab & Year & "-05-03 08:00:00" & vbTab & "0" & vbTab & "1" & vbTab & "0" & vbTab & "0" & vbCrLf &
            "821" & vbTab & "yesterday" & vbTab & "0" & vbTab & "1" & vbTab & "0" & vbTab & "0" & vbCrLf &
            "822" & vbTab & Year & "-05-03 09:00:00" & vbTab & "1" & vbTab & "15" & vbTab & "0" & vbTab & "0" & vbCrLf,
            "drp_DeviceName", CStr(intDevice), "btn_OK", "Import")

        ' Two of three rows are imported and the page reports both the count and the error.
        Assert.Contains("Total 2 Logs Imported Successfully.Some error occured while importing.", User.Page)
        Assert.Contains("Error occured at Rownumber 2  ", User.Page)
        ' The trailing space keeps "Rownumber 1 " from matching a longer number such as 12.
        Assert.DoesNotContain("Rownumber 1 ", User.Page)
        Assert.DoesNotContain("Rownumber 3 ", User.Page)
        Dim strTable As String = "DeviceLogs_5_" & Year
        ' C4 and C5 keep the third and fourth fields of each line: 821 gets 0 and 1, 822 gets 1
        ' and 15.
        Assert.Equal("821|0|1;822|1|15", Site.Db.Execute("select group_concat(UserId||'|'||C4||'|'||C5, ';') from (select * from " & strTable & " where DeviceId=? order by UserId)", intDevice))
        ' Code 822 had no employee, so the import created one, using the code as the name, with
        ' company 1 and status 1.
        Assert.Equal("822|822|1|1", Site.Db.Execute("select EmployeeCode||'|'||EmployeeName||'|'||CompanyId||'|'||RecordStatus from Employees where EmployeeCodeInDevice='822'"))

        ' The device's own punches of that month are still stored, in the table the import made.
        Site.Import(intDevice, "IMPORT-1", "823 | " & Year & "-05-04 08:00:00 | 0 | 1 | 0")
        Assert.Equal(1L, Site.Db.Execute("select count(*) from " & strTable & " where UserId='823'"))
    End Sub

    <Fact>
    Public Sub WorkCodesAreListedAddedEditedAndDeleted()
        User.LogIn("admin", "admin")
        User.Get("Manage/WorkCode.aspx")
        ' The grid starts with work code 0, named "0", with no description.
        Assert.Contains("0|0||Edit|Delete", GridRows())

        ' An empty Hdn_WorkCodeId makes the insert event add a code; with 17 in it (below) the
        ' same event updates code 17.
        GridCommand("Dg_WorkCode", "insert:", "Hdn_WorkCodeId", "", "drp_WorkCode", "17", "txt_WorkCodeName", "Site visit", "txt_Description", "At a client")
        Assert.Contains("WorkCode Added Successfully.", User.Page)
        Assert.Contains("17|Site visit|At a client|Edit|Delete", GridRows())

        GridCommand("Dg_WorkCode", "insert:", "Hdn_WorkCodeId", "17", "drp_WorkCode", "17", "txt_WorkCodeName", "Client visit", "txt_Description", "")
        Assert.Contains("WorkCode Updated Successfully.", User.Page)
        Assert.Contains("17|Client visit||Edit|Delete", GridRows())

        ' The delete argument carries the row's key values URL-encoded, with %20 for the space.
        GridCommand("Dg_WorkCode", "delete:WorkCode=17&WorkCodeName=Client%20visit&Description=", "Hdn_WorkCodeId", "17")
        Assert.Contains("Work Code Deleted Successfully.", User.Page)
        Assert.DoesNotContain(GridRows(), Function(strRow) strRow.StartsWith("17|"))
        Assert.Equal(0L, Site.Db.Execute("select count(*) from WorkCodes where WorkCode='17'"))
    End Sub

    <Fact>
    Public Sub AWorkCodeAlreadyGivenIsRefused()
        User.LogIn("admin", "admin")
        User.Get("Manage/WorkCode.aspx")
        ' Code 0 is already present, so adding it again is refused and the stored name stays "0".
        GridCommand("Dg_WorkCode", "insert:", "Hdn_WorkCodeId", "", "drp_WorkCode", "0", "txt_WorkCodeName", "Again")
        Assert.Contains("Work Code already exists.", User.Page)
        Assert.Equal("0", Site.Db.Execute("select WorkCodeName from WorkCodes where WorkCode='0'"))
    End Sub

    <Fact>
    Public Sub DeviceGreetingsAreListedAddedEditedAndDeleted()
        Dim intDevice As Integer = Site.AddDevice("GREET-1")
        User.LogIn("admin", "admin")
        User.Get("Manage/DeviceGreeting.aspx")
        ' Name and value pairs: index 1 is the greeting ID ("0" for a new one), 3 the type, 5 the
        ' content and 17 the valid minutes.
        Dim arrForm As String() = {"Hdn_DeviceGreetingId", "0", "drp_GreetingType", "Personal", "txt_Content", "Happy birthday",
            "drp_ToDateday", "15", "drp_ToDatemonth", "03", "drp_ToDateYear", Year, "msktxt_HHBeginTime", "08", "msktxt_mmBeginTime", "30",
            "txt_ValidMins", "soon", "drp_Device", CStr(intDevice)}
        GridCommand("Dg_DeviceGreeting", "insert:", arrForm)
        ' "soon" in Valid Minutes is refused before anything is saved.
        Assert.Contains("Please enter Valid Minutes as a numeric value.", User.Page)

        arrForm(17) = "60"
        GridCommand("Dg_DeviceGreeting", "insert:", arrForm)
        Assert.Contains("Device Greeting Added Successfully.", User.Page)
        ' The day, month, year, hour and minute fields show as one date and time, here 15 March at
        ' 08:30.
        Assert.Contains("|Personal|Happy birthday|" & Year & "-03-15 08:30|60|Device GREET-1|Edit|Delete", GridRows())
        Dim strId As String = CStr(Site.Db.Execute("select DeviceGreetingId from DeviceGreetings where Content='Happy birthday'"))

        ' With the stored ID in the hidden field, the same insert event updates the greeting
        ' instead of adding one.
        arrForm(1) = strId : arrForm(3) = "Public" : arrForm(5) = "Holiday on Friday" : arrForm(17) = "30"
        GridCommand("Dg_DeviceGreeting", "insert:", arrForm)
        Assert.Contains("Device Greeting Updated Successfully.", User.Page)
        Assert.Contains("|Public|Holiday on Friday|" & Year & "-03-15 08:30|30|Device GREET-1|Edit|Delete", GridRows())

        GridCommand("Dg_DeviceGreeting", "delete:DeviceGreetingId=" & strId, "Hdn_DeviceGreetingId", strId)
        Assert.Contains("Device Greeting Deleted Successfully.", User.Page)
        Assert.Equal(0L, Site.Db.Execute("select count(*) from DeviceGreetings where DeviceGreetingId=?", strId))
        Assert.DoesNotContain(GridRows(), Function(strRow) strRow.Contains("Holiday on Friday"))
    End Sub

End Class
