' Stand-in for FarPoint.Win.Spread.CellType.RowHeaderRenderer: keeps the header drawing settings it is given.
Namespace FarPoint.Win.Spread.CellType
    Public Class RowHeaderRenderer
        Inherits HeaderRendererBase
    End Class
End Namespace
