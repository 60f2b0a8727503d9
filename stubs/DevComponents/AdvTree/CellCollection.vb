' Stand-in for the cell list of a DevComponents.AdvTree.Node; cell 0 is the node's own text.
Namespace DevComponents.AdvTree
    Public Class CellCollection
        Inherits System.Collections.ObjectModel.Collection(Of Cell)

        Private ReadOnly owner As Node

        Friend Sub New(owner As Node)
            Me.owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Cell)
            item.Owner = owner
            MyBase.InsertItem(index, item)
            owner.RefreshView()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As Cell)
            item.Owner = owner
            MyBase.SetItem(index, item)
            owner.RefreshView()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            owner.RefreshView()
        End Sub
    End Class
End Namespace
