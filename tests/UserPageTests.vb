' Drives the user administration pages of the running site as a browser would, and checks both
' what the pages show and what the database holds afterwards. For each test the constructor calls
' Use on the shared site database and logs a new administrator Browser in. Users are created
' either directly through UserManagement (AddUser) or through the Users2 form (SaveUser). Separate
' Browser sessions then log in as those users to see which pages their permissions open. Grid
' actions are posted as the page script posts them: an __EVENTTARGET/__EVENTARGUMENT pair, with a
' typed password sent as the page's random number followed by its hash. Being redirected to
' UserPermissions.aspx is how a refused page shows up.
Imports System.Net
Imports eBioServerLibrary.Data.Admin
Imports eBioServerLibrary.Utilities

''' <summary>
''' The system users pages of the started site, used by the administrator as a browser does: the list on
''' Admin/Users2.aspx with its add, edit and delete, and Manage/EditUserPermissions.aspx?Id=.
''' </summary>
<Collection("Site")>
Public Class UserPageTests

    Private ReadOnly Site As SiteFixture
    ''' <summary>
    ''' Rnumb, SaveUser, Field and GridMessage all read this browser's current Page, so each of them
    ''' depends on the last request Admin made.
    ''' </summary>
    Private ReadOnly Admin As Browser

    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test gets its own logged-in admin
    ''' session, while the fixture is the one instance shared by the Site collection.
    ''' </summary>
    Public Sub New(ByVal Fixture As SiteFixture)
        Site = Fixture
        Site.Db.Use()
        Admin = New Browser(Site.Url)
        Admin.LogIn("admin", "admin")
    End Sub

    ''' <summary>
    ''' Bypasses the pages. The password is stored already hashed by getEncryptedPassword, in the
    ''' same form the pages send it. The id returned is the one UserManagement sets on objUser, and
    ''' the assertion fails the test on any library error.
    ''' </summary>
    Private Shared Function AddUser(ByVal Login As String, ByVal Password As String, ParamArray PermissionIds As Integer()) As Integer
        Dim objUser As New User With {.Login = Login, .Password = EncryptPassword.getEncryptedPassword(Password), .RoleName = "Clerk"}
        ' With no ids given the list is empty, which is how a user with no permissions is made.
        objUser.PermissionList = New ArrayList(PermissionIds)
        Dim objError As New ErrorObj
        UserManagement.AddUser(objUser, objError)
        Assert.Equal("", objError.Message)
        Return objUser.UserId
    End Function

    ''' <summary>The page's random number, which a typed password is posted after.</summary>
    Private Function Rnumb() As String
        ' Gives an empty string if the page has no such script variable, in which case a posted
        ' password would be the hash alone.
        Return Regex.Match(Admin.Page, "var rnumb = '(\d+)'").Groups(1).Value
    End Function

    ''' <summary>
    ''' Fills the user form of Admin/Users2.aspx and saves it as its script does: the ticked permission ids, a typed
    ''' password as the random number and its MD5, else nothing; then the grid's insert.
    ''' </summary>
    Private Function SaveUser(ByVal UserId As Integer, ByVal Login As String, ByVal Password As String, ByVal IsAdmin As Boolean, ByVal PermissionIds As String) As String
        ' A fresh GET makes sure the view state and the random number come from a current Users2
        ' page and not from whatever Admin showed before.
        Admin.Get("/Admin/Users2.aspx")
        ' An "insert:" event with Hdn_UserId 0 adds a user, and with an existing id it updates
        ' that user. An empty password is sent as empty, and
        ' PermissionsAreEditedOnTheUsersListAndOnTheEditPage shows that the stored password is
        ' then kept.
        Dim objFields As New List(Of String) From {"__EVENTTARGET", "grid_SystemUsers", "__EVENTARGUMENT", "insert:",
            "Hdn_UserId", CStr(UserId), "txt_Login", Login, "txt_RoleName", "Clerk", "Hdn_PermissionsId", PermissionIds,
            "txt_Password", If(Password = "", "", Rnumb() & EncryptPassword.getEncryptedPassword(Password))}
        ' A browser sends a checkbox only when it is ticked. FormFields also drops unticked boxes,
        ' so leaving chkIsAdmin out here means "not admin".
        If IsAdmin Then objFields.AddRange({"chkIsAdmin", "on"})
        ' PostBack applies these pairs after the page's own fields, so they override what the form
        ' holds.
        Admin.PostBack(objFields.ToArray())
        ' Gives an empty string when the page shows no grid message.
        Return GridMessage()
    End Function

    ''' <summary>The value of the current page's input of that name.</summary>
    Private Function Field(ByVal Name As String) As String
        ' Matches only double-quoted attributes, so a missing input or a missing value both come
        ' back as an empty string.
        Dim strInput As String = Regex.Match(Admin.Page, "<input\b[^>]*\bname=""" & Name & """[^>]*>").Value
        Return WebUtility.HtmlDecode(Regex.Match(strInput, "\bvalue=""([^""]*)""").Groups(1).Value)
    End Function

    Private Function GridMessage() As String
        Return WebUtility.HtmlDecode(Regex.Match(Admin.Page, "class=""ob_gMsg""[^>]*>([^<]*)<").Groups(1).Value)
    End Function

    ''' <summary>
    ''' Each call uses its own Browser and so its own cookies. The Main.aspx assertion makes a
    ''' failed login fail here rather than in a later step.
    ''' </summary>
    Private Function LoggedIn(ByVal Login As String, ByVal Password As String) As Browser
        Dim objUser As New Browser(Site.Url)
        objUser.LogIn(Login, Password)
        Assert.EndsWith("/Main.aspx", objUser.Address)
        Return objUser
    End Function

    <Fact>
    Public Sub TheUsersListShowsTheUsersAndThePermissionTree()
        Admin.Get("/Admin/Users2.aspx")
        Assert.EndsWith("/Admin/Users2.aspx", Admin.Address)
        Assert.Contains(">admin</td><td style=""width:200px;white-space:nowrap;"">Administrator</td>", Admin.Page)
        Assert.Contains("id='chk_ViewUsers'", Admin.Page)
        ' Administrators get a delete link on the first grid row. The clerk test below checks that
        ' this link is absent.
        Assert.Contains("ObGrid.del('grid_SystemUsers',0)", Admin.Page)
    End Sub

    <Fact>
    Public Sub AnAddedUserLogsInAndReachesOnlyThePagesItsPermissionsAllow()
        ' The password contains a non-ASCII letter. The hash the admin page stores must therefore
        ' match the hash the login form checks.
        Assert.Equal("User Added Successfully.", SaveUser(0, "j-clerk", "pässword", False, "2"))
        Assert.Contains(">j-clerk</td>", Admin.Page)

        Dim objClerk As Browser = LoggedIn("j-clerk", "pässword")
        objClerk.Get("/Admin/Users2.aspx")
        Assert.EndsWith("/Admin/Users2.aspx", objClerk.Address)
        Assert.Contains(">j-clerk</td>", objClerk.Page)
        ' With permission 2 only, the clerk can see the list but gets no delete link.
        Assert.DoesNotContain("ObGrid.del(", objClerk.Page)
        objClerk.Get("/AboutUs.aspx")
        ' A page the user may not open redirects to UserPermissions.aspx.
        Assert.EndsWith("/UserPermissions.aspx", objClerk.Address)

        ' The admin flag with no permission ids is still enough to reach AboutUs.aspx.
        Assert.Equal("User Added Successfully.", SaveUser(0, "j-admin", "pw", True, ""))
        Dim objAdmin As Browser = LoggedIn("j-admin", "pw")
        objAdmin.Get("/AboutUs.aspx")
        Assert.EndsWith("/AboutUs.aspx", objAdmin.Address)
    End Sub

    <Fact>
    Public Sub PermissionsAreEditedOnTheUsersListAndOnTheEditPage()
        Dim intUserId As Integer = AddUser("j-edited", "pw", 2)
        Dim strStored As String = EncryptPassword.getEncryptedPassword("pw")
        ' The expected message ends with a space, exactly as the page writes it.
        Assert.Equal("User Updated Successfully. ", SaveUser(intUserId, "j-edited", "", False, "2,5"))
        Assert.DoesNotContain(strStored, Admin.Page)
        ' Logging in with the old "pw" proves that saving with an empty password left the stored
        ' one unchanged.
        Dim objUser As Browser = LoggedIn("j-edited", "pw")
        objUser.Get("/Admin/Users2.aspx")
        ' Adding permission 5 to 2 brings the delete link to this user's list.
        Assert.Contains("ObGrid.del(", objUser.Page)

        Admin.Get("/Manage/EditUserPermissions.aspx?Id=" & intUserId)
        Assert.Equal("j-edited", Field("txt_EditLogin"))
        Assert.Equal("2,5", Field("Hdn_EditPermissionsId"))
        Assert.DoesNotContain(strStored, Admin.Page)
        Assert.Contains("SelectPermissions();", Admin.Page)
        ' Replaces the permissions with 76 alone and posts a new password in the
        ' random-number-plus-hash form.
        Admin.PostBack("Hdn_EditPermissionsId", "76", "txt_EditPassword", Rnumb() & EncryptPassword.getEncryptedPassword("new"), "btnSave", "Save")
        Assert.Contains(">User Updated Successfully. <", Admin.Page)
        Assert.Equal("76", Field("Hdn_EditPermissionsId"))

        objUser = LoggedIn("j-edited", "new")
        objUser.Get("/Admin/Users2.aspx")
        ' With only permission 76 the users list is refused, so the edit did replace the earlier 2
        ' and 5.
        Assert.EndsWith("/UserPermissions.aspx", objUser.Address)
    End Sub

    <Fact>
    Public Sub AUserWhoMayOnlyViewUsersCanNeitherAddEditNorDeleteOne()
        Dim intUserId As Integer = AddUser("j-kept", "pw", 2)
        AddUser("j-viewer", "pw", 2)
        Dim objViewer As Browser = LoggedIn("j-viewer", "pw")
        ' Snapshot of every user's login, role, admin flag and RecordStatus. A change made only to
        ' the status, not just an added or removed row, therefore shows in the comparison.
        Dim strUsers As String = "select group_concat(LoginName||'|'||RoleName||'|'||IsAdmin||'|'||RecordStatus, ';') from Users"
        Dim strBefore As String = Site.Db.Execute(strUsers)
        ' Tries an add, an edit that would make j-kept an administrator named Boss, and a delete,
        ' each posted from a freshly loaded page.
        For Each arrPost As String() In {
            New String() {"__EVENTTARGET", "grid_SystemUsers", "__EVENTARGUMENT", "insert:", "Hdn_UserId", "0", "txt_Login", "j-added", "txt_RoleName", "Clerk"},
            New String() {"__EVENTTARGET", "grid_SystemUsers", "__EVENTARGUMENT", "insert:", "Hdn_UserId", CStr(intUserId), "txt_Login", "j-kept", "txt_RoleName", "Boss", "chkIsAdmin", "on"},
            New String() {"__EVENTTARGET", "grid_SystemUsers", "__EVENTARGUMENT", "delete:UserId=" & intUserId, "Hdn_UserId", CStr(intUserId)}}
            objViewer.Get("/Admin/Users2.aspx")
            objViewer.PostBack(arrPost)
            Assert.EndsWith("/UserPermissions.aspx", objViewer.Address)
        Next
        objViewer.Get("/Manage/EditUserPermissions.aspx?Id=" & intUserId)
        ' The edit page is tried as well, with the same promotion.
        objViewer.PostBack("txt_EditLogin", "j-kept", "txt_EditRoleName", "Boss", "chkEditIsAdmin", "on", "btnSave", "Save")
        Assert.EndsWith("/UserPermissions.aspx", objViewer.Address)
        Assert.Equal(strBefore, Site.Db.Execute(strUsers))
    End Sub

    <Fact>
    Public Sub AUserGivenOnlyTheUtilitiesBoxOpensTheUtilitiesPages()
        Admin.Get("/Admin/Users2.aspx")
        ' Reads the Utilities permission id from the name attribute of its checkbox in the tree,
        ' so the test does not depend on a fixed number.
        Dim strUtilities As String = Regex.Match(Admin.Page, "id='chk_Utilities' name='(\d+)'").Groups(1).Value
        Assert.Equal("User Added Successfully.", SaveUser(0, "j-utilities", "pw", False, strUtilities))
        Dim objUser As Browser = LoggedIn("j-utilities", "pw")
        objUser.Get("/Utilities/ImportLogs.aspx")
        Assert.EndsWith("/Utilities/ImportLogs.aspx", objUser.Address)
    End Sub

    <Fact>
    Public Sub ADeletedUserCanNoLongerLogIn()
        Dim intUserId As Integer = AddUser("j-deleted", "pw", 2)
        Admin.Get("/Admin/Users2.aspx")
        Assert.Contains(">j-deleted</td>", Admin.Page)
        Admin.PostBack("__EVENTTARGET", "grid_SystemUsers", "__EVENTARGUMENT", "delete:UserId=" & intUserId, "Hdn_UserId", CStr(intUserId))
        Assert.Equal("User Deleted Successfully. ", GridMessage())
        Assert.DoesNotContain(">j-deleted</td>", Admin.Page)
        ' A new Browser carries no admin cookie. LogIn gives back the page it ends on, which here
        ' must carry the refusal.
        Assert.Contains("Invalid Login Name or Password.", New Browser(Site.Url).LogIn("j-deleted", "pw"))
    End Sub

    <Fact>
    Public Sub AnEmptyLoginAnExistingLoginAndEditingYourselfAreRefused()
        Assert.Equal("Please enter Login Name.", SaveUser(0, "", "pw", False, "2"))
        Assert.Equal("Login Name already exists", SaveUser(0, "admin", "pw", False, "2"))
        ' User id 1 is the logged-in admin, as the test expects, so saving it is refused even with
        ' no password typed.
        Assert.Equal("You can't edit yourself.", SaveUser(1, "admin", "", True, ""))

        Admin.Get("/Manage/EditUserPermissions.aspx?Id=1")
        ' Posts back whatever the hidden password field holds, so the refusal can only come from
        ' editing oneself.
        Admin.PostBack("txt_EditPassword", Field("Hdn_EditLoginPassword"), "btnSave", "Save")
        Assert.Contains(">You can't edit yourself.<", Admin.Page)
    End Sub

End Class
