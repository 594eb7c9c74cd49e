' Stand-in for the Obout tree view (assembly obout_ASPTreeView_2_NET), written from how this project's
' pages use it. Tree: collects nodes (AddRootNode, then Add(parent id, id, html[, expanded])) and HTML()
' returns them as nested lists in a box of Width x Height, the node text as given (the pages pass check
' box HTML), with a +/- sign before each node that has children to expand or collapse it, and a small
' script defining ob_toggle for the signs and ob_t2c(el), which the pages' check boxes call: it gives the
' check boxes under el's node the same checked state as el. The icon of AddRootNode is drawn from
' FolderIcons when ShowIcons. FolderScript, FolderStyle and SelectedEnable are accepted and have no
' effect here.

Namespace obout_ASPTreeView_2_NET

    Public Class Tree
        Public Property FolderIcons As String = ""
        Public Property FolderScript As String = ""
        Public Property FolderStyle As String = ""
        Public Property SelectedEnable As Boolean = True
        Public Property ShowIcons As Boolean = True
        Public Property Width As String = ""
        Public Property Height As String = ""

        Private mNodes As New List(Of TreeNode)

        Private Class TreeNode
            Public ParentId As String
            Public Id As String
            Public Html As String
            Public Expanded As Boolean
            Public Icon As String
        End Class

        Public Sub AddRootNode(ByVal Html As String, ByVal Expanded As Boolean, ByVal Icon As String)
            mNodes.Add(New TreeNode With {.ParentId = Nothing, .Id = "root", .Html = Html, .Expanded = Expanded, .Icon = Icon})
        End Sub

        Public Sub Add(ByVal ParentId As String, ByVal Id As String, ByVal Html As String, Optional ByVal Expanded As Boolean = True)
            mNodes.Add(New TreeNode With {.ParentId = ParentId, .Id = Id, .Html = Html, .Expanded = Expanded, .Icon = ""})
        End Sub

        Public Function HTML() As String
            Dim Result As New Text.StringBuilder
            Result.Append("<script type=""text/javascript"">" &
                          "function ob_toggle(s){var u=s.parentNode.getElementsByTagName('ul')[0];var o=u.style.display=='none';u.style.display=o?'block':'none';s.innerHTML=o?'-':'+';}" &
                          "function ob_t2c(el){var n=el.parentNode;while(n&&n.tagName!='LI')n=n.parentNode;if(!n)return;" &
                          "var b=n.getElementsByTagName('input');for(var i=0;i<b.length;i++)if(b[i].type=='checkbox')b[i].checked=el.checked;}" &
                          "</script>")
            Result.Append("<div class=""ob_tree"" style=""overflow:auto;" & If(Width <> "", "width:" & Width & ";", "") & If(Height <> "", "height:" & Height & ";", "") & """>")
            Result.Append("<ul style=""list-style:none;padding-left:0;margin:0"">")
            For Each Node As TreeNode In mNodes
                If Node.ParentId Is Nothing Then AppendNode(Result, Node, New List(Of TreeNode))
            Next
            Result.Append("</ul></div>")
            Return Result.ToString()
        End Function

        Private Sub AppendNode(ByVal Result As Text.StringBuilder, ByVal Node As TreeNode, ByVal Path As List(Of TreeNode))
            Dim Children As New List(Of TreeNode)
            If Not Path.Contains(Node) Then
                For Each Child As TreeNode In mNodes
                    If Child.ParentId = Node.Id AndAlso FindNode(Child.ParentId) Is Node Then Children.Add(Child)
                Next
            End If
            Result.Append("<li style=""white-space:nowrap"">")
            If Children.Count > 0 Then
                Result.Append("<span class=""ob_tSign"" style=""cursor:pointer;display:inline-block;width:12px"" onclick=""ob_toggle(this)"">" & If(Node.Expanded, "-", "+") & "</span>")
            Else
                Result.Append("<span style=""display:inline-block;width:12px""></span>")
            End If
            If ShowIcons AndAlso Node.Icon <> "" Then Result.Append("<img src=""" & HttpUtility.HtmlAttributeEncode(FolderIcons & "/" & Node.Icon) & """ alt="""" /> ")
            Result.Append(Node.Html)
            If Children.Count > 0 Then
                Result.Append("<ul style=""list-style:none;padding-left:16px;margin:0;display:" & If(Node.Expanded, "block", "none") & """>")
                Path.Add(Node)
                For Each Child As TreeNode In Children
                    AppendNode(Result, Child, Path)
                Next
                Path.Remove(Node)
                Result.Append("</ul>")
            End If
            Result.Append("</li>")
        End Sub

        ' The first node added with this id is the parent of the nodes that name it.
        Private Function FindNode(ByVal Id As String) As TreeNode
            For Each Node As TreeNode In mNodes
                If Node.Id = Id Then Return Node
            Next
            Return Nothing
        End Function
    End Class

End Namespace
