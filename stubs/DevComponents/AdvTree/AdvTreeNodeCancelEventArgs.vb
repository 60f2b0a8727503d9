' Stand-in for DevComponents.AdvTree.AdvTreeNodeCancelEventArgs: the node about to change; Cancel stops it.
Namespace DevComponents.AdvTree
    Public Class AdvTreeNodeCancelEventArgs
        Inherits System.ComponentModel.CancelEventArgs

        Public Sub New(node As Node)
            Me.Node = node
        End Sub

        Public ReadOnly Property Node As Node
    End Class
End Namespace
