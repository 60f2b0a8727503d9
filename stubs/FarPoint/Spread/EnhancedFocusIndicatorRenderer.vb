' Stand-in for FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer: how the grid marks the active cell; a style setting kept as set.
Namespace FarPoint.Win.Spread
    Public Class EnhancedFocusIndicatorRenderer
        Public Property Thickness As Integer = 1

        Public Sub New()
        End Sub

        Public Sub New(thickness As Integer)
            Me.Thickness = thickness
        End Sub
    End Class
End Namespace
