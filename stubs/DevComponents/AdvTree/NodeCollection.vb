' Stand-in for DevComponents.AdvTree.NodeCollection: the root nodes of an AdvTree or the child nodes of a Node.
Namespace DevComponents.AdvTree
    Public Class NodeCollection
        Inherits System.Collections.ObjectModel.Collection(Of Node)

        Private ReadOnly tree As AdvTree
        Private ReadOnly parent As Node

        Friend Sub New(tree As AdvTree, parent As Node)
            Me.tree = tree
            Me.parent = parent
        End Sub

        Private ReadOnly Property ViewNodes As TreeNodeCollection
            Get
                Return If(parent IsNot Nothing, parent.View.Nodes, tree.View.Nodes)
            End Get
        End Property

        Public Sub AddRange(nodes As Node())
            For Each n In nodes
                Add(n)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Node)
            item.ParentNode = parent
            item.OwnerTree = tree
            MyBase.InsertItem(index, item)
            item.View.Remove()
            ViewNodes.Insert(Math.Min(index, ViewNodes.Count), item.View)
            parent?.UpdatePlaceholder()
            Dim t = If(tree, parent?.TreeControl)
            If t IsNot Nothing Then t.ShowExpanded(item)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As Node)
            RemoveItem(index)
            InsertItem(index, item)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim n = Me(index)
            MyBase.RemoveItem(index)
            n.View.Remove()
            n.ParentNode = Nothing
            n.OwnerTree = Nothing
            parent?.UpdatePlaceholder()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each n In Me
                n.View.Remove()
                n.ParentNode = Nothing
                n.OwnerTree = Nothing
            Next
            MyBase.ClearItems()
            parent?.UpdatePlaceholder()
        End Sub
    End Class
End Namespace
