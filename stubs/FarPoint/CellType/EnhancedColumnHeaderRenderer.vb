' Stand-in for FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer: keeps the header drawing settings it is given.
Namespace FarPoint.Win.Spread.CellType
    Public Class EnhancedColumnHeaderRenderer
        Inherits HeaderRendererBase
    End Class
End Namespace
