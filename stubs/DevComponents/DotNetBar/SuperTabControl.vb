' Stand-in for DevComponents.DotNetBar.SuperTabControl: a strip of SuperTabItem tabs over the SuperTabControlPanel
' pages; the page of the selected tab is shown. Picking a tab raises SelectedTabChanged and TabStripMouseClick.
Namespace DevComponents.DotNetBar
    Public Class SuperTabControl
        Inherits System.Windows.Forms.Control

        Private WithEvents strip As New TabItemStrip

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            Controls.Add(strip)
            Padding = New Padding(0, strip.Height, 0, 0)
        End Sub

        Public Event SelectedTabChanged(sender As Object, e As SuperTabStripSelectedTabChangedEventArgs)
        Public Event TabStripMouseClick As MouseEventHandler

        Public ReadOnly Property ControlBox As New SuperTabControlBox
        Public Property ReorderTabsEnabled As Boolean
        Public Property TabLayoutType As eSuperTabLayoutType
        Public Property TabStyle As eSuperTabStyle

        Public ReadOnly Property Tabs As BaseItemCollection
            Get
                Return strip.Tabs
            End Get
        End Property

        Public Property TabFont As Font
            Get
                Return strip.TabFont
            End Get
            Set(v As Font)
                strip.TabFont = v
            End Set
        End Property

        Public Property SelectedTabFont As Font
            Get
                Return strip.SelectedTabFont
            End Get
            Set(v As Font)
                strip.SelectedTabFont = v
            End Set
        End Property

        Public Property SelectedTab As SuperTabItem
            Get
                Return strip.SelectedTab
            End Get
            Set(v As SuperTabItem)
                strip.SelectTab(v, True)
            End Set
        End Property

        Public Property SelectedTabIndex As Integer
            Get
                Return strip.SelectedIndex()
            End Get
            Set(v As Integer)
                strip.SelectIndex(v, strip.TabItems.Count > 0)
            End Set
        End Property

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            strip.SetBounds(0, 0, Width, strip.Height)
            If Padding.Top <> strip.Height Then Padding = New Padding(0, strip.Height, 0, 0)
            MyBase.OnLayout(e)
        End Sub

        Private Sub strip_TabChanged(oldTab As SuperTabItem, newTab As SuperTabItem) Handles strip.TabChanged
            RaiseEvent SelectedTabChanged(Me, New SuperTabStripSelectedTabChangedEventArgs(oldTab, newTab))
        End Sub

        Private Sub strip_MouseClick(sender As Object, e As MouseEventArgs) Handles strip.MouseClick
            RaiseEvent TabStripMouseClick(Me, e)
        End Sub
    End Class
End Namespace
