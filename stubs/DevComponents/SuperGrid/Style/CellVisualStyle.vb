' Stand-in for DevComponents.DotNetBar.SuperGrid.Style.CellVisualStyle: how the cells of a row or column look.
Namespace DevComponents.DotNetBar.SuperGrid.Style
    Public Class CellVisualStyle
        Public Property Alignment As Alignment
        Public ReadOnly Property Background As New Background
        Public Property TextColor As Color = Color.Empty
        Public ReadOnly Property BorderThickness As New Thickness
        Public Property AllowMultiLine As Tbool
        Public Property AllowWrap As Tbool
    End Class
End Namespace
