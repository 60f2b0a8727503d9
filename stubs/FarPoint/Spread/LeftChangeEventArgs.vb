' Stand-in for FarPoint.Win.Spread.LeftChangeEventArgs: what the grid tells when its first shown column changes.
Namespace FarPoint.Win.Spread
    Public Class LeftChangeEventArgs
        Inherits EventArgs
        Public ReadOnly Property OldLeft As Integer
        Public ReadOnly Property NewLeft As Integer
        Public ReadOnly Property ColumnViewportIndex As Integer

        Public Sub New(columnViewportIndex As Integer, oldLeft As Integer, newLeft As Integer)
            Me.ColumnViewportIndex = columnViewportIndex : Me.OldLeft = oldLeft : Me.NewLeft = newLeft
        End Sub
    End Class
End Namespace
