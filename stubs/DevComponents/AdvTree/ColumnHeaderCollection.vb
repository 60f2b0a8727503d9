' Stand-in for the column list of a DevComponents.AdvTree.AdvTree (or of a node's child nodes).
Namespace DevComponents.AdvTree
    Public Class ColumnHeaderCollection
        Inherits System.Collections.ObjectModel.Collection(Of ColumnHeader)

        Friend Changed As Action

        Protected Overrides Sub InsertItem(index As Integer, item As ColumnHeader)
            MyBase.InsertItem(index, item)
            Changed?.Invoke()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            Changed?.Invoke()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Changed?.Invoke()
        End Sub
    End Class
End Namespace
