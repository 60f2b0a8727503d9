' Stand-in for FarPoint.Win.Spread.CellType.FlatRowHeaderRenderer: keeps the header drawing settings it is given.
Namespace FarPoint.Win.Spread.CellType
    Public Class FlatRowHeaderRenderer
        Inherits HeaderRendererBase
    End Class
End Namespace
