' Stand-in for FarPoint.Win.Spread.ChangeEventArgs: what the grid tells when the user changed a cell's value.
Namespace FarPoint.Win.Spread
    Public Class ChangeEventArgs
        Inherits EventArgs
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer

        Public Sub New(view As SpreadView, row As Integer, column As Integer)
            Me.View = view : Me.Row = row : Me.Column = column
        End Sub
    End Class
End Namespace
