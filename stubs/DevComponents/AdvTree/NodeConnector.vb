' Stand-in for DevComponents.AdvTree.NodeConnector: how the lines between tree nodes are drawn.
Namespace DevComponents.AdvTree
    Public Class NodeConnector
        Public Property LineColor As Color = SystemColors.ControlText
        Public Property LineWidth As Integer = 1
    End Class
End Namespace
