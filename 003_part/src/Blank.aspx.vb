' Sends the request to the logout page unless the session and the request cookie both hold an auth
' token and the two values match.
Partial Class Blank
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Session("AuthToken") Is Nothing AndAlso Not Request.Cookies("AuthToken") Is Nothing Then
            If Not Session("AuthToken").ToString.Equals(Request.Cookies("AuthToken").Value) Then
                Response.Redirect("~/LogOut.aspx")
            End If
        Else
            ' A missing token on either side also logs out.
            Response.Redirect("~/LogOut.aspx")
        End If
    End Sub

End Class
