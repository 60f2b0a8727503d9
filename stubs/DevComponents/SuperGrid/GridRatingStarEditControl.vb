' Stand-in for DevComponents.DotNetBar.SuperGrid.GridRatingStarEditControl: a SuperGrid cell editor type, named as a column's
' EditorType; the grid shows such a column with the nearest DataGridView column.
Namespace DevComponents.DotNetBar.SuperGrid
    Public Class GridRatingStarEditControl
        Inherits System.Windows.Forms.NumericUpDown
    End Class
End Namespace
