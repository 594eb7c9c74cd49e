' Shows one month of device attendance logs in a grid, filtered by year, month and an optional
' device, and lets the user edit or delete single entries through dropdowns and hidden fields.
' Page_Load checks the session token and cookie, then the user's permissions, fills the dropdowns
' on the first request, and on every request reloads two shared lookup dictionaries before binding
' the grid. While rows are bound, the grid's row handler uses those dictionaries to turn stored
' codes into readable text. Edits and deletions take the record id and table name from hidden
' fields and report their outcome through the record's Error field.
#Region "NameSpace"
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Runtime
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Data.Common
Imports System.Data.SqlClient
Imports Obout.Grid
Imports eBioServerLibrary
Imports System.Collections.Generic
Imports eBioServerLibrary.Data.Admin
Imports System.Drawing
#End Region


Partial Class Manage_EmployeeDeviceLogs
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Shared, so one dictionary serves every request of this page; LoadVerificationMode replaces
    ''' it on each load, and the row handler reads it to translate verification mode codes.
    ''' </summary>
    Shared dictVerifyMode As Dictionary(Of String, String) = New Dictionary(Of String, String)
    ''' <summary>
    ''' Replaced by LoadAttendanceStates on each load and read by the row handler to translate
    ''' attendance state codes.
    ''' </summary>
    Shared dictAttendanceState As Dictionary(Of String, String) = New Dictionary(Of String, String)
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        ' The session token must be present and must match the cookie of the same name; a missing
        ' value or a mismatch sends the user to the logout page.
        If (Not Session("AuthToken") Is Nothing AndAlso Not Request.Cookies("AuthToken") Is Nothing) Then
            If (Not Session("AuthToken").ToString.Equals(Request.Cookies("AuthToken").Value)) Then
                Response.Redirect("~/LogOut.aspx")
            End If
        Else
            Response.Redirect("~/LogOut.aspx")
        End If




        If Session("LoginUser") Is Nothing Then
            ' Points the parent window at the logout page so that a page shown inside a frame does
            ' not open the logout page inside that frame.
            Response.Write("<script type='text/javascript'>window.parent.location.href='../LogOut.aspx'</script>")
        Else

            CheckPermission()

            ' Dropdowns are filled only on the first request, so choices the user has made survive
            ' postbacks.
            If Not Page.IsPostBack Then
                txt_Year.Text = Now.Year()
                drp_SelectMonth.SelectedValue = Now.Month()
                LoadDevice()
                LoadValueInFromAndToDate()
                LoadTimings()
                LoadDevice()
                LoadDeviceForManualEntries()
                LoadWorkCode()
            End If
            ' These run before PopulateDatagrid on every request because the row handler reads
            ' both dictionaries while the grid binds.
            LoadAttendanceStates()
            LoadVerificationMode()
            PopulateDatagrid()

        End If
    End Sub
    Private Sub LoadVerificationMode()
        ' The shared field is assigned only after the new dictionary has been completely filled.
        Dim dictLoaded As New Dictionary(Of String, String)()
        eBioServerLibrary.Manage.DeviceManagement.GetVerificationMode(dictLoaded)
        dictVerifyMode = dictLoaded
    End Sub
    Private Sub LoadAttendanceStates()
        Dim dictLoaded As New Dictionary(Of String, String)()
        eBioServerLibrary.Manage.DeviceManagement.GetAttendanceStates(dictLoaded)
        dictAttendanceState = dictLoaded
    End Sub
    Sub CheckPermission()

        ' A user without ViewLogRecords is sent away before any grid column is touched.
        If Not CType(Session("LoginUser"), User).PermissionNameList.Contains("ViewLogRecords") Then
            Response.Redirect("~/UserPermissions.aspx")
        Else


            ' This must run before the loop below clears the header text, because it finds the
            ' delete column by the header "Delete".
            If Not CType(Session("LoginUser"), User).PermissionNameList.Contains("DeleteLogRecords") Then
                Dim iCntr As Integer = 0
                While iCntr < Dg_EmployeeLogRecords.Columns.Count
                    If Dg_EmployeeLogRecords.Columns(iCntr).HeaderText = "Delete" Then
                        Dg_EmployeeLogRecords.Columns(iCntr).HeaderText = ""
                        Dg_EmployeeLogRecords.Columns(iCntr).AllowDelete = False
                        Exit While
                    End If
                    iCntr += 1
                End While

            End If

            Dim i As Integer = 0
            While i < Dg_EmployeeLogRecords.Columns.Count
                ' Every column headed "Delete" or "Edit" ends up with a blank header, whatever
                ' permissions the user has.
                If Dg_EmployeeLogRecords.Columns(i).HeaderText = "Delete" Or Dg_EmployeeLogRecords.Columns(i).HeaderText = "Edit" Then
                    Dg_EmployeeLogRecords.Columns(i).HeaderText = ""
                End If

                i += 1
            End While

        End If

    End Sub

    Sub InsertRecord(ByVal sender As Object, ByVal e As Obout.Grid.GridRecordEventArgs) Handles Dg_EmployeeLogRecords.InsertCommand
        Dim objErr As New eBioServerLibrary.Data.Common.ErrorObj
        Dim objMe As New eBioServerLibrary.Data.Master.ManualEntry
        objMe.Direction = drp_Direcion.Value
        ' The update is addressed by the id and table name held in hidden fields, not by the
        ' values of the grid record.
        objMe.ManualEntryId = hdn_EmployeeManulEntryId.Value
        objMe.EntryTableName = hdn_LogTableName.Value

        Dim strDateTime As String
        ' Builds a string such as "<year>-3-7 9:5" from the dropdowns; ValidateTime must accept it
        ' before it is parsed below.
        strDateTime = drp_Year.Value & "-" & drp_Month.Value & "-" & drp_Day.Value & " " & drp_Hour.SelectedValue & ":" & drp_Minuts.SelectedValue

        If Not eBioServerLibrary.Utilities.CommonFunctions.ValidateTime(strDateTime) Then
            e.Record("Error") = "Please enter valid DateTime"
        Else

            objMe.EmployeeName = txt_EmployeeName.Text
            ' Reformats the parsed value, so the example becomes "<year>-03-07 09:05:00" before it
            ' is stored.
            objMe.ManualEntryDate = CType(strDateTime, Date).ToString("yyyy-MM-dd HH:mm:ss")
            objMe.DeviceId = drp_DeviceName.SelectedValue
            objMe.UserId = txt_EmployeeCode.Text
            objMe.WorkCode = drp_WorkCode.SelectedValue
            objMe.EntryBy = txtApprovedBy.Text
            objMe.EntryStatus = txtStatus.Text

            eBioServerLibrary.Manage.ManualEntryManagement.UpdateManualEntryById(objMe, objErr)

            ' An empty message means success; any other message is sent back through the record's
            ' Error field.
            If objErr.Message <> "" Then
                e.Record("Error") = objErr.Message
                Exit Sub
            Else
                Lbl_InvalidError.ForeColor = Drawing.Color.Blue
                e.Record("Error") = "Manual Entry Updated Successfully."

            End If
        End If
    End Sub

    Sub LoadValueInFromAndToDate()
        eBioServerLibrary.Utilities.CommonFunctions.LoadCalender(drp_Year, drp_Month, drp_Day)
        eBioServerLibrary.Utilities.CommonFunctions.LoadTime(drp_Hour, drp_Minuts)
    End Sub

    Sub LoadTimings()
        eBioServerLibrary.Utilities.CommonFunctions.LoadTime(drp_Hour, drp_Minuts)
    End Sub

    ''' <summary>
    ''' Has no Handles clause, and like InsertRecord it takes the id and table name from hidden
    ''' fields rather than from the event's record.
    ''' </summary>
    Sub DeleteRecord(ByVal sender As Object, ByVal e As Obout.Grid.GridRecordEventArgs)
        Dim objErr As New eBioServerLibrary.Data.Common.ErrorObj
        ' Assigning the hidden field's string to an Integer relies on implicit conversion, which
        ' throws if the value is not numeric.
        Dim ManualEntryId As Integer = hdn_EmployeeManulEntryId.Value
        Dim EntryTableName As String = hdn_LogTableName.Value
        eBioServerLibrary.Manage.ManualEntryManagement.DeleteManualEntryById(ManualEntryId, objErr, EntryTableName)

        If objErr.Message <> "" Then
            e.Record("Error") = objErr.Message
            Exit Sub
        Else
            Lbl_InvalidError.ForeColor = Drawing.Color.Blue
            e.Record("Error") = "Device Log Deleted Successfully. "

        End If
    End Sub

    Private Sub PopulateDatagrid()

        Dim objErr As New eBioServerLibrary.Data.Common.ErrorObj
        Dim dvEmployeeLogs As New DataView
        Dim strFilterExpression As String = GenerateFilterExpression()

        ' Without a year no query runs and the grid keeps whatever it showed before.
        If txt_Year.Text <> "" Then
            eBioServerLibrary.Manage.ManualEntryManagement.GetEmployeeLogDetailsWithFilterExperession(dvEmployeeLogs, "", strFilterExpression, objErr, drp_SelectMonth.SelectedValue.ToString(), txt_Year.Text)

            If objErr.Message <> "" Then
                lblError.Text = objErr.Message
            Else
                ' Renames the upper-case columns to the names the grid's columns use.
                dvEmployeeLogs.Table.Columns("LOGDATE").ColumnName = "LogDate"
                dvEmployeeLogs.Table.Columns("DEVICEID").ColumnName = "DeviceId"

                Dg_EmployeeLogRecords.DataSource = dvEmployeeLogs
                Dg_EmployeeLogRecords.DataBind()
            End If
        Else
            lblError.Text = "Please enter year"
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Binds 90000 generated rows, each built from its row index, in place of real log data.
    ''' </summary>
    Private Sub PopulateDatagrid1()
        Dim objdt As DataTable = New DataTable()
        Dim i As Integer = 0
        objdt.Columns.Add("DeviceLogId")
        objdt.Columns.Add("LogDate")
        objdt.Columns.Add("DeviceSName")
        objdt.Columns.Add("Direction")
        objdt.Columns.Add("DeviceId")
        While (i <> 90000)
            Dim dr As DataRow = objdt.NewRow()
            dr("DeviceLogId") = CStr(i)
            dr("LogDate") = "2010-01-" & CStr(i)
            dr("DeviceSName") = "Device " & CStr(i)
            dr("Direction") = "In"
            dr("DeviceId") = "1"
            objdt.Rows.Add(dr)
            i += 1
        End While
        Dg_EmployeeLogRecords.DataSource = objdt
        Dg_EmployeeLogRecords.DataBind()
    End Sub
    Sub LoadWorkCode()

        Dim colRecrods As New ArrayList
        Dim objErr As New eBioServerLibrary.Data.Common.ErrorObj

        eBioServerLibrary.Manage.WorkCodeManagement.GetWorkCodeNamesList(colRecrods, objErr)
        ' On error the work code dropdown is left unbound.
        If objErr.Message = "" Then
            drp_WorkCode.DataSource = colRecrods
            drp_WorkCode.DataValueField = "Id"
            drp_WorkCode.DataTextField = "Name"
            drp_WorkCode.DataBind()

        End If
    End Sub

    ''' <summary>
    ''' Public handler that rebinds with the current filters.
    ''' </summary>
    Public Sub RebindGrid(ByVal sender As Object, ByVal e As System.EventArgs)
        PopulateDatagrid()
    End Sub

    Private Sub LoadDeviceForManualEntries()

        Dim objErr As New eBioServerLibrary.Data.Common.ErrorObj
        Dim deviceList As New ArrayList
        eBioServerLibrary.Manage.ManualEntryManagement.GetManualEntriersDeviceList(deviceList, objErr)
        If objErr.Message <> "" Then
            Exit Sub
        Else
            ' An error or an empty list leaves the dropdown with its earlier items.
            If deviceList.Count > 0 Then
                drp_DeviceName.DataSource = deviceList
                drp_DeviceName.DataValueField = "Id"
                drp_DeviceName.DataTextField = "Name"
                drp_DeviceName.DataBind()

            End If
        End If
    End Sub
    Private Sub LoadDevice()

        Dim objErr As New eBioServerLibrary.Data.Common.ErrorObj
        Dim deviceList As New ArrayList
        eBioServerLibrary.Manage.ManualEntryManagement.GetDeviceList(deviceList, objErr)
        If objErr.Message <> "" Then
            Exit Sub
        Else
            If deviceList.Count > 0 Then

                Dim r As New eBioServerLibrary.Data.Common.RecordList
                r.Id = 0
                r.Name = "All"

                ' Puts an "All" item with Id 0 at the top, which GenerateFilterExpression takes to
                ' mean no device filter.
                deviceList.Insert(0, r)

                drp_FilterDevice.DataSource = deviceList
                drp_FilterDevice.DataValueField = "Id"
                drp_FilterDevice.DataTextField = "Name"
                drp_FilterDevice.DataBind()

            End If
        End If
    End Sub

    Function GenerateFilterExpression() As String
        GenerateFilterExpression = ""

        If drp_FilterDevice.Items.Count > 0 Then

            ' The string SelectedValue is compared with 0 through implicit conversion; the "All"
            ' item adds no device clause.
            If drp_FilterDevice.SelectedValue <> 0 Then
                GenerateFilterExpression += " DeviceId = " & drp_FilterDevice.SelectedValue & " and "

            End If

        End If
        ' Every filter ends with this clause. Device 5 gives " DeviceId = 5 and  DeviceLogId >0 ",
        ' and "All" gives only " DeviceLogId >0 ".
        GenerateFilterExpression += " DeviceLogId >0 "
        Return GenerateFilterExpression

    End Function

    ''' <summary>
    ''' Empty, because the postback alone makes Page_Load rebind the grid with the current filters.
    ''' </summary>
    Protected Sub btn_Go_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Go.Click


    End Sub



    Protected Sub Dg_EmployeeLogRecords_RowDataBound(ByVal sender As Object, ByVal e As Obout.Grid.GridRowEventArgs) Handles Dg_EmployeeLogRecords.RowDataBound

        ' Cell 21 holds a verification mode code and cell 20 an attendance state code; empty cells
        ' are skipped, and a code that is not in the dictionary throws KeyNotFoundException.
        If Not String.IsNullOrEmpty(e.Row.Cells(21).Text) Then
            e.Row.Cells(21).Text = dictVerifyMode(e.Row.Cells(21).Text)
        End If
        If Not String.IsNullOrEmpty(e.Row.Cells(20).Text) Then
            e.Row.Cells(20).Text = dictAttendanceState(e.Row.Cells(20).Text)
        End If

    End Sub
End Class
