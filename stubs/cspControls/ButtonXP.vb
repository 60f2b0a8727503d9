' Stand-in for the maker's cspControls.ButtonXP: the maker's push button, a DotNetBar ButtonX.
Namespace cspControls
    Public Class ButtonXP
        Inherits DevComponents.DotNetBar.ButtonX
    End Class
End Namespace
