' Stand-in for FarPoint.Win.Chart.LineSeries: a plain stand-in that keeps a series' name, values and category names.
Namespace FarPoint.Win.Chart
    Public Class LineSeries
        Public Property SeriesName As String
        Public ReadOnly Property Values As New ChartDataList
        Public ReadOnly Property CategoryNames As New ChartDataList
    End Class
End Namespace
