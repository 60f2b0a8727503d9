' Stand-in for FarPoint.Win.Chart.YPlotArea: a plain stand-in that keeps its series and axes (one X axis, one Y axis).
Namespace FarPoint.Win.Chart
    Public Class YPlotArea
        Public ReadOnly Property Series As New List(Of Object)
        Public ReadOnly Property XAxis As New ChartAxis
        Public ReadOnly Property YAxes As New List(Of ChartAxis) From {New ChartAxis}
    End Class
End Namespace
