' Stand-in for DevComponents.DotNetBar.SuperGrid.GridRow: a grid row holding its cells and its nested rows.
Namespace DevComponents.DotNetBar.SuperGrid
    Public Class GridRow
        Private mPanel As GridPanel
        Private mParent As GridRow
        Private mExpanded As Boolean
        Private mVisible As Boolean = True
        Private mReadOnly As Boolean

        Public Sub New()
            Cells = New GridCellCollection(Me)
            Rows = New GridItemsCollection(Nothing, Me)
        End Sub

        Public ReadOnly Property Cells As GridCellCollection
        Public ReadOnly Property Rows As GridItemsCollection
        Public ReadOnly Property CellStyles As New Style.CellVisualStyles

        Public ReadOnly Property GridPanel As GridPanel
            Get
                Return mPanel
            End Get
        End Property

        Public ReadOnly Property Parent As GridRow
            Get
                Return mParent
            End Get
        End Property

        ' Position of the row among its siblings.
        Public ReadOnly Property Index As Integer
            Get
                If mParent IsNot Nothing Then Return mParent.Rows.IndexOf(Me)
                Return If(mPanel Is Nothing, -1, mPanel.Rows.IndexOf(Me))
            End Get
        End Property

        Public Property Expanded As Boolean
            Get
                Return mExpanded
            End Get
            Set(v As Boolean)
                mExpanded = v
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(v As Boolean)
                mVisible = v
                Changed()
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return mReadOnly
            End Get
            Set(v As Boolean)
                mReadOnly = v
                Changed()
            End Set
        End Property

        Friend Sub Attach(panel As GridPanel, parent As GridRow)
            mPanel = panel
            mParent = parent
            For Each r In Rows
                r.Attach(panel, Me)
            Next
        End Sub

        Friend Sub Changed()
            mPanel?.Changed()
        End Sub
    End Class
End Namespace
