' Stand-in for DevComponents.AdvTree.ColumnWidth: the width of a tree column in pixels.
Namespace DevComponents.AdvTree
    Public Class ColumnWidth
        Public Property Absolute As Integer = 100
    End Class
End Namespace
