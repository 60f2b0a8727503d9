' Stand-in for FarPoint.Win.Spread.DrawingSpace.ChartShape: a plain stand-in for a chart placed on a sheet,
' keeping its place and size; nothing draws it.
Namespace FarPoint.Win.Spread.DrawingSpace
    Public Class ChartShape
        Public Property Rectangle As System.Drawing.Rectangle
    End Class
End Namespace
