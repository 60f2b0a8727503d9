' Stand-in for DevComponents.DotNetBar.TabStripTabChangingEventArgs: a tab change about to happen; Cancel stops it.
Namespace DevComponents.DotNetBar
    Public Class TabStripTabChangingEventArgs
        Inherits System.ComponentModel.CancelEventArgs

        Public Sub New(oldTab As TabItem, newTab As TabItem)
            Me.OldTab = oldTab
            Me.NewTab = newTab
        End Sub

        Public ReadOnly Property OldTab As TabItem
        Public ReadOnly Property NewTab As TabItem
    End Class
End Namespace
