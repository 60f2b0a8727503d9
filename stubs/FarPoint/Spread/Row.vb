' Stand-in for FarPoint.Win.Spread.Row: one row of a sheet or header (height, visibility, tag, style),
' which also holds the row's cells.
Namespace FarPoint.Win.Spread
    Public Class Row
        Inherits StyleInfo

        Friend Grid As CellGrid
        Friend _index As Integer = -1
        Friend _height As Single = -1
        Friend Data As Dictionary(Of Integer, CellData)
        Friend HeaderData As Dictionary(Of Integer, CellData)

        Friend _range As List(Of Row)
        Private _visible As Boolean = True
        ''' <summary>Whether the row (or each row of a range from Rows(i, j)) is shown.</summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If _range IsNot Nothing Then _range.ForEach(Sub(r) r.Visible = value)
            End Set
        End Property
        Public Property Resizable As Boolean = True
        Public Property Tag As Object

        Public ReadOnly Property Index As Integer
            Get
                Return _index
            End Get
        End Property

        Public Property Height As Single
            Get
                If _height >= 0 OrElse Grid Is Nothing Then Return Math.Max(0, _height)
                Return Grid.RowsDefault.Height
            End Get
            Set(value As Single)
                _height = value
                Grid?.Changed()
            End Set
        End Property

        ''' <summary>The text of the row's header (the last row-header column).</summary>
        Public Property Label As String
            Get
                Dim rh = Grid?.Sheet?.RowHeader
                If rh Is Nothing OrElse _index < 0 Then Return ""
                Return CStr(If(rh.Grid.GetValue(_index, rh.ColumnCount - 1), ""))
            End Get
            Set(value As String)
                Dim rh = Grid?.Sheet?.RowHeader
                If rh IsNot Nothing AndAlso _index >= 0 Then rh.Grid.SetValue(_index, rh.ColumnCount - 1, value)
            End Set
        End Property

        ''' <summary>The height the row needs to show its text whole.</summary>
        Public Function GetPreferredHeight() As Single
            If Grid Is Nothing OrElse _index < 0 Then Return Height
            Return Grid.PreferredRowHeight(_index)
        End Function

        ''' <summary>Removes the row from its sheet (the rows below move up).</summary>
        Public Sub Remove()
            If Grid Is Nothing OrElse _index < 0 Then Return
            If Grid.Sheet IsNot Nothing AndAlso Grid Is Grid.Sheet.Data Then Grid.Sheet.RemoveRows(_index, 1) Else Grid.RemoveRows(_index, 1)
        End Sub

        Friend Function CloneRow() As Row
            Dim r = DirectCast(MemberwiseClone(), Row)
            If Data IsNot Nothing Then r.Data = Data.ToDictionary(Function(p) p.Key, Function(p) p.Value.CloneData())
            If HeaderData IsNot Nothing Then r.HeaderData = HeaderData.ToDictionary(Function(p) p.Key, Function(p) p.Value.CloneData())
            Return r
        End Function
    End Class
End Namespace
