' Stand-in for the Obout grid control (assembly obout_Grid_NET), written from how this project's pages
' and markup use it. Column: one column of a Grid, declared in markup under <Columns>. The Grid draws its
' header (HeaderText, Width, Visible) and its cells (DataField formatted with DataFormatString, Align,
' Wrap, or the GridTemplate named by TemplateId / TemplateSettings.TemplateId). AllowDelete shows a
' Delete link in the column. AllowEdit is accepted and has no effect here.

Namespace Obout.Grid

    <ParseChildren(True)>
    Public Class Column
        Public Property ID As String = ""
        Public Property DataField As String = ""
        Public Property HeaderText As String = ""
        Public Property Width As String = ""
        Public Property Align As String = ""
        Public Property Wrap As Boolean = False
        Public Property DataFormatString As String = ""
        Public Property TemplateId As String = ""
        Public Property AllowEdit As Boolean = True
        Public Property AllowDelete As Boolean = False
        Public Property Visible As Boolean = True

        Private mTemplateSettings As New GridTemplateSettings

        <PersistenceMode(PersistenceMode.InnerProperty)>
        Public ReadOnly Property TemplateSettings() As GridTemplateSettings
            Get
                Return mTemplateSettings
            End Get
        End Property

        ' The template that draws this column's cells: TemplateId, else TemplateSettings.TemplateId.
        Friend ReadOnly Property CellTemplateId() As String
            Get
                If TemplateId <> "" Then Return TemplateId
                Return mTemplateSettings.TemplateId
            End Get
        End Property
    End Class

    Public Class GridTemplateSettings
        Public Property TemplateId As String = ""
    End Class

    Public Class ColumnCollection
        Inherits System.Collections.ObjectModel.Collection(Of Column)
    End Class

End Namespace
