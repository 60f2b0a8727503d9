' Stand-in for DevComponents.DotNetBar.SuperGrid.GridRowValidatingEventArgs: the row being left; Cancel keeps it.
Namespace DevComponents.DotNetBar.SuperGrid
    Public Class GridRowValidatingEventArgs
        Inherits System.ComponentModel.CancelEventArgs

        Public Sub New(panel As GridPanel, row As GridRow)
            GridPanel = panel
            GridRow = row
        End Sub

        Public ReadOnly Property GridPanel As GridPanel
        Public ReadOnly Property GridRow As GridRow
    End Class
End Namespace
