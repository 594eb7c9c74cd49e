' Calls the site's SOAP service by posting hand-built envelopes through a Browser that never logs
' in. Results are checked against the service's answers and against the database. Soap builds the
' envelope and returns the response element. Value reads a scalar result from it, and Table
' rebuilds a DataTable from the returned schema and diffgram. Devices and punches are set up
' through the shared SiteFixture, and Dispose removes the devices each test added.
Imports System.Net
Imports System.Xml
Imports eBioServerLibrary.Data.Master

''' <summary>
''' The SOAP service eBioWebService.asmx called as a client does: SOAP 1.1 over HTTP against the started site.
''' </summary>
<Collection("Site")>
Public Class WebServiceTests
    Implements IDisposable

    Private ReadOnly Site As SiteFixture
    ''' <summary>
    ''' Never logged in, so these calls rely on the service answering without a login session.
    ''' </summary>
    Private ReadOnly Client As Browser

    Public Sub New(ByVal Fixture As SiteFixture)
        Site = Fixture
        Site.Db.Use()
        Client = New Browser(Site.Url)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Site.RemoveDevices()
    End Sub

    ''' <summary>Calls a web method with its parameters (name, value, …) and gives the body's response element.</summary>
    Private Function Soap(ByVal Method As String, ParamArray NamesAndValues As String()) As XmlElement
        ' Parameters go in the order given. Values are HTML-encoded so that characters such as &
        ' and < stay text inside the XML, while names are written as they stand.
        Dim strParameters As String = ""
        For intPair As Integer = 0 To NamesAndValues.Length - 1 Step 2
            strParameters &= "<" & NamesAndValues(intPair) & ">" & WebUtility.HtmlEncode(NamesAndValues(intPair + 1)) & "</" & NamesAndValues(intPair) & ">"
        Next
        Dim objResponse As New XmlDocument
        ' The SOAPAction header must name the same method, in the same namespace, as the body
        ' element.
        objResponse.LoadXml(Client.Send("POST", "eBioWebService.asmx",
            "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" &
            "<" & Method & " xmlns=""http://tempuri.org/"">" & strParameters & "</" & Method & "></soap:Body></soap:Envelope>",
            "text/xml; charset=utf-8", "SOAPAction: ""http://tempuri.org/" & Method & """"))
        ' A SOAP fault still parses as XML, so this status check is what fails the test when the
        ' service raises one.
        Assert.Equal(200, Client.Status)
        ' Goes from the Envelope to the Body and then to its first child, the method's response
        ' element.
        Return objResponse.DocumentElement.FirstChild.FirstChild
    End Function

    ''' <summary>The text of a method's result (an int or boolean).</summary>
    Private Function Value(ByVal Method As String, ParamArray NamesAndValues As String()) As String
        Return Soap(Method, NamesAndValues).InnerText
    End Function

    ''' <summary>The first table of a method's DataSet result, read from its schema and diffgram as a .NET client reads it.</summary>
    Private Function Table(ByVal Method As String, ParamArray NamesAndValues As String()) As DataTable
        ' The result element holds two children: the schema first, then the diffgram.
        Dim objResult As XmlNode = Soap(Method, NamesAndValues).FirstChild
        Dim objDataSet As New DataSet
        ' The schema must be read before the diffgram so that the rows load into typed columns.
        ' Only the first table is returned.
        objDataSet.ReadXmlSchema(New XmlNodeReader(objResult.ChildNodes(0)))
        objDataSet.ReadXml(New XmlNodeReader(objResult.ChildNodes(1)), XmlReadMode.DiffGram)
        Return objDataSet.Tables(0)
    End Function

    ''' <summary>
    ''' CStr throws on a DBNull cell, so a null in a checked column fails the test.
    ''' </summary>
    Private Shared Function Column(ByVal Rows As IEnumerable(Of DataRow), ByVal Name As String) As String()
        Return (From objRow As DataRow In Rows Select CStr(objRow(Name))).ToArray()
    End Function

    <Fact>
    Public Sub DevicesAreListedAndLookedUp()
        Dim intDeviceId As Integer = Site.AddDevice("WS-LIST-1", "Warehouse WS")

        Assert.Contains("WS-LIST-1", Column(Table("GetDeviceList").Select(), "SerialNumber"))
        Assert.Equal({"Device WS-LIST-1"}, Column(Table("GetDeviceDetail", "DeviceId", intDeviceId).Select(), "DeviceFName"))
        Assert.Contains("Warehouse WS", Column(Table("GetDeviceLocations").Select(), "DeviceLocation"))
        ' With operation Add, an existing serial number makes the service answer "true".
        Assert.Equal("true", Value("CheckDeviceAlreadyExists", "SerialNumber", "WS-LIST-1", "DeviceId", "0", "Operation", "Add"))
    End Sub

    <Fact>
    Public Sub ADeviceIsAddedThenUpdated()
        ' Parameter names must match exactly what the service declares, SerilNumber and
        ' DeviceDiretion included.
        Dim arrDevice As String() = {"SerilNumber", "WS-ADD-1", "ConnectionType", "Tcp/IP", "DeviceDiretion", "In Device", "DeviceFName", "Front Door WS",
            "DeviceShortName", "FDWS", "TimeZone", "330", "TimeOut", "30", "DeviceLocation", "Head Office", "IpAddress", "192.0.2.20", "DeviceType", "Time Attendance"}
        ' DeviceId 0 asks the service to add a new device.
        Assert.Equal("true", Value("AddOrUpdateDevice", {"DeviceId", "0"}.Concat(arrDevice).ToArray()))
        Dim intDeviceId As Integer = Site.Db.Execute("select DeviceId from Devices where SerialNumber='WS-ADD-1'")
        Assert.Equal("Front Door WS|in|192.0.2.20", Site.Db.Execute("select DeviceFName||'|'||DeviceDirection||'|'||IpAddress from Devices where DeviceId=?", intDeviceId))

        ' Index 5 is the DeviceDiretion value and index 7 the DeviceFName value.
        arrDevice(5) = "Out Device" : arrDevice(7) = "Back Door WS"
        Assert.Equal("true", Value("AddOrUpdateDevice", {"DeviceId", CStr(intDeviceId)}.Concat(arrDevice).ToArray()))
        ' A count of 1 for the serial number shows that the second call updated the device rather
        ' than adding another.
        Assert.Equal("Back Door WS|out|1", Site.Db.Execute("select DeviceFName||'|'||DeviceDirection||'|'||count(*) from Devices where SerialNumber='WS-ADD-1'"))
    End Sub

    <Fact>
    Public Sub ADeviceWithPunchesIsNotDeletedOneWithoutIs()
        Dim intUsed As Integer = Site.AddDevice("WS-DEL-1")
        Dim intUnused As Integer = Site.AddDevice("WS-DEL-2")
        ' One punch is enough to mark the device as used.
        Site.Import(intUsed, "WS-DEL-1", "7301 | 2023-05-02 09:00:00 | 0 | 1 | 0")

        Assert.Equal("false", Value("DeleteDevice", "DeviceId", intUsed))
        Assert.Equal("true", Value("DeleteDevice", "DeviceId", intUnused))
        Assert.Equal("WS-DEL-1", Site.Db.Execute("select group_concat(SerialNumber) from Devices where SerialNumber like 'WS-DEL-%'"))
    End Sub

    <Fact>
    Public Sub DeviceUsersAndTheirTemplatesAreRead()
        Dim intDeviceId As Integer = Site.AddDevice("WS-USR-1")
        Site.Import(intDeviceId, "WS-USR-1", "7101 | 2023-05-03 09:00:00 | 0 | 1 | 0", "7102 | 2023-05-03 09:05:00 | 0 | 1 | 0")
        Dim objError As New ErrorObj
        ' Only 7102 gets a template, so the two user lists below differ by that.
        DeviceManagement.AddEmployeeBio(New EmployeeBio With {.EmployeeCodeInDevice = "7102", .BioType = "Fingerprint", .BioVersion = "10", .BioId = 6, .Bio = "VGVtcGxhdGU3MTAy", .Group = "1"}, "", "", "", objError)
        Assert.Equal("", objError.Message)

        Assert.Equal({"7101", "7102"}, Column(Table("GetAllDeviceUsers").Select("SerialNumber='WS-USR-1'", "EmployeeCodeInDevice"), "EmployeeCodeInDevice"))
        ' Listing with bio details gives only 7102 among the 710* codes, while listing without
        ' them gives both.
        Assert.Equal({"7102"}, Column(Table("GetUploadUsers", "IsListAllEmployeesWithBioDetails", "true").Select("EmployeeCodeInDevice like '710*'"), "EmployeeCodeInDevice"))
        Assert.Equal({"7101", "7102"}, Column(Table("GetUploadUsers", "IsListAllEmployeesWithBioDetails", "false").Select("EmployeeCodeInDevice like '710*'", "EmployeeCodeInDevice"), "EmployeeCodeInDevice"))
        Assert.Equal({"VGVtcGxhdGU3MTAy"}, Column(Table("GetUsersBioDetails", "FilterExpression", "EmployeeCodeInDevice='7102' and BioType='Fingerprint'").Select(), "Bio"))
    End Sub

    <Fact>
    Public Sub PunchesBetweenTwoDatesAreReadWithTheirStateAndVerifyMode()
        Dim intDeviceId As Integer = Site.AddDevice("WS-LOG-1")
        Site.Import(intDeviceId, "WS-LOG-1", "7201 | 2023-06-29 08:30:00 | 0 | 1 | 0", "7201 | 2023-07-01 17:45:00 | 1 | 4 | 0", "7201 | 2023-07-02 08:30:00 | 0 | 1 | 0")

        ' The second punch lies later on the ToDate day than the midnight given, yet it is
        ' expected, so the range covers the whole end day. The third punch, a day later, is
        ' excluded.
        Dim dtLogs As DataTable = Table("GetDeviceLogs", "FromDate", "2023-06-29T00:00:00", "ToDate", "2023-07-01T00:00:00")
        ' Status 0 with verify mode 1 reads as Check-In VS_FP, and status 1 with mode 4 reads as
        ' Check-Out VS_RF.
        Assert.Equal({"Check-In VS_FP", "Check-Out VS_RF"}, (From objRow As DataRow In dtLogs.Select("SerialNumber='WS-LOG-1'", "LogDate") Select objRow("AttState") & " " & objRow("VerifyMode")).ToArray())
        Assert.Equal(0, Table("GetDeviceLogs", "FromDate", "2019-02-01T00:00:00", "ToDate", "2019-02-28T00:00:00").Rows.Count)
    End Sub

    <Fact>
    Public Sub QueuedCommandsArePagedAndHandedToTheDevices()
        Site.AddDevice("WS-CMD-1")
        Site.AddDevice("WS-CMD-2")
        ' The count is taken first because other tests may leave commands queued, so only the
        ' difference is checked.
        Dim intBefore As Integer = CInt(Value("GetDeviceCommandsCount"))
        Assert.Equal("true", Value("AddDeviceCommand", "SerialNo", "WS-CMD-1", "Type", "Reboot", "DeviceCommand", "C:UniqueId:REBOOT" & vbLf, "Title", "Reboot"))
        Soap("ExecuteDeviceCommands_AddUser", "UserPin", "7401", "UserName", "Ravi", "Privilege", "0", "Password", "99", "Card", "12345", "UserGroup", "1", "SerialNumbers", "WS-CMD-1,WS-CMD-2")
        Soap("ExecuteDeviceCommands_AddUserFingerPrint", "UserPin", "7401", "FID", "6", "FingerPrint", "VGVtcGxhdGU3NDAx", "SerialNumbers", "WS-CMD-1")
        Soap("ExecuteDeviceCommands_DeleteUser", "UserPin", "7402", "SerialNumber", "WS-CMD-1")

        ' Five commands in all: one reboot, one add-user command for each of the two devices, one
        ' fingerprint and one delete.
        Assert.Equal(intBefore + 5, CInt(Value("GetDeviceCommandsCount")))
        ' Two pages of two, at offsets 0 and 2. The expected titles are newest first, and the
        ' fifth command is not read.
        Dim arrTitles As String() = Column(Table("GetDeviceCommands", "PageSize", "2", "PreviouspageLimit", "0").Select(), "Title").Concat(
            Column(Table("GetDeviceCommands", "PageSize", "2", "PreviouspageLimit", "2").Select(), "Title")).ToArray()
        Assert.Equal({"Delete User 7402", "Add User 7401 Fingerprint 6", "Add User 7401", "Add User 7401"}, arrTitles)

        ' The device-polling page returns the queue for one serial number in the order added, each
        ' command as "C:id:" text on its own line, followed by OK.
        Dim strCommands As String = Client.Get("getrequest.aspx?SN=WS-CMD-1")
        ' Card 12345 is expected as 0000003039, its hexadecimal form padded to ten digits.
        Assert.Matches("^C:\d+:REBOOT\nC:\d+:DATA USER PIN=7401\tName=Ravi\tPri=0\tPasswd=99\tCard=\[0000003039\]\tGrp=1\n" &
            "C:\d+:DATA FP PIN=7401\tFID=6\tTMP=VGVtcGxhdGU3NDAx\nC:\d+:DATA DEL_USER PIN=7402\nOK\n$", strCommands)
        Assert.Matches("^C:\d+:DATA USER PIN=7401\t", Client.Get("getrequest.aspx?SN=WS-CMD-2"))
    End Sub

End Class
