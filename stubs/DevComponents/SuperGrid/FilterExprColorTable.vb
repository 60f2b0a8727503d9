' Stand-in for the colours of the SuperGrid filter expression editor (SuperGridControl.FilterExprColors), kept as set.
Namespace DevComponents.DotNetBar.SuperGrid
    Public Class FilterExprColorTable
        Public Property SysFunction As Color
    End Class
End Namespace
