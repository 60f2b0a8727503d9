' Stand-in for FarPoint.Win.Spread.CellType.FlatCornerFooterRenderer: the footer corner's renderer, with no settings.
Namespace FarPoint.Win.Spread.CellType
    Public Class FlatCornerFooterRenderer
    End Class
End Namespace
