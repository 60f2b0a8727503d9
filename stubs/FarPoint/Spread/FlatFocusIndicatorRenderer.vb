' Stand-in for FarPoint.Win.Spread.FlatFocusIndicatorRenderer: how the grid marks the active cell; a style setting kept as set.
Namespace FarPoint.Win.Spread
    Public Class FlatFocusIndicatorRenderer
        Public Property Thickness As Integer = 1
        Public Property Color As Color
        Public Property EditingColor As Color

        Public Sub New()
        End Sub

        Public Sub New(thickness As Integer, color As Color, editingColor As Color)
            Me.Thickness = thickness : Me.Color = color : Me.EditingColor = editingColor
        End Sub
    End Class
End Namespace
