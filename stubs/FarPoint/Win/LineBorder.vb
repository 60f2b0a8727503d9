' Stand-in for FarPoint.Win.LineBorder: a one-colour line on the chosen sides of a cell.
Namespace FarPoint.Win
    Public Class LineBorder
        Implements IBorder

        Public Property Color As Color
        Public Property Thickness As Integer
        Public Property Left As Boolean
        Public Property Top As Boolean
        Public Property Right As Boolean
        Public Property Bottom As Boolean

        Public Sub New(color As Color)
            Me.New(color, 1, True, True, True, True)
        End Sub

        Public Sub New(color As Color, thickness As Integer)
            Me.New(color, thickness, True, True, True, True)
        End Sub

        Public Sub New(color As Color, thickness As Integer, left As Boolean, top As Boolean, right As Boolean, bottom As Boolean)
            Me.Color = color : Me.Thickness = thickness
            Me.Left = left : Me.Top = top : Me.Right = right : Me.Bottom = bottom
        End Sub

        Public Sub Paint(g As Graphics, b As Rectangle) Implements IBorder.Paint
            Using p As New Pen(Color, Math.Max(1, Thickness))
                If Left Then g.DrawLine(p, b.Left, b.Top, b.Left, b.Bottom - 1)
                If Top Then g.DrawLine(p, b.Left, b.Top, b.Right - 1, b.Top)
                If Right Then g.DrawLine(p, b.Right - 1, b.Top, b.Right - 1, b.Bottom - 1)
                If Bottom Then g.DrawLine(p, b.Left, b.Bottom - 1, b.Right - 1, b.Bottom - 1)
            End Using
        End Sub
    End Class
End Namespace
