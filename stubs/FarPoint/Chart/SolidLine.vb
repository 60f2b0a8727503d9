' Stand-in for FarPoint.Win.Chart.SolidLine: a plain stand-in keeping a line's colour and width.
Namespace FarPoint.Win.Chart
    Public Class SolidLine
        Public Property Color As System.Drawing.Color
        Public Property Width As Single

        Public Sub New(color As System.Drawing.Color, width As Single)
            Me.Color = color
            Me.Width = width
        End Sub
    End Class
End Namespace
