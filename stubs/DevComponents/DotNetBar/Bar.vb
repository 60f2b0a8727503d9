' Stand-in for DevComponents.DotNetBar.Bar: a toolbar showing its items.
Namespace DevComponents.DotNetBar
    Public Class Bar
        Inherits ItemStripControl
        Implements System.ComponentModel.ISupportInitialize

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            ResumeLayout()
        End Sub

        Public Property AntiAlias As Boolean
        Public Property IsMaximized As Boolean
        Public Property Stretch As Boolean
        Public Property Style As eDotNetBarStyle
        ''' <summary>
        ''' Stored only here, whereas in DotNetBar it sets the side the bar docks to.
        ''' </summary>
        Public Property DockSide As eDockSide
    End Class
End Namespace
