' Stand-in for DevComponents.AdvTree.TreeNodeMouseEventArgs: the node the user clicked and the mouse event.
Namespace DevComponents.AdvTree
    Public Class TreeNodeMouseEventArgs
        Inherits MouseEventArgs

        Public Sub New(node As Node, button As MouseButtons, clicks As Integer, x As Integer, y As Integer)
            MyBase.New(button, clicks, x, y, 0)
            Me.Node = node
        End Sub

        Public ReadOnly Property Node As Node
    End Class
End Namespace
