' Stand-in for FarPoint.Win.Spread.Rows: the rows of a sheet or header, with the default row.
Namespace FarPoint.Win.Spread
    Public Class Rows
        Private ReadOnly _g As CellGrid

        Friend Sub New(grid As CellGrid)
            _g = grid
        End Sub

        Public Function [Get](index As Integer) As Row
            Return _g.RowList(index)
        End Function

        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return _g.RowList(index)
            End Get
        End Property

        ''' <summary>The rows index to index2 as one row (setting Visible sets each).</summary>
        Default Public ReadOnly Property Item(index As Integer, index2 As Integer) As Row
            Get
                ' In this stub, only Visible is passed on to each row of the range; setting Height
                ' or another property affects only this standalone Row. In Spread, a Row taken
                ' from Rows(i, j) applies such settings to every row of the range.
                Return New Row With {._range = Enumerable.Range(index, Math.Max(0, index2 - index + 1)).Select(Function(i) _g.RowList(i)).ToList()}
            End Get
        End Property

        ''' <summary>The row whose label, else tag, is the text given (Nothing when none).</summary>
        Default Public ReadOnly Property Item(label As String) As Row
            Get
                For i = 0 To _g.RowCount - 1
                    If _g.RowList(i).Label = label Then Return _g.RowList(i)
                Next
                For i = 0 To _g.RowCount - 1
                    If _g.RowList(i).Tag IsNot Nothing AndAlso _g.RowList(i).Tag.ToString() = label Then Return _g.RowList(i)
                Next
                Return Nothing
            End Get
        End Property

        Public Property Count As Integer
            Get
                Return _g.RowCount
            End Get
            Set(value As Integer)
                _g.SetRowCount(value)
            End Set
        End Property

        Public ReadOnly Property [Default] As Row
            Get
                Return _g.RowsDefault
            End Get
        End Property

        Public Sub Add(index As Integer, count As Integer)
            _g.InsertRows(index, count)
        End Sub

        Public Sub Remove(index As Integer, count As Integer)
            _g.RemoveRows(index, count)
        End Sub
    End Class
End Namespace
