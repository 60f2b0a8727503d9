' Stand-in for FarPoint.Win.ComplexBorder: a cell border with its own style on each side.
Namespace FarPoint.Win
    Public Class ComplexBorder
        Implements IBorder

        Public Property Left As ComplexBorderSide
        Public Property Top As ComplexBorderSide
        Public Property Right As ComplexBorderSide
        Public Property Bottom As ComplexBorderSide

        Public Sub New(side As ComplexBorderSide)
            Me.New(side, side, side, side)
        End Sub

        Public Sub New(left As ComplexBorderSide, top As ComplexBorderSide, right As ComplexBorderSide, bottom As ComplexBorderSide)
            Me.Left = left : Me.Top = top : Me.Right = right : Me.Bottom = bottom
        End Sub

        ''' <summary>The four sides; the diagonal side and its two flags (up, down) draw nothing here.</summary>
        Public Sub New(left As ComplexBorderSide, top As ComplexBorderSide, right As ComplexBorderSide, bottom As ComplexBorderSide,
                       diagonal As ComplexBorderSide, diagonalUp As Boolean, diagonalDown As Boolean)
            Me.New(left, top, right, bottom)
        End Sub

        ''' <summary>
        ''' This stub drops the inside horizontal and vertical sides and keeps only the four outer
        ''' ones, unlike FarPoint's ComplexBorder, which keeps the inside sides as well.
        ''' </summary>
        Public Sub New(left As ComplexBorderSide, top As ComplexBorderSide, right As ComplexBorderSide, bottom As ComplexBorderSide,
                       insideHorizontal As ComplexBorderSide, insideVertical As ComplexBorderSide)
            Me.New(left, top, right, bottom)
        End Sub

        ''' <summary>
        ''' This stub also drops both diagonal sides, so nothing ever draws them here.
        ''' </summary>
        Public Sub New(left As ComplexBorderSide, top As ComplexBorderSide, right As ComplexBorderSide, bottom As ComplexBorderSide,
                       insideHorizontal As ComplexBorderSide, insideVertical As ComplexBorderSide, diagonalUp As ComplexBorderSide, diagonalDown As ComplexBorderSide)
            Me.New(left, top, right, bottom)
        End Sub

        Public Sub Paint(g As Graphics, b As Rectangle) Implements IBorder.Paint
            Left?.Draw(g, b.Left, b.Top, b.Left, b.Bottom - 1)
            Top?.Draw(g, b.Left, b.Top, b.Right - 1, b.Top)
            Right?.Draw(g, b.Right - 1, b.Top, b.Right - 1, b.Bottom - 1)
            Bottom?.Draw(g, b.Left, b.Bottom - 1, b.Right - 1, b.Bottom - 1)
        End Sub
    End Class
End Namespace
