' Stand-in for FarPoint.Win.Spread.LeftChangeEventHandler: the handler type of the grid's event with LeftChangeEventArgs.
Namespace FarPoint.Win.Spread
    Public Delegate Sub LeftChangeEventHandler(sender As Object, e As LeftChangeEventArgs)
End Namespace
