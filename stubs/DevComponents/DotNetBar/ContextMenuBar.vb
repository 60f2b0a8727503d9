' Stand-in for DevComponents.DotNetBar.ContextMenuBar: holds popup menus (ButtonItems with SubItems); a control given
' one by SetContextMenuEx shows it as a ContextMenuStrip on right click. The bar itself is not shown.
Namespace DevComponents.DotNetBar
    Public Class ContextMenuBar
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Private ReadOnly menus As New Dictionary(Of Control, ContextMenuStrip)

        Public Sub New()
            Visible = False
        End Sub

        Public ReadOnly Property Items As New BaseItemCollection
        Public Property AntiAlias As Boolean
        Public Property IsMaximized As Boolean
        Public Property Stretch As Boolean
        Public Property Style As eDotNetBarStyle
        Public Property DockSide As eDockSide

        Public Sub SetContextMenuEx(ctl As Control, item As BaseItem)
            If ctl Is Nothing Then Return
            Dim old As ContextMenuStrip = Nothing
            If menus.TryGetValue(ctl, old) Then
                If ctl.ContextMenuStrip Is old Then ctl.ContextMenuStrip = Nothing
                menus.Remove(ctl)
            End If
            If item Is Nothing Then Return
            Dim m As New ContextMenuStrip
            AddHandler m.Opening, Sub(s, e)
                                      m.Items.Clear()
                                      BaseItem.AddItems(m.Items, item.SubItems, True)
                                      e.Cancel = m.Items.Count = 0
                                  End Sub
            menus(ctl) = m
            ctl.ContextMenuStrip = m
        End Sub
    End Class
End Namespace
