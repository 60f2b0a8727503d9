' Stand-in for FarPoint.Win.Spread.NamedStyle: a style kept under a name in the grid's NamedStyles, which
' columns and sheets refer to by that name.
Namespace FarPoint.Win.Spread
    Public Class NamedStyle
        Inherits StyleInfo

        Public Property Name As String

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public Sub New(name As String, parent As String)
            Me.Name = name : Me.Parent = parent
        End Sub
    End Class
End Namespace
