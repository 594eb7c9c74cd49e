' Stand-in for the Obout grid control (assembly obout_Grid_NET), written from how this project's pages
' and markup use it. GridTemplate: a named cell template declared under the Grid's <Templates>; a column
' with TemplateId = this ID draws each of its cells by instantiating <Template> in a GridTemplateContainer,
' whose Value is the cell's field value as text.

Namespace Obout.Grid

    <ParseChildren(True), PersistChildren(False)>
    Public Class GridTemplate
        Inherits Control

        Private mTemplate As ITemplate

        <PersistenceMode(PersistenceMode.InnerProperty), TemplateContainer(GetType(GridTemplateContainer))>
        Public Property Template() As ITemplate
            Get
                Return mTemplate
            End Get
            Set(ByVal Value As ITemplate)
                mTemplate = Value
            End Set
        End Property
    End Class

    Public Class GridTemplateContainer
        Inherits Control
        Implements INamingContainer

        Private mValue As String

        Public Sub New(ByVal Value As String)
            mValue = Value
        End Sub

        Public ReadOnly Property Value() As String
            Get
                Return mValue
            End Get
        End Property
    End Class

    Public Class GridTemplateCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridTemplate)
    End Class

End Namespace
