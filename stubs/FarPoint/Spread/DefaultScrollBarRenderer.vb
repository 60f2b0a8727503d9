' Stand-in for FarPoint.Win.Spread.DefaultScrollBarRenderer: colours of the grid's scroll bars; a style setting kept as set.
Namespace FarPoint.Win.Spread
    Public Class DefaultScrollBarRenderer
        Implements IScrollBarRenderer

        Public Property ArrowColor As Color
        Public Property BackColor As Color
        Public Property BorderActiveColor As Color
        Public Property BorderColor As Color
        Public Property TrackBarBackColor As Color
    End Class
End Namespace
