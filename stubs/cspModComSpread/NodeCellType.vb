' Part of the stand-in for the maker's cspModComSpread: the +/- button cell of a tree head row drawn by
' modComSpread.sNode_Create.
Imports FarPoint.Win.Spread.CellType

Namespace cspModComSpread
    ''' <summary>The +/- button cell of a tree head row; Expanded tells whether the rows under it show.</summary>
    Public Class NodeCellType
        Inherits ButtonCellType

        Public Property Key As String
        Public Property Expanded As Boolean = True
        Public Property PlusImage As Image
        Public Property MinusImage As Image

        Public Overrides Function FormatValue(value As Object) As String
            Dim t = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString())
            Return If(Expanded, "−", "+") & If(t = "", "", " " & t)
        End Function
    End Class

End Namespace
