' Queues user-upload commands for biometric devices from one page: an employee grid and a device
' grid are bound on every request, and a location dropdown narrows the device grid. The upload
' click turns the selected employees into an EmployeeId IN filter and hands it to UploadUsers.
' UploadUsers pairs each selected employee with each selected device and queues one "Add User"
' command per pair through DeviceManagement.AddDeviceCommand. When the fingerprint box is ticked,
' it also queues that employee's fingerprint templates right after. Outcomes and errors are
' reported as a browser alert registered as a startup script.
#Region "NameSpace"
Imports System.Data
Imports System.Text
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Collections.Generic
Imports System.Collections
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Data.Master
#End Region

Partial Class Manage_UploadUsersToMultipleDevice
    Inherits System.Web.UI.Page


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Without a logged-in user in session nothing is bound, so later handlers see empty grids.
        If Session("LoginUser") Is Nothing Then
            Exit Sub
        End If
        ' The employee grid is rebound on every request, postbacks included; the location list is
        ' filled only on the first request so postbacks keep the chosen location and items are not
        ' appended twice.
        PopulateDatagrid()
        If Not IsPostBack Then
            LoadFilterLocation()
        End If
        ' Bound after the dropdown exists, so the device filter reads its current selection.
        PopulateDeviceDatagrid()
    End Sub

    Private Sub PopulateDatagrid()
        Dim dvGridData As New DataView
        Dim ObjErr As New eBioServerLibrary.Data.Common.ErrorObj
        Dim FilterExpression As String = ""
        FilterExpression = " EmployeeId>0 "
        Dim WithBioDetails As Boolean = False
        WithBioDetails = Chk_ListEmpWithBioDetails.Checked
        ' The EmployeeId>0 filter drops non-positive ids; the checkbox decides whether bio details
        ' are included, and the list is sorted ascending.
        eBioServerLibrary.Manage.EmployeeManagement.GetEmployeeBioDetailsWithFilterExperession(dvGridData, "", True, FilterExpression, ObjErr, WithBioDetails, " asc")
        Dg_Employees.DataSource = dvGridData
        Dg_Employees.DataBind()
    End Sub


    Public Sub PopulateDeviceDatagrid()
        Dim dvGridData As New DataView
        Dim ObjErr As New eBioServerLibrary.Data.Common.ErrorObj
        Dim FilterExpression As String = ""
        ' "All" is the entry LoadFilterLocation puts at index 0 and means no filter; otherwise
        ' quotes are doubled, e.g. O'Hare becomes DeviceLocation='O''Hare'.
        If Me.drp_FilterLocation.Text <> "All" Then
            FilterExpression = " DeviceLocation='" + drp_FilterLocation.Text.Replace("'", "''") + "'"
        End If
        eBioServerLibrary.Manage.DeviceManagement.GetDeviceDetails(dvGridData, ObjErr, FilterExpression)
        ' With no table returned, the grid keeps whatever it was last bound to.
        If dvGridData.Table Is Nothing Then Exit Sub
        dvGridData.Table.Columns("LASTPING").ColumnName = "LastPing"
        dvGridData.Table.Columns("DEVICEID").ColumnName = "DeviceId"

        ' The column renames above run before this check, so an error leaves the grid unbound even
        ' though the table was touched.
        If ObjErr.Message <> "" Then
            Exit Sub
        End If
        grid_Devices.DataSource = dvGridData
        grid_Devices.DataBind()
    End Sub


    Public Sub LoadFilterLocation()
        Dim ObjErr As New eBioServerLibrary.Data.Common.ErrorObj
        Dim myArraylist As New ArrayList
        eBioServerLibrary.Manage.DeviceManagement.GetLocationlist(myArraylist, ObjErr)
        ' On error the dropdown stays empty, so "All" is missing and PopulateDeviceDatagrid
        ' filters on DeviceLocation=''.
        If ObjErr.Message <> "" Then
            Exit Sub
        End If
        Dim myString As String
        drp_FilterLocation.Items.Insert(0, "All")
        For Each myString In myArraylist
            Me.drp_FilterLocation.Items.Add(myString)
        Next
    End Sub

    Public Sub RebindGrid(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Rebinds only the device grid, using the current location selection.
        PopulateDeviceDatagrid()
    End Sub

    Protected Sub btn_Upload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Upload.Click
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim FilterExpression As String = ""
        If (Dg_Employees.SelectedRecords IsNot Nothing) Then
            ' Selected ids 5 and 9 build "5,9,"; the trailing comma is cut below, giving "
            ' EmployeeId in (5,9)". With fingerprints ticked, the BioType condition is appended.
            For Each row As System.Collections.Hashtable In Dg_Employees.SelectedRecords
                FilterExpression = FilterExpression & row("EmployeeId").ToString & ","
                j = j + 1
            Next
            If FilterExpression <> "" Then
                FilterExpression = FilterExpression.Remove(FilterExpression.LastIndexOf(","))
                FilterExpression = " EmployeeId in (" + FilterExpression + ")"
                If chk_FingerPrints.Checked = True Then
                    FilterExpression = FilterExpression + " and BioType = 'Fingerprint'"
                End If
            End If
            If j > 0 Then UploadUsers(FilterExpression)
        End If
        ' j counts selected employees, so zero selections, or a null selection, end in this prompt
        ' and no upload.
        If (j = 0) Then
            ShowMessage("Please select any employee to upload")
        End If
    End Sub

    Public Sub UploadUsers(ByVal FilterExpression As String)
        Dim dvGridData As New DataView
        Dim ObjErr As New eBioServerLibrary.Data.Common.ErrorObj
        Dim index As Integer = 0
        Dim k As Integer = 0
        Dim i As Integer = 0
        'Get Bio details
        If chk_FingerPrints.Checked = True Then
            ' Bio rows are fetched only when fingerprints are wanted; otherwise the view has no
            ' table and only user commands are queued.
            eBioServerLibrary.Manage.EmployeeManagement.GetEmployeeBioWithFilterExperession(dvGridData, FilterExpression, ObjErr)
        End If

        Dim myRowDeviceCnt As Integer = 0
        Dim myRowBioCnt As Integer = 0
        If Dg_Employees.SelectedRecords IsNot Nothing Then
            For index = 0 To Dg_Employees.SelectedRecords.Count - 1
                Dim row As System.Collections.Hashtable = Dg_Employees.SelectedRecords(index)
                Dim PIN As String = ""
                Dim Name As String = ""
                Dim userGroup As String = ""
                Dim pwd As String = ""
                Dim cardNumber As String = ""
                ' Every uploaded user gets privilege "0".
                Dim privilege As String = "0"
                PIN = row("EmployeeCodeInDevice")
                Name = row("EmployeeName")
                pwd = row("DevicePassword")
                userGroup = row("EmployeeDeviceGroup")
                cardNumber = row("EmployeeRFIDNumber")
                Dim EmployeeID As Integer = row("EmployeeId")
                'check the checkbox to upload the data 
                If chk_Password.Checked = False Then
                    pwd = ""
                End If
                If chk_Card.Checked = False Then
                    cardNumber = ""
                End If
                If Not grid_Devices.SelectedRecords Is Nothing Then
                    Dim SerialNumber As String = ""
                    ' Order per device is the user command first, then that user's fingerprints.
                    For Each rowDev As System.Collections.Hashtable In grid_Devices.SelectedRecords
                        SerialNumber = rowDev("SerialNumber").ToString
                        ExecuteDeviceCommands_AddUser(Trim(PIN), Trim(Name), Trim(privilege), Trim(pwd), Trim(cardNumber), Trim(userGroup), SerialNumber)
                        If dvGridData.Table Is Nothing Then
                        Else
                            ' The filter is reset for each device to the current employee, so the
                            ' same templates go to every selected device.
                            dvGridData.RowFilter = " EmployeeId=" & EmployeeID & " and BioType='Fingerprint' "
                            For Each rowBio As System.Data.DataRowView In dvGridData
                                Dim BioId As String = ""
                                Dim Bio As String = ""
                                BioId = rowBio("BioId")
                                Bio = rowBio("Bio")
                                ExecuteDeviceCommands_AddUserFingerPrint(Trim(PIN), BioId, Bio, SerialNumber)

                            Next
                        End If
                        ' i counts employee-device pairs: 3 employees and 2 devices give i=6 and 6
                        ' user commands. No selected device leaves i at 0.
                        i = i + 1
                    Next

                End If
            Next
            'finally show a message that the selected commands to upload on the servers

            If i = 0 Then
                ShowMessage("Please select any device to upload")
            Else
                ' Shown whenever any pair was processed, even if an individual AddDeviceCommand
                ' reported an error.
                ShowMessage("Command Added Successfully.")
            End If
        End If
    End Sub


    Protected Sub Chk_ListEmpWithBioDetails_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk_ListEmpWithBioDetails.CheckedChanged
        PopulateDatagrid()
    End Sub

    Public Sub ShowMessage(ByVal Msg As String)
        ' JavaScriptStringEncode escapes quotes and line breaks, so the message stays inside the
        ' alert string literal.
        Dim CstmShowMsg As String = "<script language=JavaScript> alert('" + HttpUtility.JavaScriptStringEncode(Msg) + "'); </script>"
        ' Every call registers under the same key "regJSval".
        Me.Page.RegisterStartupScript("regJSval", CstmShowMsg)
    End Sub

    Public Sub ExecuteDeviceCommands_AddUser(ByVal UserPin As String, ByVal UserName As String, ByVal Privilege As String, ByVal Password As String, ByVal Card As String, ByVal UserGroup As String, ByVal SerialNumber As String)
        Dim ObjErr As New eBioServerLibrary.Data.Common.ErrorObj
        Dim objDeviceCommand As New DeviceCommand
        Dim dCmd As String = ""
        If Card <> "" Then
            ' A digits-only card is converted to hex via CInt; a value above Integer.MaxValue
            ' makes CInt throw an OverflowException. Any other non-empty card text is sent
            ' unchanged.
            If System.Text.RegularExpressions.Regex.IsMatch(Card, "^[0-9]+$") = False Then
                dCmd = Card
            Else
                eBioServerLibrary.Utilities.CommonFunctions.ConvertToHex(CInt(Card), dCmd)
            End If
        End If
        ' The command is tab-separated Key=Value fields ending in a line feed, e.g. PIN 101, name
        ' Ann, no password or card, group 1 gives "C:UniqueId:DATA USER
        ' PIN=101<tab>Name=Ann<tab>Pri=0<tab>Passwd=<tab>Card=<tab>Grp=1<lf>".
        objDeviceCommand.DeviceCommand = "C:UniqueId:DATA USER PIN=" + UserPin + vbTab + "Name=" + UserName + _
         vbTab + "Pri=" + Privilege + vbTab + "Passwd=" + Password + vbTab + "Card=" + dCmd + vbTab + "Grp=" + UserGroup + vbLf
        'start the command now
        objDeviceCommand.Type = "Add User"
        ' The execution date is always the fixed string "1900-01-01"; the creation date is the
        ' current time to the minute.
        Dim ExecutionDate As String = "1900-01-01"
        Dim CreationDate As String = Now.ToString("yyyy-MM-dd HH:mm")
        'execute the command
        If SerialNumber <> "" Then
            objDeviceCommand.Title = objDeviceCommand.Type + " " + UserPin
            eBioServerLibrary.Manage.DeviceManagement.AddDeviceCommand(SerialNumber, objDeviceCommand, CreationDate, ExecutionDate, ObjErr)
            If ObjErr.Message <> "" Then
                ShowMessage(ObjErr.Message)
            End If
        End If

    End Sub
    Public Sub ExecuteDeviceCommands_AddUserFingerPrint(ByVal UserPin As String, ByVal FID As String, ByVal FingerPrint As String, ByVal SerialNumber As String)
        Dim ObjErr As New eBioServerLibrary.Data.Common.ErrorObj
        Dim objDeviceCommand As New DeviceCommand
        ' FID carries the BioId and TMP the stored template text as-is, with the same tab and
        ' line-feed layout as the user command.
        objDeviceCommand.DeviceCommand = "C:UniqueId:DATA FP PIN=" + UserPin + vbTab + "FID=" + FID + vbTab + "TMP=" + FingerPrint + vbLf
        'start the command now
        objDeviceCommand.Type = "Add User Fingerprint"
        Dim ExecutionDate As String = "1900-01-01"
        Dim CreationDate As String = Now.ToString("yyyy-MM-dd HH:mm")


        'execute the command
        If SerialNumber <> "" Then
            ' The title, e.g. "Add User 101 Fingerprint 3", names both the PIN and the template
            ' id.
            objDeviceCommand.Title = "Add User " + UserPin + " Fingerprint " + FID
            eBioServerLibrary.Manage.DeviceManagement.AddDeviceCommand(SerialNumber, objDeviceCommand, CreationDate, ExecutionDate, ObjErr)
            If ObjErr.Message <> "" Then
                ShowMessage(ObjErr.Message)
            End If
        End If

    End Sub
End Class
