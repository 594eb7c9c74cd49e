' Stand-in for the Obout grid control (assembly obout_Grid_NET), written from how this project's pages
' use it. Event arguments of the Grid: GridRecordEventArgs carries the record (field name -> value) of an
' insert, delete or add-command posted from the client; the handler may set Record("Error"), which the
' grid then shows. GridRowEventArgs carries a data row as it is bound, its Cells in the grid's column order.

Namespace Obout.Grid

    Public Delegate Sub GridRecordEventHandler(ByVal sender As Object, ByVal e As GridRecordEventArgs)
    Public Delegate Sub GridRowEventHandler(ByVal sender As Object, ByVal e As GridRowEventArgs)

    Public Class GridRecordEventArgs
        Inherits EventArgs

        Private mRecord As Hashtable

        Public Sub New(ByVal Record As Hashtable)
            mRecord = Record
        End Sub

        Public ReadOnly Property Record() As Hashtable
            Get
                Return mRecord
            End Get
        End Property
    End Class

    Public Class GridRowEventArgs
        Inherits EventArgs

        Private mRow As GridRow

        Public Sub New(ByVal Row As GridRow)
            mRow = Row
        End Sub

        Public ReadOnly Property Row() As GridRow
            Get
                Return mRow
            End Get
        End Property
    End Class

    Public Class GridRow
        Private mCells As New List(Of GridCell)

        Public ReadOnly Property Cells() As List(Of GridCell)
            Get
                Return mCells
            End Get
        End Property
    End Class

    Public Class GridCell
        Public Property Text As String = ""
    End Class

End Namespace
