' Stand-in for FarPoint.Win.Spread.SheetView: one sheet of the grid. It keeps its rows, columns, cells
' (values, tags, notes, types, styles, locks), headers, spans, merges, selection and active cell in the
' model, so code that fills and reads cells works with no control on screen.
Imports FarPoint.Win.Spread.Model

Namespace FarPoint.Win.Spread
    Public Class SheetView
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Friend ReadOnly Data As CellGrid
        Private _activeRow, _activeCol As Integer
        Private ReadOnly _selections As New List(Of CellRange)
        Private ReadOnly _columnMerge As New Dictionary(Of Integer, MergePolicy)
        Private ReadOnly _rowMerge As New Dictionary(Of Integer, MergePolicy)
        Private _visible As Boolean = True
        Private _operationMode As OperationMode
        Friend Owner As FpSpread

        Public Sub New()
            Data = New CellGrid(Me, True, False, Nothing, Nothing)
            Cells = New Cells(Data) : Rows = New Rows(Data) : Columns = New Columns(Data)
            Init()
        End Sub

        Public Sub New(name As String)
            Me.New()
            SheetName = name
        End Sub

        Private Sub Init()
            ColumnHeader = New ColumnHeader(Me, Data.ColList)
            RowHeader = New RowHeader(Me, Data.RowList)
            ColumnFooter = New ColumnFooter(Me, Data.ColList)
            Data.SetRowCount(3) : Data.SetColumnCount(3)
        End Sub

        Public ReadOnly Property Cells As Cells
        Public ReadOnly Property Rows As Rows
        Public ReadOnly Property Columns As Columns
        Public Property ColumnHeader As ColumnHeader
        Public Property RowHeader As RowHeader
        Public Property ColumnFooter As ColumnFooter
        Public ReadOnly Property FilterBar As New FilterBar
        Public ReadOnly Property SheetCornerStyle As New StyleInfo
        Public ReadOnly Property FilterBarHeaderStyle As New StyleInfo
        Public ReadOnly Property ColumnFooterSheetCornerStyle As New StyleInfo
        Public Property SheetName As String = "Sheet1"
        Public Property ReferenceStyle As ReferenceStyle
        Public Property ActiveSkin As SheetSkin
        Public Property Protect As Boolean = True
        Public Property GrayAreaBackColor As Color = SystemColors.ControlDark
        Public Property SelectionPolicy As SelectionPolicy = SelectionPolicy.MultiRange
        Public Property SelectionUnit As SelectionUnit
        Public Property HorizontalGridLine As New GridLine(GridLineType.Flat)
        Public Property VerticalGridLine As New GridLine(GridLineType.Flat)
        Public Property PrintInfo As New PrintInfo
        Public ReadOnly Property Charts As New List(Of Object)
        Public Property FrozenColumnCount As Integer
        Public Property FrozenRowCount As Integer
        Public Property DefaultStyleName As String
        Public Property DisplayZero As Boolean = True
        Public Property SelectionBackColor As Color
        Public Property SelectionForeColor As Color
        Public Property LockBackColor As Color
        Public Property LockForeColor As Color
        Public Property AutoSortColumn As Integer = -1
        Public Property Tag As Object

        Public ReadOnly Property DefaultStyle As StyleInfo
            Get
                Return Data.DefaultStyle
            End Get
        End Property

        Public ReadOnly Property FpSpread As FpSpread
            Get
                Return Owner
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Owner?.SheetsChanged()
            End Set
        End Property

        Public Property OperationMode As OperationMode
            Get
                Return _operationMode
            End Get
            Set(value As OperationMode)
                _operationMode = value
                NotifyChanged()
            End Set
        End Property

        Public Property RowCount As Integer
            Get
                Return Data.RowCount
            End Get
            Set(value As Integer)
                Data.SetRowCount(value)
                If _activeRow >= value Then _activeRow = Math.Max(0, value - 1)
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return Data.ColumnCount
            End Get
            Set(value As Integer)
                Data.SetColumnCount(value)
                If _activeCol >= value Then _activeCol = Math.Max(0, value - 1)
            End Set
        End Property

        Friend Sub NotifyChanged()
            Owner?.ModelChanged(Me)
        End Sub

        ''' <summary>Keeps the cells of every area under their columns when columns come or go.</summary>
        Friend Sub ShiftCellColumns(at As Integer, n As Integer)
            Data.ShiftColumnsOfCells(at, n)
            ColumnHeader?.Grid.ShiftColumnsOfCells(at, n)
            ColumnFooter?.Grid.ShiftColumnsOfCells(at, n)
        End Sub

        ''' <summary>Back to an empty sheet with the starting settings.</summary>
        Public Sub Reset()
            Data.SetRowCount(0) : Data.SetColumnCount(0)
            Data.Spans.Clear()
            ColumnHeader.Grid.Spans.Clear() : RowHeader.Grid.Spans.Clear()
            _selections.Clear() : _columnMerge.Clear() : _rowMerge.Clear()
            _activeRow = 0 : _activeCol = 0
            Data.SetRowCount(3) : Data.SetColumnCount(3)
            NotifyChanged()
        End Sub

        ' ---- active cell and viewport
        Public Property ActiveRowIndex As Integer
            Get
                Return _activeRow
            End Get
            Set(value As Integer)
                SetActiveCell(value, _activeCol)
            End Set
        End Property

        Public Property ActiveColumnIndex As Integer
            Get
                Return _activeCol
            End Get
            Set(value As Integer)
                SetActiveCell(_activeRow, value)
            End Set
        End Property

        Public Sub SetActiveCell(row As Integer, column As Integer)
            SetActiveCell(row, column, True)
        End Sub

        Public Sub SetActiveCell(row As Integer, column As Integer, clearSelection As Boolean)
            _activeRow = row : _activeCol = column
            If clearSelection Then _selections.Clear()
            Owner?.ActiveCellChangedByCode(Me)
        End Sub

        Friend Sub SetActiveFromView(row As Integer, column As Integer)
            _activeRow = row : _activeCol = column
        End Sub

        Public ReadOnly Property ActiveCell As Cell
            Get
                If _activeRow < 0 OrElse _activeRow >= RowCount OrElse _activeCol < 0 OrElse _activeCol >= ColumnCount Then Return Nothing
                Return Cells(_activeRow, _activeCol)
            End Get
        End Property

        Public ReadOnly Property ActiveRow As Row
            Get
                Return If(_activeRow >= 0 AndAlso _activeRow < RowCount, Data.RowList(_activeRow), Nothing)
            End Get
        End Property

        Public ReadOnly Property ActiveColumn As Column
            Get
                Return If(_activeCol >= 0 AndAlso _activeCol < ColumnCount, Data.ColList(_activeCol), Nothing)
            End Get
        End Property

        ' ---- rows and columns
        Public Sub AddRows(row As Integer, count As Integer)
            Data.InsertRows(row, count)
        End Sub

        Public Sub RemoveRows(row As Integer, count As Integer)
            Data.RemoveRows(row, count)
            If _activeRow >= RowCount Then _activeRow = Math.Max(0, RowCount - 1)
        End Sub

        Public Sub AddColumns(column As Integer, count As Integer)
            Data.InsertColumns(column, count)
        End Sub

        Public Sub RemoveColumns(column As Integer, count As Integer)
            Data.RemoveColumns(column, count)
        End Sub

        ''' <summary>The last row that holds data; -1 when the sheet is empty.</summary>
        Public Function GetLastNonEmptyRow() As Integer
            Return GetLastNonEmptyRow(NonEmptyItemFlag.Data)
        End Function

        ''' <summary>The last row that holds data (with Data); -1 when the sheet is empty.</summary>
        Public Function GetLastNonEmptyRow(flags As NonEmptyItemFlag) As Integer
            For r = Data.RowCount - 1 To 0 Step -1
                Dim d = Data.RowList(r).Data
                If d Is Nothing Then Continue For
                For Each p In d
                    If p.Key >= ColumnCount Then Continue For
                    If (flags And NonEmptyItemFlag.Data) <> 0 AndAlso Not p.Value.IsEmptyValue Then Return r
                    If (flags And NonEmptyItemFlag.Tag) <> 0 AndAlso p.Value.Tag IsNot Nothing Then Return r
                    If (flags And NonEmptyItemFlag.Style) <> 0 Then Return r
                Next
            Next
            Return -1
        End Function

        ''' <summary>
        ''' The flags argument is ignored in this stub: a column counts only when a cell holds a
        ''' value, so tags and styles are never considered. Spread checks whatever the flags name,
        ''' as GetLastNonEmptyRow does here.
        ''' </summary>
        Public Function GetLastNonEmptyColumn(flags As NonEmptyItemFlag) As Integer
            Dim last = -1
            For Each r In Data.RowList
                If r.Data Is Nothing Then Continue For
                For Each p In r.Data
                    If p.Key < ColumnCount AndAlso Not p.Value.IsEmptyValue Then last = Math.Max(last, p.Key)
                Next
            Next
            Return last
        End Function

        Public Function GetPreferredRowHeight(row As Integer) As Single
            Return Data.PreferredRowHeight(row)
        End Function

        ''' <summary>
        ''' This stub ignores ignoreHeaders here and ignoreSpans in the next overload, so all three
        ''' overloads return the same height. Spread uses both flags when it measures the row.
        ''' </summary>
        Public Function GetPreferredRowHeight(row As Integer, ignoreHeaders As Boolean) As Single
            Return Data.PreferredRowHeight(row)
        End Function

        Public Function GetPreferredRowHeight(row As Integer, ignoreHeaders As Boolean, ignoreSpans As Boolean) As Single
            Return Data.PreferredRowHeight(row)
        End Function

        ' ---- spans and merges
        Public Sub AddSpanCell(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            Data.SetSpan(row, column, rowCount, columnCount)
        End Sub

        Public Sub RemoveSpanCell(row As Integer, column As Integer)
            Data.SetSpan(row, column, 1, 1)
        End Sub

        Public Function GetSpanCell(row As Integer, column As Integer) As CellRange
            For Each s In Data.Spans
                If s.Contains(row, column) Then Return s
            Next
            Return Nothing
        End Function

        Public Sub AddRowHeaderSpanCell(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            RowHeader.Grid.SetSpan(row, column, rowCount, columnCount)
        End Sub

        Public Sub AddColumnHeaderSpanCell(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            ColumnHeader.Grid.SetSpan(row, column, rowCount, columnCount)
        End Sub

        Public Sub SetColumnMerge(column As Integer, policy As MergePolicy)
            _columnMerge(column) = policy
            NotifyChanged()
        End Sub

        Public Function GetColumnMerge(column As Integer) As MergePolicy
            Dim p As MergePolicy
            Return If(_columnMerge.TryGetValue(column, p), p, MergePolicy.None)
        End Function

        Public Sub SetRowMerge(row As Integer, policy As MergePolicy)
            _rowMerge(row) = policy
            NotifyChanged()
        End Sub

        ' ---- selection
        Public Sub AddSelection(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            If SelectionPolicy = SelectionPolicy.Single Then _selections.Clear()
            _selections.Add(New CellRange(row, column, rowCount, columnCount))
            Owner?.SelectionChangedByCode(Me)
        End Sub

        Public Sub ClearSelection()
            _selections.Clear()
            Owner?.SelectionChangedByCode(Me)
        End Sub

        Friend Sub SetSelectionsFromView(ranges As IEnumerable(Of CellRange))
            _selections.Clear()
            _selections.AddRange(ranges)
        End Sub

        Friend ReadOnly Property Selections As List(Of CellRange)
            Get
                Return _selections
            End Get
        End Property

        Public ReadOnly Property SelectionCount As Integer
            Get
                Return _selections.Count
            End Get
        End Property

        Public Function GetSelection(index As Integer) As CellRange
            Return If(index >= 0 AndAlso index < _selections.Count, _selections(index), Nothing)
        End Function

        Public Function GetSelections() As CellRange()
            Return _selections.ToArray()
        End Function

        Public Function IsSelected(row As Integer, column As Integer) As Boolean
            Return _selections.Any(Function(s) s.Contains(row, column))
        End Function

        Public ReadOnly Property IsBlockSelected As Boolean
            Get
                Return _selections.Any(Function(s) s.RowCount > 1 OrElse s.ColumnCount > 1 OrElse s.Row = -1 OrElse s.Column = -1)
            End Get
        End Property

        ' ---- ranges
        Public Sub ClearRange(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer, dataOnly As Boolean)
            For r = Math.Max(0, row) To Math.Min(RowCount, row + rowCount) - 1
                Dim d = Data.RowList(r).Data
                If d Is Nothing Then Continue For
                For c = column To column + columnCount - 1
                    If dataOnly Then
                        Dim cd As CellData = Nothing
                        If d.TryGetValue(c, cd) Then cd.Value = Nothing : cd.Formula = Nothing
                    Else
                        d.Remove(c)
                    End If
                Next
            Next
            NotifyChanged()
        End Sub

        Public Sub CopyRange(fromRow As Integer, fromColumn As Integer, toRow As Integer, toColumn As Integer,
                             rowCount As Integer, columnCount As Integer, dataOnly As Boolean)
            Dim snap As New List(Of Tuple(Of Integer, Integer, CellData))
            For r = 0 To rowCount - 1
                For c = 0 To columnCount - 1
                    Dim d = Data.GetData(fromRow + r, fromColumn + c, False)
                    snap.Add(Tuple.Create(r, c, d?.CloneData()))
                Next
            Next
            For Each t In snap
                Dim tr = toRow + t.Item1, tc = toColumn + t.Item2
                If tr < 0 OrElse tr >= RowCount Then Continue For
                If dataOnly Then
                    Dim d = Data.GetData(tr, tc, True)
                    d.Value = t.Item3?.Value : d.Formula = t.Item3?.Formula
                Else
                    Dim row = Data.CellsOf(Data.RowList(tr), True)
                    If t.Item3 Is Nothing Then row.Remove(tc) Else row(tc) = t.Item3
                End If
            Next
            NotifyChanged()
        End Sub

        ''' <summary>Sorts the rows by the values of a column (numbers as numbers, else as text).</summary>
        Public Sub SortRows(column As Integer, ascending As Boolean, showIndicator As Boolean)
            Dim keyed = Data.RowList.Select(Function(r, i) New With {.Row = r, .V = Data.GetValue(i, column)}).ToList()
            Dim cmp As Comparison(Of Object) = Function(a, b)
                                                   Dim ea = a Is Nothing OrElse IsDBNull(a) OrElse a.ToString() = ""
                                                   Dim eb = b Is Nothing OrElse IsDBNull(b) OrElse b.ToString() = ""
                                                   If ea OrElse eb Then Return If(ea, If(eb, 0, 1), -1)
                                                   If IsNumeric(a) AndAlso IsNumeric(b) Then Return CDbl(a).CompareTo(CDbl(b))
                                                   Return String.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCulture)
                                               End Function
            Dim sorted = keyed.OrderBy(Function(k) k.V, Comparer(Of Object).Create(cmp)).ToList()
            If Not ascending Then
                sorted = keyed.OrderByDescending(Function(k) k.V, Comparer(Of Object).Create(cmp)).ToList()
            End If
            Data.RowList.Clear()
            Data.RowList.AddRange(sorted.Select(Function(k) k.Row))
            For i = 0 To Data.RowList.Count - 1
                Data.RowList(i)._index = i
            Next
            If showIndicator AndAlso column >= 0 AndAlso column < ColumnCount Then
                Data.ColList(column).SortIndicator = If(ascending, SortIndicator.Ascending, SortIndicator.Descending)
            End If
            NotifyChanged()
        End Sub

        ''' <summary>The first cell whose tag equals the given one; Nothing when none.</summary>
        Public Function GetCellFromTag(startCell As Cell, tag As Object) As Cell
            For r = 0 To RowCount - 1
                Dim d = Data.RowList(r).Data
                If d Is Nothing Then Continue For
                For Each p In d.OrderBy(Function(x) x.Key)
                    If p.Value.Tag IsNot Nothing AndAlso Object.Equals(p.Value.Tag, tag) Then Return Cells(r, p.Key)
                Next
            Next
            Return Nothing
        End Function

        ''' <summary>A deep copy of the sheet (cells, rows, columns, headers and settings).</summary>
        Public Function Clone() As SheetView
            Dim s As New SheetView
            s.Data.RowList.Clear() : s.Data.ColList.Clear()
            For Each r In Data.RowList
                Dim nr = r.CloneRow() : nr.Grid = s.Data : s.Data.RowList.Add(nr)
            Next
            For Each c In Data.ColList
                Dim nc = c.CloneColumn() : nc.Grid = s.Data : s.Data.ColList.Add(nc)
            Next
            s.Data.Spans.AddRange(Data.Spans)
            s.ColumnHeader.Grid.RowList.Clear()
            For Each r In ColumnHeader.Grid.RowList
                Dim nr = r.CloneRow() : nr.Grid = s.ColumnHeader.Grid : s.ColumnHeader.Grid.RowList.Add(nr)
            Next
            s.ColumnHeader.Grid.Spans.AddRange(ColumnHeader.Grid.Spans)
            s.RowHeader.Grid.ColList.Clear()
            For Each c In RowHeader.Grid.ColList
                Dim nc = c.CloneColumn() : nc.Grid = s.RowHeader.Grid : s.RowHeader.Grid.ColList.Add(nc)
            Next
            s.Data.DefaultStyle = Data.DefaultStyle.CopyStyle()
            s.Data.RowsDefault = Data.RowsDefault.CloneRow() : s.Data.ColumnsDefault = Data.ColumnsDefault.CloneColumn()
            s.ColumnHeader.Visible = ColumnHeader.Visible : s.RowHeader.Visible = RowHeader.Visible
            s.SheetName = SheetName : s.Protect = Protect : s.OperationMode = OperationMode
            s.SelectionPolicy = SelectionPolicy : s.SelectionUnit = SelectionUnit
            s.FrozenColumnCount = FrozenColumnCount : s.FrozenRowCount = FrozenRowCount
            s.PrintInfo = PrintInfo : s.DisplayZero = DisplayZero
            Return s
        End Function

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            NotifyChanged()
        End Sub

        Public Overrides Function ToString() As String
            Return SheetName
        End Function
    End Class
End Namespace
