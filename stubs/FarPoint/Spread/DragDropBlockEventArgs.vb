' Stand-in for FarPoint.Win.Spread.DragDropBlockEventArgs: what the grid tells when the user drags a block of rows to another place.
Namespace FarPoint.Win.Spread
    Public Class DragDropBlockEventArgs
        Inherits EventArgs
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property RowBegin As Integer
        Public ReadOnly Property ColumnBegin As Integer
        Public ReadOnly Property RowEnd As Integer
        Public ReadOnly Property ColumnEnd As Integer
        Public ReadOnly Property DestinationRowBegin As Integer
        Public ReadOnly Property DestinationColumnBegin As Integer
        Public Property Cancel As Boolean

        Public Sub New(view As SpreadView, rowBegin As Integer, columnBegin As Integer, rowEnd As Integer, columnEnd As Integer,
                       destinationRowBegin As Integer, destinationColumnBegin As Integer)
            Me.View = view : Me.RowBegin = rowBegin : Me.ColumnBegin = columnBegin : Me.RowEnd = rowEnd : Me.ColumnEnd = columnEnd
            Me.DestinationRowBegin = destinationRowBegin : Me.DestinationColumnBegin = destinationColumnBegin
        End Sub
    End Class
End Namespace
