' Stand-in for FarPoint.Win.Spread.DragDropBlockEventHandler: the handler type of the grid's event with DragDropBlockEventArgs.
Namespace FarPoint.Win.Spread
    Public Delegate Sub DragDropBlockEventHandler(sender As Object, e As DragDropBlockEventArgs)
End Namespace
