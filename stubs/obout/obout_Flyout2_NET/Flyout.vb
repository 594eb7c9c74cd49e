' Stand-in for the Obout flyout control (assembly obout_Flyout2_NET), written from how this project's
' pages and markup use it. Flyout: a floating box drawn around its child controls, hidden until opened.
' On the client the element whose id is the flyout's ClientID has .Open(x, y), which shows it at that
' point of the window and makes it the global obFlyMenu, and .Close(). The other markup attributes
' (Position, MaxHeight, MaxWidth, MarginTop, MarginLeft, ExpandEffect, CollapseEffect, ExpandDuration,
' CollapseDuration, ExpandOnMouseOver) are accepted and have no effect here.

Namespace OboutInc.Flyout2

    <ParseChildren(False), PersistChildren(True)>
    Public Class Flyout
        Inherits WebControl

        Public Property Position As String = ""
        Public Property MaxHeight As Integer
        Public Property MaxWidth As Integer
        Public Property MarginTop As Integer
        Public Property MarginLeft As Integer
        Public Property ExpandEffect As String = ""
        Public Property CollapseEffect As String = ""
        Public Property ExpandDuration As Integer
        Public Property CollapseDuration As Integer
        Public Property ExpandOnMouseOver As Boolean

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            Dim Id As String = ClientID
            writer.Write("<div id=""" & Id & """ class=""ob_flyout"" style=""display:none;position:fixed;z-index:1002;background:#fff;border:1px solid #888;padding:4px"">")
            RenderChildren(writer)
            writer.Write("</div>")
            writer.Write("<script type=""text/javascript"">(function(){var f=document.getElementById('" & Id & "');" &
                         "f.Open=function(x,y){f.style.left=x+'px';f.style.top=y+'px';f.style.display='block';window.obFlyMenu=f;};" &
                         "f.Close=function(){f.style.display='none';};})();</script>")
        End Sub
    End Class

End Namespace
