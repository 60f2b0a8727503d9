' Stand-in for DevComponents.DotNetBar.SuperGrid.GridCheckBoxXEditControl: a SuperGrid cell editor type, named as a column's
' EditorType; the grid shows such a column with the nearest DataGridView column.
Namespace DevComponents.DotNetBar.SuperGrid
    Public Class GridCheckBoxXEditControl
        Inherits System.Windows.Forms.CheckBox
    End Class
End Namespace
