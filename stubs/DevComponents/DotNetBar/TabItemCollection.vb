' Stand-in for the Tabs collection of a DevComponents.DotNetBar.TabStrip: a list of TabItem that tells its strip
' when it or one of its tabs changes.
Namespace DevComponents.DotNetBar
    Public Class TabItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of TabItem)

        Friend Event Changed As EventHandler

        Protected Overrides Sub InsertItem(index As Integer, item As TabItem)
            MyBase.InsertItem(index, item)
            AddHandler item.Changed, AddressOf OnChanged
            OnChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            RemoveHandler Me(index).Changed, AddressOf OnChanged
            MyBase.RemoveItem(index)
            OnChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            For Each t In Me
                RemoveHandler t.Changed, AddressOf OnChanged
            Next
            MyBase.ClearItems()
            OnChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub OnChanged(sender As Object, e As EventArgs)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace
