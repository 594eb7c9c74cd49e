Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebParts
Imports System.Web.UI.HtmlControls
Imports System.Web.Configuration

Partial Class header
    Inherits System.Web.UI.UserControl

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        HttpContext.Current.Response.Cache.SetAllowResponseInBrowserHistory(False)
        HttpContext.Current.Response.Cache.SetCacheability(HttpCacheability.NoCache)
        HttpContext.Current.Response.Cache.SetNoServerCaching()
        HttpContext.Current.Response.Cache.SetNoStore()
        Response.Cache.SetExpires(DateTime.Now.AddSeconds(60))
        Response.Cache.SetValidUntilExpires(True)


        ' Opening a page by typing its address sends no referrer, so only the Default page can be
        ' reached directly. UrlReferrer segments are never empty strings, so LastPage stays ""
        ' only when no referrer was sent.
        If Not Request.FilePath.Contains("Default") Then
            Dim LastPage As String = ""
            If Not Request.UrlReferrer Is Nothing Then
                LastPage = Request.UrlReferrer.Segments(Request.UrlReferrer.Segments.Length - 1)
            End If
            If LastPage = "" Then
                Response.Redirect("~/LogOut.aspx")
            End If
        End If

        If Session("LoginUser") Is Nothing Then
            Response.Redirect("~/LogOut.aspx")
        Else
            If Session("LoginUser") Is Nothing Then
                Response.Write("<script type='text/javascript'>window.parent.location.href='../Main.aspx'</script>")
            End If
        End If


    End Sub
End Class
