' Stand-in for DevComponents.AdvTree.Node: a tree node holding its cells, tag and child nodes. It is shown through a
' TreeNode of the owning AdvTree's view; the data stays here, so code that fills and reads the tree works without one.
Namespace DevComponents.AdvTree
    Public Class Node
        Friend ReadOnly View As New TreeNode
        Friend ParentNode As Node
        Friend OwnerTree As AdvTree
        Private mExpanded As Boolean
        Private mExpandVisibility As eNodeExpandVisibility
        Private placeholder As TreeNode

        Public Sub New()
            View.Tag = Me
            Cells = New CellCollection(Me)
            Cells.Add(New Cell)
            Nodes = New NodeCollection(Nothing, Me)
        End Sub

        Public Sub New(text As String)
            Me.New()
            Me.Text = text
        End Sub

        Public ReadOnly Property Cells As CellCollection
        Public ReadOnly Property Nodes As NodeCollection
        Public ReadOnly Property NodesColumns As New ColumnHeaderCollection
        Public Property Tag As Object

        Public Property Name As String
            Get
                Return View.Name
            End Get
            Set(v As String)
                View.Name = v
            End Set
        End Property

        Public Property Text As String
            Get
                Return Cells(0).Text
            End Get
            Set(v As String)
                Cells(0).Text = v
            End Set
        End Property

        Public ReadOnly Property Parent As Node
            Get
                Return ParentNode
            End Get
        End Property

        Public ReadOnly Property TreeControl As AdvTree
            Get
                Dim n = Me
                Do While n.ParentNode IsNot Nothing
                    n = n.ParentNode
                Loop
                Return n.OwnerTree
            End Get
        End Property

        Public Property Expanded As Boolean
            Get
                Return mExpanded
            End Get
            Set(v As Boolean)
                If v Then Expand() Else Collapse()
            End Set
        End Property

        ' Visible shows the expand button even while the node has no children yet (they may be loaded on expand).
        Public Property ExpandVisibility As eNodeExpandVisibility
            Get
                Return mExpandVisibility
            End Get
            Set(v As eNodeExpandVisibility)
                mExpandVisibility = v
                UpdatePlaceholder()
            End Set
        End Property

        Public Sub Expand()
            Dim t = TreeControl
            If t IsNot Nothing AndAlso Not t.OnNodeExpanding(Me) Then Return
            mExpanded = True
            UpdatePlaceholder()
            If t IsNot Nothing Then t.ShowExpanded(Me) Else View.Expand()
        End Sub

        Public Sub Collapse()
            mExpanded = False
            View.Collapse()
        End Sub

        ' Acts as a click of the user on the node: selects it and raises the tree's NodeClick.
        Public Sub RaiseClick()
            TreeControl?.OnNodeClicked(Me, New TreeNodeMouseEventArgs(Me, MouseButtons.Left, 1, 0, 0))
        End Sub

        Friend Sub SetExpandedByUser(v As Boolean)
            mExpanded = v
            If v Then UpdatePlaceholder()
        End Sub

        Friend Sub UpdatePlaceholder()
            Dim want = mExpandVisibility = eNodeExpandVisibility.Visible AndAlso Nodes.Count = 0
            If want AndAlso placeholder Is Nothing Then
                placeholder = New TreeNode("")
                View.Nodes.Add(placeholder)
            ElseIf Not want AndAlso placeholder IsNot Nothing Then
                placeholder.Remove()
                placeholder = Nothing
            End If
        End Sub

        ' Shown text: the texts of the cells; a tree with columns draws them under their columns.
        Friend Sub RefreshView()
            If Cells Is Nothing Then Return
            View.Text = String.Join("  ", Cells.Select(Function(c) c.Text).Where(Function(s) s <> ""))
            TreeControl?.RedrawNodes()
        End Sub
    End Class
End Namespace
