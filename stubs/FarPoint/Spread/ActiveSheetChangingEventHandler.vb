' Stand-in for FarPoint.Win.Spread.ActiveSheetChangingEventHandler: the handler type of the grid's event with ActiveSheetChangingEventArgs.
Namespace FarPoint.Win.Spread
    Public Delegate Sub ActiveSheetChangingEventHandler(sender As Object, e As ActiveSheetChangingEventArgs)
End Namespace
