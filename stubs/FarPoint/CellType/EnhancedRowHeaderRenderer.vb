' Stand-in for FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer: keeps the header drawing settings it is given.
Namespace FarPoint.Win.Spread.CellType
    Public Class EnhancedRowHeaderRenderer
        Inherits HeaderRendererBase
    End Class
End Namespace
