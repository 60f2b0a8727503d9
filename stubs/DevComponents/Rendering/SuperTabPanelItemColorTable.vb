' Stand-in for DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable: a tab page's colour set, kept as set.
Namespace DevComponents.DotNetBar.Rendering
    Public Class SuperTabPanelItemColorTable
        Public Property Background As SuperTabLinearGradientColorTable
    End Class
End Namespace
