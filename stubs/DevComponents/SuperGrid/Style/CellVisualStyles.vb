' Stand-in for DevComponents.DotNetBar.SuperGrid.Style.CellVisualStyles: the cell styles of a row or column.
Namespace DevComponents.DotNetBar.SuperGrid.Style
    Public Class CellVisualStyles
        Public ReadOnly Property [Default] As New CellVisualStyle
    End Class
End Namespace
