' Stand-in for FarPoint.Win.Spread.DialogKeyEventHandler: the handler type of the grid's event with DialogKeyEventArgs.
Namespace FarPoint.Win.Spread
    Public Delegate Sub DialogKeyEventHandler(sender As Object, e As DialogKeyEventArgs)
End Namespace
