' Stand-in for DevComponents.DotNetBar.SuperGrid.GridRadialMenuEditControl: a SuperGrid cell editor type, named as a column's
' EditorType; the grid shows such a column with the nearest DataGridView column.
Namespace DevComponents.DotNetBar.SuperGrid
    Public Class GridRadialMenuEditControl
        Inherits System.Windows.Forms.Button
    End Class
End Namespace
