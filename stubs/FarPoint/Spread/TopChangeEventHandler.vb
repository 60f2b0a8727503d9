' Stand-in for FarPoint.Win.Spread.TopChangeEventHandler: the handler type of the grid's event with TopChangeEventArgs.
Namespace FarPoint.Win.Spread
    Public Delegate Sub TopChangeEventHandler(sender As Object, e As TopChangeEventArgs)
End Namespace
