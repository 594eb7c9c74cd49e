Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports eBioServerLibrary.Data.Master

''' <summary>
''' Test helper: the web application started once for the tests of the "Site" collection, as the README starts
''' it (site.sh), on its own port, over a fresh database.
''' </summary>
Public Class SiteFixture
    Implements IDisposable

    Public ReadOnly Db As New FreshDatabase
    Public ReadOnly Port As String = If(Environment.GetEnvironmentVariable("TEST_SITE_PORT"), "8090")
    Public ReadOnly Url As String = "http://127.0.0.1:" & Port & "/"
    Public ReadOnly Folder As String = Path.Combine(Root, "site")

    Public Sub New()
        If Directory.Exists(Path.Combine(Folder, "DeviceInfo")) Then Directory.Delete(Path.Combine(Folder, "DeviceInfo"), True)
        If Run("site.sh", "start", "SITE_PORT=" & Port) <> 0 Then Throw New InvalidOperationException("site.sh start failed")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Run("site.sh", "stop", "SITE_PORT=" & Port)
        Db.Dispose()
    End Sub

    ''' <summary>Removes the devices a test added: during the evaluation period the login allows five.</summary>
    Public Sub RemoveDevices()
        Db.Execute("delete from Devices where DeviceId not in (1, 2)")
    End Sub

    ''' <summary>Adds a device of that serial number and location and gives its id.</summary>
    Public Function AddDevice(ByVal SerialNumber As String, Optional ByVal Location As String = "Head Office") As Integer
        Dim intDeviceId As Integer
        Dim objError As New ErrorObj
        Dim objDevice As Device = DeviceTests.NewDevice("Device " & SerialNumber, SerialNumber)
        objDevice.DeviceLocation = Location
        DeviceManagement.AddDevice(intDeviceId, objDevice, objError)
        Assert.Equal("", objError.Message)
        Return intDeviceId
    End Function

    ''' <summary>Stores punches (device code | time | status | verify mode | work code) as the importers do.</summary>
    Public Sub Import(ByVal DeviceId As Integer, ByVal SerialNumber As String, ParamArray Punches As String())
        Dim objError As New ErrorObj
        Dim strData As String = String.Join("", From strPunch As String In Punches Select strPunch.Replace(" | ", vbTab) & vbLf)
        ServiceManagement.AddDeviceLogsForWebMonthwise(DeviceId, strData, False, objError, New ParallelDatabaseDetails, Db.SettingsFile, SerialNumber)
        Assert.Equal("", objError.Message)
    End Sub

End Class

<CollectionDefinition("Site")>
Public Class SiteCollection
    Implements ICollectionFixture(Of SiteFixture)
End Class

''' <summary>
''' Test helper: a browser for the started site. It keeps cookies, follows redirects, sends the page it is on as
''' Referer, and posts a page's form back with its hidden fields (view state …) as a browser does.
''' </summary>
Public Class Browser

    Private ReadOnly Site As String
    Private ReadOnly Cookies As New CookieContainer
    Public Property Page As String = ""
    Public Property Address As String
    Public Property Status As Integer

    Public Sub New(ByVal SiteUrl As String)
        Site = SiteUrl
        Address = SiteUrl
    End Sub

    Public Function [Get](ByVal PathAndQuery As String) As String
        Return Send("GET", PathAndQuery, Nothing, Nothing)
    End Function

    ''' <summary>Sends a body as it is (a device's upload, a SOAP envelope …).</summary>
    Public Function Send(ByVal Method As String, ByVal PathAndQuery As String, ByVal Body As String, ByVal ContentType As String, ParamArray Headers As String()) As String
        Dim objRequest As HttpWebRequest = WebRequest.Create(New Uri(New Uri(Address), PathAndQuery))
        objRequest.Method = Method
        objRequest.CookieContainer = Cookies
        objRequest.Referer = Address
        For Each strHeader As String In Headers
            objRequest.Headers.Add(strHeader)
        Next
        If Body IsNot Nothing Then
            Dim bytBody As Byte() = Encoding.UTF8.GetBytes(Body)
            objRequest.ContentType = ContentType
            Using objStream As Stream = objRequest.GetRequestStream()
                objStream.Write(bytBody, 0, bytBody.Length)
            End Using
        End If
        Dim objResponse As HttpWebResponse
        Try
            objResponse = objRequest.GetResponse()
        Catch ex As WebException When ex.Response IsNot Nothing
            objResponse = ex.Response
        End Try
        Using objReader As New StreamReader(objResponse.GetResponseStream())
            Status = objResponse.StatusCode
            Address = objResponse.ResponseUri.ToString()
            Page = objReader.ReadToEnd()
        End Using
        objResponse.Close()
        Return Page
    End Function

    ''' <summary>
    ''' Posts the form of the current page back to it: its inputs and selects as they stand, then the given
    ''' name/value pairs (e.g. "txt_Login", "admin", "__EVENTTARGET", "btn_Save").
    ''' </summary>
    Public Function PostBack(ParamArray NamesAndValues As String()) As String
        Dim objFields As Specialized.NameValueCollection = FormFields(NamesAndValues)
        Dim strBody As String = String.Join("&", From strName As String In objFields.AllKeys Select Uri.EscapeDataString(strName) & "=" & Uri.EscapeDataString(If(objFields(strName), "")))
        Return Send("POST", FormAction(), strBody, "application/x-www-form-urlencoded")
    End Function

    ''' <summary>
    ''' Posts the form of the current page back as multipart/form-data, as a browser posts a form with a file
    ''' input: its fields as PostBack sends them, and Content as the file FileName chosen in the input FileField.
    ''' </summary>
    Public Function PostFile(ByVal FileField As String, ByVal FileName As String, ByVal Content As String, ParamArray NamesAndValues As String()) As String
        Dim objFields As Specialized.NameValueCollection = FormFields(NamesAndValues)
        objFields.Remove(FileField)
        Dim strBoundary As String = "----" & Guid.NewGuid().ToString("N")
        Dim objBody As New StringBuilder
        For Each strName As String In objFields.AllKeys
            objBody.Append("--" & strBoundary & vbCrLf & "Content-Disposition: form-data; name=""" & strName & """" & vbCrLf & vbCrLf & objFields(strName) & vbCrLf)
        Next
        objBody.Append("--" & strBoundary & vbCrLf & "Content-Disposition: form-data; name=""" & FileField & """; filename=""" & FileName & """" & vbCrLf)
        objBody.Append("Content-Type: application/octet-stream" & vbCrLf & vbCrLf & Content & vbCrLf & "--" & strBoundary & "--" & vbCrLf)
        Return Send("POST", FormAction(), objBody.ToString(), "multipart/form-data; boundary=" & strBoundary)
    End Function

    ''' <summary>The current page's inputs and selects as they stand, then the given name/value pairs.</summary>
    Private Function FormFields(ByVal NamesAndValues As String()) As Specialized.NameValueCollection
        Dim objFields As New Specialized.NameValueCollection
        For Each objInput As Match In Regex.Matches(Page, "<input\b[^>]*>", RegexOptions.IgnoreCase)
            Dim strType As String = Attribute(objInput.Value, "type").ToLower()
            If strType = "submit" OrElse strType = "button" OrElse strType = "image" Then Continue For
            If (strType = "checkbox" OrElse strType = "radio") AndAlso Not Regex.IsMatch(objInput.Value, "\bchecked\b", RegexOptions.IgnoreCase) Then Continue For
            If Attribute(objInput.Value, "name") <> "" Then objFields(Attribute(objInput.Value, "name")) = WebUtility.HtmlDecode(Attribute(objInput.Value, "value"))
        Next
        For Each objSelect As Match In Regex.Matches(Page, "<select\b([^>]*)>(.*?)</select>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            Dim objOption As Match = Regex.Match(objSelect.Groups(2).Value, "<option\b[^>]*\bselected\b[^>]*>(.*?)</option>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not objOption.Success Then objOption = Regex.Match(objSelect.Groups(2).Value, "<option\b[^>]*>(.*?)</option>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If objOption.Success AndAlso Attribute(objSelect.Value, "name") <> "" Then
                objFields(Attribute(objSelect.Value, "name")) = WebUtility.HtmlDecode(If(Regex.IsMatch(objOption.Value, "\bvalue="), Attribute(objOption.Value, "value"), objOption.Groups(1).Value.Trim()))
            End If
        Next
        For intPair As Integer = 0 To NamesAndValues.Length - 1 Step 2
            objFields(NamesAndValues(intPair)) = NamesAndValues(intPair + 1)
        Next
        Return objFields
    End Function

    Private Function FormAction() As String
        Dim strAction As String = WebUtility.HtmlDecode(Attribute(Regex.Match(Page, "<form\b[^>]*>", RegexOptions.IgnoreCase).Value, "action"))
        Return If(strAction = "", Address, strAction)
    End Function

    ''' <summary>Logs in on Default.aspx (and through the evaluation page's OK, if it comes) and gives the page it ends on: Main.aspx once logged in.</summary>
    Public Function LogIn(ByVal LoginName As String, ByVal Password As String) As String
        [Get]("Default.aspx")
        PostBack("txt_Login", LoginName, "txt_Password", Password, "btn_Login", "Log In")
        If Address.Contains("/Admin/EvalutionPeriod.aspx") Then PostBack("btn_EvalutionOk", "OK")
        Return Page
    End Function

    Private Shared Function Attribute(ByVal Tag As String, ByVal Name As String) As String
        Dim objMatch As Match = Regex.Match(Tag, "\b" & Name & "\s*=\s*(""([^""]*)""|'([^']*)'|([^\s>]+))", RegexOptions.IgnoreCase)
        Return If(objMatch.Success, objMatch.Groups(2).Value & objMatch.Groups(3).Value & objMatch.Groups(4).Value, "")
    End Function

End Class
