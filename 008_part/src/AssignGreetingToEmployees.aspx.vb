' Lets a signed-in user send one device greeting to chosen employees. The greeting's content,
' serial number, start time and valid minutes arrive in the query string; they are shown on the
' page and read again on upload. The grid lists every working, active employee. Upload finds the
' greeting's id among the device's greetings, then queues one command defining the message and one
' per ticked employee linking it.
Partial Class Manage_AssignGreetingToEmployees
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Session("AuthToken") IsNot Nothing AndAlso
            Request.Cookies.Item("AuthToken") IsNot Nothing Then

            ' The session token must equal the AuthToken cookie set at login; a missing or
            ' different cookie sends the user to log out.
            If Not Session("AuthToken").ToString.Equals(Request.Cookies.Item("AuthToken").Value) Then
                Response.Redirect("~/LogOut.aspx")
            End If
        Else
            Response.Redirect("~/LogOut.aspx")
        End If

        If Session("LoginUser") Is Nothing Then
            Exit Sub
        End If

        ' Query-string values are HTML-encoded before going into the labels, so their text shows
        ' as text rather than markup.
        lbl_Content.Text = Server.HtmlEncode(Request.QueryString("Content"))
        lbl_SerialNumber.Text = Server.HtmlEncode(Request.QueryString("SerialNumber"))
        lbl_StartTime.Text = Server.HtmlEncode(Request.QueryString("StartTime"))
        lbl_ValidMinutes.Text = Server.HtmlEncode(Request.QueryString("ValidMinutes"))
        PopulateDatagrid()
    End Sub

    Private Sub PopulateDatagrid()
        Dim DS_Val As New DataView
        Dim Err As New eBioServerLibrary.Data.Common.ErrorObj

        ' An empty company list with AccessI True adds no company condition, and EmployeeId>0
        ' keeps every row, so all working active employees are listed by code, ascending.
        eBioServerLibrary.Manage.EmployeeManagement.GetEmployeeBioDetailsWithFilterExperession(DS_Val, "", True, " EmployeeId>0 ", Err, False, " asc")
        Dg_Employees.DataSource = DS_Val
        Dg_Employees.DataBind()
    End Sub

    ''' <summary>
    ''' Queues for the greeting's device its personal short message (DATA SMS, TAG=254), then the message's
    ''' link to each ticked employee (DATA USER_SMS). UID is the greeting's DeviceGreetingId.
    ''' </summary>
    Protected Sub btn_Upload_Click(sender As Object, e As EventArgs) Handles btn_Upload.Click
        Dim Err As New eBioServerLibrary.Data.Common.ErrorObj
        Dim DeviceCommand As New eBioServerLibrary.Data.Master.DeviceCommand
        Dim DS_Greetings As New DataView
        Dim DeviceId As Integer
        Dim GreetingId As String = ""
        Dim SerialNumber As String = Request.QueryString("SerialNumber")
        Dim StartTime As Date = CDate(Request.QueryString("StartTime"))
        ' One timestamp is shared by every command queued in this click.
        Dim CommandAddedDateTime As String = Now.ToString("yyyy-MM-dd HH:mm")

        If Dg_Employees.SelectedRecords Is Nothing Then
            ShowMessage("Please select any employee to upload")
            Exit Sub
        End If

        eBioServerLibrary.Manage.DeviceManagement.GetDeviceIdBySerialNumber(SerialNumber, DeviceId, Err)
        eBioServerLibrary.Manage.DeviceGreetingManagement.GetDeviceGreetingDetails(DS_Greetings, "DeviceId=" & DeviceId, Err)
        ' The greeting is matched by content and start time. When several match, the last one
        ' wins; when none match, GreetingId stays "" and the commands carry an empty UID.
        For Each Rowi As DataRowView In DS_Greetings
            If Rowi("Content").ToString = Request.QueryString("Content") AndAlso CDate(Rowi("StartTime")) = StartTime Then
                GreetingId = Rowi("DeviceGreetingId").ToString
            End If
        Next

        DeviceCommand.DeviceCommand = "C:UniqueId:" & "DATA SMS MSG=" & Request.QueryString("Content") & vbTab & "TAG=254" & vbTab & "UID=" & GreetingId & vbTab & "MIN=" & Request.QueryString("ValidMinutes") & vbTab & "StartTime=" & StartTime.ToString("yyyy-MM-dd HH:mm:ss") & vbLf
        DeviceCommand.Type = "Add Greeting"
        DeviceCommand.Title = DeviceCommand.Type & " " & GreetingId
        eBioServerLibrary.Manage.DeviceManagement.AddDeviceCommand(SerialNumber, DeviceCommand, CommandAddedDateTime, "1900-01-01", Err)

        DeviceCommand.Type = "Assign Greeting"
        For Each SelectedRecord As Hashtable In Dg_Employees.SelectedRecords
            ' SelectedRecords holds one Hashtable per ticked row, keyed by the grid's column
            ' names.
            Dim EmployeeCodeInDevice As String = Trim(SelectedRecord.Item("EmployeeCodeInDevice"))
            DeviceCommand.DeviceCommand = "C:UniqueId:" & "DATA USER_SMS PIN=" & EmployeeCodeInDevice & vbTab & "UID=" & GreetingId & vbLf
            DeviceCommand.Title = DeviceCommand.Type & " " & GreetingId & " " & EmployeeCodeInDevice
            eBioServerLibrary.Manage.DeviceManagement.AddDeviceCommand(SerialNumber, DeviceCommand, CommandAddedDateTime, "1900-01-01", Err)
        Next

        ' Err is passed to every call above and read only here, so one message is shown for the
        ' whole upload.
        If Err.Message <> "" Then
            ShowMessage(Err.Message)
        Else
            ShowMessage("Command Added Successfully.")
        End If
    End Sub

    Sub ShowMessage(ByVal Msg As String)
        ' Apostrophes are removed so the message cannot end the JavaScript string literal early.
        Dim msgscript As String = "<script language=JavaScript> alert('" & Msg.Replace("'", "") & "'); </script>"
        Page.RegisterStartupScript("regJSval", msgscript)
    End Sub

End Class
