' Stand-in for DevComponents.DotNetBar.SuperGrid.GridLabelXEditControl: a SuperGrid cell editor type, named as a column's
' EditorType; the grid shows such a column with the nearest DataGridView column.
Namespace DevComponents.DotNetBar.SuperGrid
    Public Class GridLabelXEditControl
        Inherits System.Windows.Forms.Label
    End Class
End Namespace
