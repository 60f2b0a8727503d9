' Stand-in for FarPoint.Win.ComplexBorderSide: one side of a cell border (style, colour, width).
Namespace FarPoint.Win
    Public Class ComplexBorderSide
        Public Property Style As ComplexBorderSideStyle
        Public Property Color As Color = Color.Black
        Public Property Width As Integer = 1

        Public Sub New(style As ComplexBorderSideStyle)
            Me.Style = style
        End Sub

        Public Sub New(style As ComplexBorderSideStyle, color As Color)
            Me.Style = style : Me.Color = color
        End Sub

        Public Sub New(color As Color)
            Me.Style = ComplexBorderSideStyle.Thin : Me.Color = color
        End Sub

        Public Sub New(color As Color, width As Integer)
            Me.Style = ComplexBorderSideStyle.Thin : Me.Color = color : Me.Width = width
        End Sub

        Public Sub New(color As Color, width As Integer, style As Drawing2D.DashStyle)
            Me.New(color, width)
            ' Every dash style other than Solid becomes Dotted in this stub, so Dash or DashDot
            ' still draws as dots. FarPoint's ComplexBorderSide keeps the dash style it is given.
            If style <> Drawing2D.DashStyle.Solid Then Me.Style = ComplexBorderSideStyle.Dotted
        End Sub

        Public Sub New(style As ComplexBorderSideStyle, color As Color, width As Integer)
            Me.Style = style : Me.Color = color : Me.Width = width
        End Sub

        Public Sub New(visible As Boolean)
            Me.Style = If(visible, ComplexBorderSideStyle.Thin, ComplexBorderSideStyle.None)
        End Sub

        Friend Sub Draw(g As Graphics, x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer)
            If Style = ComplexBorderSideStyle.None Then Return
            Dim w = Math.Max(1, If(Style = ComplexBorderSideStyle.Medium, 2, If(Style = ComplexBorderSideStyle.Thick, 3, Width)))
            Using p As New Pen(If(Color.IsEmpty, Color.Black, Color), w)
                If Style = ComplexBorderSideStyle.Dotted Then p.DashStyle = Drawing2D.DashStyle.Dot
                If Style = ComplexBorderSideStyle.Dashed Then p.DashStyle = Drawing2D.DashStyle.Dash
                ' Double and DoubleLine are drawn here as a single line of Width, unlike FarPoint,
                ' which draws them as two parallel lines.
                g.DrawLine(p, x1, y1, x2, y2)
            End Using
        End Sub
    End Class
End Namespace
