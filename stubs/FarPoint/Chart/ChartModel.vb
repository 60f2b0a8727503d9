' Stand-in for the model of a FarPoint chart (SpreadChart.Model): a plain stand-in holding plot and legend areas.
Namespace FarPoint.Win.Chart
    Public Class ChartModel
        Public ReadOnly Property PlotAreas As New List(Of YPlotArea)
        Public ReadOnly Property LegendAreas As New List(Of LegendArea)
    End Class
End Namespace
