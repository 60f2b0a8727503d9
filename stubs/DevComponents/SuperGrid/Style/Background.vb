' Stand-in for DevComponents.DotNetBar.SuperGrid.Style.Background: the back colour of a grid style.
Namespace DevComponents.DotNetBar.SuperGrid.Style
    Public Class Background
        Public Property Color1 As Color = Color.Empty
        Public Property Color2 As Color = Color.Empty
    End Class
End Namespace
