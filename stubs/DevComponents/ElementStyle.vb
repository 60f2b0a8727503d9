' Stand-in for DevComponents.DotNetBar.ElementStyle: the styling record of a DotNetBar control, kept as set.
Namespace DevComponents.DotNetBar
    Public Class ElementStyle
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property CornerType As eCornerType
        Public Property TextAlignment As eStyleTextAlignment
    End Class
End Namespace
