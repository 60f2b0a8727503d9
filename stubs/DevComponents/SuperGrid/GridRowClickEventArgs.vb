' Stand-in for DevComponents.DotNetBar.SuperGrid.GridRowClickEventArgs: the row the user clicked and the mouse event.
Namespace DevComponents.DotNetBar.SuperGrid
    Public Class GridRowClickEventArgs
        Inherits EventArgs

        Public Sub New(panel As GridPanel, row As GridRow, e As MouseEventArgs)
            GridPanel = panel
            GridRow = row
            MouseEventArgs = e
        End Sub

        Public ReadOnly Property GridPanel As GridPanel
        Public ReadOnly Property GridRow As GridRow
        Public ReadOnly Property MouseEventArgs As MouseEventArgs
        Public Property Cancel As Boolean
    End Class
End Namespace
