' Stand-in for DevComponents.DotNetBar.ListBoxAdv: a ListBox that raises ItemClick when the user clicks an item.
Namespace DevComponents.DotNetBar
    Public Class ListBoxAdv
        Inherits System.Windows.Forms.ListBox

        Public Event ItemClick As EventHandler

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property AutoScroll As Boolean
        Public Property ContainerControlProcessDialogKey As Boolean
        Public Property DragDropSupport As Boolean
        Public Property LicenseKey As String

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If IndexFromPoint(e.Location) >= 0 Then RaiseEvent ItemClick(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace
