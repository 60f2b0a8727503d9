' Stand-in for FarPoint.Win.Spread.CellType.FilterBarCellType: the cell type of a sheet's filter bar.
Namespace FarPoint.Win.Spread.CellType
    Public Class FilterBarCellType
        Inherits BaseCellType

        ''' <summary>A .NET format string for the shown value; empty shows it as it is.</summary>
        Public Property FormatString As String = ""

        Public Overrides Function FormatValue(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If FormatString <> "" AndAlso TypeOf value Is IFormattable Then Return DirectCast(value, IFormattable).ToString(FormatString, Nothing)
            Return value.ToString()
        End Function
    End Class
End Namespace
