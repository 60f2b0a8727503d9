' Stand-in for the column list of a SuperGrid GridPanel: columns by position or by name.
Namespace DevComponents.DotNetBar.SuperGrid
    Public Class GridColumnCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridColumn)

        Private ReadOnly panel As GridPanel

        Friend Sub New(panel As GridPanel)
            Me.panel = panel
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As GridColumn
            Get
                For Each c In Me
                    If String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Return Nothing
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            item.Panel = panel
            MyBase.InsertItem(index, item)
            panel.ColumnsChanged()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As GridColumn)
            item.Panel = panel
            MyBase.SetItem(index, item)
            panel.ColumnsChanged()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            panel.ColumnsChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            panel.ColumnsChanged()
        End Sub
    End Class
End Namespace
