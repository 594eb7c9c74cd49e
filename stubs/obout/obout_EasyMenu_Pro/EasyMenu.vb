' Stand-in for the Obout menu control (assembly obout_EasyMenu_Pro), written from how this project's
' pages and markup use it. EasyMenu: a bar of its MenuItems and MenuSeparators; a MenuItem shows its
' Text, or the content of its <Template> element, and opens its nested MenuItems as a drop-down list when
' the pointer is over it. Content of <Template> is parsed as ordinary page content, so server controls in
' it (e.g. <a runat="server" onserverclick="...">) are page controls whose events fire on post-back.
' Skin, IconURL, IconTop and <TemplateSettings> are accepted and have no effect here.

Namespace OboutInc.EasyMenu_Pro

    <ParseChildren(False), PersistChildren(True), ControlBuilder(GetType(MenuBuilder))>
    Public Class EasyMenu
        Inherits WebControl

        Public Property Skin As String = ""

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            If Context.Items("ob_menu_style") Is Nothing Then
                Context.Items("ob_menu_style") = True
                writer.Write("<style type=""text/css"">" &
                             "ul.ob_menu,ul.ob_menu ul{list-style:none;margin:0;padding:0;background:#1c2a4a;color:#fff}" &
                             "ul.ob_menu li{position:relative;padding:4px 8px;box-sizing:border-box}" &
                             "ul.ob_menu>li{display:inline-block;vertical-align:top}" &
                             "ul.ob_menu li a{color:#fff;cursor:pointer}" &
                             "ul.ob_menu li:hover{background:#34497a}" &
                             "ul.ob_menu li ul{display:none;position:absolute;left:0;top:100%;z-index:900;border:1px solid #34497a}" &
                             "ul.ob_menu li li ul{left:100%;top:0}" &
                             "ul.ob_menu li:hover>ul{display:block}" &
                             "ul.ob_menu li.ob_menuSep{display:inline-block;width:1px;padding:0;height:20px;background:#889}" &
                             "</style>")
            End If
            writer.Write("<ul id=""" & ClientID & """ class=""ob_menu"">")
            RenderChildren(writer)
            writer.Write("</ul>")
        End Sub
    End Class

    <ParseChildren(False), PersistChildren(True), ControlBuilder(GetType(MenuBuilder))>
    Public Class MenuItem
        Inherits Control

        Public Property Text As String = ""
        Public Property Width As String = ""
        Public Property Height As String = ""
        Public Property IconURL As String = ""
        Public Property IconTop As Integer

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            Dim Style As String = ""
            If Width <> "" Then Style &= "width:" & Width & If(IsNumeric(Width), "px", "") & ";"
            If Height <> "" Then Style &= "min-height:" & Height & If(IsNumeric(Height), "px", "") & ";"
            writer.Write("<li" & If(ID <> "", " id=""" & ClientID & """", "") & If(Style <> "", " style=""" & Style & """", "") & ">")
            Dim Template As Control = Nothing
            Dim HasItems As Boolean = False
            For Each Child As Control In Controls
                If TypeOf Child Is MenuItemTemplate Then Template = Child
                If TypeOf Child Is MenuItem OrElse TypeOf Child Is MenuSeparator Then HasItems = True
            Next
            If Template IsNot Nothing Then
                Template.RenderControl(writer)
            Else
                writer.Write(HttpUtility.HtmlEncode(Text))
            End If
            If HasItems Then
                writer.Write("<ul>")
                For Each Child As Control In Controls
                    If TypeOf Child Is MenuItem OrElse TypeOf Child Is MenuSeparator Then Child.RenderControl(writer)
                Next
                writer.Write("</ul>")
            End If
            writer.Write("</li>")
        End Sub
    End Class

    Public Class MenuSeparator
        Inherits Control

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            writer.Write("<li class=""ob_menuSep""></li>")
        End Sub
    End Class

    ' The <Template> element of a MenuItem: its content is drawn in place of the item's Text.
    Public Class MenuItemTemplate
        Inherits Control
    End Class

    ' The <TemplateSettings> element of a MenuItem.
    Public Class MenuItemTemplateSettings
        Inherits Control

        Public Property TemplateId As String = ""
        Public Property MainItemExpandedTemplateId As String = ""

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        End Sub
    End Class

    Public Class MenuBuilder
        Inherits ControlBuilder

        Public Overrides Function GetChildControlType(ByVal tagName As String, ByVal attribs As IDictionary) As Type
            Select Case tagName.Substring(tagName.IndexOf(":"c) + 1).ToLowerInvariant()
                Case "menuitem"
                    Return GetType(MenuItem)
                Case "menuseparator"
                    Return GetType(MenuSeparator)
                Case "template"
                    Return GetType(MenuItemTemplate)
                Case "templatesettings"
                    Return GetType(MenuItemTemplateSettings)
            End Select
            Return MyBase.GetChildControlType(tagName, attribs)
        End Function

        ' Mono's page parser takes a child tag that has the same name as its parent tag (a MenuItem inside a
        ' MenuItem) for plain text. The builder of an item therefore compares children with another name,
        ' and keeps its own tag name for the end tag.
        Public Overrides Sub Init(ByVal parser As TemplateParser, ByVal parentBuilder As ControlBuilder, ByVal type As Type, ByVal tagName As String, ByVal id As String, ByVal attribs As IDictionary)
            MyBase.Init(parser, parentBuilder, type, tagName, id, attribs)
            Dim Flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            Dim OriginalTagNameField As Reflection.FieldInfo = GetType(ControlBuilder).GetField("originalTagName", Flags)
            Dim TagNameField As Reflection.FieldInfo = GetType(ControlBuilder).GetField("tagName", Flags)
            If OriginalTagNameField IsNot Nothing AndAlso TagNameField IsNot Nothing AndAlso tagName IsNot Nothing Then
                OriginalTagNameField.SetValue(Me, tagName)
                TagNameField.SetValue(Me, tagName & "/")
            End If
        End Sub

        Public Overrides Function AllowWhitespaceLiterals() As Boolean
            Return False
        End Function
    End Class

End Namespace
