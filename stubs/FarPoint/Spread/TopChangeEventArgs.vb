' Stand-in for FarPoint.Win.Spread.TopChangeEventArgs: what the grid tells when its first shown row changes.
Namespace FarPoint.Win.Spread
    Public Class TopChangeEventArgs
        Inherits EventArgs
        Public ReadOnly Property OldTop As Integer
        Public ReadOnly Property NewTop As Integer
        Public ReadOnly Property RowViewportIndex As Integer

        Public Sub New(rowViewportIndex As Integer, oldTop As Integer, newTop As Integer)
            Me.RowViewportIndex = rowViewportIndex : Me.OldTop = oldTop : Me.NewTop = newTop
        End Sub
    End Class
End Namespace
