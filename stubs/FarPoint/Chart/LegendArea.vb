' Stand-in for FarPoint.Win.Chart.LegendArea: a plain stand-in keeping where the legend sits (fractions of the chart).
Namespace FarPoint.Win.Chart
    Public Class LegendArea
        Public Property Location As System.Drawing.PointF
        Public Property AlignmentX As Single
        Public Property AlignmentY As Single
    End Class
End Namespace
