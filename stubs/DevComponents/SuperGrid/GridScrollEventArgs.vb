' Stand-in for DevComponents.DotNetBar.SuperGrid.GridScrollEventArgs: a scroll of the grid by the user.
Namespace DevComponents.DotNetBar.SuperGrid
    Public Class GridScrollEventArgs
        Inherits EventArgs

        Public Sub New(panel As GridPanel, e As ScrollEventArgs)
            GridPanel = panel
            ScrollEventArgs = e
        End Sub

        Public ReadOnly Property GridPanel As GridPanel
        Public ReadOnly Property ScrollEventArgs As ScrollEventArgs
    End Class
End Namespace
