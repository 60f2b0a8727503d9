' Stand-in for DevComponents.DotNetBar.SuperTabItem: a tab of a SuperTabStrip or SuperTabControl; its
' AttachedControl is the page shown while it is selected.
Namespace DevComponents.DotNetBar
    Public Class SuperTabItem
        Inherits BaseItem

        Private mAttached As Control

        ' The page shows only while its tab is the selected one.
        Public Property AttachedControl As Control
            Get
                Return mAttached
            End Get
            Set(v As Control)
                mAttached = v
                If v IsNot Nothing AndAlso Strip IsNot Nothing Then v.Visible = IsSelected
            End Set
        End Property
        Public Property TextAlignment As Nullable(Of eItemAlignment)
        Friend Property Strip As TabItemStrip

        Public ReadOnly Property IsSelected As Boolean
            Get
                Return Strip IsNot Nothing AndAlso Strip.SelectedTab Is Me
            End Get
        End Property
    End Class
End Namespace
