' Stand-in for FarPoint.Win.Spread.ColumnHeader: the header rows above a sheet's columns, with their own cells (labels), rows and style.
Namespace FarPoint.Win.Spread
    Public Class ColumnHeader
        Friend ReadOnly Grid As CellGrid
        Private _visible As Boolean = True

        Friend Sub New(sheet As SheetView, sheetColumns As List(Of Column), Optional visible As Boolean = True)
            _visible = visible
            Grid = New CellGrid(sheet, False, False, Nothing, sheetColumns)
            Grid.SetRowCount(1)
            Cells = New Cells(Grid) : Rows = New Rows(Grid) : Columns = New Columns(Grid)
        End Sub

        Public ReadOnly Property Cells As Cells
        Public ReadOnly Property Rows As Rows
        Public ReadOnly Property Columns As Columns
        Public Property AutoText As HeaderAutoText = HeaderAutoText.Letters

        Public ReadOnly Property DefaultStyle As StyleInfo
            Get
                Return Grid.DefaultStyle
            End Get
        End Property

        Public Property RowCount As Integer
            Get
                Return Grid.RowCount
            End Get
            Set(value As Integer)
                Grid.SetRowCount(value)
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
