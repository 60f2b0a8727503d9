' Stand-in for DevComponents.DotNetBar.TabStrip: a row of TabItem tabs on a ToolStrip. Picking a tab raises
' SelectedTabChanging (which may cancel) and SelectedTabChanged, and shows the tab's attached control.
Namespace DevComponents.DotNetBar
    Public Class TabStrip
        Inherits System.Windows.Forms.Control

        Private ReadOnly strip As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Fill}
        Private mSelected As TabItem
        Private pendingIndex As Integer = -1

        Public Sub New()
            Controls.Add(strip)
            AddHandler Tabs.Changed, Sub(s, e) Rebuild()
        End Sub

        Public Event SelectedTabChanged(sender As Object, e As TabStripTabChangedEventArgs)
        Public Event SelectedTabChanging(sender As Object, e As TabStripTabChangingEventArgs)

        Public ReadOnly Property Tabs As New TabItemCollection

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(200, 25)
            End Get
        End Property
        Public Property AutoHideSystemBox As Boolean
        Public Property AutoSelectAttachedControl As Boolean
        ''' <summary>
        ''' CanReorderTabs, CloseButtonVisible and TabAlignment are only stored: tabs stay in one
        ''' top row with no close button or dragging, whereas DotNetBar's TabStrip acts on each.
        ''' </summary>
        Public Property CanReorderTabs As Boolean
        Public Property CloseButtonVisible As Boolean
        Public Property Style As eTabStripStyle
        Public Property TabAlignment As eTabStripAlignment
        Public Property TabLayoutType As eTabLayoutType
        Public Property SelectedTabFont As Font

        Public Property SelectedTab As TabItem
            Get
                Return mSelected
            End Get
            Set(v As TabItem)
                ChangeTo(v)
            End Set
        End Property

        Public Property SelectedTabIndex As Integer
            Get
                Return If(mSelected Is Nothing, pendingIndex, Tabs.IndexOf(mSelected))
            End Get
            Set(v As Integer)
                If v >= 0 AndAlso v < Tabs.Count Then ChangeTo(Tabs(v)) Else pendingIndex = v
            End Set
        End Property

        Private Sub ChangeTo(tab As TabItem)
            If tab Is mSelected Then Return
            Dim old = mSelected
            Dim ce As New TabStripTabChangingEventArgs(old, tab)
            RaiseEvent SelectedTabChanging(Me, ce)
            If ce.Cancel Then Return
            mSelected = tab
            ShowPages()
            Rebuild()
            RaiseEvent SelectedTabChanged(Me, New TabStripTabChangedEventArgs(old, tab))
        End Sub

        Private Sub ShowPages()
            For Each t In Tabs
                If t.AttachedControl IsNot Nothing Then t.AttachedControl.Visible = t Is mSelected
            Next
        End Sub

        Private Sub Rebuild()
            If mSelected IsNot Nothing AndAlso Not Tabs.Contains(mSelected) Then mSelected = Nothing
            If mSelected Is Nothing AndAlso Tabs.Count > 0 Then
                mSelected = Tabs(If(pendingIndex >= 0 AndAlso pendingIndex < Tabs.Count, pendingIndex, 0))
                ShowPages()
            End If
            strip.SuspendLayout()
            strip.Items.Clear()
            For Each t In Tabs
                Dim tab = t
                Dim b As New ToolStripButton(t.Text) With {.Checked = t Is mSelected, .Available = t.Visible, .Tag = t}
                If t Is mSelected AndAlso SelectedTabFont IsNot Nothing Then b.Font = SelectedTabFont
                AddHandler b.Click, Sub(s, e) ChangeTo(tab)
                strip.Items.Add(b)
            Next
            strip.ResumeLayout()
        End Sub
    End Class
End Namespace
