' Lists employees in a grid and queues commands that add the selected employees, and optionally
' their fingerprints, to the devices named in the query string. Page_Load checks the session token
' and then rebinds the grid. The upload button turns the selected employee ids into a filter and
' hands it to UploadUsers. UploadUsers sends one "DATA USER" command per selected row and one
' "DATA FP" command per fingerprint row. Both command builders store one command for each serial
' number in the comma-separated SerialNumber value.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports eBioServerLibrary
Imports eBioServerLibrary.Manage
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.Utilities
Imports System.Text.RegularExpressions

Partial Class Manage_UploadUsersToDevice
    Inherits System.Web.UI.Page

#Region "Common functions "

    ''' <summary>
    ''' The session token must match the AuthToken cookie, and both must be present, or the request
    ''' goes to the logout page; a page with no LoginUser does no further work.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Session("AuthToken") IsNot Nothing AndAlso
            Request.Cookies.Item("AuthToken") IsNot Nothing Then

            If Not Session("AuthToken").ToString.Equals(Request.Cookies.Item("AuthToken").Value) Then
                Response.Redirect("~/LogOut.aspx")
            End If
        Else
            Response.Redirect("~/LogOut.aspx")
        End If

        If Session("LoginUser") Is Nothing Then
            Exit Sub
        End If

        ' Runs on every load, postbacks included, so the grid always reflects the current state of
        ' the bio-details checkbox.
        PopulateDatagrid()
    End Sub

    Private Sub PopulateDatagrid()
        Dim DS_Val As New DataView
        Dim FilterS As String, WithBio As Boolean
        Dim Err As New Common.ErrorObj

        FilterS = ""


        ' Replaces the blank set just above, so the grid only lists rows with a positive
        ' EmployeeId.
        FilterS = " EmployeeId>0 "
        WithBio = Chk_ListEmpWithBioDetails.Checked
        Manage.EmployeeManagement.GetEmployeeBioDetailsWithFilterExperession(DS_Val, "", True, FilterS, Err, WithBio, " asc")
        If Err.Message <> "" Then
            ShowMessage(Err.Message)
            Exit Sub
        End If
        Dg_Employees.DataSource = DS_Val
        Dg_Employees.DataBind()

    End Sub

#End Region

    Sub ExecuteDeviceCommands_AddUser(ByVal UserPin As String, ByVal UserName As String, ByVal Privilege As String, ByVal Password As String, ByVal Card As String, ByVal UserGroup As String)
        Dim Err As New Common.ErrorObj
        Dim DeviceCommand As New Master.DeviceCommand
        Dim CardDecimal As String = ""
        ' A card value that is not all digits is sent unchanged, for example "A1B2"; an all-digit
        ' value such as "12345" is converted to hex first. An empty card leaves the Card field
        ' blank.
        If Card <> "" Then
            If Regex.IsMatch(Card, "^[0-9]+$") = False Then
                CardDecimal = Card
            Else
                CommonFunctions.ConvertToHex(Card, CardDecimal)
            End If
        End If

        ' Fields are tab-separated and the command ends with a line feed, after the "C:UniqueId:"
        ' prefix.
        DeviceCommand.DeviceCommand = "C:UniqueId:" & "DATA USER PIN=" & UserPin & vbTab & "Name=" & UserName & vbTab & "Pri=" & Privilege & vbTab & "Passwd=" & Password & vbTab & "Card=" & CardDecimal & vbTab & "Grp=" & UserGroup & vbLf
        DeviceCommand.Type = "Add User"
        ' Every command gets the fixed valid date 1900-01-01 and an added time truncated to the
        ' minute.
        Dim ComamndValidDate As String = "1900-01-01"
        Dim CommandAddedDateTime As String = Now.ToString("yyyy-MM-dd HH:mm")
        ' Empty entries are skipped, so "A,,B," queues for A and B only. The first store error
        ' shows its message and stops the remaining serials.
        For Each ser As String In Request.QueryString("SerialNumber").Split(",")
            If ser <> "" Then
                DeviceCommand.Title = DeviceCommand.Type & " " & UserPin
                Manage.DeviceManagement.AddDeviceCommand(ser, DeviceCommand, CommandAddedDateTime, ComamndValidDate, Err)
                If Err.Message <> "" Then
                    ShowMessage(Err.Message)
                    Exit For
                End If
            End If
        Next
    End Sub

    Sub ExecuteDeviceCommands_AddUserFingerPrint(ByVal UserPin As String, ByVal FID As String, ByVal FingerPrint As String)
        Dim Err As New Common.ErrorObj
        Dim DeviceCommand As New Master.DeviceCommand

        ' The fingerprint command uses the same tab/line-feed layout, with FID holding the row's
        ' BioId and TMP holding the template text.
        DeviceCommand.DeviceCommand = "C:UniqueId:" & "DATA FP PIN=" & UserPin & vbTab & "FID=" & FID & vbTab & "TMP=" & FingerPrint & vbLf
        DeviceCommand.Type = "Add User Fingerprint"
        Dim ComamndValidDate As String = "1900-01-01"
        Dim CommandAddedDateTime As String = Now.ToString("yyyy-MM-dd HH:mm")
        For Each ser As String In Request.QueryString("SerialNumber").Split(",")
            If ser <> "" Then
                DeviceCommand.Title = "Add User " & UserPin & " Fingerprint " & FID
                Manage.DeviceManagement.AddDeviceCommand(ser, DeviceCommand, CommandAddedDateTime, ComamndValidDate, Err)
                If Err.Message <> "" Then
                    ShowMessage(Err.Message)
                    Exit For
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' For selected ids 3 and 7, the filter becomes " EmployeeId in (3,7)" once the trailing comma
    ''' is removed. The filter is only used to fetch fingerprint rows.
    ''' </summary>
    Protected Sub btn_Upload_Click(sender As Object, e As EventArgs) Handles btn_Upload.Click
        Dim SelectedRecord As Hashtable
        Dim SelectedCount As Integer = 0, SelectecCount As Integer = 0
        Dim FilterExpression As String = ""

        If Dg_Employees.SelectedRecords IsNot Nothing Then
            For Each SelectedRecord In Dg_Employees.SelectedRecords
                FilterExpression &= SelectedRecord.Item("EmployeeId").ToString & ","
                SelectecCount += 1
            Next
            If FilterExpression <> "" Then
                FilterExpression = FilterExpression.Remove(FilterExpression.LastIndexOf(","))
                FilterExpression = " EmployeeId in (" & FilterExpression & ")"

                If chk_FingerPrints.Checked = True Then
                    FilterExpression &= " and BioType = 'Fingerprint'"
                End If
            End If

            UploadUsers(FilterExpression)
        End If
    End Sub

    Sub UploadUsers(ByVal FilterExpression As String)
        Dim DSBio As New DataView
        Dim Err As New Common.ErrorObj

        Dim TotalCount As Integer = 0
        Dim UploadedCount As Integer = 0
        Dim Count As Integer = 0
        Dim SelectedRecord As Hashtable
        Dim EmployeeCodeInDevice As String, EmployeeName As String, Password As String, Privilege As String, EmployeeCard As String
        Dim UserGroup As String
        Dim EmployeeId As Integer
        Dim Identifier As String, BioData As String
        Dim CurrentCount As Integer, CurrentIndex As Integer,
             StartFetchRecord As Integer

        ' Bio rows are fetched only when fingerprints are requested; otherwise DSBio has no table
        ' and the fingerprint loop below is skipped.
        If chk_FingerPrints.Checked = True Then
            Manage.EmployeeManagement.GetEmployeeBioWithFilterExperession(DSBio, FilterExpression, Err)
            If Err.Message <> "" Then
                ShowMessage(Err.Message)
                Exit Sub
            End If
        End If

        StartFetchRecord = 0
        CurrentIndex = 0
        CurrentCount = 0
        If Dg_Employees.SelectedRecords IsNot Nothing Then
            While Count < Dg_Employees.SelectedRecords.Count

                SelectedRecord = Dg_Employees.SelectedRecords.Item(Count)

                EmployeeCodeInDevice = "" : EmployeeName = ""
                ' Privilege stays "0" for every uploaded user.
                UserGroup = "" : EmployeeCard = "" : Password = "" : Privilege = "0"
                EmployeeCodeInDevice = SelectedRecord.Item("EmployeeCodeInDevice") : EmployeeName = SelectedRecord.Item("EmployeeName")
                Password = SelectedRecord.Item("DevicePassword")
                UserGroup = SelectedRecord.Item("EmployeeDeviceGroup") : EmployeeCard = SelectedRecord.Item("EmployeeRFIDNumber")
                EmployeeId = SelectedRecord.Item("EmployeeId")

                ' Password and card are sent blank unless their checkboxes are ticked.
                If chk_Password.Checked = False Then
                    Password = ""
                End If

                If chk_Card.Checked = False Then
                    EmployeeCard = ""
                End If

                ExecuteDeviceCommands_AddUser(Trim(EmployeeCodeInDevice), Trim(EmployeeName), Trim(Privilege), Trim(Password), Trim(EmployeeCard), Trim(UserGroup))

                If DSBio.Table IsNot Nothing Then
                    ' Narrows the already-fetched bio view to this employee's fingerprint rows.
                    DSBio.RowFilter = " EmployeeId=" & EmployeeId & " and BioType='Fingerprint' "

                    For Each Rowi As DataRowView In DSBio
                        Identifier = "" : BioData = ""
                        Identifier = Rowi("BioId")
                        BioData = Rowi("Bio")

                        ExecuteDeviceCommands_AddUserFingerPrint(Trim(EmployeeCodeInDevice), Identifier, BioData)
                    Next
                End If
                Count = Count + 1
            End While


            ' All messages use the same script key, and ASP.NET keeps only the first script
            ' registered under a key, so an earlier error message outranks this one.
            ShowMessage("Command Added Successfully.")
        End If
    End Sub

    Sub ShowMessage(ByVal Msg As String)


        Dim msgscript As String = "<script language=JavaScript> alert('" & Msg & "'); </script>"

        Page.RegisterStartupScript("regJSval", msgscript)

    End Sub

    ''' <summary>
    ''' Rebinds the grid with or without bio details as the checkbox changes.
    ''' </summary>
    Protected Sub Chk_ListEmpWithBioDetails_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_ListEmpWithBioDetails.CheckedChanged
        PopulateDatagrid()
    End Sub


End Class
