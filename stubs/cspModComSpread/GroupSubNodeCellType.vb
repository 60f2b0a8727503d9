' Part of the stand-in for the maker's cspModComSpread: the cell of a row in a group, made by modComSpread.SubNode_Add.
Imports FarPoint.Win.Spread.CellType

Namespace cspModComSpread
    ''' <summary>The cell of a row in the group whose key it keeps.</summary>
    Public Class GroupSubNodeCellType
        Inherits TextCellType

        Public Property Key As String
    End Class
End Namespace
