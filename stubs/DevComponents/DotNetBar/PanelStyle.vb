' Stand-in for the style record of DevComponents.DotNetBar.PanelEx (its Style property): colours, border, font and
' text placement that the panel paints.
Namespace DevComponents.DotNetBar
    Public Class PanelStyle
        Public ReadOnly Property BackColor1 As New PanelStyleColor
        Public ReadOnly Property BackColor2 As New PanelStyleColor
        Public ReadOnly Property ForeColor As New PanelStyleColor
        Public ReadOnly Property BorderColor As New PanelStyleColor
        Public Property GradientAngle As Integer
        Public Property Alignment As StringAlignment
        Public Property LineAlignment As StringAlignment = StringAlignment.Center
        Public Property Border As eBorderType
        Public Property Font As Font
        Public Property MarginLeft As Integer
    End Class
End Namespace
