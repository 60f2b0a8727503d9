' Stand-in for DevComponents.DotNetBar.ControlContainerItem: hosts a Windows Forms control within a bar.
Namespace DevComponents.DotNetBar
    Public Class ControlContainerItem
        Inherits BaseItem

        Private host As ToolStripControlHost
        Private mControl As Control

        Public Property AllowItemResize As Boolean
        Public Property MenuVisibility As eMenuVisibility

        Public Property Control As Control
            Get
                Return mControl
            End Get
            Set(v As Control)
                mControl = v
                host = Nothing
                OnChanged()
            End Set
        End Property

        Friend Overrides Function MakeStripItem(inMenu As Boolean) As ToolStripItem
            If mControl Is Nothing Then Return New ToolStripLabel("")
            If host Is Nothing Then host = New ToolStripControlHost(mControl)
            host.Available = Visible
            Return host
        End Function
    End Class
End Namespace
