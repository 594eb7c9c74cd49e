' Manages the list of work codes. On first load the page checks the user's permission, fills a
' code dropdown with 0–254 and binds the grid. Grid events share the hidden Hdn_WorkCodeId field:
' empty means add, filled means update, and delete reads its target from the same field. Each
' result is returned through the grid record's "Error" field.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports eBioServerLibrary
Imports eBioServerLibrary.Data
Imports eBioServerLibrary.Utilities
Imports Obout.Grid

Partial Class Manage_WorkCode
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Session("AuthToken") IsNot Nothing AndAlso
            Request.Cookies.Item("AuthToken") IsNot Nothing Then

            If Not Session("AuthToken").ToString.Equals(Request.Cookies.Item("AuthToken").Value) Then
                Response.Redirect("~/LogOut.aspx")
            End If
        Else
            Response.Redirect("~/LogOut.aspx")
        End If

        ' Setup runs on the first request only; postbacks keep the dropdown items and the grid
        ' through view state and the grid's own events.
        If Not IsPostBack Then
            CheckPermission()
            LoadWorkCode()
            PopulateDatagrid()
        End If

    End Sub

    Sub CheckPermission()
        Dim User As Admin.User
        User = CType(Session("LoginUser"), Admin.User)

        ' Users without the "ManageWorkCode" permission are sent to the permissions page.
        If Not User.PermissionNameList.Contains("ManageWorkCode") Then
            Response.Redirect("~/UserPermissions.aspx")
        End If
    End Sub

    Sub LoadWorkCode()

        ' Adds 255 items, 0 through 254 inclusive.
        For i As Integer = 0 To 254

            drp_WorkCode.Items.Add(i)
        Next

    End Sub

    Private Sub PopulateDatagrid()


        Dim DS_Val As New DataView
        Dim Err As New Common.ErrorObj


        Manage.WorkCodeManagement.GetWorkCodeList(DS_Val, Err)
        If Err.Message <> "" Then
            ShowMessage(Err.Message)
            Exit Sub
        End If


        Dg_WorkCode.DataSource = DS_Val
        Dg_WorkCode.DataBind()

    End Sub

    ''' <summary>
    ''' Returns both success and failure text through the record's "Error" field.
    ''' </summary>
    Sub InsertRecord(ByVal sender As Object, ByVal e As GridRecordEventArgs)

        Dim Err As New Common.ErrorObj
        Dim WorkCode As New Master.WorkCode
        WorkCode.WorkCode = drp_WorkCode.SelectedValue
        WorkCode.WorkCodeName = Trim(txt_WorkCodeName.Text)
        WorkCode.Description = txt_Description.Text

        If Hdn_WorkCodeId.Value = "" Then

            Manage.WorkCodeManagement.AddWorkCode(WorkCode, Err)

            If Err.Message <> "" Then
                e.Record("Error") = Err.Message
            Else
                Lbl_InvalidError.ForeColor = Drawing.Color.Blue
                e.Record("Error") = "WorkCode Added Successfully. "
            End If

        Else
            ' On update, the hidden id replaces the dropdown choice, so the code being edited
            ' cannot be changed here.
            WorkCode.WorkCode = Hdn_WorkCodeId.Value
            Manage.WorkCodeManagement.UpdateWorkCode(WorkCode, Err)

            If Err.Message <> "" Then
                e.Record("Error") = Err.Message
            Else
                Lbl_InvalidError.ForeColor = Drawing.Color.Blue
                e.Record("Error") = "WorkCode Updated Successfully. "
            End If

        End If
    End Sub


    ''' <summary>
    ''' Reloads the list after grid changes.
    ''' </summary>
    Sub RebindGrid(ByVal sender As Object, ByVal e As EventArgs)
        PopulateDatagrid()
    End Sub

    Sub DeleteRecord(ByVal sender As Object, ByVal e As GridRecordEventArgs)



        Dim Err As New Common.ErrorObj
        ' The hidden value must be numeric to convert; the round trip normalises it, for example
        ' "07" becomes "7".
        Dim WorkCodeId As Integer = Hdn_WorkCodeId.Value
        Dim strWorkCode As String = WorkCodeId

        Manage.WorkCodeManagement.DeleteWorkCode(strWorkCode, Err)

        If Err.Message <> "" Then
            e.Record("Error") = Err.Message
        Else
            e.Record("Error") = "Work Code Deleted Successfully. "
        End If


    End Sub

    Sub ShowMessage(ByVal Msg As String)

        ' Strips single quotes so the text stays inside the quoted alert string, for example
        ' "can't" shows as "cant".
        Msg = Msg.Replace("'", "")
        Dim msgscript As String = "<script language=JavaScript> alert('" & Msg & "'); </script>"

        Page.RegisterStartupScript("regJSval", msgscript)


    End Sub

End Class
