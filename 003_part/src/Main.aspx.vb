' Serves the main page with caching turned off, logging out any session without a LoginUser and,
' for paths not containing Default, any request that arrives with no referrer.
Imports System.Web
Imports eBioServerLibrary.Data.Admin
Imports eBioServerLibrary.Data.Field
Imports eBioServerLibrary.Data.Common


Partial Class Main
    Inherits System.Web.UI.Page


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Keeps the response out of browser history and every cache.
        HttpContext.Current.Response.Cache.SetAllowResponseInBrowserHistory(False)
        HttpContext.Current.Response.Cache.SetCacheability(HttpCacheability.NoCache)
        HttpContext.Current.Response.Cache.SetNoServerCaching()
        HttpContext.Current.Response.Cache.SetNoStore()

        Response.Cache.SetExpires(DateTime.Now.AddSeconds(60)) 'secs
        Response.Cache.SetValidUntilExpires(True)

        Dim strURL As String

        If Not Request.FilePath.Contains("Default") Then
            strURL = ""
            If Not Request.UrlReferrer Is Nothing Then
                ' Takes the referrer's last URL segment; only whether it is empty matters below.
                strURL = Request.UrlReferrer.Segments(Request.UrlReferrer.Segments.Length - 1)
            End If
            If strURL = "" Then
                Response.Redirect("~/LogOut.aspx")
            End If
        End If

        If Session("LoginUser") Is Nothing Then
            Response.Redirect("~/LogOut.aspx")
            Exit Sub
        End If


        If Not IsPostBack Then

        End If


    End Sub

    Public Sub EnableDisableMenuItem()

        ' Requires MasterSettings in the session; when it is absent the cast gives Nothing and
        ' reading IsFixedShift throws.
        Dim objMasterSettings As MasterSettings = CType(Session("MasterSettings"), MasterSettings)

        If objMasterSettings.IsFixedShift Then
        End If

    End Sub

End Class
