' Stand-in for FarPoint.Win.Spread.CellClickEventArgs: what the grid tells about a click on a cell or header.
Namespace FarPoint.Win.Spread
    Public Class CellClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property X As Integer
        Public ReadOnly Property Y As Integer
        Public ReadOnly Property Button As MouseButtons
        Public ReadOnly Property ColumnHeader As Boolean
        Public ReadOnly Property RowHeader As Boolean
        Public ReadOnly Property ColumnFooter As Boolean
        Public Property Cancel As Boolean

        Public Sub New(view As SpreadView, row As Integer, column As Integer, x As Integer, y As Integer, button As MouseButtons,
                       columnHeader As Boolean, rowHeader As Boolean)
            Me.View = view : Me.Row = row : Me.Column = column : Me.X = x : Me.Y = y : Me.Button = button
            Me.ColumnHeader = columnHeader : Me.RowHeader = rowHeader
        End Sub

        Public Sub New(view As SpreadView, row As Integer, column As Integer, x As Integer, y As Integer, button As MouseButtons,
                       columnHeader As Boolean, rowHeader As Boolean, columnFooter As Boolean)
            Me.New(view, row, column, x, y, button, columnHeader, rowHeader)
            Me.ColumnFooter = columnFooter
        End Sub

        ''' <summary>The row's index in the sheet's layout; the grid lays rows out one to a line.</summary>
        Public ReadOnly Property ActualRowLayoutIndex As Integer
            Get
                Return Row
            End Get
        End Property
    End Class
End Namespace
