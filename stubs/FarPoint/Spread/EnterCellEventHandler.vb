' Stand-in for FarPoint.Win.Spread.EnterCellEventHandler: the handler type of the grid's event with EnterCellEventArgs.
Namespace FarPoint.Win.Spread
    Public Delegate Sub EnterCellEventHandler(sender As Object, e As EnterCellEventArgs)
End Namespace
