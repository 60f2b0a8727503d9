' Stand-in for FarPoint.Win.Spread.EnhancedInterfaceRenderer: colours of the sheet tabs and scroll boxes; a style setting kept as set.
Namespace FarPoint.Win.Spread
    Public Class EnhancedInterfaceRenderer
        Public Property ScrollBoxBackgroundColor As Color
        Public Property SheetTabLowerActiveColor As Color
        Public Property SheetTabLowerNormalColor As Color
        Public Property SheetTabUpperActiveColor As Color
        Public Property SheetTabUpperNormalColor As Color
        Public Property TabStripBackgroundColor As Color
    End Class
End Namespace
