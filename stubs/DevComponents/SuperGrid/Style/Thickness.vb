' Stand-in for DevComponents.DotNetBar.SuperGrid.Style.Thickness: border widths of a grid style, kept as set.
Namespace DevComponents.DotNetBar.SuperGrid.Style
    Public Class Thickness
        Public Property Left As Integer
        Public Property Top As Integer
        Public Property Right As Integer
        Public Property Bottom As Integer
    End Class
End Namespace
