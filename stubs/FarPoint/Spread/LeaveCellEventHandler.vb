' Stand-in for FarPoint.Win.Spread.LeaveCellEventHandler: the handler type of the grid's event with LeaveCellEventArgs.
Namespace FarPoint.Win.Spread
    Public Delegate Sub LeaveCellEventHandler(sender As Object, e As LeaveCellEventArgs)
End Namespace
