' Part of the Spread stand-in (FarPoint.Win.Spread): the cell model of one area of a sheet (data, column
' header, row header or footer). Cells live in a dictionary per row, keyed by column, so a sheet of
' thousands of cells costs only what is filled.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Namespace FarPoint.Win.Spread
    Friend Class CellGrid
        Friend ReadOnly Sheet As SheetView
        Friend ReadOnly IsDataArea As Boolean
        ''' <summary>Row-header cells are kept beside the data cells of the sheet's own rows.</summary>
        Friend ReadOnly UsesHeaderData As Boolean
        Friend RowList As List(Of Row)
        Friend ColList As List(Of Column)
        Friend ReadOnly Spans As New List(Of CellRange)
        Friend RowsDefault As New Row With {._height = 20}
        Friend ColumnsDefault As New Column With {._width = 60}
        Friend DefaultStyle As New StyleInfo

        Friend Sub New(sheet As SheetView, isDataArea As Boolean, usesHeaderData As Boolean, rows As List(Of Row), cols As List(Of Column))
            Me.Sheet = sheet : Me.IsDataArea = isDataArea : Me.UsesHeaderData = usesHeaderData
            RowList = If(rows, New List(Of Row)) : ColList = If(cols, New List(Of Column))
        End Sub

        Friend ReadOnly Property RowCount As Integer
            Get
                Return RowList.Count
            End Get
        End Property

        Friend ReadOnly Property ColumnCount As Integer
            Get
                Return ColList.Count
            End Get
        End Property

        Friend Sub Changed()
            Sheet?.NotifyChanged()
        End Sub

        Private Function NewRow() As Row
            Return New Row With {.Grid = Me}
        End Function

        Friend Sub SetRowCount(n As Integer)
            n = Math.Max(0, n)
            If n < RowList.Count Then RemoveRows(n, RowList.Count - n) Else InsertRows(RowList.Count, n - RowList.Count)
        End Sub

        Friend Sub SetColumnCount(n As Integer)
            n = Math.Max(0, n)
            If n < ColList.Count Then RemoveColumns(n, ColList.Count - n) Else InsertColumns(ColList.Count, n - ColList.Count)
        End Sub

        Friend Sub InsertRows(at As Integer, n As Integer)
            If n <= 0 Then Return
            at = Math.Max(0, Math.Min(at, RowList.Count))
            RowList.InsertRange(at, Enumerable.Range(0, n).Select(Function(i) NewRow()))
            Renumber(RowList, at)
            ShiftSpans(True, at, n)
            Changed()
        End Sub

        Friend Sub RemoveRows(at As Integer, n As Integer)
            n = Math.Min(n, RowList.Count - at)
            If at < 0 OrElse n <= 0 Then Return
            RowList.RemoveRange(at, n)
            Renumber(RowList, at)
            ShiftSpans(True, at, -n)
            Changed()
        End Sub

        Friend Sub InsertColumns(at As Integer, n As Integer)
            If n <= 0 Then Return
            at = Math.Max(0, Math.Min(at, ColList.Count))
            ColList.InsertRange(at, Enumerable.Range(0, n).Select(Function(i) New Column With {.Grid = Me}))
            Renumber(ColList, at)
            Sheet?.ShiftCellColumns(at, n)
            Changed()
        End Sub

        Friend Sub RemoveColumns(at As Integer, n As Integer)
            n = Math.Min(n, ColList.Count - at)
            If at < 0 OrElse n <= 0 Then Return
            ColList.RemoveRange(at, n)
            Renumber(ColList, at)
            Sheet?.ShiftCellColumns(at, -n)
            Changed()
        End Sub

        Private Shared Sub Renumber(list As List(Of Row), from As Integer)
            For i = from To list.Count - 1
                list(i)._index = i
            Next
        End Sub

        Private Shared Sub Renumber(list As List(Of Column), from As Integer)
            For i = from To list.Count - 1
                list(i)._index = i
            Next
        End Sub

        ''' <summary>Moves the cells of this area's rows right (n &gt; 0) or left from a column on.</summary>
        Friend Sub ShiftColumnsOfCells(at As Integer, n As Integer)
            For Each r In RowList
                Dim d = CellsOf(r, False)
                If d Is Nothing OrElse d.Count = 0 Then Continue For
                Dim moved = d.Where(Function(p) p.Key >= at).ToList()
                For Each p In moved
                    d.Remove(p.Key)
                Next
                For Each p In moved
                    If n > 0 OrElse p.Key >= at - n Then d(p.Key + n) = p.Value
                Next
            Next
            ShiftSpans(False, at, n)
        End Sub

        Private Sub ShiftSpans(rows As Boolean, at As Integer, n As Integer)
            For i = Spans.Count - 1 To 0 Step -1
                Dim s = Spans(i)
                Dim pos = If(rows, s.Row, s.Column)
                If pos < at Then Continue For
                If n < 0 AndAlso pos < at - n Then Spans.RemoveAt(i) : Continue For
                Spans(i) = If(rows, New CellRange(s.Row + n, s.Column, s.RowCount, s.ColumnCount), New CellRange(s.Row, s.Column + n, s.RowCount, s.ColumnCount))
            Next
        End Sub

        Friend Function CellsOf(r As Row, create As Boolean) As Dictionary(Of Integer, CellData)
            If UsesHeaderData Then
                If r.HeaderData Is Nothing AndAlso create Then r.HeaderData = New Dictionary(Of Integer, CellData)
                Return r.HeaderData
            End If
            If r.Data Is Nothing AndAlso create Then r.Data = New Dictionary(Of Integer, CellData)
            Return r.Data
        End Function

        Friend Function GetData(row As Integer, col As Integer, create As Boolean) As CellData
            If row < 0 OrElse row >= RowList.Count OrElse col < 0 Then Return Nothing
            Dim d = CellsOf(RowList(row), create)
            If d Is Nothing Then Return Nothing
            Dim c As CellData = Nothing
            If Not d.TryGetValue(col, c) AndAlso create Then
                c = New CellData
                d(col) = c
            End If
            Return c
        End Function

        Friend Function GetValue(row As Integer, col As Integer) As Object
            Return GetData(row, col, False)?.Value
        End Function

        Friend Sub SetValue(row As Integer, col As Integer, value As Object)
            Dim d = GetData(row, col, True)
            If d Is Nothing Then Return
            d.Value = value
            Changed()
        End Sub

        ''' <summary>The styles that decide a cell's look, the nearest first.</summary>
        Friend Iterator Function Layers(row As Integer, col As Integer) As IEnumerable(Of StyleInfo)
            Dim d = GetData(row, col, False)
            If d IsNot Nothing Then Yield d
            If row >= 0 AndAlso row < RowList.Count AndAlso Not UsesHeaderData Then Yield RowList(row)
            If col >= 0 AndAlso col < ColList.Count Then
                Dim c = ColList(col)
                Yield c
                If Not String.IsNullOrEmpty(c.StyleName) Then
                    Dim ns = Sheet?.FpSpread?.NamedStyles(c.StyleName)
                    If ns IsNot Nothing Then Yield ns
                End If
            End If
            Yield RowsDefault
            Yield ColumnsDefault
            Yield DefaultStyle
        End Function

        Friend Function CellTypeAt(row As Integer, col As Integer) As BaseCellType
            For Each s In Layers(row, col)
                ' A column's cell type is for its data cells: header and footer cells of that column keep their text.
                If s.CellType IsNot Nothing AndAlso (IsDataArea OrElse col < 0 OrElse col >= ColList.Count OrElse s IsNot ColList(col)) Then Return s.CellType
            Next
            Return Nothing
        End Function

        Friend Function LockedAt(row As Integer, col As Integer) As Boolean
            For Each s In Layers(row, col)
                If s._locked.HasValue Then Return s._locked.Value
            Next
            Return False
        End Function

        Friend Function BackColorAt(row As Integer, col As Integer) As Color
            For Each s In Layers(row, col)
                If Not s.BackColor.IsEmpty Then Return s.BackColor
            Next
            Return Color.Empty
        End Function

        Friend Function ForeColorAt(row As Integer, col As Integer) As Color
            For Each s In Layers(row, col)
                If Not s.ForeColor.IsEmpty Then Return s.ForeColor
            Next
            Return Color.Empty
        End Function

        Friend Function FontAt(row As Integer, col As Integer) As Font
            For Each s In Layers(row, col)
                If s.Font IsNot Nothing Then Return s.Font
            Next
            Return Nothing
        End Function

        Friend Function HAlignAt(row As Integer, col As Integer) As CellHorizontalAlignment
            For Each s In Layers(row, col)
                If s._h.HasValue AndAlso s._h.Value <> CellHorizontalAlignment.Default Then Return s._h.Value
            Next
            Return CellHorizontalAlignment.General
        End Function

        Friend Function VAlignAt(row As Integer, col As Integer) As CellVerticalAlignment
            For Each s In Layers(row, col)
                If s._v.HasValue AndAlso s._v.Value <> CellVerticalAlignment.Default Then Return s._v.Value
            Next
            Return CellVerticalAlignment.General
        End Function

        ''' <summary>The text a cell shows: its value through its cell type.</summary>
        Friend Function TextAt(row As Integer, col As Integer) As String
            Dim v = GetValue(row, col)
            Dim ct = CellTypeAt(row, col)
            If ct IsNot Nothing Then Return ct.FormatValue(v)
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If Sheet IsNot Nothing AndAlso Not Sheet.DisplayZero AndAlso IsNumeric(v) AndAlso Not TypeOf v Is String AndAlso Val(v) = 0 Then Return ""
            Return v.ToString()
        End Function

        Friend Function SpanAt(row As Integer, col As Integer) As CellRange
            For Each s In Spans
                If s.Row = row AndAlso s.Column = col Then Return s
            Next
            Return Nothing
        End Function

        Friend Sub SetSpan(row As Integer, col As Integer, rowCount As Integer, colCount As Integer)
            Spans.RemoveAll(Function(s) s.Row = row AndAlso s.Column = col)
            If rowCount > 1 OrElse colCount > 1 Then Spans.Add(New CellRange(row, col, Math.Max(1, rowCount), Math.Max(1, colCount)))
            Changed()
        End Sub

        Friend Function PreferredRowHeight(row As Integer) As Single
            Dim h As Single = RowsDefault.Height
            If row < 0 OrElse row >= RowList.Count Then Return h
            Dim d = CellsOf(RowList(row), False)
            If d Is Nothing Then Return h
            Using bmp As New Bitmap(1, 1), g = Graphics.FromImage(bmp)
                For Each p In d
                    If p.Key >= ColList.Count Then Continue For
                    Dim t = TextAt(row, p.Key)
                    If t = "" Then Continue For
                    Dim f = If(FontAt(row, p.Key), Control.DefaultFont)
                    ' A spanned cell is measured across the width of all its columns.
                    Dim sp = SpanAt(row, p.Key), w As Single = 0
                    For c = p.Key To Math.Min(p.Key + If(sp Is Nothing, 1, sp.ColumnCount), ColList.Count) - 1
                        w += ColList(c).Width
                    Next
                    Dim sz = g.MeasureString(t, f, Math.Max(1, CInt(w) - 4))
                    h = Math.Max(h, sz.Height + 4)
                Next
            End Using
            Return h
        End Function
    End Class
End Namespace
