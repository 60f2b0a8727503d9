' Stand-in for FarPoint.Win.Spread.CellType.EmptyCellType: a cell that shows nothing and takes no edit.
Namespace FarPoint.Win.Spread.CellType
    Public Class EmptyCellType
        Inherits BaseCellType

        Public Property [ReadOnly] As Boolean

        Public Overrides ReadOnly Property EditKind As CellEditKind
            Get
                Return CellEditKind.None
            End Get
        End Property

        Public Overrides Function FormatValue(value As Object) As String
            Return ""
        End Function

        ''' <summary>It holds nothing to release.</summary>
        Public Sub Dispose()
        End Sub
    End Class
End Namespace
