' Stand-in for FarPoint.Win.Spread.TextTipFetchEventHandler: the handler type of the grid's event with TextTipFetchEventArgs.
Namespace FarPoint.Win.Spread
    Public Delegate Sub TextTipFetchEventHandler(sender As Object, e As TextTipFetchEventArgs)
End Namespace
