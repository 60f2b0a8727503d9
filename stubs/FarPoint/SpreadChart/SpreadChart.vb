' Stand-in for FarPoint.Win.Spread.Chart.SpreadChart: a plain stand-in for a chart on a sheet that keeps its model
' and the sheet it belongs to; nothing draws it.
Namespace FarPoint.Win.Spread.Chart
    Public Class SpreadChart
        Inherits FarPoint.Win.Spread.DrawingSpace.ChartShape

        Public ReadOnly Property Model As New FarPoint.Win.Chart.ChartModel
        Public Property SheetName As String
    End Class
End Namespace
