' Manages device greetings through a grid, using the same session/cookie AuthToken check before
' anything else. On first load the page fills the date and time dropdowns, the device dropdown and
' the greeting grid. InsertRecord, DeleteRecord and RebindGrid take grid event arguments.
' InsertRecord handles both adding and updating, chosen by whether Hdn_DeviceGreetingId holds 0.
' Outcomes are reported by writing text into the record's "Error" field, and ShowMessage raises a
' browser alert. The upload button sends the first selected personal greeting to
' AssignGreetingToEmployees.aspx through the query string.
Imports System
Imports System.Collections
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data
Imports System.Drawing
Imports Obout.Grid
Imports eBioServerLibrary.Manage
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Data.Master
Imports eBioServerLibrary.Data.Admin

Partial Public Class Manage_DeviceGreeting
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Session("AuthToken") IsNot Nothing AndAlso Request.Cookies("AuthToken") IsNot Nothing Then
            If Session("AuthToken").ToString.Equals(Request.Cookies("AuthToken").Value) = False Then
                Response.Redirect("~/LogOut.aspx")
            End If
        Else
            Response.Redirect("~/LogOut.aspx")
        End If
        If Not (IsPostBack) Then
            LoadTimings()
            LoadDevice()
            PopulateDatagrid()
        End If
    End Sub

    Private Sub LoadDevice()
        Dim PErrObj As New ErrorObj
        Dim PArr_Devices As New ArrayList
        Call DeviceManagement.GetDeviceNamesList(PArr_Devices, PErrObj)
        If PErrObj.Message <> "" Then
        Else
            If PArr_Devices.Count > 0 Then
                drp_Device.DataSource = PArr_Devices
                drp_Device.DataValueField = "Id"
                drp_Device.DataTextField = "Name"
                drp_Device.DataBind()
            End If
        End If
    End Sub

    Public Sub LoadTimings()
        ' These dropdowns are read back by InsertRecord to build StartTime.
        eBioServerLibrary.Utilities.CommonFunctions.LoadCalender(drp_ToDateYear, drp_ToDatemonth, drp_ToDateday)
        eBioServerLibrary.Utilities.CommonFunctions.LoadTime(msktxt_HHBeginTime, msktxt_mmBeginTime)
    End Sub

    Private Sub PopulateDatagrid()
        Dim PDtV_DeviceGreeting As New DataView
        Dim PErrObj As New ErrorObj
        Dim PStrFilterExpression As String
        ' A positive-id filter keeps every greeting, so the grid lists them all.
        PStrFilterExpression = " DeviceGreetingId>0 "
        Call DeviceGreetingManagement.GetDeviceGreetingDetails(PDtV_DeviceGreeting, PStrFilterExpression, PErrObj)
        If PErrObj.Message <> "" Then
            ShowMessage(PErrObj.Message)
        Else
            Dg_DeviceGreeting.DataSource = PDtV_DeviceGreeting
            Dg_DeviceGreeting.DataBind()
        End If
    End Sub

    Public Sub InsertRecord(ByVal sender As Object, ByVal e As GridRecordEventArgs)
        Dim PErrObj As New ErrorObj
        Dim PObj_DeviceGreeting As New DeviceGreeting

        ' The hidden field holds the id of the greeting being edited, with 0 meaning a new one; a
        ' non-numeric value makes CInt throw.
        PObj_DeviceGreeting.DeviceGreetingId = CInt(Hdn_DeviceGreetingId.Value)
        PObj_DeviceGreeting.DeviceId = CInt(drp_Device.SelectedValue)
        PObj_DeviceGreeting.Content = txt_Content.Text
        PObj_DeviceGreeting.GreetingType = drp_GreetingType.SelectedItem.Text

        Try
            ' Year, month and day are joined as "Y-M-D H:m", parsed by CDate and stored as text in
            ' yyyy-MM-dd HH:mm form. An impossible day, such as 31 in a 30-day month, makes CDate
            ' throw, and the Catch below handles it.
            PObj_DeviceGreeting.StartTime = CDate(drp_ToDateYear.SelectedValue + "-" + drp_ToDatemonth.SelectedValue + "-" + drp_ToDateday.SelectedValue + " " + msktxt_HHBeginTime.SelectedValue + ":" + msktxt_mmBeginTime.SelectedValue).ToString("yyyy-MM-dd HH:mm")
        Catch ex As Exception
            ' Returns before any save; the grid receives the message through the record's Error
            ' field.
            e.Record("Error") = "Please enter valid Start Time."
            Exit Sub
        End Try

        Try
            ' CInt rejects text such as "abc" but rounds "12.6" to 13.
            PObj_DeviceGreeting.ValidMinutes = CInt(txt_ValidMins.Text)
        Catch ex As Exception
            e.Record("Error") = "Please enter Valid Minutes as a numeric value."
            Exit Sub
        End Try


        ' Id 0 adds a new greeting; any other id updates the existing one.
        If PObj_DeviceGreeting.DeviceGreetingId = "0" Then
            Call DeviceGreetingManagement.AddDeviceGreeting(PObj_DeviceGreeting, PErrObj)
            If PErrObj.Message <> "" Then
                e.Record("Error") = PErrObj.Message
            Else
                Lbl_InvalidError.ForeColor = Drawing.Color.Blue
                e.Record("Error") = "Device Greeting Added Successfully. "
            End If
        Else
            Call DeviceGreetingManagement.UpdateDeviceGreeting(PObj_DeviceGreeting, PErrObj)
            If PErrObj.Message <> "" Then
                e.Record("Error") = PErrObj.Message
            Else
                Lbl_InvalidError.ForeColor = Drawing.Color.Blue
                e.Record("Error") = "Device Greeting Updated Successfully. "
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebinding always reloads the full greeting list from the library.
    ''' </summary>
    Public Sub RebindGrid(ByVal sender As Object, ByVal e As EventArgs)
        PopulateDatagrid()
    End Sub

    Public Sub DeleteRecord(ByVal sender As Object, ByVal e As GridRecordEventArgs)
        Dim PErrObj As New ErrorObj
        Dim PIntDeviceGreetingId As Integer
        ' The id to delete comes from the hidden field, not from the grid record passed in e.
        PIntDeviceGreetingId = CInt(Hdn_DeviceGreetingId.Value)
        Call DeviceGreetingManagement.DeleteDeviceGreeting(PIntDeviceGreetingId, PErrObj)
        If PErrObj.Message <> "" Then
            e.Record("Error") = PErrObj.Message
        Else
            e.Record("Error") = "Device Greeting Deleted Successfully. "
        End If
    End Sub

    Public Sub btn_UploadGreetingToEmployees_onserverclick(ByVal sender As Object, ByVal e As EventArgs)
        If Dg_DeviceGreeting.SelectedRecords IsNot Nothing Then
            ' Only the first selected record is used; public greetings are refused with a message.
            If CType(Dg_DeviceGreeting.SelectedRecords(0), System.Collections.Hashtable)("GreetingType").ToString = "Public" Then
                ShowMessage("Only personal message can be assign to employees.")
            Else
                Dim StrContent, StrURL, PStrValidMinutes, PStrStartTime As String
                Dim PIntDeviceId As Integer
                Dim PObjDevice As Device
                Dim PErrObj As ErrorObj
                StrContent = CType(Dg_DeviceGreeting.SelectedRecords(0), System.Collections.Hashtable)("Content")
                PStrValidMinutes = CType(Dg_DeviceGreeting.SelectedRecords(0), System.Collections.Hashtable)("ValidMinutes")
                PStrStartTime = CType(Dg_DeviceGreeting.SelectedRecords(0), System.Collections.Hashtable)("StartTime")
                PIntDeviceId = CType(Dg_DeviceGreeting.SelectedRecords(0), System.Collections.Hashtable)("DeviceId")
                PObjDevice = New Device
                PObjDevice.DeviceId = PIntDeviceId
                PErrObj = New ErrorObj
                ' The device is loaded by id only to get its SerialNumber for the target page.
                DeviceManagement.GetDeviceDetailsById(PObjDevice, PErrObj)

                ' Content, serial number, valid minutes and start time are passed to the
                ' assignment page as query parameters.
                StrURL = "AssignGreetingToEmployees.aspx?Content=" & StrContent & "&SerialNumber=" & PObjDevice.SerialNumber & "&ValidMinutes=" & PStrValidMinutes & "&StartTime=" & PStrStartTime
                Response.Redirect(StrURL)
            End If

        End If
    End Sub


    Public Sub ShowMessage(ByVal Msg As String)


        ' Removing single quotes stops the text from closing the JavaScript string literal early;
        ' for example, "can't" becomes "cant".
        Msg = Msg.Replace("'", "")


        Dim strScriptR As String = "<script language=JavaScript> alert('" & Msg & "'); </script>"
        ' The fixed key "regJSval" means only the first message registered in a request is
        ' emitted, because later registrations with the same key are ignored.
        Me.Page.RegisterStartupScript("regJSval", strScriptR)


    End Sub

End Class
