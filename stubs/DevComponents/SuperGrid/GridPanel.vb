' Stand-in for DevComponents.DotNetBar.SuperGrid.GridPanel: the columns and rows of a SuperGrid and how they are
' shown. The data lives here, so code that fills and reads the grid works with or without a display.
Namespace DevComponents.DotNetBar.SuperGrid
    Public Class GridPanel
        Friend Owner As SuperGridControl
        Private mShowColumnHeader As Boolean = True
        Private mShowRowHeaders As Boolean = True
        Private mRowHeaderWidth As Integer = 30
        Private mDefaultRowHeight As Integer
        Private mSelection As SelectionGranularity
        Private mEditMode As MouseEditMode
        Private mLines As GridLines

        Public Sub New()
            Columns = New GridColumnCollection(Me)
            Rows = New GridItemsCollection(Me, Nothing)
            ColumnHeader = New GridColumnHeader With {.Panel = Me}
        End Sub

        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property Rows As GridItemsCollection
        Public ReadOnly Property ColumnHeader As GridColumnHeader
        Public Property Name As String = ""
        Public Property ShowTreeButtons As Boolean
        Public Property ShowTreeLines As Boolean

        ' The row of the current cell on the screen.
        Public ReadOnly Property ActiveRow As GridRow
            Get
                Return Owner?.CurrentGridRow
            End Get
        End Property

        ' Index among the panel's rows of the last row that can be seen on the screen.
        Public ReadOnly Property LastOnScreenRowIndex As Integer
            Get
                Dim r = Owner?.LastShownGridRow
                Do While r IsNot Nothing AndAlso r.Parent IsNot Nothing
                    r = r.Parent
                Loop
                Return If(r Is Nothing, -1, r.Index)
            End Get
        End Property

        Public Property ShowColumnHeader As Boolean
            Get
                Return mShowColumnHeader
            End Get
            Set(v As Boolean)
                mShowColumnHeader = v
                ColumnsChanged()
            End Set
        End Property

        Public Property ShowRowHeaders As Boolean
            Get
                Return mShowRowHeaders
            End Get
            Set(v As Boolean)
                mShowRowHeaders = v
                ColumnsChanged()
            End Set
        End Property

        Public Property RowHeaderWidth As Integer
            Get
                Return mRowHeaderWidth
            End Get
            Set(v As Integer)
                mRowHeaderWidth = v
                ColumnsChanged()
            End Set
        End Property

        ' 0 lets each row take the height its text needs.
        Public Property DefaultRowHeight As Integer
            Get
                Return mDefaultRowHeight
            End Get
            Set(v As Integer)
                mDefaultRowHeight = v
                ColumnsChanged()
            End Set
        End Property

        Public Property SelectionGranularity As SelectionGranularity
            Get
                Return mSelection
            End Get
            Set(v As SelectionGranularity)
                mSelection = v
                ColumnsChanged()
            End Set
        End Property

        Public Property MouseEditMode As MouseEditMode
            Get
                Return mEditMode
            End Get
            Set(v As MouseEditMode)
                mEditMode = v
                ColumnsChanged()
            End Set
        End Property

        Public Property GridLines As GridLines
            Get
                Return mLines
            End Get
            Set(v As GridLines)
                mLines = v
                ColumnsChanged()
            End Set
        End Property

        Friend Sub Changed()
            Owner?.ModelChanged(False)
        End Sub

        Friend Sub ColumnsChanged()
            Owner?.ModelChanged(True)
        End Sub
    End Class
End Namespace
