' Stand-in for FarPoint.Win.Spread.Column: one column of a sheet or header (width, label, tag, visibility,
' cell type, style).
Namespace FarPoint.Win.Spread
    Public Class Column
        Inherits StyleInfo

        Friend Grid As CellGrid
        Friend _index As Integer = -1
        Friend _width As Single = -1
        Private _label As String

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If _range IsNot Nothing Then _range.ForEach(Sub(c) c.Visible = value)
            End Set
        End Property
        Private _visible As Boolean = True
        ''' <summary>The columns a range column (Columns(i, j)) stands for.</summary>
        Friend _range As List(Of Column)

        Public Shadows Property Locked As Boolean
            Get
                Return MyBase.Locked
            End Get
            Set(value As Boolean)
                MyBase.Locked = value
                If _range IsNot Nothing Then _range.ForEach(Sub(c) c.Locked = value)
            End Set
        End Property
        Public Property Resizable As Boolean = True
        Public Property Tag As Object
        Public Property DataField As String
        Public Property SortIndicator As Model.SortIndicator
        Public Property AllowAutoSort As Boolean

        Public ReadOnly Property Index As Integer
            Get
                Return _index
            End Get
        End Property

        Public Property Width As Single
            Get
                If _width >= 0 OrElse Grid Is Nothing Then Return Math.Max(0, _width)
                Return Grid.ColumnsDefault.Width
            End Get
            Set(value As Single)
                ' A range column from Columns(i, j) passes only Visible and Locked on to the
                ' columns it stands for, so a width set here stays on this object alone, unlike
                ' FarPoint Spread, where a range column sets each column's width.
                _width = value
                Grid?.Changed()
            End Set
        End Property

        ''' <summary>The column's header text (the last column-header row on a sheet).</summary>
        Public Property Label As String
            Get
                Dim ch = If(Grid IsNot Nothing AndAlso Grid.IsDataArea, Grid.Sheet.ColumnHeader, Nothing)
                If ch Is Nothing OrElse _index < 0 Then Return If(_label, "")
                Return CStr(If(ch.Grid.GetValue(ch.RowCount - 1, _index), ""))
            End Get
            Set(value As String)
                Dim ch = If(Grid IsNot Nothing AndAlso Grid.IsDataArea, Grid.Sheet.ColumnHeader, Nothing)
                If ch Is Nothing OrElse _index < 0 Then _label = value Else ch.Grid.SetValue(ch.RowCount - 1, _index, value)
            End Set
        End Property

        Friend Function CloneColumn() As Column
            Return DirectCast(MemberwiseClone(), Column)
        End Function
    End Class
End Namespace
