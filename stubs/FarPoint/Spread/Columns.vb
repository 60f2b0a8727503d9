' Stand-in for FarPoint.Win.Spread.Columns: the columns of a sheet or header, by index or by label, with the
' default column.
Namespace FarPoint.Win.Spread
    Public Class Columns
        Private ReadOnly _g As CellGrid

        Friend Sub New(grid As CellGrid)
            _g = grid
        End Sub

        Public Function [Get](index As Integer) As Column
            Return _g.ColList(index)
        End Function

        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return _g.ColList(index)
            End Get
        End Property

        ''' <summary>The columns index to index2 as one: what is set on it is set on each.</summary>
        Default Public ReadOnly Property Item(index As Integer, index2 As Integer) As Column
            Get
                Return New Column With {._range = Enumerable.Range(index, index2 - index + 1).Select(Function(i) _g.ColList(i)).ToList()}
            End Get
        End Property

        ''' <summary>The column whose tag is the name (else whose label is); Nothing when none. The tag comes first: a
        ''' column's label may repeat another's tag (a "종류" label under the tag Diet종류 beside the column tagged 종류).</summary>
        Default Public ReadOnly Property Item(label As String) As Column
            Get
                For Each c In _g.ColList
                    If c.Tag IsNot Nothing AndAlso c.Tag.ToString() = label Then Return c
                Next
                For Each c In _g.ColList
                    If c.Label = label Then Return c
                Next
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _g.ColumnCount
            End Get
        End Property

        Public ReadOnly Property [Default] As Column
            Get
                Return _g.ColumnsDefault
            End Get
        End Property

        Public Sub Add(index As Integer, count As Integer)
            _g.InsertColumns(index, count)
        End Sub

        Public Sub Remove(index As Integer, count As Integer)
            _g.RemoveColumns(index, count)
        End Sub
    End Class
End Namespace
