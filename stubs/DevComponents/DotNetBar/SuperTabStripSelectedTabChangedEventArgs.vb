' Stand-in for DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs: the tabs before and after a change.
Namespace DevComponents.DotNetBar
    Public Class SuperTabStripSelectedTabChangedEventArgs
        Inherits EventArgs

        Public Sub New(oldValue As BaseItem, newValue As BaseItem)
            Me.OldValue = oldValue
            Me.NewValue = newValue
        End Sub

        Public ReadOnly Property OldValue As BaseItem
        Public ReadOnly Property NewValue As BaseItem
    End Class
End Namespace
