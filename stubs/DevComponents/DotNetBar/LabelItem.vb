' Stand-in for DevComponents.DotNetBar.LabelItem: a text label within a bar or tab strip.
Namespace DevComponents.DotNetBar
    Public Class LabelItem
        Inherits BaseItem

        Friend Overrides Function MakeStripItem(inMenu As Boolean) As ToolStripItem
            Return New ToolStripLabel(Text) With {.Available = Visible, .Tag = Me,
                .Alignment = If(ItemAlignment = eItemAlignment.Far, ToolStripItemAlignment.Right, ToolStripItemAlignment.Left)}
        End Function
    End Class
End Namespace
