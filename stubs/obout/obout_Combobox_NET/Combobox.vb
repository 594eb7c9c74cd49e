' Stand-in for the Obout combo box control (assembly obout_Combobox_NET), written from how this project's
' pages and markup use it. Combobox: draws its Options as a <select> (name = UniqueID, id = ClientID)
' and, on post-back, takes the chosen value as SelectedValue and shows it chosen again.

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
            writer.Write("<select id=""" & ClientID & """ name=""" & UniqueID & """" & If(Width.IsEmpty, "", " style=""width:" & Width.ToString() & """") & ">")
            For Each Opt As [Option] In mOptions
                writer.Write("<option value=""" & HttpUtility.HtmlAttributeEncode(Opt.Value) & """" & If(Opt.Value = mSelectedValue, " selected=""selected""", "") & ">" & HttpUtility.HtmlEncode(Opt.Text) & "</option>")
            Next
            writer.Write("</select>")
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
