' Walks through the site's login, its main menu and logout, and the licence and permission pages
' that can stand in the way. The tests use a Browser against the shared SiteFixture, plus library
' calls for setup. Settings reads the stored master settings, so expected values such as days
' left, version and licence come from the database rather than fixed strings. Tests that change
' shared state, the expiry date or extra devices, put it back in Finally blocks, because the other
' classes of the "Site" collection use the same database.
Imports eBioServerLibrary.Data.Admin
Imports eBioServerLibrary.Utilities

''' <summary>
''' The start of a visit to the started site: log in, the main menu, log out, the permission and licence pages,
''' and a user's own password.
''' </summary>
<Collection("Site")>
Public Class LoginPageTests

    Private ReadOnly Site As SiteFixture
    Private ReadOnly User As Browser

    Public Sub New(ByVal Fixture As SiteFixture)
        Site = Fixture
        Site.Db.Use()
        User = New Browser(Site.Url)
    End Sub

    ''' <summary>
    ''' Asserts that the read succeeded, so a failed read stops the test here rather than producing
    ''' empty expectations.
    ''' </summary>
    Private Shared Function Settings() As MasterSettings
        Dim objSettings As New MasterSettings
        Dim objError As New ErrorObj
        MasterSettingsManagement.GetMasterSettingsDetails(objSettings, objError)
        Assert.Equal("", objError.Message)
        Return objSettings
    End Function

    ''' <summary>
    ''' The user gets the Clerk role and no permissions, which the permission page test relies on.
    ''' </summary>
    Private Shared Sub AddUser(ByVal Login As String, ByVal Password As String)
        Dim objError As New ErrorObj
        UserManagement.AddUser(New User With {.Login = Login, .Password = EncryptPassword.getEncryptedPassword(Password), .RoleName = "Clerk"}, objError)
        Assert.Equal("", objError.Message)
    End Sub

    <Fact>
    Public Sub TheAdministratorLogsInThroughTheEvaluationPageToTheMainMenu()
        User.Get("Default.aspx")
        User.PostBack("txt_Login", "admin", "txt_Password", "admin", "btn_Login", "Log In")
        ' The evaluation page's address and message both carry the whole days from today to the
        ' stored expiry date.
        Dim intDaysLeft As Long = DateDiff(DateInterval.Day, Today, CDate(Settings().ExpiryDate))
        Assert.EndsWith("/Admin/EvalutionPeriod.aspx?" & intDaysLeft, User.Address)
        Assert.Contains("Evaluation period will be expired in " & intDaysLeft & " days.", User.Page)

        ' Confirming the evaluation notice is what leads on to the main menu.
        User.PostBack("btn_EvalutionOk", "OK")
        Assert.EndsWith("/Main.aspx", User.Address)
        Assert.Contains("<a href=""Manage/DeviceList.aspx"" target=""frm_Main"">", User.Page)
        Assert.Contains("<iframe name=""frm_Main""", User.Page)
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsRefusedWithAMessage()
        User.LogIn("admin", "not-admin")
        Assert.EndsWith("/Default.aspx", User.Address)
        Assert.Contains("Invalid Login Name or Password.", User.Page)
        ' Without a session the main page sends the browser to LogOut.aspx.
        User.Get("Main.aspx")
        Assert.EndsWith("/LogOut.aspx", User.Address)
    End Sub

    <Fact>
    Public Sub AfterTheEvaluationPeriodTheLoginLeadsToTheLicenceViolationPage()
        Dim objSettings As MasterSettings = Settings()
        Dim strExpiryDate As String = objSettings.ExpiryDate
        ' Yesterday's date in yyyy-MM-dd puts the licence past its evaluation period.
        objSettings.ExpiryDate = Today.AddDays(-1).ToString("yyyy-MM-dd")
        MasterSettingsManagement.SaveLicenseKey(objSettings)
        Try
            User.LogIn("admin", "admin")
            Assert.EndsWith("/LicenseKeyViolation.aspx", User.Address)
        Finally
            ' Restored even when the assertion fails, since later tests log in against the same
            ' settings.
            objSettings.ExpiryDate = strExpiryDate
            MasterSettingsManagement.SaveLicenseKey(objSettings)
        End Try
    End Sub

    <Fact>
    Public Sub DuringTheEvaluationPeriodASixthDeviceLeadsTheLoginToTheLicenceViolationPage()
        ' Six devices is one more than the five that the About page shows as licensed.
        For intDevice As Integer = 1 To 6
            Site.AddDevice("LIC-" & intDevice)
        Next
        Try
            User.LogIn("admin", "admin")
            Assert.EndsWith("/LicenseKeyViolation.aspx", User.Address)
        Finally
            Site.RemoveDevices()
        End Try
    End Sub

    <Fact>
    Public Sub LogOutEndsTheSession()
        User.LogIn("admin", "admin")
        User.Get("Main.aspx")
        Assert.EndsWith("/Main.aspx", User.Address)

        ' After logging out, both Main.aspx and Blank.aspx redirect to LogOut.aspx.
        User.Get("LogOut.aspx")
        Assert.Contains("<a href=""Default.aspx"">", User.Page)
        User.Get("Main.aspx")
        Assert.EndsWith("/LogOut.aspx", User.Address)
        User.Get("Blank.aspx")
        Assert.EndsWith("/LogOut.aspx", User.Address)
    End Sub

    <Fact>
    Public Sub AUserWithoutThePermissionIsShownTheUserPermissionsPage()
        AddUser("no-about", "pw")
        User.LogIn("no-about", "pw")
        Assert.EndsWith("/Main.aspx", User.Address)
        User.Get("AboutUs.aspx")
        Assert.EndsWith("/UserPermissions.aspx", User.Address)
        Assert.Contains("You do not have permission", User.Page)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionActivationCodeAndLicensedCountsAndRefusesAKeyThatDoesNotValidate()
        Dim objSettings As MasterSettings = Settings()
        User.LogIn("admin", "admin")
        User.Get("AboutUs.aspx")
        Assert.Contains(">" & objSettings.Version & "<", User.Page)
        Assert.Contains("value=""1" & objSettings.ActivationCode & "39""", User.Page)
        Assert.Contains("(#Employees:200)", User.Page)
        Assert.Contains("(#Device:5)", User.Page)

        ' Posting the licence link with a key that does not validate shows an error, and the
        ' stored licence stays unchanged.
        User.PostBack("txt_LicenceKey", "1111-2222-3333-4444-5555", "__EVENTTARGET", "lnk_EditLicense")
        Assert.Contains("Invalid License Key", User.Page)
        Assert.Equal(objSettings.License, Settings().License)
    End Sub

    <Fact>
    Public Sub ChangedPasswordLogsInAndTheOldOneNoLongerDoes()
        AddUser("changes-password", "old")
        User.LogIn("changes-password", "old")
        User.Get("Admin/ChangePassword.aspx")
        ' Empty fields, then a mismatch, then matching passwords: each post must give its own
        ' message.
        User.PostBack("txt_NewPassword", "", "txt_ConfirmPassword", "", "Btn_Save", "Save")
        Assert.Contains("Please enter New Password Password.", User.Page)
        User.PostBack("txt_NewPassword", "new", "txt_ConfirmPassword", "other", "Btn_Save", "Save")
        Assert.Contains("New Password and Confirm Password doesnot match.", User.Page)
        User.PostBack("txt_NewPassword", "new", "txt_ConfirmPassword", "new", "Btn_Save", "Save")
        Assert.Contains("Password Changed Successfully", User.Page)

        ' LogIn returns the reply page, so the old password's refusal can be checked from a fresh
        ' browser.
        Assert.Contains("Invalid Login Name or Password.", New Browser(Site.Url).LogIn("changes-password", "old"))
        Dim objOther As New Browser(Site.Url)
        objOther.LogIn("changes-password", "new")
        Assert.EndsWith("/Main.aspx", objOther.Address)
    End Sub

End Class
