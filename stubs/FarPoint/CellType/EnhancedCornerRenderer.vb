' Stand-in for FarPoint.Win.Spread.CellType.EnhancedCornerRenderer: keeps the sheet corner's drawing colours.
Namespace FarPoint.Win.Spread.CellType
    Public Class EnhancedCornerRenderer
        Public Property NormalBackgroundColor As System.Drawing.Color
        Public Property ActiveBackgroundColor As System.Drawing.Color
        Public Property GridLineColor As System.Drawing.Color
    End Class
End Namespace
