' The strip that shows the items of a SuperTabStrip or SuperTabControl: each SuperTabItem is a checked-when-selected
' button, other items show as in a bar. Selecting a tab shows its attached page and hides the others.
Namespace DevComponents.DotNetBar
    Friend Class TabItemStrip
        Inherits System.Windows.Forms.ToolStrip

        Private mSelected As SuperTabItem
        Private pendingIndex As Integer = -1
        Private pending As Boolean

        Public ReadOnly Tabs As New BaseItemCollection
        Public Event TabChanged(oldTab As SuperTabItem, newTab As SuperTabItem)
        Public Event TabClicked(item As BaseItem)
        Public Property TabFont As Font
        Public Property SelectedTabFont As Font

        Public Sub New()
            MyBase.New()
            GripStyle = ToolStripGripStyle.Hidden
            Dock = DockStyle.None
            AddHandler Tabs.Changed, Sub(s, e) Rebuild()
        End Sub

        Public ReadOnly Property TabItems As List(Of SuperTabItem)
            Get
                Return Tabs.OfType(Of SuperTabItem)().ToList()
            End Get
        End Property

        Public ReadOnly Property SelectedTab As SuperTabItem
            Get
                Return mSelected
            End Get
        End Property

        Public Function SelectedIndex() As Integer
            Return If(mSelected Is Nothing, pendingIndex, TabItems.IndexOf(mSelected))
        End Function

        Public Sub SelectIndex(i As Integer, raise As Boolean)
            Dim t = TabItems
            If i >= 0 AndAlso i < t.Count Then
                SelectTab(t(i), raise)
            Else
                pendingIndex = i
            End If
        End Sub

        Public Sub SelectTab(tab As SuperTabItem, raise As Boolean)
            If tab Is mSelected Then Return
            Dim old = mSelected
            mSelected = tab
            ShowPages()
            Rebuild()
            If raise Then RaiseEvent TabChanged(old, tab)
        End Sub

        Private Sub ShowPages()
            For Each t In TabItems
                If t.AttachedControl IsNot Nothing Then t.AttachedControl.Visible = t Is mSelected
            Next
            If mSelected?.AttachedControl IsNot Nothing Then mSelected.AttachedControl.BringToFront()
        End Sub

        ' A change made inside a tab's click is applied after the click has finished.
        Private Sub Rebuild()
            If mSelected IsNot Nothing AndAlso Not Tabs.Contains(mSelected) Then mSelected = Nothing
            If mSelected Is Nothing Then
                Dim t = TabItems
                If t.Count > 0 Then
                    mSelected = t(If(pendingIndex >= 0 AndAlso pendingIndex < t.Count, pendingIndex, 0))
                    ShowPages()
                End If
            End If
            If Not IsHandleCreated Then
                DoRebuild()
            ElseIf Not pending Then
                pending = True
                BeginInvoke(New MethodInvoker(Sub()
                                                  pending = False
                                                  DoRebuild()
                                              End Sub))
            End If
        End Sub

        Private Sub DoRebuild()
            For Each t In TabItems
                t.Strip = Me
            Next
            SuspendLayout()
            Items.Clear()
            For Each it In Tabs
                If TypeOf it Is SuperTabItem Then
                    Dim tab = CType(it, SuperTabItem)
                    Dim b As New ToolStripButton(tab.Text) With {.Checked = tab Is mSelected, .Enabled = tab.Enabled,
                        .Available = tab.Visible, .Tag = tab, .ToolTipText = tab.Tooltip}
                    Dim f = If(tab Is mSelected, SelectedTabFont, TabFont)
                    If f IsNot Nothing Then b.Font = f
                    AddHandler b.Click, Sub(s, e)
                                            SelectTab(tab, True)
                                            tab.RaiseClick()
                                            RaiseEvent TabClicked(tab)
                                        End Sub
                    Items.Add(b)
                Else
                    Dim n = Items.Count
                    BaseItem.AddItems(Items, {it}, False)
                    For k = n To Items.Count - 1
                        AddHandler Items(k).Click, Sub(s, e) RaiseEvent TabClicked(it)
                    Next
                End If
            Next
            ResumeLayout()
        End Sub
    End Class
End Namespace
