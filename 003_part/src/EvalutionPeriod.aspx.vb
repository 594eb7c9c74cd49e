' Shows a message window saying how many days remain in the evaluation period, using the count
' from the query string. It first applies the same AuthToken check as the other pages, and its OK
' button goes to Main.aspx.
Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebParts
Imports System.Web.UI.HtmlControls
Imports System.Web.Configuration

Partial Class Admin_EvalutionPeriod
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Session("AuthToken") Is Nothing AndAlso Not Request.Cookies("AuthToken") Is Nothing Then
            If Not Session("AuthToken").ToString.Equals(Request.Cookies("AuthToken").Value) Then
                Response.Redirect("~/LogOut.aspx")
            End If
        Else
            Response.Redirect("~/LogOut.aspx")
        End If
        If Not IsPostBack Then
            ' QueryString(0) reads the first parameter whatever its name, so the caller must put
            ' the day count first. HtmlEncode keeps the value from turning into markup in the
            ' label.
            Dim ReminderDays As String = Request.QueryString(0)
            lbl_Evalution.Text = "Evaluation period will be expired in " + HttpUtility.HtmlEncode(ReminderDays) + " days."
            wnd_EvalutionPeriodMessageWindow.Visible = True
            wnd_EvalutionPeriodMessageWindow.VisibleOnLoad = True
        End If

    End Sub
    Protected Sub btn_EvalutionOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_EvalutionOk.Click
        Response.Redirect("~/Main.aspx")
    End Sub
End Class
