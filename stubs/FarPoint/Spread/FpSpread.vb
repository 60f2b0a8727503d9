' Stand-in for FarPoint.Win.Spread.FpSpread: the Spread grid control. It holds its sheets and shows the
' active one on an inner DataGridView in virtual mode that reads the sheet model: headers, text, check
' boxes, combo lists and buttons by cell type, colours, fonts, alignment and borders. The user's clicks,
' edits and moves raise the grid's events.
Imports System.ComponentModel
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Namespace FarPoint.Win.Spread
    Public Class FpSpread
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _grid As SheetGrid
        Private ReadOnly _tabs As New ToolStrip With {.Dock = DockStyle.Bottom, .GripStyle = ToolStripGripStyle.Hidden, .Visible = False}
        Private ReadOnly _inputMaps As New Dictionary(Of String, InputMap)
        Private _active As Integer
        Private _syncPending, _syncing As Boolean
        Private _kinds As CellEditKind() = {}
        Private _prevRow As Integer = -1, _prevCol As Integer = -1
        Private _editor As Control
        Private _pressing As Boolean
        Private _tabStripPolicy As TabStripPolicy
        Private _hPolicy, _vPolicy As ScrollBarPolicy
        Private _borderStyle As BorderStyle = BorderStyle.Fixed3D

        Public Event CellClick As CellClickEventHandler
        Public Event CellDoubleClick As CellClickEventHandler
        Public Event ButtonClicked As EditorNotifyEventHandler
        Public Event EditChange As EditorNotifyEventHandler
        Public Event ComboSelChange As EditorNotifyEventHandler
        Public Event ComboDropDown As EditorNotifyEventHandler
        Public Event ComboCloseUp As EditorNotifyEventHandler
        Public Event EditModeOn As EventHandler
        Public Event EditModeOff As EventHandler
        Public Event Change As ChangeEventHandler
        Public Event EnterCell As EnterCellEventHandler
        Public Event LeaveCell As LeaveCellEventHandler
        Public Event TopChange As TopChangeEventHandler
        Public Event LeftChange As LeftChangeEventHandler
        Public Event TextTipFetch As TextTipFetchEventHandler
        Public Event DialogKey As DialogKeyEventHandler
        Public Event DragDropBlock As DragDropBlockEventHandler
        Public Event ActiveSheetChanging As ActiveSheetChangingEventHandler
        Public Event ActiveSheetChanged As EventHandler
        Public Event RowHeightChanged As RowHeightChangedEventHandler

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            Sheets = New SheetViewCollection(Me)
            _grid = New SheetGrid(Me)
            Controls.Add(_grid)
            Controls.Add(_tabs)
            Size = New Size(200, 100)
        End Sub

        ''' <summary>
        ''' The legacyBehaviors argument is ignored in this stub. The real FpSpread constructor uses
        ''' it to choose which older behaviours the control keeps.
        ''' </summary>
        Public Sub New(legacyBehaviors As LegacyBehaviors)
            Me.New()
        End Sub

        ''' <summary>
        ''' Both the legacy behaviours and the skin are ignored here, so the control keeps its
        ''' default look. The real constructor applies the skin it is given.
        ''' </summary>
        Public Sub New(legacyBehaviors As LegacyBehaviors, skin As Object)
            Me.New()
        End Sub

        ' ---- sheets
        Public ReadOnly Property Sheets As SheetViewCollection
        Public ReadOnly Property NamedStyles As New NamedStyleCollection
        Public ReadOnly Property TabStrip As New SheetTabStrip

        Public Property ActiveSheetIndex As Integer
            Get
                Return _active
            End Get
            Set(value As Integer)
                value = ShownSheet(value)
                If value = _active Then Return
                Dim e As New ActiveSheetChangingEventArgs(value, _active)
                RaiseEvent ActiveSheetChanging(Me, e)
                If e.Cancel Then Return
                _active = value
                _prevRow = -1 : _prevCol = -1
                RequestSync()
                RaiseEvent ActiveSheetChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ActiveSheet As SheetView
            Get
                Return If(_active >= 0 AndAlso _active < Sheets.Count, Sheets(_active), Nothing)
            End Get
            Set(value As SheetView)
                Dim i = Sheets.IndexOf(value)
                If i >= 0 Then ActiveSheetIndex = i
            End Set
        End Property

        ''' <summary>A hidden sheet is not shown: the first visible sheet after it (else before it) is shown in its place.</summary>
        Private Function ShownSheet(i As Integer) As Integer
            If i < 0 OrElse i >= Sheets.Count OrElse Sheets(i).Visible Then Return i
            Dim v = Enumerable.Range(i, Sheets.Count - i).Concat(Enumerable.Range(0, i)).Where(Function(k) Sheets(k).Visible)
            Return If(v.Any(), v.First(), i)
        End Function

        Public Function GetRootWorkbook() As SpreadView
            Return New SpreadView(Me)
        End Function

        ' ---- settings kept as set (and applied to the view where it has them)
        Public Property Skin As SpreadSkin
        ''' <summary>
        ''' Only stored. The active cell is marked by the inner DataGridView's own focus drawing,
        ''' whereas the real control draws it with the renderer set here.
        ''' </summary>
        Public Property FocusRenderer As Object
        ''' <summary>
        ''' Neither scroll bar object is ever put on the grid, so its size, buttons and renderer
        ''' change nothing shown. Only the two policy properties below reach the grid, through
        ''' ScrollBars. In the real control these objects are the scroll bars on screen.
        ''' </summary>
        Public Property HorizontalScrollBar As New FpScrollBar
        Public Property VerticalScrollBar As New FpScrollBar
        Public Property TextTipPolicy As TextTipPolicy
        Public Property TextTipAppearance As New TipAppearance
        ''' <summary>
        ''' Kept but never read: tips come from the grid's own tooltips at the grid's delay. In the
        ''' real control this sets how long the pointer rests before a text tip shows.
        ''' </summary>
        Public Property TextTipDelay As Integer = 500
        Public Property ButtonDrawMode As ButtonDrawModes
        ''' <summary>
        ''' TabStripInsertTab and TabStripRatio are only stored. The tabs here are a ToolStrip
        ''' docked under the grid, with one button per visible sheet. The real control's strip
        ''' shares the bottom edge with the horizontal scroll bar in this ratio and can offer a tab
        ''' that adds a sheet.
        ''' </summary>
        Public Property TabStripInsertTab As Boolean = True
        Public Property TabStripRatio As Double = 0.5
        Public Property PaintSelectionHeader As Boolean = True
        Public Property PaintActiveCellInSelection As Boolean
        Public Property RetainSelectionBlock As Boolean = True
        ''' <summary>
        ''' AllowDragDrop and AllowColumnMove are only stored. The grid is never told to let columns
        ''' be reordered, and DragDropBlock is never raised. In the real control these let the user
        ''' drag blocks of cells and move columns.
        ''' </summary>
        Public Property AllowDragDrop As Boolean
        Public Property AllowColumnMove As Boolean
        Public Property EditModeReplace As Boolean
        ''' <summary>
        ''' Only stored. Edit mode still ends as the grid ends it, where the real control keeps the
        ''' active cell in edit mode when this is set.
        ''' </summary>
        Public Property EditModePermanent As Boolean
        Public Property VisualStyles As VisualStyles
        ''' <summary>
        ''' Integers here, where the real properties take enum values; both are only stored and
        ''' change nothing.
        ''' </summary>
        Public Property ScrollTipPolicy As Integer
        Public Property ClipboardOptions As Integer

        Public Property BorderStyle As BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyle)
                _borderStyle = value
                _grid.BorderStyle = value
            End Set
        End Property

        Public Property TabStripPolicy As TabStripPolicy
            Get
                Return _tabStripPolicy
            End Get
            Set(value As TabStripPolicy)
                _tabStripPolicy = value
                SheetsChanged()
            End Set
        End Property

        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
            Get
                Return _hPolicy
            End Get
            Set(value As ScrollBarPolicy)
                _hPolicy = value
                ApplyScrollBars()
            End Set
        End Property

        Public Property VerticalScrollBarPolicy As ScrollBarPolicy
            Get
                Return _vPolicy
            End Get
            Set(value As ScrollBarPolicy)
                _vPolicy = value
                ApplyScrollBars()
            End Set
        End Property

        Private Sub ApplyScrollBars()
            Dim h = _hPolicy <> ScrollBarPolicy.Never, v = _vPolicy <> ScrollBarPolicy.Never
            _grid.ScrollBars = If(h AndAlso v, ScrollBars.Both, If(h, ScrollBars.Horizontal, If(v, ScrollBars.Vertical, ScrollBars.None)))
        End Sub

        Public Sub SetInputMap(mode As InputMapMode, operationMode As OperationMode, map As InputMap)
            _inputMaps(mode & "/" & operationMode) = map
        End Sub

        Public Function GetInputMap(mode As InputMapMode) As InputMap
            Return GetInputMap(mode, OperationMode.Normal)
        End Function

        Public Function GetInputMap(mode As InputMapMode, operationMode As OperationMode) As InputMap
            Dim key = mode & "/" & operationMode
            If Not _inputMaps.ContainsKey(key) Then _inputMaps(key) = New InputMap
            Return _inputMaps(key)
        End Function

        ' ---- edit mode and viewport
        Public Property EditMode As Boolean
            Get
                Return _grid.IsCurrentCellInEditMode
            End Get
            Set(value As Boolean)
                If value Then _grid.BeginEdit(Not EditModeReplace) Else _grid.EndEdit()
            End Set
        End Property

        ''' <summary>
        ''' The viewport index is ignored because the grid has a single viewport. The real control
        ''' can be split into several viewports and answers for the one named.
        ''' </summary>
        Public Function GetViewportTopRow(rowViewportIndex As Integer) As Integer
            Return Math.Max(0, _grid.FirstDisplayedScrollingRowIndex)
        End Function

        Public Function GetViewportTopRow(rowViewportIndex As Integer, columnViewportIndex As Integer) As Integer
            Return GetViewportTopRow(rowViewportIndex)
        End Function

        ''' <summary>The last row that the viewport's height reaches, counted on the sheet's rows (the grid follows the sheet later).</summary>
        Public Function GetViewportBottomRow(rowViewportIndex As Integer) As Integer
            Dim s = ActiveSheet, row = GetViewportTopRow(rowViewportIndex)
            Dim room = _grid.ClientSize.Height - If(_grid.ColumnHeadersVisible, _grid.ColumnHeadersHeight, 0)
            While s IsNot Nothing AndAlso row < s.RowCount - 1
                If s.Rows(row).Visible Then room -= CInt(s.Rows(row).Height)
                If room <= 0 Then Exit While
                row += 1
            End While
            Return row
        End Function

        Public Function GetViewportLeftColumn(columnViewportIndex As Integer) As Integer
            Return Math.Max(0, _grid.FirstDisplayedScrollingColumnIndex)
        End Function

        Public Sub SetViewportTopRow(rowViewportIndex As Integer, row As Integer)
            Try
                If row >= 0 AndAlso row < _grid.RowCount AndAlso _grid.Rows(row).Visible Then _grid.FirstDisplayedScrollingRowIndex = row
            Catch ex As InvalidOperationException
            End Try
        End Sub

        Public Sub SetViewportTopRow(rowViewportIndex As Integer, columnViewportIndex As Integer, row As Integer)
            SetViewportTopRow(rowViewportIndex, row)
        End Sub

        Public Sub SetViewportLeftColumn(columnViewportIndex As Integer, column As Integer)
            Try
                If column >= 0 AndAlso column < _grid.ColumnCount AndAlso _grid.Columns(column).Visible AndAlso Not _grid.Columns(column).Frozen Then _grid.FirstDisplayedScrollingColumnIndex = column
            Catch ex As InvalidOperationException
            End Try
        End Sub

        Public Sub SetViewportLeftColumn(rowViewportIndex As Integer, columnViewportIndex As Integer, column As Integer)
            SetViewportLeftColumn(columnViewportIndex, column)
        End Sub

        ''' <summary>The grid shows one viewport; the call is taken and nothing splits.</summary>
        Public Sub SetActiveViewport(sheetIndex As Integer, rowViewportIndex As Integer, columnViewportIndex As Integer)
        End Sub

        ''' <summary>
        ''' The index is ignored. The rectangle starts at the grid's top-left corner and spans its
        ''' whole width, rather than the header of one viewport as in the real control.
        ''' </summary>
        Public Function GetColumnHeaderRectangle(columnViewportIndex As Integer) As Rectangle
            Return New Rectangle(0, 0, _grid.Width, If(_grid.ColumnHeadersVisible, _grid.ColumnHeadersHeight, 0))
        End Function

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            _grid.Focus()
        End Sub

        ' ---- files
        ''' <summary>Writes the sheets to a file as comma-separated text (headers, then cell texts).</summary>
        Public Function SaveExcel(fileName As String, Optional flags As Object = Nothing) As Boolean
            ' The real SaveExcel writes an Excel workbook. This one writes plain text and ignores
            ' flags. With more than one sheet, each sheet's rows follow a line holding its name.
            Dim sb As New System.Text.StringBuilder
            For Each s In Sheets
                If Sheets.Count > 1 Then sb.AppendLine(CsvField(s.SheetName))
                Dim cols = Enumerable.Range(0, s.ColumnCount).Where(Function(c) s.Columns(c).Visible).ToList()
                If s.ColumnHeader.Visible Then sb.AppendLine(String.Join(",", cols.Select(Function(c) CsvField(s.Columns(c).Label))))
                For r = 0 To s.RowCount - 1
                    Dim row = r
                    sb.AppendLine(String.Join(",", cols.Select(Function(c) CsvField(s.Data.TextAt(row, c)))))
                Next
            Next
            IO.File.WriteAllText(fileName, sb.ToString(), System.Text.Encoding.UTF8)
            Return True
        End Function

        ''' <summary>Reads comma-separated text into the active sheet, a row of the file a row of the sheet.</summary>
        Public Function OpenExcel(fileName As String, Optional flags As Object = Nothing) As Boolean
            ' The real OpenExcel loads an Excel workbook into the control's sheets. This one reads
            ' comma-separated text into the active sheet alone and ignores flags. The sheet is
            ' resized to the file: with rows of 3, 5 and 2 fields it gets 3 rows and 5 columns.
            Dim s = ActiveSheet
            If s Is Nothing Then Sheets.Add(New SheetView) : s = ActiveSheet
            Dim lines = IO.File.ReadAllLines(fileName, System.Text.Encoding.UTF8)
            Dim rows = lines.Select(Function(l) ParseCsv(l)).ToList()
            s.RowCount = rows.Count
            s.ColumnCount = If(rows.Count = 0, 0, rows.Max(Function(x) x.Count))
            For r = 0 To rows.Count - 1
                For c = 0 To rows(r).Count - 1
                    s.Data.GetData(r, c, True).Value = rows(r)(c)
                Next
            Next
            s.NotifyChanged()
            Return True
        End Function

        Private Shared Function CsvField(t As String) As String
            t = If(t, "")
            If t.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then Return t
            Return """" & t.Replace("""", """""") & """"
        End Function

        Private Shared Function ParseCsv(line As String) As List(Of String)
            Dim res As New List(Of String), cur As New System.Text.StringBuilder, q = False
            For i = 0 To line.Length - 1
                Dim ch = line(i)
                If q Then
                    If ch = """"c AndAlso i + 1 < line.Length AndAlso line(i + 1) = """"c Then
                        cur.Append(ch) : i += 1
                    ElseIf ch = """"c Then
                        q = False
                    Else
                        cur.Append(ch)
                    End If
                ElseIf ch = """"c Then
                    q = True
                ElseIf ch = ","c Then
                    res.Add(cur.ToString()) : cur.Clear()
                Else
                    cur.Append(ch)
                End If
            Next
            res.Add(cur.ToString())
            Return res
        End Function

        ''' <summary>Prints sheet sheetIndex of spread, telling the user (not throwing) when no printer can take it.</summary>
        Public Sub SafePrint(spread As FpSpread, sheetIndex As Integer)
            Try
                spread.PrintSheet(sheetIndex)
            Catch ex As Exception When TypeOf ex Is Drawing.Printing.InvalidPrinterException OrElse TypeOf ex Is ComponentModel.Win32Exception
                MessageBox.Show(ex.Message, "출력", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End Sub

        ''' <summary>Prints a sheet on the default printer as a table of its visible columns.</summary>
        Public Sub PrintSheet(sheetIndex As Integer)
            ' Of PrintInfo, only Orientation, JobName and ShowGrid are read here. The page range,
            ' print type, headers, footers and margins that the real control prints with are not
            ' applied. Pages break where the next row would pass the margin's bottom.
            Dim s = If(sheetIndex >= 0 AndAlso sheetIndex < Sheets.Count, Sheets(sheetIndex), ActiveSheet)
            If s Is Nothing Then Return
            Using doc As New Drawing.Printing.PrintDocument
                Dim info = s.PrintInfo
                doc.DefaultPageSettings.Landscape = info.Orientation = PrintOrientation.Landscape
                doc.DocumentName = If(info.JobName, s.SheetName)
                Dim nextRow = 0
                AddHandler doc.PrintPage, Sub(sender, e)
                                              Dim b = e.MarginBounds, y = CSng(b.Top)
                                              Dim cols = Enumerable.Range(0, s.ColumnCount).Where(Function(c) s.Columns(c).Visible AndAlso s.Columns(c).Width > 0).ToList()
                                              Dim total = Math.Max(1.0F, cols.Sum(Function(c) s.Columns(c).Width))
                                              Dim scale = Math.Min(1.0F, b.Width / total)
                                              Using f As New Font(Control.DefaultFont.FontFamily, 8 * Math.Max(scale, 0.5F))
                                                  Dim lineH = f.GetHeight(e.Graphics) + 4
                                                  Dim drawRow = Sub(texts As IList(Of String))
                                                                    Dim x = CSng(b.Left)
                                                                    For i = 0 To cols.Count - 1
                                                                        Dim w = s.Columns(cols(i)).Width * scale
                                                                        Dim rc As New RectangleF(x, y, w, lineH)
                                                                        If info.ShowGrid Then e.Graphics.DrawRectangle(Pens.Gray, rc.X, rc.Y, rc.Width, rc.Height)
                                                                        e.Graphics.DrawString(texts(i), f, Brushes.Black, rc)
                                                                        x += w
                                                                    Next
                                                                    y += lineH
                                                                End Sub
                                                  drawRow(cols.Select(Function(c) s.Columns(c).Label).ToList())
                                                  While nextRow < s.RowCount AndAlso y + lineH <= b.Bottom
                                                      Dim r = nextRow
                                                      If s.Rows(r).Visible Then drawRow(cols.Select(Function(c) s.Data.TextAt(r, c)).ToList())
                                                      nextRow += 1
                                                  End While
                                              End Using
                                              e.HasMorePages = nextRow < s.RowCount
                                          End Sub
                doc.Print()
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            RequestSync()
        End Sub

        ' ---- model to view
        Friend Sub SheetsChanged()
            If _active >= Sheets.Count Then _active = Math.Max(0, Sheets.Count - 1)
            If ShownSheet(_active) <> _active Then ActiveSheetIndex = _active
            RequestSync()
        End Sub

        Friend Sub ModelChanged(sheet As SheetView)
            If sheet Is ActiveSheet Then RequestSync()
        End Sub

        Friend Sub ActiveCellChangedByCode(sheet As SheetView)
            If sheet Is ActiveSheet Then RequestSync()
        End Sub

        Friend Sub SelectionChangedByCode(sheet As SheetView)
            If sheet Is ActiveSheet Then RequestSync()
        End Sub

        Private Sub RequestSync()
            If _syncPending OrElse Not IsHandleCreated OrElse IsDisposed Then Return
            _syncPending = True
            BeginInvoke(New MethodInvoker(AddressOf Sync))
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            Sync()
        End Sub

        Private Shared Function KindOf(ct As BaseCellType) As CellEditKind
            Return If(ct Is Nothing, CellEditKind.Text, ct.EditKind)
        End Function

        Private Sub Sync()
            _syncPending = False
            If IsDisposed Then Return
            _syncing = True
            Try
                SyncTabs()
                Dim s = ActiveSheet
                If s Is Nothing Then
                    _grid.RowCount = 0 : _grid.Columns.Clear() : _kinds = {}
                    Return
                End If
                Dim nc = s.ColumnCount
                Dim types = Enumerable.Range(0, nc).Select(Function(c) If(If(s.Columns(c).CellType, NamedStyles(If(s.Columns(c).StyleName, ""))?.CellType), s.DefaultStyle.CellType)).ToArray()
                Dim kinds = types.Select(Function(t) KindOf(t)).ToArray()
                If Not kinds.SequenceEqual(_kinds) Then
                    _grid.RowCount = 0
                    _grid.Columns.Clear()
                    For Each k In kinds
                        Dim col As DataGridViewColumn
                        Select Case k
                            Case CellEditKind.Check : col = New DataGridViewCheckBoxColumn(CType(types(_grid.Columns.Count), CheckBoxCellType).ThreeState)
                            Case CellEditKind.Combo : col = New DataGridViewComboBoxColumn With {.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing}
                            Case CellEditKind.Button : col = New DataGridViewButtonColumn
                            Case Else : col = New DataGridViewTextBoxColumn
                        End Select
                        col.SortMode = DataGridViewColumnSortMode.NotSortable
                        _grid.Columns.Add(col)
                    Next
                    _kinds = kinds
                End If
                Dim ch = s.ColumnHeader
                For c = 0 To nc - 1
                    Dim m = s.Columns(c), col = _grid.Columns(c)
                    Dim w = CInt(m.Width)
                    col.Visible = m.Visible AndAlso w > 0
                    If w > 0 Then col.Width = Math.Max(col.MinimumWidth, w)
                    col.Frozen = c < s.FrozenColumnCount
                    Dim texts = Enumerable.Range(0, ch.RowCount).Select(Function(r) ch.Grid.TextAt(r, c)).Where(Function(t) t <> "").ToList()
                    col.HeaderText = If(texts.Count = 0 AndAlso ch.AutoText = HeaderAutoText.Letters, ColumnLetters(c), String.Join(vbLf, texts))
                    Dim combo = TryCast(col, DataGridViewComboBoxColumn)
                    If combo IsNot Nothing Then
                        Dim items = If(If(m.CellType, s.DefaultStyle.CellType)?.EditItems, New String() {})
                        If Not combo.Items.Cast(Of Object).Select(Function(o) CStr(o)).SequenceEqual(items) Then
                            combo.Items.Clear()
                            combo.Items.AddRange(items.Cast(Of Object).ToArray())
                        End If
                    End If
                Next
                _grid.ColumnHeadersVisible = ch.Visible
                If ch.Visible Then _grid.ColumnHeadersHeight = Math.Max(4, CInt(Enumerable.Range(0, ch.RowCount).Sum(Function(r) ch.Rows(r).Height)))
                _grid.RowHeadersVisible = s.RowHeader.Visible
                If s.RowHeader.Visible Then _grid.RowHeadersWidth = Math.Max(4, CInt(Enumerable.Range(0, s.RowHeader.ColumnCount).Sum(Function(c) s.RowHeader.Columns(c).Width)))
                _grid.RowTemplate.Height = Math.Max(2, CInt(s.Rows.Default.Height))
                Dim nr = If(nc = 0, 0, s.RowCount)
                If _grid.RowCount <> nr Then _grid.RowCount = nr
                For r = 0 To nr - 1
                    Dim m = s.Data.RowList(r)
                    Dim h = Math.Max(2, CInt(m.Height))
                    If Not m.Visible OrElse h <> _grid.RowTemplate.Height OrElse _grid.Rows.SharedRow(r).Index >= 0 Then
                        Dim gr = _grid.Rows(r)
                        If gr.Height <> h Then gr.Height = h
                        If gr.Visible <> m.Visible AndAlso Not (gr.Selected AndAlso Not m.Visible AndAlso gr.Index = _grid.CurrentCellAddress.Y) Then gr.Visible = m.Visible
                    End If
                Next
                Dim om = s.OperationMode
                _grid.SelectionMode = If(om = OperationMode.RowMode OrElse om = OperationMode.SingleSelect OrElse om = OperationMode.MultiSelect OrElse om = OperationMode.ExtendedSelect OrElse s.SelectionUnit = SelectionUnit.Row,
                                         DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.RowHeaderSelect)
                _grid.MultiSelect = om <> OperationMode.SingleSelect AndAlso s.SelectionPolicy <> SelectionPolicy.Single
                _grid.BackgroundColor = s.GrayAreaBackColor
                _grid.GridColor = s.HorizontalGridLine.Color
                FitCells(s, nr, nc)
                ' active cell and selection from the model
                Dim ar = s.ActiveRowIndex, ac = s.ActiveColumnIndex
                If ar >= 0 AndAlso ar < nr AndAlso ac >= 0 AndAlso ac < nc AndAlso _grid.Columns(ac).Visible AndAlso _grid.Rows(ar).Visible Then
                    If _grid.CurrentCellAddress <> New Point(ac, ar) Then _grid.CurrentCell = _grid(ac, ar)
                    _prevRow = ar : _prevCol = ac
                ElseIf ar < 0 OrElse ac < 0 Then
                    ' No active cell on the sheet: none on the grid either, so the cell the user then clicks becomes the sheet's.
                    _grid.CurrentCell = Nothing
                    _prevRow = -1 : _prevCol = -1
                End If
                _grid.ClearSelection()
                For Each sel In s.Selections
                    For r = Math.Max(0, sel.Row) To If(sel.Row < 0, nr, Math.Min(nr, sel.Row + sel.RowCount)) - 1
                        If sel.Column < 0 OrElse _grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
                            _grid.Rows(r).Selected = True
                        Else
                            For c = Math.Max(0, sel.Column) To If(sel.Column < 0, nc, Math.Min(nc, sel.Column + sel.ColumnCount)) - 1
                                _grid(c, r).Selected = True
                            Next
                        End If
                    Next
                Next
            Finally
                _syncing = False
                _grid.Invalidate()
            End Try
        End Sub

        ''' <summary>A combo cell type set on a cell of a column of another kind or list (a list offered in that cell alone) shows a
        ''' combo cell there with its items, a check box cell type on a cell of another kind of column a check box; once the type
        ''' is taken off, the column's own cell again. The cell being typed in stays.</summary>
        Private Sub FitCells(s As SheetView, nr As Integer, nc As Integer)
            Dim p = _grid.CurrentCellAddress
            For r = 0 To nr - 1
                If _grid.Rows.SharedRow(r).Index < 0 AndAlso r <> s.ActiveRowIndex Then Continue For
                For c = 0 To nc - 1
                    If _grid.IsCurrentCellInEditMode AndAlso p = New Point(c, r) Then Continue For
                    Dim ct = s.Data.CellTypeAt(r, c), cell = _grid.Rows(r).Cells(c), combo = TryCast(cell, DataGridViewComboBoxCell)
                    If _kinds(c) = CellEditKind.Combo AndAlso ct Is If(s.Columns(c).CellType, s.DefaultStyle.CellType) Then Continue For
                    Dim items = If(KindOf(ct) = CellEditKind.Combo, ct.EditItems, Nothing)
                    Dim check = _kinds(c) <> CellEditKind.Check AndAlso KindOf(ct) = CellEditKind.Check
                    Dim three = check AndAlso CType(ct, CheckBoxCellType).ThreeState
                    If items Is Nothing AndAlso combo Is Nothing AndAlso check = (_kinds(c) <> CellEditKind.Check AndAlso TypeOf cell Is DataGridViewCheckBoxCell) AndAlso
                       (Not check OrElse three = CType(cell, DataGridViewCheckBoxCell).ThreeState) Then Continue For
                    If p = New Point(c, r) Then _grid.CurrentCell = Nothing
                    If check Then
                        PutCell(r, c, New DataGridViewCheckBoxCell(three))
                    ElseIf items Is Nothing Then
                        PutCell(r, c, CType(_grid.Columns(c).CellTemplate.Clone(), DataGridViewCell))
                    ElseIf combo Is Nothing OrElse Not combo.Items.Cast(Of Object).Select(Function(o) CStr(o)).SequenceEqual(items) Then
                        combo = New DataGridViewComboBoxCell With {.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing}
                        combo.Items.AddRange(items.Cast(Of Object).ToArray())
                        PutCell(r, c, combo)
                    End If
                Next
            Next
        End Sub

        ''' <summary>Puts a cell in the grid's row (Mono's cell collection inserts on a set, so the old one is taken out first).</summary>
        Private Sub PutCell(r As Integer, c As Integer, cell As DataGridViewCell)
            _grid.Rows(r).Cells.RemoveAt(c)
            _grid.Rows(r).Cells.Insert(c, cell)
        End Sub

        Private Shared Function ColumnLetters(c As Integer) As String
            Dim t = ""
            c += 1
            While c > 0
                c -= 1
                t = ChrW(AscW("A"c) + c Mod 26) & t
                c \= 26
            End While
            Return t
        End Function

        Private Sub SyncTabs()
            Dim visibleSheets = Sheets.Where(Function(x) x.Visible).ToList()
            _tabs.Visible = _tabStripPolicy = TabStripPolicy.Always OrElse (_tabStripPolicy = TabStripPolicy.AsNeeded AndAlso visibleSheets.Count > 1)
            If Not _tabs.Visible Then Return
            _tabs.Items.Clear()
            For i = 0 To Sheets.Count - 1
                If Not Sheets(i).Visible Then Continue For
                Dim idx = i
                Dim b As New ToolStripButton(Sheets(i).SheetName) With {.Checked = i = _active, .CheckOnClick = False}
                If Not TabStrip(i).BackColor.IsEmpty Then b.BackColor = TabStrip(i).BackColor
                AddHandler b.Click, Sub() ActiveSheetIndex = idx
                _tabs.Items.Add(b)
            Next
        End Sub

        ' ---- view to model and events
        Private ReadOnly Property View As SpreadView
            Get
                Return New SpreadView(Me)
            End Get
        End Property

        Private Function KindAt(r As Integer, c As Integer) As CellEditKind
            Dim s = ActiveSheet
            If s Is Nothing Then Return CellEditKind.Text
            Return KindOf(s.Data.CellTypeAt(r, c))
        End Function

        Private Function CanEdit(r As Integer, c As Integer) As Boolean
            Dim s = ActiveSheet
            If s Is Nothing Then Return False
            If s.OperationMode <> OperationMode.Normal AndAlso s.OperationMode <> OperationMode.RowMode Then Return False
            If s.Protect AndAlso s.Data.LockedAt(r, c) Then Return False
            Return KindAt(r, c) <> CellEditKind.None
        End Function

        Private Sub Grid_CellValueNeeded(sender As Object, e As DataGridViewCellValueEventArgs)
            Dim s = ActiveSheet
            If s Is Nothing OrElse e.RowIndex >= s.RowCount OrElse e.ColumnIndex >= s.ColumnCount Then Return
            If KindAt(e.RowIndex, e.ColumnIndex) = CellEditKind.Check Then
                Dim v = s.Data.GetValue(e.RowIndex, e.ColumnIndex)
                e.Value = If(ThreeStateAt(e.RowIndex, e.ColumnIndex), CObj(CType(ToCheck(v), CheckState)), ToBool(v))
            Else
                e.Value = s.Data.TextAt(e.RowIndex, e.ColumnIndex)
            End If
        End Sub

        Private Shared Function ToBool(v As Object) As Boolean
            If v Is Nothing OrElse IsDBNull(v) Then Return False
            If TypeOf v Is Boolean Then Return CBool(v)
            Dim t = v.ToString().Trim()
            If t = "" Then Return False
            If IsNumeric(t) Then Return Val(t) <> 0
            Return t.Equals("True", StringComparison.OrdinalIgnoreCase)
        End Function

        ''' <summary>A three-state check cell's value as the spread keeps it: 0 unticked, 1 ticked, 2 the third state.</summary>
        Private Shared Function ToCheck(v As Object) As Integer
            If TypeOf v Is CheckState Then Return CInt(v)
            Return If(Val(v & "") = 2, 2, If(ToBool(v), 1, 0))
        End Function

        Private Function ThreeStateAt(r As Integer, c As Integer) As Boolean
            Return If(TryCast(ActiveSheet.Data.CellTypeAt(r, c), CheckBoxCellType)?.ThreeState, False)
        End Function

        Private Sub Grid_CellValuePushed(sender As Object, e As DataGridViewCellValueEventArgs)
            Dim s = ActiveSheet
            If s Is Nothing OrElse e.RowIndex >= s.RowCount OrElse e.ColumnIndex >= s.ColumnCount Then Return
            Dim kind = KindAt(e.RowIndex, e.ColumnIndex)
            Dim d = s.Data.GetData(e.RowIndex, e.ColumnIndex, True)
            If kind = CellEditKind.Check Then
                d.Value = If(ThreeStateAt(e.RowIndex, e.ColumnIndex), CObj(ToCheck(e.Value)), ToBool(e.Value))
            Else
                PutText(s, e.RowIndex, e.ColumnIndex, If(e.Value Is Nothing, "", e.Value.ToString()))
            End If
            d.Formula = Nothing
            RaiseEvent Change(Me, New ChangeEventArgs(View, e.RowIndex, e.ColumnIndex))
            If kind = CellEditKind.Check Then RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(View, _grid, e.RowIndex, e.ColumnIndex))
        End Sub

        Private Sub Grid_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            Dim s = ActiveSheet
            If s Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.RowIndex >= s.RowCount OrElse e.ColumnIndex >= s.ColumnCount Then Return
            Dim g = s.Data, r = e.RowIndex, c = e.ColumnIndex
            Dim bc = g.BackColorAt(r, c), fc = g.ForeColorAt(r, c), f = g.FontAt(r, c)
            If Not bc.IsEmpty AndAlso bc.A = 255 Then e.CellStyle.BackColor = bc
            If Not fc.IsEmpty Then e.CellStyle.ForeColor = fc
            If f IsNot Nothing Then e.CellStyle.Font = f
            Dim h = g.HAlignAt(r, c), v = g.VAlignAt(r, c)
            Dim col = If(h = CellHorizontalAlignment.Center, 1, If(h = CellHorizontalAlignment.Right, 2, 0))
            If h = CellHorizontalAlignment.General AndAlso Not TypeOf g.GetValue(r, c) Is String AndAlso IsNumeric(g.GetValue(r, c)) Then col = 2
            Dim row = If(v = CellVerticalAlignment.Top, 0, If(v = CellVerticalAlignment.Bottom, 2, 1))
            e.CellStyle.Alignment = CType(CInt(Math.Pow(2, col + row * 4)), DataGridViewContentAlignment)
            e.CellStyle.WrapMode = DataGridViewTriState.True
        End Sub

        Private Sub Grid_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs)
            Dim s = ActiveSheet
            If s Is Nothing Then Return
            If e.ColumnIndex = -1 AndAlso e.RowIndex >= 0 AndAlso e.RowIndex < s.RowCount Then
                Dim rh = s.RowHeader
                Dim t = rh.Grid.TextAt(e.RowIndex, rh.ColumnCount - 1)
                If t = "" AndAlso rh.AutoText = HeaderAutoText.Numbers Then t = (e.RowIndex + 1).ToString()
                e.PaintBackground(e.ClipBounds, False)
                TextRenderer.DrawText(e.Graphics, t, If(e.CellStyle.Font, Font), e.CellBounds, e.CellStyle.ForeColor,
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                e.Handled = True
            ElseIf e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso e.RowIndex < s.RowCount AndAlso
                   s.Data.Spans.Any(Function(x) x.Contains(e.RowIndex, e.ColumnIndex)) Then
                ' A span shows as one cell: each cell of it paints the whole block with the first cell's text.
                Dim sp = s.Data.Spans.First(Function(x) x.Contains(e.RowIndex, e.ColumnIndex))
                Dim r As New Rectangle(e.CellBounds.Location, Size.Empty)
                For c = sp.Column To Math.Min(sp.Column + sp.ColumnCount, _grid.ColumnCount) - 1
                    If Not _grid.Columns(c).Visible Then Continue For
                    If c < e.ColumnIndex Then r.X -= _grid.Columns(c).Width
                    r.Width += _grid.Columns(c).Width
                Next
                For rw = sp.Row To Math.Min(sp.Row + sp.RowCount, _grid.RowCount) - 1
                    If Not _grid.Rows(rw).Visible Then Continue For
                    If rw < e.RowIndex Then r.Y -= _grid.Rows(rw).Height
                    r.Height += _grid.Rows(rw).Height
                Next
                Dim sel = (e.State And DataGridViewElementStates.Selected) <> 0
                Dim fc = s.Data.ForeColorAt(sp.Row, sp.Column)
                Using bg As New SolidBrush(If(sel, e.CellStyle.SelectionBackColor, e.CellStyle.BackColor)), gp As New Pen(_grid.GridColor)
                    e.Graphics.FillRectangle(bg, r)
                    e.Graphics.DrawLine(gp, r.Left, r.Bottom - 1, r.Right - 1, r.Bottom - 1)
                    e.Graphics.DrawLine(gp, r.Right - 1, r.Top, r.Right - 1, r.Bottom - 1)
                End Using
                TextRenderer.DrawText(e.Graphics, s.Data.TextAt(sp.Row, sp.Column), If(s.Data.FontAt(sp.Row, sp.Column), e.CellStyle.Font), r,
                                      If(sel, e.CellStyle.SelectionForeColor, If(fc.IsEmpty, e.CellStyle.ForeColor, fc)),
                                      TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
                e.Handled = True
            ElseIf e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso e.RowIndex < s.RowCount Then
                Dim b = s.Data.GetData(e.RowIndex, e.ColumnIndex, False)?.Border
                Dim img = TryCast(s.Data.GetValue(e.RowIndex, e.ColumnIndex), Image)
                ' Mono's grid draws no text in a row lower than a line and its margins (9 pt text in a 16 px row): drawn here.
                Dim f = If(e.CellStyle.Font, Font), own = e.CellBounds.Height < f.Height + 5 AndAlso TypeOf e.FormattedValue Is String
                If b Is Nothing AndAlso Not own AndAlso img Is Nothing Then Return
                e.Paint(e.ClipBounds, If(own, DataGridViewPaintParts.All And Not DataGridViewPaintParts.ContentForeground, DataGridViewPaintParts.All))
                ' An image value (ImageCellType) is drawn over the cell, stretched to it.
                If img IsNot Nothing Then e.Graphics.DrawImage(img, Rectangle.Inflate(e.CellBounds, -1, -1))
                Dim al = e.CellStyle.Alignment.ToString()
                If own Then TextRenderer.DrawText(e.Graphics, CStr(e.FormattedValue), f, e.CellBounds,
                                                  If((e.State And DataGridViewElementStates.Selected) <> 0, e.CellStyle.SelectionForeColor, e.CellStyle.ForeColor),
                                                  If(al.EndsWith("Center"), TextFormatFlags.HorizontalCenter, If(al.EndsWith("Right"), TextFormatFlags.Right, TextFormatFlags.Left)) Or
                                                  TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
                b?.Paint(e.Graphics, e.CellBounds)
                e.Handled = True
            End If
        End Sub

        Private Sub Grid_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs)
            If Not CanEdit(e.RowIndex, e.ColumnIndex) Then e.Cancel = True : Return
            RaiseEvent EditModeOn(Me, EventArgs.Empty)
        End Sub

        Private Sub Grid_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs)
            If _editor IsNot Nothing Then UnhookEditor()
            RaiseEvent EditModeOff(Me, EventArgs.Empty)
        End Sub

        Private Sub Grid_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs)
            UnhookEditor()
            If e.Control Is Nothing Then Return
            _editor = e.Control
            AddHandler _editor.TextChanged, AddressOf Editor_TextChanged
            Dim cb = TryCast(_editor, ComboBox)
            If cb IsNot Nothing Then
                AddHandler cb.SelectionChangeCommitted, AddressOf Editor_ComboSel
                AddHandler cb.DropDown, AddressOf Editor_DropDown
                AddHandler cb.DropDownClosed, AddressOf Editor_CloseUp
            End If
        End Sub

        Private Sub UnhookEditor()
            If _editor Is Nothing Then Return
            RemoveHandler _editor.TextChanged, AddressOf Editor_TextChanged
            Dim cb = TryCast(_editor, ComboBox)
            If cb IsNot Nothing Then
                RemoveHandler cb.SelectionChangeCommitted, AddressOf Editor_ComboSel
                RemoveHandler cb.DropDown, AddressOf Editor_DropDown
                RemoveHandler cb.DropDownClosed, AddressOf Editor_CloseUp
            End If
            _editor = Nothing
        End Sub

        Private Function EditorArgs() As EditorNotifyEventArgs
            Dim p = _grid.CurrentCellAddress
            Return New EditorNotifyEventArgs(View, EditorOf(p.Y, p.X), p.Y, p.X)
        End Function

        ''' <summary>The editor handed to the events: the cell type's own combo (an InputMan one) where it has one, showing
        ''' the choice and text of the grid's combo; else the grid's editor.</summary>
        Private Function EditorOf(r As Integer, c As Integer) As Control
            Dim cb = TryCast(_editor, ComboBox), ct = If(ActiveSheet Is Nothing, Nothing, ActiveSheet.Data.CellTypeAt(r, c))
            Dim own = If(cb Is Nothing OrElse ct Is Nothing, Nothing, TryCast(ct.CreateEditingControl(), ComboBox))
            If own Is Nothing Then Return _editor
            If cb.SelectedIndex < own.Items.Count Then own.SelectedIndex = cb.SelectedIndex
            own.Text = cb.Text
            Return own
        End Function

        ''' <summary>A cell's text as its cell type reads it.</summary>
        Private Shared Sub PutText(s As SheetView, r As Integer, c As Integer, t As String)
            Dim ct = s.Data.CellTypeAt(r, c)
            s.Data.GetData(r, c, True).Value = If(ct Is Nothing, CObj(t), ct.ParseText(t))
        End Sub

        ''' <summary>The text being typed is the cell's value as it changes: the handlers of EditChange read the cell.</summary>
        Private Sub Editor_TextChanged(sender As Object, e As EventArgs)
            Dim p = _grid.CurrentCellAddress, s = ActiveSheet
            If s IsNot Nothing AndAlso TypeOf _editor IsNot ComboBox AndAlso KindAt(p.Y, p.X) <> CellEditKind.Check Then PutText(s, p.Y, p.X, _editor.Text)
            RaiseEvent EditChange(Me, EditorArgs())
        End Sub

        Private Sub Editor_ComboSel(sender As Object, e As EventArgs)
            _grid.CommitEdit(DataGridViewDataErrorContexts.Commit)
            RaiseEvent ComboSelChange(Me, EditorArgs())
        End Sub

        Private Sub Editor_DropDown(sender As Object, e As EventArgs)
            RaiseEvent ComboDropDown(Me, EditorArgs())
        End Sub

        Private Sub Editor_CloseUp(sender As Object, e As EventArgs)
            RaiseEvent ComboCloseUp(Me, EditorArgs())
        End Sub

        Private Sub Grid_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs)
            If _grid.IsCurrentCellDirty AndAlso TypeOf _grid.CurrentCell Is DataGridViewCheckBoxCell Then _grid.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End Sub

        Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            ' A check box clicked is set at once (Mono's grid tells of no dirty cell for it), as the spread's own is.
            If TypeOf _grid.CurrentCell Is DataGridViewCheckBoxCell AndAlso _grid.IsCurrentCellInEditMode Then _grid.CommitEdit(DataGridViewDataErrorContexts.Commit)
            If KindAt(e.RowIndex, e.ColumnIndex) = CellEditKind.Button AndAlso ActiveSheet IsNot Nothing AndAlso
               Not (ActiveSheet.Protect AndAlso ActiveSheet.Data.LockedAt(e.RowIndex, e.ColumnIndex)) Then
                RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(View, _grid, e.RowIndex, e.ColumnIndex))
            End If
        End Sub

        Private Function ClickArgs(e As DataGridViewCellMouseEventArgs) As CellClickEventArgs
            Dim p = _grid.PointToClient(MousePosition)
            Dim colHeader = e.RowIndex < 0, rowHeader = e.ColumnIndex < 0
            Return New CellClickEventArgs(View, If(colHeader, 0, e.RowIndex), If(rowHeader, 0, e.ColumnIndex), p.X, p.Y, e.Button, colHeader, rowHeader)
        End Function

        Private Sub Grid_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            RaiseEvent CellClick(Me, ClickArgs(e))
        End Sub

        ''' <summary>Mono's grid raises no CellMouseClick on a row or column header (the .NET one does): there it is raised here.</summary>
        Private Sub Grid_MouseClick(sender As Object, e As MouseEventArgs)
            Dim hit = _grid.HitTest(e.X, e.Y)
            If Type.GetType("Mono.Runtime") Is Nothing Then Return
            If hit.Type = DataGridViewHitTestType.RowHeader Then
                RaiseEvent CellClick(Me, New CellClickEventArgs(View, hit.RowIndex, 0, e.X, e.Y, e.Button, False, True))
            ElseIf hit.Type = DataGridViewHitTestType.ColumnHeader Then
                RaiseEvent CellClick(Me, New CellClickEventArgs(View, 0, hit.ColumnIndex, e.X, e.Y, e.Button, True, False))
            End If
        End Sub

        Private Sub Grid_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            RaiseEvent CellDoubleClick(Me, ClickArgs(e))
        End Sub

        Private Sub Grid_CurrentCellChanged(sender As Object, e As EventArgs)
            If _syncing Then Return
            Dim s = ActiveSheet, p = _grid.CurrentCellAddress
            If s Is Nothing OrElse p.X < 0 OrElse p.Y < 0 Then Return
            If p.Y = _prevRow AndAlso p.X = _prevCol Then Return
            If _prevRow >= 0 AndAlso _prevRow < s.RowCount Then
                Dim le As New LeaveCellEventArgs(View, _prevRow, _prevCol, p.Y, p.X)
                RaiseEvent LeaveCell(Me, le)
                If le.Cancel Then
                    Dim r = _prevRow, c = _prevCol
                    BeginInvoke(New MethodInvoker(Sub() s.SetActiveCell(r, c)))
                    Return
                End If
            End If
            _prevRow = p.Y : _prevCol = p.X
            s.SetActiveFromView(p.Y, p.X)
            RaiseEvent EnterCell(Me, New EnterCellEventArgs(View, p.Y, p.X))
        End Sub

        Private Sub Grid_SelectionChanged(sender As Object, e As EventArgs)
            ' Only what the user selects on the grid is the sheet's selection (the grid also selects its first row on showing);
            ' a press on the grid is the user's even before the grid has the focus.
            If _syncing OrElse Not (_grid.ContainsFocus OrElse _pressing) Then Return
            Dim s = ActiveSheet
            If s Is Nothing Then Return
            ' Whole rows are row ranges; the other cells blocks: a row's run of cells joins the same run of the row above.
            Dim rows = _grid.SelectedRows.Cast(Of DataGridViewRow).Select(Function(x) x.Index).ToList()
            Dim ranges = Runs(rows).Select(Function(x) New CellRange(x.first, -1, x.count, -1)).ToList()
            For Each g In _grid.SelectedCells.Cast(Of DataGridViewCell).Where(Function(c) Not rows.Contains(c.RowIndex)).GroupBy(Function(c) c.RowIndex).OrderBy(Function(x) x.Key)
                For Each x In Runs(g.Select(Function(c) c.ColumnIndex))
                    Dim i = ranges.FindIndex(Function(b) b.Column = x.first AndAlso b.ColumnCount = x.count AndAlso b.Row + b.RowCount = g.Key)
                    If i < 0 Then ranges.Add(New CellRange(g.Key, x.first, 1, x.count)) Else ranges(i) = New CellRange(ranges(i).Row, x.first, ranges(i).RowCount + 1, x.count)
                Next
            Next
            s.SetSelectionsFromView(ranges)
        End Sub

        ''' <summary>The runs of consecutive numbers, in order: each its first number and count.</summary>
        Private Shared Function Runs(xs As IEnumerable(Of Integer)) As List(Of (first As Integer, count As Integer))
            Dim res As New List(Of (first As Integer, count As Integer))
            For Each x In xs.Distinct().OrderBy(Function(v) v)
                If res.Count > 0 AndAlso res.Last().first + res.Last().count = x Then res(res.Count - 1) = (res.Last().first, res.Last().count + 1) Else res.Add((x, 1))
            Next
            Return res
        End Function

        Private Sub Grid_Scroll(sender As Object, e As ScrollEventArgs)
            If e.OldValue = e.NewValue Then Return
            If e.ScrollOrientation = ScrollOrientation.VerticalScroll Then
                RaiseEvent TopChange(Me, New TopChangeEventArgs(0, e.OldValue, Math.Max(0, _grid.FirstDisplayedScrollingRowIndex)))
            Else
                RaiseEvent LeftChange(Me, New LeftChangeEventArgs(0, e.OldValue, Math.Max(0, _grid.FirstDisplayedScrollingColumnIndex)))
            End If
        End Sub

        Private Sub Grid_RowHeightChanged(sender As Object, e As DataGridViewRowEventArgs)
            Dim s = ActiveSheet
            If _syncing OrElse s Is Nothing OrElse e.Row.Index < 0 OrElse e.Row.Index >= s.RowCount Then Return
            s.Data.RowList(e.Row.Index)._height = e.Row.Height
            RaiseEvent RowHeightChanged(Me, New RowHeightChangedEventArgs({e.Row.Index}))
        End Sub

        Private Sub Grid_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs)
            Dim s = ActiveSheet
            If _syncing OrElse s Is Nothing OrElse e.Column.Index >= s.ColumnCount Then Return
            s.Data.ColList(e.Column.Index)._width = e.Column.Width
        End Sub

        Private Sub Grid_CellToolTipTextNeeded(sender As Object, e As DataGridViewCellToolTipTextNeededEventArgs)
            Dim s = ActiveSheet
            If s Is Nothing OrElse e.RowIndex >= s.RowCount Then Return
            If TextTipPolicy <> TextTipPolicy.Off Then
                Dim te As New TextTipFetchEventArgs(View, e.RowIndex < 0, e.ColumnIndex < 0, Math.Max(0, e.RowIndex), Math.Max(0, e.ColumnIndex))
                RaiseEvent TextTipFetch(Me, te)
                e.ToolTipText = If(te.ShowTip, te.TipText, "")
            ElseIf e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                e.ToolTipText = If(s.Data.GetData(e.RowIndex, e.ColumnIndex, False)?.Note, "")
            End If
        End Sub

        Friend Function RaiseDialogKey(keyData As Keys) As Boolean
            Dim e As New DialogKeyEventArgs(keyData)
            Dim s = ActiveSheet, row = s?.ActiveRowIndex, col = s?.ActiveColumnIndex
            RaiseEvent DialogKey(Me, e)
            ' Where no one takes DialogKey, Enter on a cell ends any edit and comes to KeyDown.
            If DialogKeyEvent Is Nothing AndAlso (keyData And Keys.KeyCode) = Keys.Enter Then
                _grid.EndEdit()
                OnKeyDown(New KeyEventArgs(keyData))
            End If
            ' A handler that set the active cell itself has placed the cursor: the key's own move is not made after it.
            Return e.Handled OrElse (s IsNot Nothing AndAlso ActiveSheet Is s AndAlso (s.ActiveRowIndex <> row OrElse s.ActiveColumnIndex <> col))
        End Function

        ''' <summary>The inner grid: a DataGridView in virtual mode wired to the spread.</summary>
        Private Class SheetGrid
            Inherits DataGridView

            Private ReadOnly _owner As FpSpread

            Public Sub New(owner As FpSpread)
                _owner = owner
                Dock = DockStyle.Fill
                VirtualMode = True
                AllowUserToAddRows = False
                AllowUserToDeleteRows = False
                AllowUserToResizeRows = True
                ShowCellToolTips = True
                EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
                ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
                RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
                AddHandler CellValueNeeded, AddressOf owner.Grid_CellValueNeeded
                AddHandler CellValuePushed, AddressOf owner.Grid_CellValuePushed
                AddHandler CellFormatting, AddressOf owner.Grid_CellFormatting
                AddHandler CellPainting, AddressOf owner.Grid_CellPainting
                AddHandler CellBeginEdit, AddressOf owner.Grid_CellBeginEdit
                AddHandler CellEndEdit, AddressOf owner.Grid_CellEndEdit
                AddHandler EditingControlShowing, AddressOf owner.Grid_EditingControlShowing
                AddHandler CurrentCellDirtyStateChanged, AddressOf owner.Grid_CurrentCellDirtyStateChanged
                AddHandler CellContentClick, AddressOf owner.Grid_CellContentClick
                AddHandler CellMouseClick, AddressOf owner.Grid_CellMouseClick
                AddHandler MouseClick, AddressOf owner.Grid_MouseClick
                AddHandler CellMouseDoubleClick, AddressOf owner.Grid_CellMouseDoubleClick
                AddHandler CurrentCellChanged, AddressOf owner.Grid_CurrentCellChanged
                AddHandler SelectionChanged, AddressOf owner.Grid_SelectionChanged
                AddHandler Scroll, AddressOf owner.Grid_Scroll
                AddHandler RowHeightChanged, AddressOf owner.Grid_RowHeightChanged
                AddHandler ColumnWidthChanged, AddressOf owner.Grid_ColumnWidthChanged
                AddHandler CellToolTipTextNeeded, AddressOf owner.Grid_CellToolTipTextNeeded
                AddHandler KeyDown, Sub(s, e) owner.OnKeyDown(e)
                AddHandler KeyUp, Sub(s, e) owner.OnKeyUp(e)
                AddHandler KeyPress, Sub(s, e) owner.OnKeyPress(e)
                AddHandler MouseDown, Sub(s, e) owner.OnMouseDown(e)
                AddHandler MouseUp, Sub(s, e) owner.OnMouseUp(e)
                AddHandler DataError, Sub(s, e) e.ThrowException = False
            End Sub

            ''' <summary>A right press inside the selected block keeps the block (the spread's menus act on it).</summary>
            Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
                Dim hit = HitTest(e.X, e.Y), s = _owner.ActiveSheet
                If e.Button = MouseButtons.Right AndAlso s IsNot Nothing AndAlso hit.RowIndex >= 0 AndAlso s.IsSelected(hit.RowIndex, Math.Max(0, hit.ColumnIndex)) Then
                    _owner.OnMouseDown(e)
                    Return
                End If
                _owner._pressing = True
                MyBase.OnMouseDown(e)
                _owner._pressing = False
            End Sub

            ''' <summary>A drag with the left button selects the block from the cell pressed to the cell under the mouse (Mono's grid
            ''' does not), whole rows where the grid selects rows.</summary>
            Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
                MyBase.OnMouseMove(e)
                If e.Button <> MouseButtons.Left OrElse Not MultiSelect OrElse IsCurrentCellInEditMode Then Return
                Dim hit = HitTest(e.X, e.Y), a = CurrentCellAddress
                If hit.RowIndex < 0 OrElse hit.ColumnIndex < 0 OrElse a.Y < 0 OrElse (hit.RowIndex = a.Y AndAlso hit.ColumnIndex = a.X) Then Return
                ClearSelection()
                For r = Math.Min(a.Y, hit.RowIndex) To Math.Max(a.Y, hit.RowIndex)
                    If SelectionMode = DataGridViewSelectionMode.FullRowSelect Then Rows(r).Selected = True : Continue For
                    For c = Math.Min(a.X, hit.ColumnIndex) To Math.Max(a.X, hit.ColumnIndex)
                        Me(c, r).Selected = True
                    Next
                Next
                ' Mono's grid tells of no change for cells selected this way: the block is handed on here.
                _owner._pressing = True
                _owner.Grid_SelectionChanged(Me, EventArgs.Empty)
                _owner._pressing = False
            End Sub

            ''' <summary>Delete comes first to DialogKey, where the spread's callers handle it, and then to KeyDown; Enter, editing or
            ''' not, comes to DialogKey too.</summary>
            Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
                Return keyData <> Keys.Delete AndAlso keyData <> Keys.Enter AndAlso MyBase.IsInputKey(keyData)
            End Function

            Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
                If _owner.RaiseDialogKey(keyData) Then Return True
                Return MyBase.ProcessDialogKey(keyData)
            End Function

            ''' <summary>Mono makes the form's binding context on first use and then rebinds the grid, ending an edit under way
            ''' (a combo cell asks for it while its editor is set up): it is made here, before any edit.</summary>
            Protected Overrides Sub OnHandleCreated(e As EventArgs)
                MyBase.OnHandleCreated(e)
                Dim made = BindingContext
            End Sub
        End Class
    End Class
End Namespace
