' Stand-in for FarPoint.Win.Spread.CellType.FlatCornerHeaderRenderer: keeps the sheet corner's triangle colour.
Namespace FarPoint.Win.Spread.CellType
    Public Class FlatCornerHeaderRenderer
        Public Property NormalTriangleColor As System.Drawing.Color
    End Class
End Namespace
