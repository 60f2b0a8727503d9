' Stand-in for DevComponents.DotNetBar.SuperGrid.GridComboBoxExEditControl: a SuperGrid cell editor type, named as a column's
' EditorType; the grid shows such a column with the nearest DataGridView column.
Namespace DevComponents.DotNetBar.SuperGrid
    Public Class GridComboBoxExEditControl
        Inherits System.Windows.Forms.ComboBox
    End Class
End Namespace
