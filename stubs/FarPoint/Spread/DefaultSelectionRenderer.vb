' Stand-in for FarPoint.Win.Spread.DefaultSelectionRenderer: how selected cells are shaded; a style setting kept as set.
Namespace FarPoint.Win.Spread
    Public Class DefaultSelectionRenderer
    End Class
End Namespace
