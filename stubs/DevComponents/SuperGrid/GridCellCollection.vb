' Stand-in for the cell list of a SuperGrid GridRow: cells by position or by the name of their column.
Namespace DevComponents.DotNetBar.SuperGrid
    Public Class GridCellCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridCell)

        Private ReadOnly owner As GridRow

        Friend Sub New(owner As GridRow)
            Me.owner = owner
        End Sub

        Default Public Overloads ReadOnly Property Item(columnName As String) As GridCell
            Get
                Dim p = owner.GridPanel
                If p Is Nothing Then Return Nothing
                Dim i = p.Columns.IndexOf(p.Columns(columnName))
                Return If(i >= 0 AndAlso i < Count, Me(i), Nothing)
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As GridCell)
            item.Row = owner
            MyBase.InsertItem(index, item)
            owner.Changed()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As GridCell)
            item.Row = owner
            MyBase.SetItem(index, item)
            owner.Changed()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            owner.Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            owner.Changed()
        End Sub
    End Class
End Namespace
