' Stand-in for FarPoint.Win.Spread.StatusBarSkin: colours of the grid's status bar; a style setting kept as set.
Namespace FarPoint.Win.Spread
    Public Class StatusBarSkin
        Public Property Name As String
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Font As Font
        Public Property ZoomButtonHoverColor As Color
        Public Property ZoomSliderColor As Color
        Public Property ZoomSliderHoverColor As Color
        Public Property ZoomSliderTrackColor As Color
    End Class
End Namespace
