' Stand-in for DevExpress.XtraBars.PopupMenu: a context menu made of bar items; ShowPopup shows it at a
' screen point and the item the user picks raises its ItemClick.
Namespace DevExpress.XtraBars
    Public Class PopupMenu
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(container As System.ComponentModel.IContainer)
            container?.Add(Me)
        End Sub

        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)
        ''' <summary>
        ''' Kept but never read: this stub builds the menu from LinksPersistInfo alone, while the
        ''' library needs a bar manager set before a popup menu can show.
        ''' </summary>
        Public Property Manager As BarManager
        Public Property Name As String = ""

        Private ReadOnly menu As New ContextMenuStrip

        Public Sub ShowPopup(screenPoint As Point)
            menu.Items.Clear()
            For Each link In LinksPersistInfo
                Dim item = link.Item
                If item Is Nothing OrElse Not item.Visibility Then Continue For
                If link.BeginGroup AndAlso menu.Items.Count > 0 Then menu.Items.Add(New ToolStripSeparator)
                Dim mi As New ToolStripMenuItem(item.Caption) With {.Enabled = item.Enabled}
                Dim edit = TryCast(item, BarEditItem)
                If edit IsNot Nothing AndAlso TypeOf edit.EditValue Is Color Then
                    Dim swatch As New Bitmap(16, 16)
                    Using g = Graphics.FromImage(swatch), br As New SolidBrush(DirectCast(edit.EditValue, Color))
                        g.FillRectangle(br, 0, 0, 16, 16)
                        g.DrawRectangle(Pens.Gray, 0, 0, 15, 15)
                    End Using
                    mi.Image = swatch
                End If
                AddHandler mi.Click, Sub() item.OnItemClick(link)
                menu.Items.Add(mi)
            Next
            menu.Show(screenPoint)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
