' Stand-in for DevComponents.DotNetBar.Bar: a toolbar showing its items.
Namespace DevComponents.DotNetBar
    Public Class Bar
        Inherits ItemStripControl

        Public Property AntiAlias As Boolean
        Public Property IsMaximized As Boolean
        Public Property Stretch As Boolean
        Public Property Style As eDotNetBarStyle
        Public Property DockSide As eDockSide
    End Class
End Namespace
