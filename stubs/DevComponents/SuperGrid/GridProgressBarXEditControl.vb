' Stand-in for DevComponents.DotNetBar.SuperGrid.GridProgressBarXEditControl: a SuperGrid cell editor type, named as a column's
' EditorType; the grid shows such a column with the nearest DataGridView column.
Namespace DevComponents.DotNetBar.SuperGrid
    Public Class GridProgressBarXEditControl
        Inherits System.Windows.Forms.ProgressBar
    End Class
End Namespace
