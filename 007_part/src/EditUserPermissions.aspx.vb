' Code-behind for a page that edits another user's login, role, admin flag and permissions. On
' first load it checks that the session and cookie auth tokens match, stores the target and acting
' user ids in hidden fields, renders a checkbox permission tree, and fills the fields from
' UserManagement. A startup script then ticks the tree from the comma-separated permission ids in
' Hdn_EditPermissionsId. On save, that hidden list is parsed into the user's PermissionList and
' sent with the other fields to UserManagement.UpdateUser, and the page reloads the user on
' success.
Imports eBioServerLibrary.Data.Admin
Imports eBioServerLibrary.Data.Common
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.Data.Manage

Imports eBioServerLibrary.Manage
Imports System.Collections.Generic
Imports System.Data
Imports obout_ASPTreeView_2_NET

Partial Class Manage_EditUserPermissions
    Inherits System.Web.UI.Page

    Public IsDirty As Boolean = False
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The token must be present in both the session and the cookie and must be equal; if
        ' either is missing or they differ, the request is redirected to logout.
        If Not (Session("AuthToken") Is Nothing) AndAlso Not Request.Cookies("AuthToken") Is Nothing Then
            If Not Session("AuthToken").ToString().Equals(Request.Cookies("AuthToken").Value) Then

                Response.Redirect("~/LogOut.aspx")
            End If
        Else

            Response.Redirect("~/LogOut.aspx")
        End If
        If Not Page.IsPostBack Then

            Hdn_EditLoginUserId.Value = CType(Session("LoginUser"), User).UserId

            Dim rnumb As System.Random
            Dim trnumb As String = ""
            rnumb = New Random
            ' This number is kept in the session so that btnSave_Click can strip as many leading
            ' characters from an entered password as the number has digits.
            Session("rnumb") = rnumb.Next
            trnumb = Convert.ToString(Session("rnumb"))
            ' Only an admin acting user can change the admin checkbox; for anyone else it shows
            ' the loaded value read-only.
            If CType(Session("LoginUser"), User).IsAdmin Then

                chkEditIsAdmin.Enabled = True
            Else
                chkEditIsAdmin.Enabled = False
            End If
            ' The target id is copied into a hidden field so that postbacks, which skip this
            ' block, still know which user is being edited.
            Hdn_EditUserId.Value = Request.QueryString("Id").ToString()
            LoadPermission()

            getUserPermissions()
        End If
    End Sub
    Private Sub CheckUserCompanies()
        Dim UserCompanies As String = Hdn_EditCompaniesId.Value
        Dim Arr_comp() As String = UserCompanies.Split(",")
    End Sub
    Private Sub getUserPermissions()

        Hdn_EditPermissionsId.Value = ""
        Dim err As New ErrorObj
        Dim dvUserPermissions As New DataView
        ' The rows are read in a loop, so login and role come from the last row, and the admin
        ' checkbox reflects the last row's IsAdmin value.
        UserManagement.GetUsersPermissionsForWeb(dvUserPermissions, err, Hdn_EditUserId.Value)
        If err.Message <> "" Then
        Else
            For Each dr As DataRow In dvUserPermissions.Table.Rows


                txt_EditLogin.Text = dr("LoginName").ToString()
                txt_EditPassword.Text = ""
                ' The stored password is kept in the session under the target id because the
                ' password box is cleared; save falls back to it when the box stays blank.
                Session("LoginPassword" & Hdn_EditUserId.Value) = dr("LoginPassword").ToString()
                txt_EditRoleName.Text = dr("RoleName").ToString()
                ' A row whose IsAdmin is "-1" adds no permission id. Any other row appends its id,
                ' so rows with ids 3 and 5 build ",3,5", which the trim after the loop turns into
                ' "3,5".
                If dr("IsAdmin") = "-1" Then
                    chkEditIsAdmin.Checked = True
                Else
                    Hdn_EditPermissionsId.Value = Hdn_EditPermissionsId.Value & "," & dr.Item("PermissionId")
                    chkEditIsAdmin.Checked = False
                End If

            Next
            Hdn_EditPermissionsId.Value = Hdn_EditPermissionsId.Value.TrimStart(",")
            ' SelectPermissions runs in the browser after the tree markup from LoadPermission is
            ' on the page and uses the hidden id list to tick boxes.
            Page.ClientScript.RegisterStartupScript(Me.GetType(), "alert", "SelectPermissions();", True)

        End If

    End Sub
    Private Sub LoadCompany()

        Dim error1 As New ErrorObj
        Dim list1 As New ArrayList
    End Sub
    ''' <summary>
    ''' Builds the tree from raw checkbox HTML. Each box carries a number in its name attribute and
    ''' calls ob_t2c on click, and the rendered HTML is assigned to EditTreeview.
    ''' </summary>
    Public Sub LoadPermission()
        EditTreeview.Text = ""
        Dim permissionTree As Tree
        Dim Pstr As String
        permissionTree = New Tree()
        Pstr = "<input class='c' type='checkbox' id='chk_AllPermission' enableviewstate='true' onclick='ob_t2c(this)'>All Permissions"
        permissionTree.AddRootNode("Permissions", True, "book.gif")

        Pstr = "<input class='c' type='checkbox' name='1'  runat='server' id='chk_Users' onclick='ob_t2c(this)'>Users"

        ' The Users checkbox is added under root with key "Branches", so the four user-action
        ' boxes that follow nest beneath it.
        permissionTree.Add("root", "Branches", Pstr, False)
        Pstr = "<input class='c' type='checkbox' name='2' runat='server'  id='chk_ViewUsers' onclick='ob_t2c(this)'>View Users"

        permissionTree.Add("Branches", "ViewBranches", Pstr)
        Pstr = "<input class='c' type='checkbox' name='3' runat='server'  id='chk_AddUsers' onclick='ob_t2c(this)'>Add Users"
        permissionTree.Add("Branches", "EditBranches", Pstr)
        Pstr = "<input class='c' type='checkbox' name='4' runat='server'  id='chk_EditUsers' onclick='ob_t2c(this)'>Edit Users"
        permissionTree.Add("Branches", "DeleteBranches", Pstr)

        Pstr = "<input class='c' type='checkbox' name='5' runat='server'  id='chk_DeleteUsers' onclick='ob_t2c(this)'>Delete Users"
        permissionTree.Add("Branches", "ViewBranches", Pstr)

        Pstr = "<input class='c' type='checkbox' id='chk_DeviceManagement' name='76'  runat='server'    onclick='ob_t2c(this)'>Device Management"
        permissionTree.Add("root", "r1", Pstr, False)

        Pstr = "<input class='c' type='checkbox' id='chk_Utilities' name='89'  runat='server'    onclick='ob_t2c(this)'>Utilities"
        permissionTree.Add("root", "r1", Pstr, False)


        permissionTree.FolderIcons = "../styles/tree2/icons"
        permissionTree.FolderScript = "../styles/tree2/script"
        permissionTree.FolderStyle = "../styles/tree2/style/Classic"
        permissionTree.SelectedEnable = False
        permissionTree.ShowIcons = True
        permissionTree.Width = "230px"
        permissionTree.Height = "195px"
        EditTreeview.Text = permissionTree.HTML()

    End Sub

    Public Sub ShowMessage(ByVal Msg)
        Dim cstext1 As String = "<script language=JavaScript> alert('" & Msg & "'); <" & "/script>"
        Page.RegisterStartupScript("regJSval", cstext1)
    End Sub
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim err As New ErrorObj
        Dim editUser As New User
        ' Saving requires "EditUsers" in the acting user's permission names; otherwise the request
        ' redirects before any field is read.
        If Not CType(Session("LoginUser"), User).PermissionNameList.Contains("EditUsers") Then
            Response.Redirect("~/UserPermissions.aspx")
        End If
        editUser.UserId = Hdn_EditUserId.Value
        ' A user cannot save changes to their own account through this page.
        If CType(Session("LoginUser"), User).UserId = editUser.UserId Then

            Label1.Text = "You can't edit yourself."
            Exit Sub
        End If

        Dim count As Integer = 0
        Dim companyList As New ArrayList
        Hdn_EditPermissionsId.Value = Hdn_EditPermissionsId.Value.TrimEnd(",")
        Dim PermissionListStr As String() = Hdn_EditPermissionsId.Value.ToString().Split(",")

        Dim selPermission As String
        Dim PermissionList As New ArrayList
        ' Empty entries are dropped, so an empty hidden field produces an empty permission list.
        For Each selPermission In CType(Hdn_EditPermissionsId.Value, String).Split(",")
            If selPermission <> "" Then
                PermissionList.Add(selPermission)

            End If
        Next
        editUser.Login = Trim(txt_EditLogin.Text)
        editUser.Password = Session("LoginPassword" & editUser.UserId)

        If Trim(txt_EditPassword.Text) <> "" Then
            ' Removes as many leading characters as the session number has digits; for example,
            ' with 1804289383 (10 digits), "1804289383secret" becomes "secret". Text shorter than
            ' that digit count makes Remove throw.
            editUser.Password = txt_EditPassword.Text.Remove(0, Session("rnumb").ToString().Length)
        End If
        editUser.RoleName = Trim(txt_EditRoleName.Text)
        editUser.IsAdmin = chkEditIsAdmin.Checked
        editUser.AccessInvisible = True

        editUser.PermissionList = PermissionList


        ' A zero id means no user was chosen, so nothing is sent to UpdateUser.
        If (editUser.UserId = 0) Then
            Label1.Text = "User not selected from grid"
            Exit Sub
        End If
        ' The acting user is passed along with the edited user, and any failure comes back through
        ' err.Message.
        UserManagement.UpdateUser(editUser, CType(Session.Item("LoginUser"), User), err)


        If err.Message <> "" Then

            Label1.Text = err.Message
            IsDirty = True
            Exit Sub
        Else
            Label1.Text = "User Updated Successfully. "
            ' Reloading refreshes the fields and the session password, and registers the selection
            ' script again for the saved permissions.
            getUserPermissions()
            IsDirty = False
        End If

    End Sub
End Class
