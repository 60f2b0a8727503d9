' Stand-in for FarPoint.Win.Spread.ActiveSheetChangingEventArgs: what the grid tells before another sheet becomes active (Cancel keeps the old one).
Namespace FarPoint.Win.Spread
    Public Class ActiveSheetChangingEventArgs
        Inherits System.ComponentModel.CancelEventArgs
        Public ReadOnly Property ActivatedSheetIndex As Integer
        Public ReadOnly Property DeactivatedSheetIndex As Integer

        Public Sub New(activatedSheetIndex As Integer, deactivatedSheetIndex As Integer)
            Me.ActivatedSheetIndex = activatedSheetIndex : Me.DeactivatedSheetIndex = deactivatedSheetIndex
        End Sub
    End Class
End Namespace
