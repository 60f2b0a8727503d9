' Stand-in for FarPoint.Win.Spread.Cell: a cell, or a block of cells, of a sheet or header. Reading gives the
' first cell; setting sets every cell of the block. The values live in the sheet model.
Imports FarPoint.Win.Spread.CellType

Namespace FarPoint.Win.Spread
    Public Class Cell
        Private ReadOnly _g As CellGrid
        Private ReadOnly _r1, _c1, _r2, _c2 As Integer

        Friend Sub New(grid As CellGrid, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            _g = grid : _r1 = r1 : _c1 = c1 : _r2 = Math.Max(r1, r2) : _c2 = Math.Max(c1, c2)
        End Sub

        Private ReadOnly Property First As CellData
            Get
                Return _g.GetData(_r1, _c1, False)
            End Get
        End Property

        Private Sub SetAll(action As Action(Of CellData))
            For r = _r1 To Math.Min(_r2, _g.RowCount - 1)
                For c = _c1 To _c2
                    Dim d = _g.GetData(r, c, True)
                    If d IsNot Nothing Then action(d)
                Next
            Next
            _g.Changed()
        End Sub

        Public Property Value As Object
            Get
                Return First?.Value
            End Get
            Set(v As Object)
                SetAll(Sub(d)
                           d.Value = v
                           d.Formula = Nothing
                       End Sub)
            End Set
        End Property

        ''' <summary>The text shown: the value through the cell type; setting it parses the text back.</summary>
        Public Property Text As String
            Get
                Return _g.TextAt(_r1, _c1)
            End Get
            Set(v As String)
                Dim ct = _g.CellTypeAt(_r1, _c1)
                Value = If(ct Is Nothing, CObj(v), ct.ParseText(v))
            End Set
        End Property

        Public Property Tag As Object
            Get
                Return First?.Tag
            End Get
            Set(v As Object)
                SetAll(Sub(d) d.Tag = v)
            End Set
        End Property

        Public Property Note As String
            Get
                Return If(First?.Note, "")
            End Get
            Set(v As String)
                SetAll(Sub(d) d.Note = v)
            End Set
        End Property

        Public Property Formula As String
            Get
                Return If(First?.Formula, "")
            End Get
            Set(v As String)
                SetAll(Sub(d) d.Formula = v)
            End Set
        End Property

        Public Property CellType As BaseCellType
            Get
                Return _g.CellTypeAt(_r1, _c1)
            End Get
            Set(v As BaseCellType)
                SetAll(Sub(d) d.CellType = v)
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return _g.LockedAt(_r1, _c1)
            End Get
            Set(v As Boolean)
                SetAll(Sub(d) d._locked = v)
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _g.BackColorAt(_r1, _c1)
            End Get
            Set(v As Color)
                SetAll(Sub(d) d.BackColor = v)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _g.ForeColorAt(_r1, _c1)
            End Get
            Set(v As Color)
                SetAll(Sub(d) d.ForeColor = v)
            End Set
        End Property

        Public Property Font As Font
            Get
                Return _g.FontAt(_r1, _c1)
            End Get
            Set(v As Font)
                SetAll(Sub(d) d.Font = v)
            End Set
        End Property

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return _g.HAlignAt(_r1, _c1)
            End Get
            Set(v As CellHorizontalAlignment)
                SetAll(Sub(d) d._h = v)
            End Set
        End Property

        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return _g.VAlignAt(_r1, _c1)
            End Get
            Set(v As CellVerticalAlignment)
                SetAll(Sub(d) d._v = v)
            End Set
        End Property

        Public Property Border As IBorder
            Get
                Return First?.Border
            End Get
            Set(v As IBorder)
                SetAll(Sub(d) d.Border = v)
            End Set
        End Property

        Public Property NoteIndicatorColor As Color
            Get
                Return If(First?.NoteIndicatorColor, Color.Empty)
            End Get
            Set(v As Color)
                SetAll(Sub(d) d.NoteIndicatorColor = v)
            End Set
        End Property

        Public Property StyleName As String
            Get
                Return First?.StyleName
            End Get
            Set(v As String)
                SetAll(Sub(d) d.StyleName = v)
            End Set
        End Property

        Public Property ColumnSpan As Integer
            Get
                Dim s = _g.SpanAt(_r1, _c1)
                Return If(s Is Nothing, 1, s.ColumnCount)
            End Get
            Set(v As Integer)
                _g.SetSpan(_r1, _c1, RowSpan, v)
            End Set
        End Property

        Public Property RowSpan As Integer
            Get
                Dim s = _g.SpanAt(_r1, _c1)
                Return If(s Is Nothing, 1, s.RowCount)
            End Get
            Set(v As Integer)
                _g.SetSpan(_r1, _c1, v, ColumnSpan)
            End Set
        End Property

        Public ReadOnly Property Row As Row
            Get
                Return If(_r1 >= 0 AndAlso _r1 < _g.RowCount, _g.RowList(_r1), Nothing)
            End Get
        End Property

        Public ReadOnly Property Column As Column
            Get
                Return If(_c1 >= 0 AndAlso _c1 < _g.ColumnCount, _g.ColList(_c1), Nothing)
            End Get
        End Property
    End Class
End Namespace
