' Stand-in for DevComponents.AdvTree.AdvTree: a tree (with columns when any are given) built on a TreeView under a
' header strip. Nodes live in Nodes (Node objects); expanding, clicking and double-clicking a node by the user raise
' BeforeExpand, NodeClick and NodeDoubleClick.
Namespace DevComponents.AdvTree
    Public Class AdvTree
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Friend ReadOnly View As New TreeView With {.Dock = DockStyle.Fill, .HideSelection = False}
        Private ReadOnly head As New Panel With {.Dock = DockStyle.Top, .Height = 20, .Visible = False}
        Private initializing As Boolean
        Private suppress As Boolean
        Private mConnector As NodeConnector

        Public Event BeforeExpand As EventHandler(Of AdvTreeNodeCancelEventArgs)
        Public Event NodeClick As EventHandler(Of TreeNodeMouseEventArgs)
        Public Event NodeDoubleClick As EventHandler(Of TreeNodeMouseEventArgs)

        Public Sub New()
            Nodes = New NodeCollection(Me, Nothing)
            Columns.Changed = AddressOf ColumnsChanged
            Controls.Add(View)
            Controls.Add(head)
            AddHandler head.Paint, AddressOf PaintHeader
            AddHandler View.DrawNode, AddressOf DrawViewNode
            AddHandler View.BeforeExpand, AddressOf ViewBeforeExpand
            AddHandler View.AfterCollapse, Sub(s, e) TryCast(e.Node.Tag, Node)?.SetExpandedByUser(False)
            AddHandler View.NodeMouseClick, Sub(s, e) UserClick(e, False)
            AddHandler View.NodeMouseDoubleClick, Sub(s, e) UserClick(e, True)
        End Sub

        Public ReadOnly Property Nodes As NodeCollection
        Public ReadOnly Property Columns As New ColumnHeaderCollection
        ''' <summary>
        ''' BackgroundStyle, Styles and NodeStyle are only kept here and never change how nodes are
        ''' drawn, unlike DotNetBar's AdvTree, which paints with its element styles.
        ''' </summary>
        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public ReadOnly Property Styles As New List(Of DevComponents.DotNetBar.ElementStyle)
        Public Property NodeStyle As DevComponents.DotNetBar.ElementStyle
        ''' <summary>
        ''' The drag-and-drop settings are only stored, so nodes cannot be dragged in this stub,
        ''' whereas DotNetBar's AdvTree moves or copies nodes by drag and drop when DragDropEnabled
        ''' is set.
        ''' </summary>
        Public Property DragDropEnabled As Boolean
        Public Property DragDropNodeCopyEnabled As Boolean
        Public Property PaintDragDropInsertMarker As Boolean
        Public Property ExpandWidth As Integer = 16
        Public Property LicenseKey As String = ""

        Public Property PathSeparator As String
            Get
                Return View.PathSeparator
            End Get
            Set(v As String)
                View.PathSeparator = v
            End Set
        End Property

        Public Property NodesConnector As NodeConnector
            Get
                Return mConnector
            End Get
            Set(v As NodeConnector)
                mConnector = v
                ' Only the connector's LineColor reaches the view, and its LineWidth is ignored.
                If v IsNot Nothing Then View.LineColor = v.LineColor
            End Set
        End Property

        Public Property SelectedNode As Node
            Get
                Return TryCast(View.SelectedNode?.Tag, Node)
            End Get
            Set(v As Node)
                View.SelectedNode = v?.View
            End Set
        End Property

        Public Sub BeginUpdate()
            View.BeginUpdate()
        End Sub

        Public Sub EndUpdate()
            View.EndUpdate()
        End Sub

        Protected Overrides Sub OnBackColorChanged(e As EventArgs)
            MyBase.OnBackColorChanged(e)
            View.BackColor = BackColor
        End Sub

        ' Raises BeforeExpand for a node about to open; False when a handler cancels it.
        Friend Function OnNodeExpanding(n As Node) As Boolean
            If initializing Then Return True
            Dim a As New AdvTreeNodeCancelEventArgs(n)
            RaiseEvent BeforeExpand(Me, a)
            Return Not a.Cancel
        End Function

        ' Opens the shown nodes to match the model without raising BeforeExpand again.
        Friend Sub ShowExpanded(n As Node)
            suppress = True
            Try
                If n.Expanded Then n.View.Expand()
                For Each c In n.Nodes
                    ShowExpanded(c)
                Next
            Finally
                suppress = False
            End Try
        End Sub

        Friend Sub OnNodeClicked(n As Node, e As TreeNodeMouseEventArgs)
            View.SelectedNode = n.View
            RaiseEvent NodeClick(Me, e)
        End Sub

        Friend Sub RedrawNodes()
            If Columns.Count > 0 Then View.Invalidate()
        End Sub

        Private Sub ViewBeforeExpand(sender As Object, e As TreeViewCancelEventArgs)
            If suppress Then Return
            Dim n = TryCast(e.Node.Tag, Node)
            If n Is Nothing Then Return
            If Not OnNodeExpanding(n) Then
                e.Cancel = True
                Return
            End If
            n.SetExpandedByUser(True)
        End Sub

        Private Sub UserClick(e As TreeNodeMouseClickEventArgs, isDouble As Boolean)
            Dim n = TryCast(e.Node?.Tag, Node)
            ' A click on the expand button or the indent is no click on the node.
            If n Is Nothing OrElse e.X < e.Node.Bounds.Left - 2 Then Return
            Dim a As New TreeNodeMouseEventArgs(n, e.Button, e.Clicks, e.X, e.Y)
            If isDouble Then
                RaiseEvent NodeDoubleClick(Me, a)
            Else
                OnNodeClicked(n, a)
            End If
        End Sub

        Private Sub ColumnsChanged()
            head.Visible = Columns.Count > 0
            View.DrawMode = If(Columns.Count > 0, TreeViewDrawMode.OwnerDrawText, TreeViewDrawMode.Normal)
            head.Invalidate()
            View.Invalidate()
        End Sub

        Private Sub PaintHeader(sender As Object, e As PaintEventArgs)
            Dim x = 0
            For Each c In Columns.Where(Function(h) h.Visible)
                Dim r As New Rectangle(x, 0, c.Width.Absolute, head.Height - 1)
                e.Graphics.DrawRectangle(SystemPens.ControlDark, r)
                TextRenderer.DrawText(e.Graphics, c.Text, Font, r, SystemColors.ControlText,
                                      TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                x += c.Width.Absolute
            Next
        End Sub

        ' Each cell is drawn under its column; the first column also holds the tree's indent.
        Private Sub DrawViewNode(sender As Object, e As DrawTreeNodeEventArgs)
            Dim n = TryCast(e.Node.Tag, Node)
            If n Is Nothing OrElse e.Bounds.IsEmpty Then
                e.DrawDefault = True
                Return
            End If
            Dim selected = (e.State And TreeNodeStates.Selected) <> 0
            Dim fore = If(selected, SystemColors.HighlightText, View.ForeColor)
            If selected Then e.Graphics.FillRectangle(SystemBrushes.Highlight, New Rectangle(e.Bounds.X, e.Bounds.Y, View.ClientSize.Width - e.Bounds.X, e.Bounds.Height))
            Dim shown = Columns.Where(Function(h) h.Visible).ToList()
            Dim x = 0
            For i = 0 To Math.Min(n.Cells.Count, shown.Count) - 1
                Dim w = shown(i).Width.Absolute
                Dim left = If(i = 0, e.Bounds.X, x)
                Dim r As New Rectangle(left, e.Bounds.Y, Math.Max(0, x + w - left), e.Bounds.Height)
                TextRenderer.DrawText(e.Graphics, n.Cells(i).Text, View.Font, r, fore,
                                      TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix)
                x += w
            Next
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            initializing = True
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            initializing = False
        End Sub
    End Class
End Namespace
