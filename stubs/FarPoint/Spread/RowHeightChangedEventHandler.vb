' Stand-in for FarPoint.Win.Spread.RowHeightChangedEventHandler: the handler type of the grid's event with RowHeightChangedEventArgs.
Namespace FarPoint.Win.Spread
    Public Delegate Sub RowHeightChangedEventHandler(sender As Object, e As RowHeightChangedEventArgs)
End Namespace
