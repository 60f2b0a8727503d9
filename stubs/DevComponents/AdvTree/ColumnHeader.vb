' Stand-in for DevComponents.AdvTree.ColumnHeader: a column of a tree with columns.
Namespace DevComponents.AdvTree
    Public Class ColumnHeader
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property Visible As Boolean = True
        Public ReadOnly Property Width As New ColumnWidth
    End Class
End Namespace
