' Stand-in for FarPoint.Win.Chart.StackedLineSeries: a plain stand-in; the callers only make one.
Namespace FarPoint.Win.Chart
    Public Class StackedLineSeries
    End Class
End Namespace
