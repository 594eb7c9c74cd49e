' Server page that lets a signed-in user list, add, update and delete system users through an
' Obout grid and a permission tree. Page_Load first requires the session and cookie auth tokens to
' match and a LoginUser in session, then applies permission rules to the grid columns. On the
' first request it stores the viewer's id and a random number in session, binds the grid and
' renders the tree. Grid callbacks then read the hidden fields and text boxes, check permissions
' again, call UserManagement and report the outcome through the record's Error field and IsDirty.
' ParseGrid caches each user's stored password in session under its user id, and InsertRecord
' falls back to that value when no new password is typed.
Imports Microsoft.VisualBasic
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Data
Imports eBioServerLibrary.Data.Admin
Imports System.Collections

Public Class Admin_Users2
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected WithEvents MyHeader As header
    Protected Column0 As Obout.Grid.Column
    Protected Column1 As Obout.Grid.Column
    Protected Column2 As Obout.Grid.Column
    Protected Column3 As Obout.Grid.Column
    Protected Column4 As Obout.Grid.Column
    Protected Column6 As Obout.Grid.Column
    Protected Column7 As Obout.Grid.Column
    Protected WithEvents tplEditBtn As Obout.Grid.GridTemplate
    Protected WithEvents tplDeleteBtn As Obout.Grid.GridTemplate
    Protected WithEvents tplAddBtn As Obout.Grid.GridTemplate
    Protected WithEvents grid_SystemUsers As Obout.Grid.Grid
    Protected WithEvents txt_Login As System.Web.UI.WebControls.TextBox
    Protected WithEvents txt_Password As System.Web.UI.WebControls.TextBox
    Protected WithEvents txt_RoleName As System.Web.UI.WebControls.TextBox
    Protected WithEvents TreeView As System.Web.UI.WebControls.Literal
    Protected WithEvents div_tree As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lst_Permissions As System.Web.UI.HtmlControls.HtmlSelect
    Protected WithEvents lnk_PermissionsSelectAll As System.Web.UI.WebControls.HyperLink
    Protected WithEvents lnk_PermissionsDeSelectAll As System.Web.UI.WebControls.HyperLink
    Protected WithEvents chkIsAdmin As System.Web.UI.WebControls.CheckBox
    Protected WithEvents Lbl_InvalidError As System.Web.UI.WebControls.Label
    Protected WithEvents Hdn_UserId As System.Web.UI.WebControls.HiddenField
    Protected WithEvents Hdn_LoginUserId As System.Web.UI.WebControls.HiddenField
    Protected WithEvents Hdn_PermissionsId As System.Web.UI.WebControls.HiddenField
    Protected WithEvents Hdn_CompaniesId As System.Web.UI.WebControls.HiddenField
    Protected WithEvents Flyout1 As OboutInc.Flyout2.Flyout
    Protected WithEvents form1 As System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' Set to True when an add, update or delete reports an error and to False when it succeeds; a
    ''' new page instance is created for each request, so the value never carries over.
    ''' </summary>
    Public IsDirty As Boolean = False
#Region "Events"

#Region "page load"
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Both the session token and the cookie must exist and be equal; any other case redirects
        ' to LogOut, and Response.Redirect ends the response, so nothing below runs.
        If Session("AuthToken") IsNot Nothing AndAlso Request.Cookies("AuthToken") IsNot Nothing Then
            If Not Session("AuthToken").ToString().Equals(Request.Cookies("AuthToken").Value) Then
                Response.Redirect("~/LogOut.aspx")

            End If
        Else
            Response.Redirect("~/LogOut.aspx")
        End If

        ' The script changes the parent window's location, so the logout reaches the frame that
        ' hosts this page; Exit Sub stops the casts below from running on a null user.
        If Session("LoginUser") Is Nothing Then
            Response.Write("<script type='text/javascript'>window.parent.location.href='../LogOut.aspx'</script>")
            Exit Sub
        End If

        ' Runs on every request, postbacks included, because the column header and delete settings
        ' are not kept between requests.
        CheckPermission()
        If Not (Page.IsPostBack) Then
            Hdn_LoginUserId.Value = DirectCast(Session("LoginUser"), User).UserId
            Dim rand As Random
            Dim dataRand As String = ""
            ' Random.Next returns a non-negative Int32, and InsertRecord later strips as many
            ' leading characters from the typed password as this number has digits; for example
            ' 123456789 gives 9.
            rand = New Random()
            Session("rnumb") = rand.Next()
            dataRand = Convert.ToString(Session("rnumb"))
            ' Only an admin viewer can change the admin flag of the user being edited.
            If (DirectCast(Session("LoginUser"), User).IsAdmin) Then
                chkIsAdmin.Enabled = True
            Else
                chkIsAdmin.Enabled = False
            End If
            populateGrid()
            LoadCompany()
            LoadPermission()

        End If
    End Sub
#End Region

#End Region

#Region "Methods"
    ''' <summary>
    ''' A viewer without ViewUsers is sent to UserPermissions.aspx before any grid setup takes
    ''' place.
    ''' </summary>
    Public Sub CheckPermission()
        If (Not (CType(Session("LoginUser"), User).PermissionNameList.Contains("ViewUsers"))) Then
            Response.Redirect("~/UserPermissions.aspx")
        End If


        ' Without DeleteUsers, the first column headed "Delete" loses its header and its delete
        ' action, and the loop stops at that match.
        If (Not (CType(Session("LoginUser"), User).PermissionNameList.Contains("DeleteUsers"))) Then
            Dim i As Integer = 0
            While i < (grid_SystemUsers.Columns.Count)
                If (grid_SystemUsers.Columns(i).HeaderText = "Delete") Then
                    grid_SystemUsers.Columns(i).HeaderText = ""
                    grid_SystemUsers.Columns(i).AllowDelete = False
                    Exit While
                End If
                i = i + 1
            End While
        End If

        ' Blanks every remaining "Edit" or "Delete" header whatever the viewer's permissions, so
        ' those headers always end up blank; the delete action itself stays on when DeleteUsers is
        ' held.
        Dim k As Integer = 0
        While k < (grid_SystemUsers.Columns.Count)
            If (grid_SystemUsers.Columns(k).HeaderText = "Delete" Or grid_SystemUsers.Columns(k).HeaderText = "Edit") Then
                grid_SystemUsers.Columns(k).HeaderText = ""
            End If
            k = k + 1


        End While
    End Sub

    ''' <summary>
    ''' Fills a DataView from GetUsersListForWeb1; a non-empty error message leaves the grid unbound
    ''' and shows no error.
    ''' </summary>
    Public Sub populateGrid()
        Dim objDataView As DataView

        Dim objErr As eBioServerLibrary.Data.Common.ErrorObj = New eBioServerLibrary.Data.Common.ErrorObj()
        objDataView = New DataView()
        eBioServerLibrary.Manage.UserManagement.GetUsersListForWeb1(objDataView, False, objErr)
        If Not objErr.Message = "" Then
            Exit Sub
        Else
            ParseGrid(objDataView)
        End If
    End Sub


    ''' <summary>
    ''' The source view can hold several rows for one user. A first pass collects the distinct
    ''' UserIds in the order they first appear. For each id the view is filtered and every matching
    ''' row is copied into a new DataRow, but only the last copy is added. For example, three rows
    ''' for user 5 produce three NewRow calls, and only the third reaches the grid.
    ''' </summary>
    Public Sub ParseGrid(ByVal objdataview As DataView)
        Dim dr As DataRow
        Dim ColumnName As String
        ColumnName = ""
        Dim dt As New DataTable
        Dim FItems As String = ""
        dt.Columns.Add("UserId")
        dt.Columns.Add("LoginName")
        dt.Columns.Add("RoleName")
        dt.Columns.Add("IsAdmin")
        dt.Columns.Add("AccessI")
        dt.Columns.Add("CompaniesIds")
        dt.Columns.Add("PermissionsIds")
        Dim list As New ArrayList
        Dim UIDt As Integer
        If objdataview.Table IsNot Nothing Then
            For Each fromRow As DataRow In objdataview.Table.Rows

                ' CType throws if UserId is DBNull or not numeric, and then the whole grid load
                ' fails.
                UIDt = CType(fromRow("UserId"), Integer)
                If Not list.Contains(UIDt) Then
                    list.Add(UIDt)
                End If
            Next
        End If


        Dim UserId As Integer
        Dim arrAsObject() As Object
        arrAsObject = list.ToArray()

        Dim i As Integer
        Dim dvr As DataRowView
        ' When there are no users the loop does not run, and the grid binds to an empty table with
        ' the seven columns above.
        For i = 0 To arrAsObject.Length - 1
            UserId = CType(arrAsObject(i), Integer)
            ' Changes the RowFilter on the caller's DataView, which is left filtered to the last
            ' user once the method returns.
            objdataview.RowFilter = "UserId=" & UserId
            ColumnName = ""
            For Each dvr In objdataview
                dr = dt.NewRow()
                dr("UserId") = dvr("UserId")
                dr("LoginName") = dvr("LoginName")
                dr("RoleName") = dvr("RoleName")
                dr("IsAdmin") = dvr("IsAdmin")
                dr("AccessI") = dvr("AccessI")
                dr("CompaniesIds") = ""
                ' FItems is never changed in this method, so every row gets its initial value.
                dr("PermissionsIds") = FItems
                ' Overwritten for each matching row, so the session ends up holding the last row's
                ' password for each user; InsertRecord reads this key.
                Session("LoginPassword" & dvr("UserId")) = dvr("LoginPassword").ToString()
            Next
            dt.Rows.Add(dr)
        Next

        grid_SystemUsers.DataSource = dt
        grid_SystemUsers.DataBind()
    End Sub

    Private Sub LoadCompany()
        Dim objList As ArrayList
        Dim objErr As eBioServerLibrary.Data.Common.ErrorObj = New eBioServerLibrary.Data.Common.ErrorObj()
        objList = New ArrayList()
    End Sub

    ''' <summary>
    ''' Builds the permission tree as HTML with the Obout tree component and places it in the
    ''' TreeView literal, so each checkbox is plain markup rather than a server control.
    ''' </summary>
    Public Sub LoadPermission()
        Dim strText As String
        TreeView.Text = ""

        Dim tree As New obout_ASPTreeView_2_NET.Tree()
        strText = "<input class='c' type='checkbox' id='chk_AllPermission' enableviewstate='true' onclick='ob_t2c(this)'>All Permissions"
        ' Creates the node that the top-level entries below attach to by the id "root".
        tree.AddRootNode("Permissions", True, "book.gif")

        strText = "<input class='c' type='checkbox' name='1'  runat='server' id='chk_Users' onclick='ob_t2c(this)'>Users"
        ' The user-permission checkboxes below hang under this node through its id "Branches".
        tree.Add("root", "Branches", strText, False)
        strText = "<input class='c' type='checkbox' name='2' runat='server'  id='chk_ViewUsers' onclick='ob_t2c(this)'>View Users"
        tree.Add("Branches", "ViewBranches", strText)
        strText = "<input class='c' type='checkbox' name='3' runat='server'  id='chk_AddUsers' onclick='ob_t2c(this)'>Add Users"
        tree.Add("Branches", "EditBranches", strText)
        strText = "<input class='c' type='checkbox' name='4' runat='server'  id='chk_EditUsers' onclick='ob_t2c(this)'>Edit Users"
        tree.Add("Branches", "DeleteBranches", strText)
        strText = "<input class='c' type='checkbox' name='5' runat='server'  id='chk_DeleteUsers' onclick='ob_t2c(this)'>Delete Users"
        tree.Add("Branches", "ViewBranches", strText)

        strText = "<input class='c' type='checkbox' id='chk_DeviceManagement' name='76'  runat='server'    onclick='ob_t2c(this)'>Device Management"
        tree.Add("root", "r1", strText, False)

        strText = "<input class='c' type='checkbox' id='chk_Utilities' name='89'  runat='server'    onclick='ob_t2c(this)'>Utilities"
        tree.Add("root", "r1", strText, False)


        ' The icon, script and style folders are relative to this page, one level up.
        tree.FolderIcons = "../styles/tree2/icons"
        tree.FolderScript = "../styles/tree2/script"
        tree.FolderStyle = "../styles/tree2/style/Classic"
        tree.SelectedEnable = False
        tree.ShowIcons = True
        tree.Width = "230px"
        tree.Height = "195px"

        TreeView.Text = tree.HTML()

    End Sub

#Region "obout GridMEthods"
    ''' <summary>
    ''' Handles both insert and update: a Hdn_UserId of 0 means a new user, and any other value
    ''' updates that user.
    ''' </summary>
    Public Sub InsertRecord(ByVal sender As Object, ByVal e As Obout.Grid.GridRecordEventArgs)
        Dim objErr As eBioServerLibrary.Data.Common.ErrorObj = New eBioServerLibrary.Data.Common.ErrorObj()

        Dim objUser As User

        objUser = New User()

        ' CType throws if the hidden field is empty or not numeric.
        objUser.UserId = CType(Hdn_UserId.Value, Integer)
        ' Adding needs AddUsers and updating needs EditUsers; a missing permission redirects away.
        If Not DirectCast(Session("LoginUser"), User).PermissionNameList.Contains(If(objUser.UserId = 0, "AddUsers", "EditUsers")) Then
            Response.Redirect("~/UserPermissions.aspx")
        End If
        ' Stops the viewer from changing their own account; the message goes back through the
        ' record's Error field.
        If Hdn_LoginUserId.Value = objUser.UserId Then
            e.Record("Error") = "You can't edit yourself."
        Else
            Dim intCheckedCount As Integer = 0
            Dim list As ArrayList = New ArrayList
            Dim strPermissionIds As String = Hdn_PermissionsId.Value.ToString
            Dim Perarr() As String = strPermissionIds.Split(",")
            Dim PermissionList As ArrayList = New ArrayList
            Dim PermissionId As String

            ' Splits the comma list and drops empty entries, so "3,5," becomes "3" and "5".
            For Each PermissionId In Hdn_PermissionsId.Value.Split(",")
                If Not PermissionId = "" Then
                    PermissionList.Add(PermissionId)
                End If

            Next
            objUser.Login = Trim(txt_Login.Text)
            ' Defaults to the password cached by ParseGrid, so a blank password box keeps the
            ' stored password.
            objUser.Password = Session("LoginPassword" & objUser.UserId)
            If (Trim(txt_Password.Text) <> "") Then
                ' Removes a prefix as long as the session number; with rnumb 123456789 a box
                ' holding "123456789secret" yields "secret". Remove throws if the text is shorter
                ' than the prefix. Blank is checked on the trimmed text, but the prefix is removed
                ' from the untrimmed text.
                objUser.Password = txt_Password.Text.Remove(0, Session("rnumb").ToString().Length)
            End If

            objUser.RoleName = Trim(txt_RoleName.Text)
            objUser.IsAdmin = chkIsAdmin.Checked()
            objUser.AccessInvisible = True
            objUser.PermissionList = PermissionList
            If (objUser.UserId = 0) Then
                '''''''''''''''''''''''''''''''''''Insert'''''''''''''''''''''''''''''''''''''
                eBioServerLibrary.Manage.UserManagement.AddUser(objUser, objErr)
                If Not objErr.Message = "" Then
                    e.Record("Error") = objErr.Message
                    IsDirty = True
                Else
                    Lbl_InvalidError.ForeColor = System.Drawing.Color.Blue
                    e.Record("Error") = "User Added Successfully."
                    IsDirty = False
                End If
            Else
                '''''''''''''''''''''''''''''''''''''''''Update'''''''''''''''

                eBioServerLibrary.Manage.UserManagement.UpdateUser(objUser, DirectCast(Session("LoginUser"), User), objErr)


                ' UpdateUser also receives the session user; its error message, if any, is passed
                ' back to the grid as it stands.
                If Not objErr.Message = "" Then
                    e.Record("Error") = objErr.Message
                    IsDirty = True
                Else
                    e.Record("Error") = "User Updated Successfully. "
                    IsDirty = False
                End If

            End If
        End If


    End Sub


    ''' <summary>
    ''' Needs DeleteUsers, and blocks deleting the viewer's own account by comparing against the
    ''' session user's id.
    ''' </summary>
    Public Sub DeleteRecord(ByVal sender As Object, ByVal e As Obout.Grid.GridRecordEventArgs)
        Dim objErr As eBioServerLibrary.Data.Common.ErrorObj = New eBioServerLibrary.Data.Common.ErrorObj()
        If Not DirectCast(Session("LoginUser"), User).PermissionNameList.Contains("DeleteUsers") Then
            Response.Redirect("~/UserPermissions.aspx")
        End If

        Dim UserId As Integer
        ' The implicit string-to-Integer conversion throws if Hdn_UserId is empty.
        UserId = Hdn_UserId.Value
        If DirectCast(Session("LoginUser"), User).UserId = UserId Then
            e.Record("Error") = "You can't Delete yourself."
        Else
            eBioServerLibrary.Manage.UserManagement.DeleteUser(UserId, objErr)
            If Not objErr.Message = "" Then
                e.Record("Error") = objErr.Message
                IsDirty = True
            Else
                e.Record("Error") = "User Deleted Successfully. "
                IsDirty = False
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Registers an alert under the fixed key "regJSval"; ASP.NET ignores a second registration
    ''' with the same key, so only the first message in a request is shown.
    ''' </summary>
    Public Sub ShowMessage(ByVal Msg) 'Function to display message to user on page.

        Dim strScriptText As String
        strScriptText = "<script language=JavaScript> alert('" & Msg & "'); <" & "/script>"
        Page.RegisterStartupScript("regJSval", strScriptText)

    End Sub

    ''' <summary>
    ''' Reloads users from the data layer, which also refreshes the passwords cached in session.
    ''' </summary>
    Public Sub RebindGrid(ByVal sender As Object, ByVal e As System.EventArgs)
        populateGrid()
    End Sub

#End Region

End Class
