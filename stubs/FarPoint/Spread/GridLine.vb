' Stand-in for FarPoint.Win.Spread.GridLine: the lines drawn between cells.
Namespace FarPoint.Win.Spread
    Public Class GridLine
        Public ReadOnly Property Type As GridLineType
        Public ReadOnly Property Color As Color = Color.LightGray
        Public ReadOnly Property HighlightColor As Color
        Public ReadOnly Property ShadowColor As Color
        Public ReadOnly Property Width As Integer = 1

        Public Sub New(type As GridLineType)
            Me.Type = type
        End Sub

        Public Sub New(type As GridLineType, color As Color)
            Me.Type = type : Me.Color = color
        End Sub

        Public Sub New(type As GridLineType, color As Color, highlightColor As Color, shadowColor As Color)
            Me.New(type, color)
            Me.HighlightColor = highlightColor : Me.ShadowColor = shadowColor
        End Sub

        Public Sub New(type As GridLineType, color As Color, highlightColor As Color, shadowColor As Color, width As Integer)
            Me.New(type, color, highlightColor, shadowColor)
            Me.Width = width
        End Sub
    End Class
End Namespace
