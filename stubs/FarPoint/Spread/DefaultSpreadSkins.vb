' Stand-in for FarPoint.Win.Spread.DefaultSpreadSkins: the named skins the grid offers.
Namespace FarPoint.Win.Spread
    Public NotInheritable Class DefaultSpreadSkins
        Private Sub New()
        End Sub

        Public Shared ReadOnly Property [Default] As New SpreadSkin("Default")
        Public Shared ReadOnly Property Classic As New SpreadSkin("Classic")
        Public Shared ReadOnly Property Office2007 As New SpreadSkin("Office2007")
        Public Shared ReadOnly Property Office2013 As New SpreadSkin("Office2013")
        Public Shared ReadOnly Property Office2016Colorful As New SpreadSkin("Office2016Colorful")
        Public Shared ReadOnly Property Office2016DarkGray As New SpreadSkin("Office2016DarkGray")
        Public Shared ReadOnly Property Office2016White As New SpreadSkin("Office2016White")
    End Class
End Namespace
