' Stand-in for DevComponents.DotNetBar.SuperTabControl: a strip of SuperTabItem tabs over the SuperTabControlPanel
' pages; the page of the selected tab is shown. Picking a tab raises SelectedTabChanged and TabStripMouseClick.
Namespace DevComponents.DotNetBar
    Public Class SuperTabControl
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private WithEvents strip As New TabItemStrip

        ''' <summary>The Designer's set-up bracket: layout waits until it ends.</summary>
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            ResumeLayout()
        End Sub

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            strip.Dock = DockStyle.Top
            Controls.Add(strip)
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

        ' The strip stays last in Controls, so it is docked first and the pages fill the room below it.
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If e.Control IsNot strip Then strip.SendToBack()
        End Sub

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(300, 200)
            End Get
        End Property

        Private Sub strip_TabChanged(oldTab As SuperTabItem, newTab As SuperTabItem) Handles strip.TabChanged
            RaiseEvent SelectedTabChanged(Me, New SuperTabStripSelectedTabChangedEventArgs(oldTab, newTab))
        End Sub

        ' A click on a tab raises it once the tab is selected (the strip gives no MouseClick for a click on an item).
        Private Sub strip_TabClicked(item As BaseItem) Handles strip.TabClicked
            RaiseEvent TabStripMouseClick(Me, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        End Sub

        Private Sub strip_MouseClick(sender As Object, e As MouseEventArgs) Handles strip.MouseClick
            If strip.GetItemAt(e.Location) Is Nothing Then RaiseEvent TabStripMouseClick(Me, e)
        End Sub
    End Class
End Namespace
