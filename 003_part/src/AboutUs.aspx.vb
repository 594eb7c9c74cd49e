' Shows the software version, license key, activation code and licensed employee and device counts
' from the session's MasterSettings object, and lets the user save a new license key. Page_Load
' checks the AuthToken, then MasterSettings, then the "AboutUs" permission before opening the
' dialog. LoadDetails fills the controls, and the edit handler validates the typed key and saves
' it through the same session object.
Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebParts
Imports System.Web.UI.HtmlControls
Imports System.Web.Configuration

Partial Public Class AboutUs
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both tokens must exist and be equal. A missing token or a mismatch sends the user to
        ' LogOut, and Response.Redirect ends the request there.
        If Not Session("AuthToken") Is Nothing AndAlso Not Request.Cookies("AuthToken") Is Nothing Then
            If Not Session("AuthToken").ToString.Equals(Request.Cookies("AuthToken").Value) Then
                Response.Redirect("~/LogOut.aspx")
            End If
        Else
            Response.Redirect("~/LogOut.aspx")
        End If
        If Session("MasterSettings") Is Nothing Then
            ' The script navigates the parent window rather than this page, so a frame or dialog
            ' holding this page does not stay open after logout.
            Response.Write("<script type='text/javascript'>window.parent.location.href='" & ResolveUrl("~/LogOut.aspx") & "'</script>")
        Else
            If CType(Session("LoginUser"), eBioServerLibrary.Data.Admin.User).PermissionNameList.Contains("AboutUs") = False Then
                Response.Redirect("~/UserPermissions.aspx")
            Else
                AboutUsDialog.VisibleOnLoad = True
                Me.AboutUsDialog.Visible = True
                ' Filling the controls only on the first request keeps a postback from overwriting
                ' the key the user typed before lnk_EditLicense_onServerClick reads it.
                If IsPostBack = False Then
                    LoadDetails()
                End If
            End If
        End If
    End Sub
    Public Sub lnk_EditLicense_onServerClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim IsValid As Boolean
        Dim IsPerpetual As Boolean
        Dim MaxEmployee As Integer
        Dim MaxDevice As Integer
        Dim ITModuleEnable As Boolean = False
        Dim NewLicense As String
        NewLicense = txt_LicenceKey.Text
        IsValid = eBioServerLibrary.Manage.MasterSettingsManagement.ValidateLicense(NewLicense, CType(Session("MasterSettings"), eBioServerLibrary.Data.Admin.MasterSettings).ActivationCode, MaxDevice, MaxEmployee, IsPerpetual, ITModuleEnable)
        ' The failure text is set first and is replaced only when the key is both valid and
        ' perpetual, so a valid key that is not perpetual still reports "Invalid License Key".
        lbl_Message.Text = "Invalid License Key"
        If IsValid And IsPerpetual Then
            If txt_LicenceKey.Text <> NewLicense Then
                CType(Session("MasterSettings"), eBioServerLibrary.Data.Admin.MasterSettings).LicenseStatus = "Not Blocked"
            End If
            CType(Session("MasterSettings"), eBioServerLibrary.Data.Admin.MasterSettings).License = txt_LicenceKey.Text
            ' The session copy is updated before saving, so later pages reading
            ' Session("MasterSettings") see the new key.
            eBioServerLibrary.Manage.MasterSettingsManagement.SaveLicenseKey(CType(Session("MasterSettings"), eBioServerLibrary.Data.Admin.MasterSettings))
            lbl_Message.ForeColor = Drawing.Color.Blue
            lbl_Message.Text = "License Key Updated Successfully."
        End If
    End Sub
    Private Sub LoadDetails()
        lbl_SoftwareVersion.Text = CType(Session("MasterSettings"), eBioServerLibrary.Data.Admin.MasterSettings).Version
        txt_LicenceKey.Text = CType(Session("MasterSettings"), eBioServerLibrary.Data.Admin.MasterSettings).License
        ' The code is shown with "1" in front and "39" after it, so an ActivationCode of "ABC"
        ' displays as "1ABC39".
        lbl_ActivationCode.Text = "1" + CType(Session("MasterSettings"), eBioServerLibrary.Data.Admin.MasterSettings).ActivationCode + "39"
        lbl_Noofemployee.Text = "(#Employees:" & CType(Session("MasterSettings"), eBioServerLibrary.Data.Admin.MasterSettings).LEmployees & ")"
        lbl_NoofDevice.Text = "(#Device:" & CType(Session("MasterSettings"), eBioServerLibrary.Data.Admin.MasterSettings).LDevices & ")"
    End Sub
End Class
