' Stand-in for FarPoint.Win.Spread.RowHeightChangedEventArgs: what the grid tells when the user resized rows.
Namespace FarPoint.Win.Spread
    Public Class RowHeightChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Rows As Integer()

        Public Sub New(rows As Integer())
            Me.Rows = rows
        End Sub
    End Class
End Namespace
