' Stand-in for DevComponents.DotNetBar.SuperGrid.GridRowDoubleClickEventArgs: the row the user double-clicked and the mouse event.
Namespace DevComponents.DotNetBar.SuperGrid
    Public Class GridRowDoubleClickEventArgs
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
