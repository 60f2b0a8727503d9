' Stand-in for FarPoint.Win.Spread.ChangeEventHandler: the handler type of the grid's event with ChangeEventArgs.
Namespace FarPoint.Win.Spread
    Public Delegate Sub ChangeEventHandler(sender As Object, e As ChangeEventArgs)
End Namespace
