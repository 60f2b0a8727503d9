' Stand-in for FarPoint.Win.Spread.CellType.ColumnHeaderRenderer: keeps the header drawing settings it is given.
Namespace FarPoint.Win.Spread.CellType
    Public Class ColumnHeaderRenderer
        Inherits HeaderRendererBase
    End Class
End Namespace
