' ASP.NET page that lets the logged-in user set a new password. On load it redirects to logout
' unless the session and cookie AuthToken values both exist and match, and it sends the parent
' window to logout when no LoginUser is in session. Saving validates both boxes and passes the
' session user's id, with the getEncryptedPassword result for the confirmed text, to
' UserManagement.ChangePassword. The same label shows either the returned error or a blue success
' message.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports eBioServerLibrary
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Data.Admin

Partial Class Admin_ChangePassword
    Inherits System.Web.UI.Page


    Protected Sub Admin_ChangePassword_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both copies of the token must be present and equal; a missing copy or any difference
        ' ends the session.
        If Not Session("AuthToken") Is Nothing AndAlso Not Request.Cookies("AuthToken") Is Nothing Then
            If Not Session("AuthToken").ToString().Equals(Request.Cookies("AuthToken").Value) Then
                Response.Redirect("~/LogOut.aspx")
            End If
        Else
            Response.Redirect("~/LogOut.aspx")
        End If

        If Session("LoginUser") Is Nothing Then
            ' Script targets window.parent so the logout replaces the enclosing page rather than
            ' only this frame.
            Response.Write("<script type='text/javascript'>window.parent.location.href='../LogOut.aspx'</script>")
        End If
    End Sub
    Protected Sub Btn_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Save.Click
        ChangeLoginUserPassword()
    End Sub
    Public Sub ChangeLoginUserPassword()
        Dim err As New ErrorObj
        ' Each failed check writes one message and exits, so only the first failing rule is shown.
        If Len(txt_NewPassword.Text) > 50 Then
            Lbl_Error.Text = "Please enter New Password within 50 characters."
            Exit Sub
        End If
        If txt_NewPassword.Text = "" Then
            Lbl_Error.Text = "Please enter New Password Password."
            Exit Sub
        End If

        If Len(txt_ConfirmPassword.Text) > 50 Then
            Lbl_Error.Text = "Please enter Confirm Password within 50 characters."
            Exit Sub
        End If
        If txt_ConfirmPassword.Text = "" Then
            Lbl_Error.Text = "Please enter Confirm Password Password."
            Exit Sub
        End If
        ' Because both texts must match here, sending the confirm box is equivalent to sending the
        ' new-password box.
        If txt_NewPassword.Text <> txt_ConfirmPassword.Text Then
            Lbl_Error.Text = "New Password and Confirm Password doesnot match."
            Exit Sub
        End If
        Dim userid As Integer = CType(Session("LoginUser"), eBioServerLibrary.Data.Admin.User).UserId
        Manage.UserManagement.ChangePassword(userid, Utilities.EncryptPassword.getEncryptedPassword(txt_ConfirmPassword.Text), err)
        ' An empty Message means the change succeeded.
        If err.Message <> "" Then
            Lbl_Error.Text = err.Message
            Exit Sub
        Else
            Lbl_Error.ForeColor = Drawing.Color.Blue
            Lbl_Error.Text = "Password Changed Successfully"
        End If

    End Sub
End Class
