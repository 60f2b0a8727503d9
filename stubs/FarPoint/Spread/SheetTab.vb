' Stand-in for FarPoint.Win.Spread.SheetTab: the tab of one sheet in the grid's tab strip.
Namespace FarPoint.Win.Spread
    Public Class SheetTab
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
    End Class
End Namespace
