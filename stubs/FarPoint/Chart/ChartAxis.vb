' Stand-in for an axis of a FarPoint chart plot area (YPlotArea.XAxis, .YAxes): a plain stand-in that keeps its settings.
Namespace FarPoint.Win.Chart
    Public Class ChartAxis
        Public Property Title As String
        Public Property MajorGridLine As SolidLine
    End Class
End Namespace
