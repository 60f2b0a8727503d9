' Stand-in for FarPoint.Win.Spread.EditorNotifyEventHandler: the handler type of the grid's event with EditorNotifyEventArgs.
Namespace FarPoint.Win.Spread
    Public Delegate Sub EditorNotifyEventHandler(sender As Object, e As EditorNotifyEventArgs)
End Namespace
