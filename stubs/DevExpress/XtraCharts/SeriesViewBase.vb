' Stand-in for DevExpress.XtraCharts.SeriesViewBase: how a series is drawn; here its colour.
Namespace DevExpress.XtraCharts
    Public Class SeriesViewBase
        Public Property Color As Color = Color.Empty
    End Class
End Namespace
