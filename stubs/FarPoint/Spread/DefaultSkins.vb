' Stand-in for FarPoint.Win.Spread.DefaultSkins: the named sheet skins.
Namespace FarPoint.Win.Spread
    Public NotInheritable Class DefaultSkins
        Private Sub New()
        End Sub

        Public Shared ReadOnly Property [Default] As New SheetSkin("Default")
        Public Shared ReadOnly Property Classic As New SheetSkin("Classic")
    End Class
End Namespace
