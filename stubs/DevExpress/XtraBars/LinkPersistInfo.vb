' Stand-in for DevExpress.XtraBars.LinkPersistInfo: one entry of a popup menu, pointing at its bar item.
Namespace DevExpress.XtraBars
    Public Class LinkPersistInfo
        Public Sub New(item As BarItem, Optional beginGroup As Boolean = False)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub

        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property BeginGroup As Boolean
    End Class
End Namespace
