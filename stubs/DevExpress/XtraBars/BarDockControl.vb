' Stand-in for DevExpress.XtraBars.BarDockControl: an empty docked strip of a form where bars would sit.
Namespace DevExpress.XtraBars
    Public Class BarDockControl
        Inherits Control

        Public Property Manager As BarManager
    End Class
End Namespace
