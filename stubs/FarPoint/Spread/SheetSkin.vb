' Stand-in for FarPoint.Win.Spread.SheetSkin: a named look for one sheet; kept as set.
Namespace FarPoint.Win.Spread
    Public Class SheetSkin
        Public Property Name As String

        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class
End Namespace
