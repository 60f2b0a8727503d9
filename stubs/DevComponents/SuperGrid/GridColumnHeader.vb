' Stand-in for DevComponents.DotNetBar.SuperGrid.GridColumnHeader: the header row of a grid panel.
Namespace DevComponents.DotNetBar.SuperGrid
    Public Class GridColumnHeader
        Friend Panel As GridPanel
        Private mVisible As Boolean = True
        Private mHeight As Integer

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(v As Boolean)
                mVisible = v
                Panel?.ColumnsChanged()
            End Set
        End Property

        Public Property RowHeight As Integer
            Get
                Return mHeight
            End Get
            Set(v As Integer)
                mHeight = v
                Panel?.ColumnsChanged()
            End Set
        End Property
    End Class
End Namespace
