' Stand-in for the Obout window controls (assembly obout_Window_NET), written from how this project's
' pages and markup use them. Window: a box with a title bar (Title) and a close button, drawn around its
' child controls; shown when the page loads if VisibleOnLoad, else hidden until opened; IsModal puts a
' shade behind it; Left/Top/Width/Height place it (centred when Left/Top are not given).
' On the client the element whose id is the window's ClientID has .Open() and .Close(); Close calls the
' global function named by ClientEvents.OnClientClose (set by the ClientEvents-OnClientClose attribute or
' a <ClientEvents OnClientClose="..."/> child element). Status and StyleFolder are accepted and have no
' effect here. Dialog is the same box.

Namespace OboutInc.Window

    <ParseChildren(False), PersistChildren(True), ControlBuilder(GetType(WindowBuilder))>
    Public Class Window
        Inherits WebControl

        ''' <summary>Kept in view state, as a title set by the page's code stays after a postback.</summary>
        Public Property Title As String
            Get
                Return If(CStr(ViewState("Title")), "")
            End Get
            Set(ByVal Value As String)
                ViewState("Title") = Value
            End Set
        End Property
        Public Property VisibleOnLoad As Boolean = False
        Public Property IsModal As Boolean = False
        Public Property Left As Integer = -1
        Public Property Top As Integer = -1
        Public Property Status As String = ""
        Public Property StyleFolder As String = ""

        Private mClientEvents As New ClientEvents

        Public ReadOnly Property ClientEvents() As ClientEvents
            Get
                Return mClientEvents
            End Get
        End Property

        Protected Overrides Sub AddParsedSubObject(ByVal obj As Object)
            If TypeOf obj Is ClientEvents Then
                If CType(obj, ClientEvents).OnClientClose <> "" Then mClientEvents.OnClientClose = CType(obj, ClientEvents).OnClientClose
            Else
                MyBase.AddParsedSubObject(obj)
            End If
        End Sub

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            Dim Id As String = ClientID
            Dim Display As String = If(VisibleOnLoad, "block", "none")
            Dim Style As String = "display:" & Display & ";position:fixed;z-index:1001;background:#fff;border:1px solid #4a6a9a;box-shadow:2px 2px 6px #888;"
            If Left >= 0 AndAlso Top >= 0 Then
                Style &= "left:" & Left & "px;top:" & Top & "px;"
            Else
                Style &= "left:50%;top:50%;transform:translate(-50%,-50%);"
            End If
            If Not Width.IsEmpty Then Style &= "width:" & Width.ToString() & ";"
            If Not Height.IsEmpty Then Style &= "height:" & Height.ToString() & ";"

            If IsModal Then writer.Write("<div id=""" & Id & "_modal"" style=""display:" & Display & ";position:fixed;left:0;top:0;right:0;bottom:0;z-index:1000;background:rgba(0,0,0,0.3)""></div>")
            writer.Write("<div id=""" & Id & """ class=""ob_window"" style=""" & Style & """>")
            writer.Write("<div class=""ob_wTitle"" style=""background:#4a6a9a;color:#fff;padding:3px 6px;font-weight:bold"">")
            writer.Write("<span style=""float:right;cursor:pointer"" onclick=""document.getElementById('" & Id & "').Close()"">X</span>")
            writer.Write(HttpUtility.HtmlEncode(Title) & "&nbsp;</div>")
            writer.Write("<div class=""ob_wContent"" style=""padding:5px;overflow:auto"">")
            RenderChildren(writer)
            writer.Write("</div></div>")
            writer.Write("<script type=""text/javascript"">(function(){var w=document.getElementById('" & Id & "'),m=document.getElementById('" & Id & "_modal');" &
                         "w.Open=function(){w.style.display='block';if(m)m.style.display='block';};" &
                         "w.Close=function(){w.style.display='none';if(m)m.style.display='none';var f=window[" & HttpUtility.JavaScriptStringEncode(mClientEvents.OnClientClose, True) & "];if(typeof f=='function')f(w);};})();</script>")
        End Sub
    End Class

    Public Class Dialog
        Inherits Window
    End Class

    ' The <ClientEvents> element of a Window, and its ClientEvents property.
    Public Class ClientEvents
        Inherits Control

        Public Property OnClientClose As String = ""
    End Class

    Public Class WindowBuilder
        Inherits ControlBuilder

        Public Overrides Function GetChildControlType(ByVal tagName As String, ByVal attribs As IDictionary) As Type
            If tagName.Substring(tagName.IndexOf(":"c) + 1).Equals("ClientEvents", StringComparison.OrdinalIgnoreCase) Then Return GetType(ClientEvents)
            Return MyBase.GetChildControlType(tagName, attribs)
        End Function
    End Class

End Namespace
