' Stand-in for FarPoint.Win.Spread.TipAppearance: colours and font of the grid's text tips.
Namespace FarPoint.Win.Spread
    Public Class TipAppearance
        Public Property BackColor As Color = SystemColors.Info
        Public Property ForeColor As Color = SystemColors.InfoText
        Public Property Font As Font
    End Class
End Namespace
