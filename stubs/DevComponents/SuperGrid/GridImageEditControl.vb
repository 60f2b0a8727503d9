' Stand-in for DevComponents.DotNetBar.SuperGrid.GridImageEditControl: a SuperGrid cell editor type, named as a column's
' EditorType; the grid shows such a column with the nearest DataGridView column.
Namespace DevComponents.DotNetBar.SuperGrid
    Public Class GridImageEditControl
        Inherits System.Windows.Forms.PictureBox
    End Class
End Namespace
