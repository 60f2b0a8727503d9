' Stand-in for DevExpress.XtraTreeList.FocusedNodeChangedEventArgs (and its handler): the node left and the node focused.
Namespace DevExpress.XtraTreeList
    Public Class FocusedNodeChangedEventArgs
        Inherits EventArgs

        Public Sub New(oldNode As TreeNode, node As TreeNode)
            Me.OldNode = oldNode
            Me.Node = node
        End Sub

        Public ReadOnly Property OldNode As TreeNode
        Public ReadOnly Property Node As TreeNode
    End Class

    Public Delegate Sub FocusedNodeChangedEventHandler(sender As Object, e As FocusedNodeChangedEventArgs)
End Namespace
