' Stand-in for FarPoint.Win.Spread.GradientSelectionRenderer: selected cells shaded with a gradient; a style setting kept as set.
Namespace FarPoint.Win.Spread
    Public Class GradientSelectionRenderer
        Public Property Color1 As Color
        Public Property Color2 As Color
        Public Property Mode As Drawing2D.LinearGradientMode
        Public Property Alpha As Integer

        Public Sub New(color1 As Color, color2 As Color, mode As Drawing2D.LinearGradientMode, alpha As Integer)
            Me.Color1 = color1 : Me.Color2 = color2 : Me.Mode = mode : Me.Alpha = alpha
        End Sub
    End Class
End Namespace
