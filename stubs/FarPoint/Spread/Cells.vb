' Stand-in for FarPoint.Win.Spread.Cells: the cells of a sheet or header, by row and column or by block.
Namespace FarPoint.Win.Spread
    Public Class Cells
        Private ReadOnly _g As CellGrid

        Friend Sub New(grid As CellGrid)
            _g = grid
        End Sub

        Public Function [Get](row As Integer, column As Integer) As Cell
            Return New Cell(_g, row, column, row, column)
        End Function

        Public Function [Get](row As Integer, column As Integer, row2 As Integer, column2 As Integer) As Cell
            Return New Cell(_g, row, column, row2, column2)
        End Function

        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return [Get](row, column)
            End Get
        End Property

        Default Public ReadOnly Property Item(row As Integer, column As Integer, row2 As Integer, column2 As Integer) As Cell
            Get
                Return [Get](row, column, row2, column2)
            End Get
        End Property
    End Class
End Namespace
