' Stand-in for DevComponents.DotNetBar.ElementStyle: the styling record of a DotNetBar control, kept as set.
Namespace DevComponents.DotNetBar
    Public Class ElementStyle
        Inherits System.ComponentModel.Component

        Public Property Name As String
        Public Property [Class] As String
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property BackColorSchemePart As eColorSchemePart
        Public Property BackColor2SchemePart As eColorSchemePart
        Public Property BackColorGradientAngle As Integer
        Public Property CornerType As eCornerType
        Public Property CornerDiameter As Integer
        Public Property TextAlignment As eStyleTextAlignment
        Public Property TextLineAlignment As eStyleTextAlignment
        Public Property TextColor As Color
        Public Property TextColorSchemePart As eColorSchemePart
        Public Property BorderColor As Color
        Public Property BorderColorSchemePart As eColorSchemePart
        Public Property BorderTop As eStyleBorderType
        Public Property BorderBottom As eStyleBorderType
        Public Property BorderLeft As eStyleBorderType
        Public Property BorderRight As eStyleBorderType
        Public Property BorderTopWidth As Integer
        Public Property BorderBottomWidth As Integer
        Public Property BorderLeftWidth As Integer
        Public Property BorderRightWidth As Integer
        Public Property BorderTopColorSchemePart As eColorSchemePart

        ' True when a border line is set on any side.
        Friend ReadOnly Property HasBorder As Boolean
            Get
                Return (BorderTop <> eStyleBorderType.None AndAlso BorderTopWidth > 0) OrElse
                       (BorderBottom <> eStyleBorderType.None AndAlso BorderBottomWidth > 0) OrElse
                       (BorderLeft <> eStyleBorderType.None AndAlso BorderLeftWidth > 0) OrElse
                       (BorderRight <> eStyleBorderType.None AndAlso BorderRightWidth > 0)
            End Get
        End Property

        ' Draws the background colours and border lines that were set onto a control's face.
        Friend Sub Paint(g As Graphics, r As Rectangle)
            If r.Width <= 0 OrElse r.Height <= 0 Then Return
            ' Scheme parts, corner type and corner diameter are not used, so a colour given only
            ' as a scheme part paints nothing and corners stay square, unlike DotNetBar.
            If Not BackColor.IsEmpty AndAlso BackColor.A > 0 Then
                Dim c2 = If(BackColor2.IsEmpty, BackColor, BackColor2)
                Using b As New Drawing2D.LinearGradientBrush(r, BackColor, c2, CSng(BackColorGradientAngle))
                    g.FillRectangle(b, r)
                End Using
            End If
            Dim bc = If(BorderColor.IsEmpty, SystemColors.ControlDark, BorderColor)
            ' Each side that is set draws a one-pixel solid line whatever its width or type,
            ' whereas DotNetBar uses the width and dash style.
            Using p As New Pen(bc)
                If BorderTop <> eStyleBorderType.None AndAlso BorderTopWidth > 0 Then g.DrawLine(p, r.Left, r.Top, r.Right - 1, r.Top)
                If BorderBottom <> eStyleBorderType.None AndAlso BorderBottomWidth > 0 Then g.DrawLine(p, r.Left, r.Bottom - 1, r.Right - 1, r.Bottom - 1)
                If BorderLeft <> eStyleBorderType.None AndAlso BorderLeftWidth > 0 Then g.DrawLine(p, r.Left, r.Top, r.Left, r.Bottom - 1)
                If BorderRight <> eStyleBorderType.None AndAlso BorderRightWidth > 0 Then g.DrawLine(p, r.Right - 1, r.Top, r.Right - 1, r.Bottom - 1)
            End Using
        End Sub
    End Class
End Namespace
