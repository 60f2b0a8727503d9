' Part of the stand-in for the maker's cspModComSpread: the cell of a row under a tree head, made by modComSpread.sNode_SubCreate.
Imports FarPoint.Win.Spread.CellType

Namespace cspModComSpread
    ''' <summary>The cell of a row under the tree head whose key it keeps.</summary>
    Public Class SubNodeCellType
        Inherits TextCellType

        Public Property Key As String
    End Class
End Namespace
