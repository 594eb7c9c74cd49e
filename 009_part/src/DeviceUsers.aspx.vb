' Lists the users enrolled on one biometric device and queues device commands for the users picked
' in the grid, either to delete them or to change their privilege. Page_Load checks the session
' token and then fills the grid. The two button handlers walk the grid's selected records and pass
' each record's EmployeeCodeInDevice as the PIN to a command builder. Each builder formats a text
' command and queues it with AddDeviceCommand for the device whose serial number comes from the
' query string. The command is only queued here, so nothing on the device changes during the
' request.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Class Manage_DeviceUsers
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The session token and the AuthToken cookie must both exist and match; otherwise
        ' Response.Redirect ends the request at the logout page.
        If Not Session("AuthToken") Is Nothing AndAlso Not Request.Cookies("AuthToken") Is Nothing Then
            If Not Session("AuthToken").ToString.Equals(Request.Cookies("AuthToken").Value) Then
                Response.Redirect("~/LogOut.aspx")
            End If
        Else
            Response.Redirect("~/LogOut.aspx")
        End If
        ' Without a logged-in user the grid is left unbound.
        If Session("LoginUser") Is Nothing Then
            Exit Sub
        End If
        PopulateDatagrid()
    End Sub


    Public Sub PopulateDatagrid()
        Dim ErrorObj As New eBioServerLibrary.Data.Common.ErrorObj
        ' A missing DeviceId parameter converts to 0, so the filter becomes " DeviceId=0".
        Dim DeviceId As Integer = Request.QueryString("DeviceId")
        Dim DeviceUsers As New DataSet
        Dim DefaultDeviceUsersView As New DataView
        ' The filter is passed as text, for example DeviceId 7 gives " DeviceId=7".
        Dim strWhere As String = " DeviceId=" & DeviceId

        eBioServerLibrary.Manage.DeviceManagement.GetDeviceUsersListByDeviceId(DeviceUsers, strWhere, ErrorObj, " asc")
        ' The rename runs before the error check, so Tables(0) must exist with an EMPLOYEEID
        ' column even when the lookup reports an error.
        DeviceUsers.Tables(0).Columns("EMPLOYEEID").ColumnName = "EmployeeId"
        If ErrorObj.Message = "" Then
            DefaultDeviceUsersView = DeviceUsers.Tables(0).DefaultView
            Dg_Employees.DataSource = DefaultDeviceUsersView
            Dg_Employees.DataBind()
        End If

    End Sub
    Public Sub ExecuteDeviceCommands_ChangePrivilege(ByVal UserPin As String, ByVal Privilege As String)

        Dim ErrorObj As New eBioServerLibrary.Data.Common.ErrorObj
        Dim NewDeviceCommand As New eBioServerLibrary.Data.Master.DeviceCommand
        Dim UserName As String = ""
        Dim UserPassword As String = ""
        Dim UserCardNumber As String = ""

        ' Looks up the stored password (plus name and card number) for this PIN, filling the ByRef
        ' strings.
        eBioServerLibrary.Manage.EmployeeManagement.GetEmployeeBioInfoByEmployeeDeviceCode(UserPin, UserName, UserCardNumber, UserPassword, ErrorObj)
        ' A fresh ErrorObj is used for the queueing call, so a lookup message does not carry over
        ' into it.
        ErrorObj = New eBioServerLibrary.Data.Common.ErrorObj
        'C:UniqueId:DATA USER PIN=UserPin 	Name=UserName	Pri=Privilege 	Passwd=Password	Card=Cardnumber
        NewDeviceCommand.DeviceCommand = "C:UniqueId:DATA USER PIN=" & UserPin & vbTab _
            & "Pri=" & Privilege & vbTab _
            & "Passwd=" & UserPassword & vbLf
        ' Privilege changes are queued under the "Add User" type, so PIN 105 gets the title "Add
        ' User 105".
        NewDeviceCommand.Type = "Add User"
        ' The expiry is always passed as this fixed string.
        Dim CommandExpiry As String = "1900-01-01"
        ' The added time is formatted as year-month-day hour:minute in 24-hour time.
        Dim CommandAdded As String = Now.ToString("yyyy-MM-dd HH:mm")
        Dim DeviceSerialNumber As String = Request.QueryString("SerialNumber").ToString
        NewDeviceCommand.Title = NewDeviceCommand.Type & " " & UserPin
        eBioServerLibrary.Manage.DeviceManagement.AddDeviceCommand(DeviceSerialNumber, NewDeviceCommand, CommandAdded, CommandExpiry, ErrorObj)
    End Sub
    Public Sub ExecuteDeviceCommands_DeleteUser(ByVal UserPin As String) 'UserPin_EmployeeId = EmployeeIdInDevice Pin Number
        Dim ErrorObj As New eBioServerLibrary.Data.Common.ErrorObj
        Dim NewDeviceCommand As New eBioServerLibrary.Data.Master.DeviceCommand
        ' For PIN 105 this builds "C:UniqueId:DATA DEL_USER PIN=105" followed by a line feed.
        NewDeviceCommand.DeviceCommand = "C:UniqueId:DATA DEL_USER PIN=" & UserPin & vbLf
        NewDeviceCommand.Type = "Delete User"
        Dim CommandExpiry As String = "1900-01-01"
        Dim CommandAdded As String = Now.ToString("yyyy-MM-dd HH:mm")
        Dim DeviceSerialNumber As String = Request.QueryString("SerialNumber").ToString
        NewDeviceCommand.Title = NewDeviceCommand.Type & " " & UserPin
        eBioServerLibrary.Manage.DeviceManagement.AddDeviceCommand(DeviceSerialNumber, NewDeviceCommand, CommandAdded, CommandExpiry, ErrorObj)
    End Sub

    Protected Sub Btn_DeleteYes_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_DelYes.Click

        Dim row As System.Collections.Hashtable
        If Not Dg_Employees.SelectedRecords Is Nothing Then
            ' Each selected record is a Hashtable keyed by grid column name, and each one queues
            ' its own command.
            For Each row In Dg_Employees.SelectedRecords
                ExecuteDeviceCommands_DeleteUser(row("EmployeeCodeInDevice"))
            Next row
        End If
        ' The message is set after the loop, including when no records are selected.
        lbl_DelError.Text = "Command Added Successfully. Please Restart the Device for Proper Update."
    End Sub

    Protected Sub btn_Save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Save.Click
        ' The same privilege value from the dropdown is applied to every selected user.
        Dim Privilege As String = drp_Privilage.Value
        Dim row As System.Collections.Hashtable
        If Not Dg_Employees.SelectedRecords Is Nothing Then
            For Each row In Dg_Employees.SelectedRecords
                ExecuteDeviceCommands_ChangePrivilege(row("EmployeeCodeInDevice"), Privilege)
            Next row
        End If
        lbl_Error.Text = "Command Added Successfully"
    End Sub
End Class
