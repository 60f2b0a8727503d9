' Stand-in for the value and category lists of a FarPoint chart series (LineSeries.Values, .CategoryNames):
' a plain stand-in that keeps its items and its data source; nothing draws it.
Namespace FarPoint.Win.Chart
    Public Class ChartDataList
        Inherits List(Of Object)

        Public Property DataSource As Object
    End Class
End Namespace
