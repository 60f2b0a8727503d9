' Stand-in for FarPoint.Win.Spread.Model.CellRange: a block of cells (first row and column, and how many).
Namespace FarPoint.Win.Spread.Model
    Public Class CellRange
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property RowCount As Integer
        Public ReadOnly Property ColumnCount As Integer

        Public Sub New(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            Me.Row = row : Me.Column = column : Me.RowCount = rowCount : Me.ColumnCount = columnCount
        End Sub

        ''' <summary>True when the cell lies in the block; -1 as row or column means the whole line.</summary>
        Public Function Contains(r As Integer, c As Integer) As Boolean
            Dim inRows = Row = -1 OrElse (r >= Row AndAlso r < Row + RowCount)
            Dim inCols = Column = -1 OrElse (c >= Column AndAlso c < Column + ColumnCount)
            Return inRows AndAlso inCols
        End Function
    End Class
End Namespace
