' Stand-in for FarPoint.Win.Spread.IScrollBarRenderer: the look of the grid's scroll bars.
Namespace FarPoint.Win.Spread
    Public Interface IScrollBarRenderer
    End Interface
End Namespace
