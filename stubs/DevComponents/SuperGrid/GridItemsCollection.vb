' Stand-in for DevComponents.DotNetBar.SuperGrid.GridItemsCollection: the rows of a grid panel or of a parent row.
Namespace DevComponents.DotNetBar.SuperGrid
    ''' <summary>
    ''' This stub holds only GridRow items, whereas DotNetBar's collection holds GridElement items,
    ''' so nested panels or group rows cannot be added here.
    ''' </summary>
    Public Class GridItemsCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridRow)

        Private ReadOnly panel As GridPanel
        Private ReadOnly parentRow As GridRow

        Friend Sub New(panel As GridPanel, parentRow As GridRow)
            Me.panel = panel
            Me.parentRow = parentRow
        End Sub

        Private ReadOnly Property OwnerPanel As GridPanel
            Get
                Return If(panel, parentRow?.GridPanel)
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As GridRow)
            item.Attach(OwnerPanel, parentRow)
            MyBase.InsertItem(index, item)
            OwnerPanel?.Changed()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As GridRow)
            item.Attach(OwnerPanel, parentRow)
            MyBase.SetItem(index, item)
            OwnerPanel?.Changed()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Attach(Nothing, Nothing)
            MyBase.RemoveItem(index)
            OwnerPanel?.Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each r In Me
                r.Attach(Nothing, Nothing)
            Next
            MyBase.ClearItems()
            OwnerPanel?.Changed()
        End Sub
    End Class
End Namespace
