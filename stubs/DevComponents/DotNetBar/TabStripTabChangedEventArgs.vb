' Stand-in for DevComponents.DotNetBar.TabStripTabChangedEventArgs: the tabs before and after a change.
Namespace DevComponents.DotNetBar
    Public Class TabStripTabChangedEventArgs
        Inherits EventArgs

        Public Sub New(oldTab As TabItem, newTab As TabItem)
            Me.OldTab = oldTab
            Me.NewTab = newTab
        End Sub

        Public ReadOnly Property OldTab As TabItem
        Public ReadOnly Property NewTab As TabItem
    End Class
End Namespace
