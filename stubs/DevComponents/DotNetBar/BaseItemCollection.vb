' Stand-in for the DevComponents.DotNetBar item collection (Items, SubItems, Tabs): a list of BaseItem that tells
' its owner when it changes.
Namespace DevComponents.DotNetBar
    Public Class BaseItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of BaseItem)

        Friend Event Changed As EventHandler

        Public Sub AddRange(items As BaseItem())
            For Each it In items
                Add(it)
            Next
        End Sub

        Public Overloads ReadOnly Property Item(name As String) As BaseItem
            Get
                Return Me.FirstOrDefault(Function(i) i.Name = name)
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As BaseItem)
            MyBase.InsertItem(index, item)
            item.Container = Me
            AddHandler item.Changed, AddressOf OnItemChanged
            OnItemChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            RemoveHandler Me(index).Changed, AddressOf OnItemChanged
            MyBase.RemoveItem(index)
            OnItemChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            For Each it In Me
                RemoveHandler it.Changed, AddressOf OnItemChanged
            Next
            MyBase.ClearItems()
            OnItemChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub OnItemChanged(sender As Object, e As EventArgs)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace
