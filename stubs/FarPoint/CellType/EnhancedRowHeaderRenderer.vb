' Stand-in for FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer: keeps the header drawing settings it is given. (a column-header renderer, as the designer casts it)
Namespace FarPoint.Win.Spread.CellType
    Public Class EnhancedRowHeaderRenderer
        Inherits ColumnHeaderRenderer
    End Class
End Namespace
