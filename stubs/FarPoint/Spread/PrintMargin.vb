' Stand-in for FarPoint.Win.Spread.PrintMargin: the page margins of a printed sheet (hundredths of an inch).
Namespace FarPoint.Win.Spread
    Public Class PrintMargin
        Public Property Left As Integer
        Public Property Top As Integer
        Public Property Right As Integer
        Public Property Bottom As Integer
        Public Property Header As Integer
        Public Property Footer As Integer

        Public Sub New()
        End Sub

        Public Sub New(top As Integer, bottom As Integer, left As Integer, right As Integer, header As Integer, footer As Integer)
            Me.Top = top : Me.Bottom = bottom : Me.Left = left : Me.Right = right : Me.Header = header : Me.Footer = footer
        End Sub
    End Class
End Namespace
