' Stand-in for DevComponents.DotNetBar.ItemContainer: a group of items shown side by side within a bar.
Namespace DevComponents.DotNetBar
    Public Class ItemContainer
        Inherits BaseItem

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property TitleStyle As New ElementStyle
        Public Property HorizontalItemAlignment As eHorizontalItemsAlignment

        Friend Overrides Sub AddTo(target As ToolStripItemCollection, inMenu As Boolean)
            If Not Visible Then Return
            AddItems(target, SubItems, inMenu)
        End Sub
    End Class
End Namespace
