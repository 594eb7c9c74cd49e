' Stand-in for the Obout combo box control (assembly obout_Combobox_NET), written from how this project's
' pages and markup use it. Combobox: a text box (name = UniqueID, id = ClientID) that offers its Options
' as a drop-down list and also takes a value typed in; on post-back it takes the value as SelectedValue
' and shows it again.

Namespace OboutInc.Combobox

    Public Class Combobox
        Inherits WebControl
        Implements IPostBackDataHandler

        Private mOptions As New OptionCollection
        Private mSelectedValue As String = ""

        Public ReadOnly Property Options() As OptionCollection
            Get
                Return mOptions
            End Get
        End Property

        Public Property SelectedValue() As String
            Get
                Return mSelectedValue
            End Get
            Set(ByVal Value As String)
                mSelectedValue = Value
            End Set
        End Property

        Public Function LoadPostData(ByVal postDataKey As String, ByVal postCollection As Specialized.NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            If postCollection(postDataKey) IsNot Nothing Then mSelectedValue = postCollection(postDataKey)
            Return False
        End Function

        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
        End Sub

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            writer.Write("<input type=""text"" id=""" & ClientID & """ name=""" & UniqueID & """ list=""" & ClientID & "_list"" value=""" & HttpUtility.HtmlAttributeEncode(mSelectedValue) & """" & If(Width.IsEmpty, "", " style=""width:" & Width.ToString() & """") & " />")
            writer.Write("<datalist id=""" & ClientID & "_list"">")
            For Each Opt As [Option] In mOptions
                writer.Write("<option value=""" & HttpUtility.HtmlAttributeEncode(Opt.Value) & """>" & HttpUtility.HtmlEncode(Opt.Text) & "</option>")
            Next
            writer.Write("</datalist>")
        End Sub
    End Class

    Public Class [Option]
        Private mText As String = ""
        Private mValue As String

        Public Property Text() As String
            Get
                Return mText
            End Get
            Set(ByVal Value As String)
                mText = Value
            End Set
        End Property

        ' The value posted for this option; the Text when not set.
        Public Property Value() As String
            Get
                If mValue Is Nothing Then Return mText
                Return mValue
            End Get
            Set(ByVal Value As String)
                mValue = Value
            End Set
        End Property
    End Class

    Public Class OptionCollection
        Inherits System.Collections.ObjectModel.Collection(Of [Option])
    End Class

End Namespace
