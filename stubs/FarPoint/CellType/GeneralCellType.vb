' Stand-in for FarPoint.Win.Spread.CellType.GeneralCellType: a cell that shows and takes any value as text.
Namespace FarPoint.Win.Spread.CellType
    Public Class GeneralCellType
        Inherits BaseCellType
    End Class
End Namespace
