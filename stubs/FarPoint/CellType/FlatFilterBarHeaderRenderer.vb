' Stand-in for FarPoint.Win.Spread.CellType.FlatFilterBarHeaderRenderer: keeps the header drawing settings it is given.
Namespace FarPoint.Win.Spread.CellType
    Public Class FlatFilterBarHeaderRenderer
        Inherits HeaderRendererBase
    End Class
End Namespace
