' Stand-in for FarPoint.Win.Spread.FilterBar: the filter row under a sheet's column header; its style is kept.
Namespace FarPoint.Win.Spread
    Public Class FilterBar
        Public ReadOnly Property DefaultStyle As New StyleInfo
        Public Property Visible As Boolean
        Public Property Height As Single = 20
    End Class
End Namespace
