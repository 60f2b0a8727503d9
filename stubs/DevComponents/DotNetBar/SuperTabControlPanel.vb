' Stand-in for DevComponents.DotNetBar.SuperTabControlPanel: the page of a SuperTabControl tab.
Namespace DevComponents.DotNetBar
    Public Class SuperTabControlPanel
        Inherits System.Windows.Forms.Panel

        Public Property TabItem As SuperTabItem
        Public Property PanelColor As DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable
    End Class
End Namespace
