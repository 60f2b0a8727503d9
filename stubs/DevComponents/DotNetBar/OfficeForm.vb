' Stand-in for DevComponents.DotNetBar.OfficeForm: the base Form of the screens, with the Office look kept as set.
Namespace DevComponents.DotNetBar
    Public Class OfficeForm
        Inherits System.Windows.Forms.Form

        Public Property EnableGlass As Boolean = True
    End Class
End Namespace
