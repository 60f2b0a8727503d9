' Stand-in for FarPoint.Win.Spread.FlatInterfaceRenderer: colours of the grid's frame parts; a style setting kept as set.
Namespace FarPoint.Win.Spread
    Public Class FlatInterfaceRenderer
        Public Property ArrowColorDisabled As Color
        Public Property ArrowColorEnabled As Color
        Public Property BackColor As Color
        Public Property GrayAreaColor As Color
        Public Property RangeGroupBackgroundColor As Color
        Public Property SplitBarBackgroundColor As Color
        Public Property SplitBoxBackgroundColor As Color
        Public Property SplitBoxBorderColor As Color
    End Class
End Namespace
