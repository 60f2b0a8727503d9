' Stand-in for DevComponents.DotNetBar.SuperTabStrip: a strip of tabs and buttons; picking a tab raises
' SelectedTabChanged and ItemClick.
Namespace DevComponents.DotNetBar
    Public Class SuperTabStrip
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Private WithEvents strip As New TabItemStrip
        Private mAlign As eTabStripAlignment

        Public Sub New()
            strip.Dock = DockStyle.Fill
            Controls.Add(strip)
        End Sub

        Public Event SelectedTabChanged(sender As Object, e As SuperTabStripSelectedTabChangedEventArgs)
        Public Event ItemClick As EventHandler

        Public ReadOnly Property BackgroundStyle As New ElementStyle

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(200, 28)
            End Get
        End Property
        Public ReadOnly Property ControlBox As New SuperTabControlBox
        Public Property ContainerControlProcessDialogKey As Boolean
        Public Property AutoSelectAttachedControl As Boolean
        ''' <summary>
        ''' Only stored here, since nothing in this stub reads it and tabs cannot be dragged to a
        ''' new place, whereas in DotNetBar this setting lets the user reorder tabs by dragging
        ''' them.
        ''' </summary>
        Public Property ReorderTabsEnabled As Boolean
        ''' <summary>
        ''' These tab look and layout settings are only stored: the stub's strip reads none of them
        ''' and keeps the plain ToolStrip button look, unlike DotNetBar, which lays out and draws
        ''' its tabs by them.
        ''' </summary>
        Public Property TabCloseButtonHot As Image
        Public Property TabHorizontalSpacing As Integer
        Public Property TabLayoutType As eSuperTabLayoutType
        Public Property TabStyle As eSuperTabStyle
        Public Property HorizontalText As Boolean = True

        Public ReadOnly Property Tabs As BaseItemCollection
            Get
                Return strip.Tabs
            End Get
        End Property

        Public Property TabAlignment As eTabStripAlignment
            Get
                Return mAlign
            End Get
            Set(v As eTabStripAlignment)
                mAlign = v
                strip.LayoutStyle = If(v = eTabStripAlignment.Left OrElse v = eTabStripAlignment.Right,
                    ToolStripLayoutStyle.VerticalStackWithOverflow, ToolStripLayoutStyle.HorizontalStackWithOverflow)
            End Set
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

        Private Sub strip_TabChanged(oldTab As SuperTabItem, newTab As SuperTabItem) Handles strip.TabChanged
            RaiseEvent SelectedTabChanged(Me, New SuperTabStripSelectedTabChangedEventArgs(oldTab, newTab))
        End Sub

        Private Sub strip_TabClicked(item As BaseItem) Handles strip.TabClicked
            RaiseEvent ItemClick(item, EventArgs.Empty)
        End Sub
    End Class
End Namespace
