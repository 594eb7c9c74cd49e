' Logs a user in. It loads the user by login name and compares the stored password with the
' encrypted form of the typed one. It then loads the master settings and stores the user, the
' settings and a fresh token in the session, sending the token as a cookie too. Last, it counts
' employees and devices and redirects to the main page, the evaluation page or the
' licence-violation page.
Imports eBioServerLibrary.Data.Admin
Imports eBioServerLibrary.Data.Common

Partial Class _Default
    Inherits System.Web.UI.Page

    Protected Sub btn_Login_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Login.Click
        Dim objError As New ErrorObj
        Dim objLoginUser As New User
        objLoginUser.Login = txt_Login.Text
        eBioServerLibrary.Manage.UserManagement.GetLoginDetails(objLoginUser, objError)
        If objError.Message <> "" Then
            lbl_Error.Text = objError.Message
            Exit Sub
        End If
        ' Passwords are stored encrypted, so the typed password is encrypted the same way and the
        ' two strings are compared.
        If objLoginUser.Password <> eBioServerLibrary.Utilities.EncryptPassword.getEncryptedPassword(txt_Password.Text) Then
            lbl_Error.Text = "Invalid Login Name or Password."
            Exit Sub
        End If

        Dim objMasterSettings As New MasterSettings
        eBioServerLibrary.Manage.MasterSettingsManagement.GetMasterSettingsDetails(objMasterSettings, objError)
        If objError.Message <> "" Then
            lbl_Error.Text = objError.Message
            Exit Sub
        End If

        ' Other pages compare this session value with the AuthToken cookie and send the user to
        ' log out when they differ.
        Dim AuthToken As String = Guid.NewGuid().ToString()
        Session("LoginUser") = objLoginUser
        Session("AuthToken") = AuthToken
        Response.Cookies.Add(New HttpCookie("AuthToken", AuthToken))
        Session("MasterSettings") = objMasterSettings

        ' The rule of CheckLicenseKeyLimit: without a valid licence the evaluation period lasts until
        ' ExpiryDate and holds 5 devices and 200 employees; with one, the licensed counts.
        Dim EmployeeCount As Integer = 0
        Dim DeviceCount As Integer = 0
        eBioServerLibrary.Manage.EmployeeManagement.getEmployeeAndDeviceCount(EmployeeCount, DeviceCount, objError)
        If objMasterSettings.IsValidLicense Then
            If DeviceCount > objMasterSettings.LDevices Or EmployeeCount > objMasterSettings.LEmployees Then
                Response.Redirect("~/LicenseKeyViolation.aspx")
            Else
                Response.Redirect("~/Main.aspx")
            End If
        ElseIf CDate(objMasterSettings.ExpiryDate) < Today Or DeviceCount > 5 Or EmployeeCount > 200 Then
            Response.Redirect("~/LicenseKeyViolation.aspx")
        Else
            ' The query string is just the number of days left; for example, an ExpiryDate ten
            ' days after today gives "?10".
            Response.Redirect("~/Admin/EvalutionPeriod.aspx?" & DateDiff(DateInterval.Day, Today, CDate(objMasterSettings.ExpiryDate)))
        End If
    End Sub
End Class
