' Stand-in for DevExpress.XtraCharts.LineSeriesView: a line series' drawing, with or without point markers.
Namespace DevExpress.XtraCharts
    Public Class LineSeriesView
        Inherits SeriesViewBase

        Public Property MarkerVisibility As DevExpress.Utils.DefaultBoolean = DevExpress.Utils.DefaultBoolean.Default
    End Class
End Namespace
