' Stand-in for FarPoint.Win.Spread.CellType.FlatColumnFooterRenderer: keeps the header drawing settings it is given.
Namespace FarPoint.Win.Spread.CellType
    Public Class FlatColumnFooterRenderer
        Inherits HeaderRendererBase
    End Class
End Namespace
