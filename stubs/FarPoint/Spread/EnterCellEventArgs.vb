' Stand-in for FarPoint.Win.Spread.EnterCellEventArgs: what the grid tells when a cell becomes the active one.
Namespace FarPoint.Win.Spread
    Public Class EnterCellEventArgs
        Inherits EventArgs
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer

        Public Sub New(view As SpreadView, row As Integer, column As Integer)
            Me.View = view : Me.Row = row : Me.Column = column
        End Sub
    End Class
End Namespace
