' Lets a signed-in user browse device error messages, optionally filtered to one device. Every
' request first requires the session's AuthToken to match the AuthToken cookie. On the first
' request the page checks the DeviceManagement permission, fills the device dropdown and binds the
' grid. Later, changing the dropdown rebuilds a DataView row filter from the selected device id
' and rebinds the grid. A library error is shown as a browser alert instead of binding.
Imports System
Imports System.Collections
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data
Imports eBioServerLibrary.Manage
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Data.Master
Imports eBioServerLibrary.Data.Admin

Partial Public Class Manage_DeviceErrorMessages
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A missing session token, a missing cookie or a mismatch between them all send the user
        ' to the logout page.
        If Session("AuthToken") IsNot Nothing AndAlso Request.Cookies("AuthToken") IsNot Nothing Then
            If Session("AuthToken").ToString.Equals(Request.Cookies("AuthToken").Value) = False Then
                Response.Redirect("~/LogOut.aspx")
            End If
        Else
            Response.Redirect("~/LogOut.aspx")
        End If
        ' Runs only on the first request; on postbacks the dropdown keeps its posted selection for
        ' populatedatagrid.
        If (Not Page.IsPostBack) Then
            CheckPermission()
            LoadDevice()
            populatedatagrid()
        End If
    End Sub
    Sub CheckPermission()
        If (Not CType(Session("LoginUser"), User).PermissionNameList.Contains("DeviceManagement")) Then
            Response.Redirect("~/UserPermissions.aspx")
        End If
    End Sub
    Sub populatedatagrid()
        Dim PStrFilterExpression As String
        Dim PDtV_DeviceErrorMessages As New DataView
        Dim PErrObj As New ErrorObj
        PStrFilterExpression = ""


        ' OrElse stops an empty selection before the numeric comparison. An empty list or the
        ' "All" entry (0) gives "DeviceId>0", showing every device; a selected id such as 7 gives
        ' " DeviceId=7".
        If drp_Devices.SelectedValue = "" OrElse drp_Devices.SelectedValue = 0 Then
            PStrFilterExpression = " DeviceId>0"
        Else
            PStrFilterExpression = " DeviceId=" + drp_Devices.SelectedValue
        End If


        Call DeviceManagement.GetDeviceErrorMesages(PDtV_DeviceErrorMessages, PStrFilterExpression, PErrObj)
        ' A non-empty message means the fetch failed, so the grid is left unbound.
        If PErrObj.Message <> "" Then
            ClientScript.RegisterStartupScript(Me.GetType(), "DeviceErrorMessagesError", "alert('" & HttpUtility.JavaScriptStringEncode(PErrObj.Message) & "');", True)
        Else
            Dg_DeviceErrorMessages.DataSource = PDtV_DeviceErrorMessages
            Dg_DeviceErrorMessages.DataBind()
        End If
    End Sub
    Private Sub LoadDevice()
        Dim PErrObj As New ErrorObj
        Dim PArr_Devices As New ArrayList
        Call DeviceManagement.GetDeviceNamesList(PArr_Devices, PErrObj)
        If PErrObj.Message <> "" Then
        Else
            ' "All" (Id 0) is added only when at least one device came back; otherwise the
            ' dropdown stays empty and populatedatagrid takes its empty-selection branch.
            If PArr_Devices.Count > 0 Then
                Dim PObj_All As New Common.RecordList
                PObj_All.Id = 0
                PObj_All.Name = "All"
                PArr_Devices.Insert(0, PObj_All)
                drp_Devices.DataSource = PArr_Devices
                drp_Devices.DataValueField = "Id"
                drp_Devices.DataTextField = "Name"
                drp_Devices.DataBind()
            End If
        End If
    End Sub

    Protected Sub drp_Devices_SelectedIndexChanged(sender As Object, e As EventArgs) Handles drp_Devices.SelectedIndexChanged
        populatedatagrid()
    End Sub

End Class
