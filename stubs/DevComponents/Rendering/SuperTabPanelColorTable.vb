' Stand-in for DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable: panel colours of a tab page, kept as set.
Namespace DevComponents.DotNetBar.Rendering
    Public Class SuperTabPanelColorTable
        Public Property [Default] As SuperTabPanelItemColorTable
    End Class
End Namespace
