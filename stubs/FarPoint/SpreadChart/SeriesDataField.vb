' Stand-in for FarPoint.Win.Spread.Chart.SeriesDataField: a plain stand-in keeping the grid, name and A1 range
' (e.g. Sheet!$C$1:$C$5) a series takes its values from.
Namespace FarPoint.Win.Spread.Chart
    Public Class SeriesDataField
        ''' <summary>The FarPoint.Win.Spread.FpSpread (typed Object until that type is in).</summary>
        Public Property Spread As Object
        Public Property Name As String
        Public Property Formula As String

        Public Sub New(spread As Object, name As String, formula As String)
            Me.Spread = spread
            Me.Name = name
            Me.Formula = formula
        End Sub
    End Class
End Namespace
