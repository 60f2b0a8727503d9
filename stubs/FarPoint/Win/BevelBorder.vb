' Stand-in for FarPoint.Win.BevelBorder: a raised or lowered two-colour edge on the chosen sides of a cell.
Namespace FarPoint.Win
    Public Class BevelBorder
        Implements IBorder

        Public Property Type As BevelBorderType
        Public Property HighlightColor As Color
        Public Property ShadowColor As Color
        Public Property Thickness As Integer
        Public Property Left As Boolean = True
        Public Property Top As Boolean = True
        Public Property Right As Boolean = True
        Public Property Bottom As Boolean = True

        Public Sub New(type As BevelBorderType, highlight As Color, shadow As Color, thickness As Integer)
            Me.Type = type : HighlightColor = highlight : ShadowColor = shadow : Me.Thickness = thickness
        End Sub

        Public Sub New(type As BevelBorderType, highlight As Color, shadow As Color, thickness As Integer,
                       left As Boolean, top As Boolean, right As Boolean, bottom As Boolean)
            Me.New(type, highlight, shadow, thickness)
            Me.Left = left : Me.Top = top : Me.Right = right : Me.Bottom = bottom
        End Sub

        Public Sub Paint(g As Graphics, b As Rectangle) Implements IBorder.Paint
            Dim lt = If(Type = BevelBorderType.Raised, HighlightColor, ShadowColor)
            Dim rb = If(Type = BevelBorderType.Raised, ShadowColor, HighlightColor)
            Using p1 As New Pen(lt, Math.Max(1, Thickness)), p2 As New Pen(rb, Math.Max(1, Thickness))
                If Left Then g.DrawLine(p1, b.Left, b.Top, b.Left, b.Bottom - 1)
                If Top Then g.DrawLine(p1, b.Left, b.Top, b.Right - 1, b.Top)
                If Right Then g.DrawLine(p2, b.Right - 1, b.Top, b.Right - 1, b.Bottom - 1)
                If Bottom Then g.DrawLine(p2, b.Left, b.Bottom - 1, b.Right - 1, b.Bottom - 1)
            End Using
        End Sub
    End Class
End Namespace
