' Stand-in for DevExpress.XtraBars.BarButtonItem: a plain command item of a popup menu.
Namespace DevExpress.XtraBars
    Public Class BarButtonItem
        Inherits BarItem
    End Class
End Namespace
