' Stand-in for DevComponents.DotNetBar.SuperGrid.GridColumn: a column of a grid panel.
Namespace DevComponents.DotNetBar.SuperGrid
    Public Class GridColumn
        Friend Panel As GridPanel
        Private mName As String = ""
        Private mHeader As String
        Private mWidth As Integer = 100
        Private mVisible As Boolean = True
        Private mAuto As ColumnAutoSizeMode
        Private mEditor As Type

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            mName = name
        End Sub

        Public ReadOnly Property CellStyles As New Style.CellVisualStyles
        Public Property [ReadOnly] As Boolean

        Public Property Name As String
            Get
                Return mName
            End Get
            Set(v As String)
                mName = v
                Changed()
            End Set
        End Property

        ' The header shows the name until a header text is given.
        Public Property HeaderText As String
            Get
                Return If(mHeader, mName)
            End Get
            Set(v As String)
                mHeader = v
                Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return mWidth
            End Get
            Set(v As Integer)
                mWidth = v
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

        Public Property AutoSizeMode As ColumnAutoSizeMode
            Get
                Return mAuto
            End Get
            Set(v As ColumnAutoSizeMode)
                mAuto = v
                Changed()
            End Set
        End Property

        ' The edit control type of the column's cells (GridCheckBoxXEditControl, GridImageEditControl...).
        Public Property EditorType As Type
            Get
                Return mEditor
            End Get
            Set(v As Type)
                mEditor = v
                Changed()
            End Set
        End Property

        Public ReadOnly Property ColumnIndex As Integer
            Get
                Return If(Panel Is Nothing, -1, Panel.Columns.IndexOf(Me))
            End Get
        End Property

        Private Sub Changed()
            Panel?.ColumnsChanged()
        End Sub
    End Class
End Namespace
