' Stand-in for the control box (menu and close buttons) of a DotNetBar tab strip, kept as set.
Namespace DevComponents.DotNetBar
    Public Class SuperTabControlBox
        Inherits BaseItem

        Public Property MenuBox As New BaseItem
        Public Property CloseBox As New BaseItem
    End Class
End Namespace
