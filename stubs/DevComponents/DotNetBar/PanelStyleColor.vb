' Stand-in for a colour entry of the DotNetBar panel style (a colour or a part of the colour scheme).
Namespace DevComponents.DotNetBar
    Public Class PanelStyleColor
        Public Property Color As Color
        Public Property ColorSchemePart As eColorSchemePart

        Public Sub New()
        End Sub

        Public Sub New(c As Color)
            Color = c
        End Sub
    End Class
End Namespace
