' Stand-in for FarPoint.Win.Spread.CellType.FlatColumnHeaderRenderer: keeps the header drawing settings it is given.
Namespace FarPoint.Win.Spread.CellType
    Public Class FlatColumnHeaderRenderer
        Inherits HeaderRendererBase
    End Class
End Namespace
