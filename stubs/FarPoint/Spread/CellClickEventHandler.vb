' Stand-in for FarPoint.Win.Spread.CellClickEventHandler: the handler type of the grid's event with CellClickEventArgs.
Namespace FarPoint.Win.Spread
    Public Delegate Sub CellClickEventHandler(sender As Object, e As CellClickEventArgs)
End Namespace
