' Stand-in for FarPoint.Win.Spread.RowHeader: the header columns left of a sheet's rows, with their own
' cells, columns and style; its rows are the sheet's rows.
Namespace FarPoint.Win.Spread
    Public Class RowHeader
        Friend ReadOnly Grid As CellGrid
        Private _visible As Boolean = True

        Friend Sub New(sheet As SheetView, sheetRows As List(Of Row))
            Grid = New CellGrid(sheet, False, True, sheetRows, Nothing)
            Grid.ColumnsDefault.Width = 35
            Grid.SetColumnCount(1)
            Cells = New Cells(Grid) : Rows = New Rows(Grid) : Columns = New Columns(Grid)
        End Sub

        Public ReadOnly Property Cells As Cells
        Public ReadOnly Property Rows As Rows
        Public ReadOnly Property Columns As Columns
        Public Property AutoText As HeaderAutoText = HeaderAutoText.Numbers

        Public ReadOnly Property DefaultStyle As StyleInfo
            Get
                Return Grid.DefaultStyle
            End Get
        End Property

        Public Property ColumnCount As Integer
            Get
                Return Grid.ColumnCount
            End Get
            Set(value As Integer)
                Grid.SetColumnCount(value)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Grid.Changed()
            End Set
        End Property
    End Class
End Namespace
