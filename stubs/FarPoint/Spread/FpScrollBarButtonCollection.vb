' Stand-in for FarPoint.Win.Spread.FpScrollBarButtonCollection: the buttons a grid scroll bar shows, named in a comma-separated list.
Namespace FarPoint.Win.Spread
    Public Class FpScrollBarButtonCollection
        Public ReadOnly Property Names As String()

        Public Sub New(buttons As String)
            Names = If(buttons, "").Split(","c)
        End Sub
    End Class
End Namespace
