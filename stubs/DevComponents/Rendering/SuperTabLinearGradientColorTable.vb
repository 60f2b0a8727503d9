' Stand-in for DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable: gradient colours, kept as set.
Namespace DevComponents.DotNetBar.Rendering
    Public Class SuperTabLinearGradientColorTable
        Public Property Colors As Color()
    End Class
End Namespace
