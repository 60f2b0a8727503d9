' Stand-in for DevComponents.DotNetBar.Controls.ComboBoxEx: a ComboBox that draws its items (any objects, shown by
' their display text) itself.
Namespace DevComponents.DotNetBar.Controls
    Public Class ComboBoxEx
        Inherits System.Windows.Forms.ComboBox

        Public Property Style As DevComponents.DotNetBar.eDotNetBarStyle
        ''' <summary>
        ''' Stored only, like DropDownColumnsHeaders: the drop-down here shows one text per item,
        ''' whereas DotNetBar's ComboBoxEx shows these columns.
        ''' </summary>
        Public Property DropDownColumns As String
        Public Property DropDownColumnsHeaders As String
        Public Property PopupCloseButtonVisible As Boolean = True

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < Items.Count Then
                TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), e.Font, e.Bounds,
                    If((e.State And DrawItemState.Selected) <> 0, SystemColors.HighlightText, e.ForeColor),
                    TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix)
            End If
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub
    End Class
End Namespace
