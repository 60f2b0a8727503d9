' Stand-in for DevComponents.DotNetBar.SuperGrid.SuperGridControl: a grid built on a DataGridView in virtual mode.
' The rows, cells and columns live in PrimaryGrid (GridPanel); the view shows them, nested rows under an expanded
' parent, and writes the user's edits back into the cells. Row clicks, double clicks, validation and scrolling by
' the user raise the grid's events.
Namespace DevComponents.DotNetBar.SuperGrid
    ''' <summary>
    ''' Unlike the DotNetBar control, which paints its own grid, this stub is a DataGridView in
    ''' virtual mode, so the DataGridView members, events and keyboard handling come with it.
    ''' </summary>
    Public Class SuperGridControl
        Inherits System.Windows.Forms.DataGridView

        Private ReadOnly flat As New List(Of GridRow)
        Private ReadOnly levels As New List(Of Integer)
        Private updating As Integer
        Private pendingCols As Boolean = True
        Private pendingRows As Boolean = True
        Private posted As Boolean
        Private rebuilding As Boolean
        Private Const Indent As Integer = 12

        Public Event RowClick As EventHandler(Of GridRowClickEventArgs)
        Public Event RowDoubleClick As EventHandler(Of GridRowDoubleClickEventArgs)
        Public Shadows Event RowValidating As EventHandler(Of GridRowValidatingEventArgs)
        Public Shadows Event Scroll As EventHandler(Of GridScrollEventArgs)

        Public Sub New()
            VirtualMode = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            BackgroundColor = SystemColors.Window
            PrimaryGrid = New GridPanel With {.Owner = Me}
        End Sub

        Public ReadOnly Property PrimaryGrid As GridPanel
        Public ReadOnly Property FilterExprColors As New FilterExprColorTable
        Public Property LicenseKey As String = ""

        Public Sub BeginUpdate()
            updating += 1
        End Sub

        Public Sub EndUpdate()
            updating = Math.Max(0, updating - 1)
            If updating = 0 Then ModelChanged(False)
        End Sub

        Friend ReadOnly Property CurrentGridRow As GridRow
            Get
                Flush()
                Dim r = CurrentCellAddress.Y
                Return If(r >= 0 AndAlso r < flat.Count, flat(r), Nothing)
            End Get
        End Property

        Friend ReadOnly Property LastShownGridRow As GridRow
            Get
                Flush()
                Dim first = FirstDisplayedScrollingRowIndex
                If first < 0 OrElse flat.Count = 0 Then Return Nothing
                Return flat(Math.Min(flat.Count - 1, first + Math.Max(1, DisplayedRowCount(False)) - 1))
            End Get
        End Property

        ' The model changed: show it again once the caller's run of changes is over.
        Friend Sub ModelChanged(columns As Boolean)
            pendingCols = pendingCols OrElse columns
            pendingRows = True
            If updating > 0 OrElse posted OrElse Not IsHandleCreated Then Return
            posted = True
            BeginInvoke(New MethodInvoker(AddressOf Flush))
        End Sub

        Private Sub Flush()
            posted = False
            If Not (pendingCols OrElse pendingRows) OrElse updating > 0 Then Return
            rebuilding = True
            Try
                Dim keep = If(CurrentCellAddress.Y >= 0 AndAlso CurrentCellAddress.Y < flat.Count, flat(CurrentCellAddress.Y), Nothing)
                Dim keepCol = CurrentCellAddress.X
                If pendingCols Then
                    RowCount = 0
                    ApplyColumns()
                End If
                pendingCols = False
                pendingRows = False
                flat.Clear()
                levels.Clear()
                AddRows(PrimaryGrid.Rows, 0)
                If Columns.Count = 0 Then
                    Rows.Clear()
                ElseIf RowCount <> flat.Count Then
                    RowCount = flat.Count
                End If
                Dim i = If(keep Is Nothing, -1, flat.IndexOf(keep))
                If i >= 0 AndAlso keepCol >= 0 AndAlso keepCol < Columns.Count AndAlso Columns(keepCol).Visible Then
                    CurrentCell = Me(keepCol, i)
                End If
                Invalidate()
            Finally
                rebuilding = False
            End Try
        End Sub

        Private Sub AddRows(rows As GridItemsCollection, level As Integer)
            For Each r In rows
                If Not r.Visible Then Continue For
                flat.Add(r)
                levels.Add(level)
                If r.Expanded Then AddRows(r.Rows, level + 1)
            Next
        End Sub

        Private Sub ApplyColumns()
            Dim p = PrimaryGrid
            Columns.Clear()
            For Each gc In p.Columns
                Dim col As DataGridViewColumn
                If gc.EditorType Is GetType(GridCheckBoxXEditControl) Then
                    col = New DataGridViewCheckBoxColumn
                ElseIf gc.EditorType Is GetType(GridImageEditControl) Then
                    col = New DataGridViewImageColumn
                Else
                    ' Any other editor type, such as a combo box or date editor, gets a plain text
                    ' box column here, while SuperGrid uses the column's editor type to show and
                    ' edit its cells.
                    col = New DataGridViewTextBoxColumn
                End If
                col.Name = gc.Name
                col.HeaderText = gc.HeaderText
                col.MinimumWidth = 2
                col.Width = Math.Max(2, gc.Width)
                col.Visible = gc.Visible
                col.SortMode = DataGridViewColumnSortMode.NotSortable
                col.ReadOnly = gc.ReadOnly OrElse gc.EditorType Is GetType(GridLabelXEditControl)
                If gc.AutoSizeMode = ColumnAutoSizeMode.Fill Then col.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                col.DefaultCellStyle.Alignment = ToContent(gc.CellStyles.Default.Alignment)
                If gc.CellStyles.Default.AllowWrap = Style.Tbool.True Then col.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                Columns.Add(col)
            Next
            ColumnHeadersVisible = p.ShowColumnHeader AndAlso p.ColumnHeader.Visible
            If p.ColumnHeader.RowHeight > 0 Then
                ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
                ColumnHeadersHeight = Math.Max(4, p.ColumnHeader.RowHeight)
            End If
            RowHeadersVisible = p.ShowRowHeaders
            RowHeadersWidth = Math.Max(4, p.RowHeaderWidth)
            If p.DefaultRowHeight > 0 Then
                AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
                RowTemplate.Height = p.DefaultRowHeight
            Else
                AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
            End If
            SelectionMode = If(p.SelectionGranularity = SelectionGranularity.Cell,
                               DataGridViewSelectionMode.CellSelect, DataGridViewSelectionMode.FullRowSelect)
            EditMode = If(p.MouseEditMode = MouseEditMode.DoubleClick OrElse p.MouseEditMode = MouseEditMode.None,
                          DataGridViewEditMode.EditProgrammatically, DataGridViewEditMode.EditOnKeystrokeOrF2)
            Select Case p.GridLines
                Case GridLines.None : CellBorderStyle = DataGridViewCellBorderStyle.None
                Case GridLines.Horizontal : CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
                Case GridLines.Vertical : CellBorderStyle = DataGridViewCellBorderStyle.SingleVertical
                Case Else : CellBorderStyle = DataGridViewCellBorderStyle.Single
            End Select
        End Sub

        Private Shared Function ToContent(a As Style.Alignment) As DataGridViewContentAlignment
            Select Case a
                Case Style.Alignment.TopLeft : Return DataGridViewContentAlignment.TopLeft
                Case Style.Alignment.TopCenter : Return DataGridViewContentAlignment.TopCenter
                Case Style.Alignment.TopRight : Return DataGridViewContentAlignment.TopRight
                Case Style.Alignment.MiddleCenter : Return DataGridViewContentAlignment.MiddleCenter
                Case Style.Alignment.MiddleRight : Return DataGridViewContentAlignment.MiddleRight
                Case Style.Alignment.BottomLeft : Return DataGridViewContentAlignment.BottomLeft
                Case Style.Alignment.BottomCenter : Return DataGridViewContentAlignment.BottomCenter
                Case Style.Alignment.BottomRight : Return DataGridViewContentAlignment.BottomRight
                Case Else : Return DataGridViewContentAlignment.MiddleLeft
            End Select
        End Function

        Private Function CellAt(row As Integer, col As Integer) As GridCell
            If row < 0 OrElse row >= flat.Count OrElse col < 0 Then Return Nothing
            Dim cells = flat(row).Cells
            Return If(col < cells.Count, cells(col), Nothing)
        End Function

        Private Function FirstShownColumn() As Integer
            Dim c = Columns.GetFirstColumn(DataGridViewElementStates.Visible)
            Return If(c Is Nothing, -1, c.Index)
        End Function

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            Flush()
        End Sub

        Protected Overrides Sub OnCellValueNeeded(e As DataGridViewCellValueEventArgs)
            Dim v = CellAt(e.RowIndex, e.ColumnIndex)?.Value
            If TypeOf Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then
                Dim s = If(v Is Nothing OrElse IsDBNull(v), "", v.ToString().Trim())
                v = s.Equals("True", StringComparison.OrdinalIgnoreCase) OrElse s = "1" OrElse s.ToUpper() = "Y"
            ElseIf TypeOf Columns(e.ColumnIndex) Is DataGridViewImageColumn AndAlso TypeOf v IsNot Image Then
                v = Nothing
            End If
            e.Value = v
            MyBase.OnCellValueNeeded(e)
        End Sub

        Protected Overrides Sub OnCellValuePushed(e As DataGridViewCellValueEventArgs)
            MyBase.OnCellValuePushed(e)
            If e.RowIndex < 0 OrElse e.RowIndex >= flat.Count Then Return
            Dim cells = flat(e.RowIndex).Cells
            Do While cells.Count <= e.ColumnIndex
                cells.Add(New GridCell(""))
            Loop
            cells(e.ColumnIndex).Value = e.Value
        End Sub

        Protected Overrides Sub OnCellBeginEdit(e As DataGridViewCellCancelEventArgs)
            If e.RowIndex >= 0 AndAlso e.RowIndex < flat.Count Then
                Dim gc = If(e.ColumnIndex < PrimaryGrid.Columns.Count, PrimaryGrid.Columns(e.ColumnIndex), Nothing)
                If flat(e.RowIndex).ReadOnly OrElse (CellAt(e.RowIndex, e.ColumnIndex)?.ReadOnly).GetValueOrDefault() OrElse
                   (gc IsNot Nothing AndAlso gc.ReadOnly) Then e.Cancel = True
            End If
            MyBase.OnCellBeginEdit(e)
        End Sub

        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            If e.RowIndex >= 0 AndAlso e.RowIndex < flat.Count Then
                Dim r = flat(e.RowIndex)
                Dim st = r.CellStyles.Default
                If Not st.Background.Color1.IsEmpty Then e.CellStyle.BackColor = st.Background.Color1
                If Not st.TextColor.IsEmpty Then e.CellStyle.ForeColor = st.TextColor
                If st.AllowWrap = Style.Tbool.True Then e.CellStyle.WrapMode = DataGridViewTriState.True
                If PrimaryGrid.ShowTreeButtons AndAlso e.ColumnIndex = FirstShownColumn() Then
                    e.CellStyle.Padding = New Padding(levels(e.RowIndex) * Indent, 0, 0, 0)
                    If r.Rows.Count > 0 AndAlso TypeOf Columns(e.ColumnIndex) Is DataGridViewTextBoxColumn Then
                        ' The expand state is shown by putting an arrow in front of the first
                        ' shown column's text, and only in a text column, whereas SuperGrid draws
                        ' a separate expand button and leaves the cell's text as it is.
                        e.Value = If(r.Expanded, "▾ ", "▸ ") & If(e.Value, "").ToString()
                        e.FormattingApplied = True
                    End If
                End If
            End If
            MyBase.OnCellFormatting(e)
        End Sub

        Protected Overrides Sub OnCellMouseClick(e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseClick(e)
            If e.RowIndex < 0 OrElse e.RowIndex >= flat.Count Then Return
            Dim r = flat(e.RowIndex)
            If e.Button = MouseButtons.Right AndAlso e.ColumnIndex >= 0 AndAlso Columns(e.ColumnIndex).Visible Then
                CurrentCell = Me(e.ColumnIndex, e.RowIndex)
            End If
            If e.Button = MouseButtons.Left AndAlso PrimaryGrid.ShowTreeButtons AndAlso r.Rows.Count > 0 AndAlso
               e.ColumnIndex = FirstShownColumn() AndAlso e.X < levels(e.RowIndex) * Indent + 16 Then
                r.Expanded = Not r.Expanded
            End If
            RaiseEvent RowClick(Me, New GridRowClickEventArgs(PrimaryGrid, r, New MouseEventArgs(e.Button, e.Clicks, e.X, e.Y, e.Delta)))
        End Sub

        Protected Overrides Sub OnCellMouseDoubleClick(e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseDoubleClick(e)
            If e.RowIndex < 0 OrElse e.RowIndex >= flat.Count Then Return
            Dim a As New GridRowDoubleClickEventArgs(PrimaryGrid, flat(e.RowIndex), New MouseEventArgs(e.Button, e.Clicks, e.X, e.Y, e.Delta))
            RaiseEvent RowDoubleClick(Me, a)
            If Not a.Cancel AndAlso PrimaryGrid.MouseEditMode = MouseEditMode.DoubleClick AndAlso e.ColumnIndex >= 0 AndAlso
               e.RowIndex < RowCount Then BeginEdit(True)
        End Sub

        Protected Overrides Sub OnRowValidating(e As DataGridViewCellCancelEventArgs)
            MyBase.OnRowValidating(e)
            If rebuilding OrElse e.RowIndex < 0 OrElse e.RowIndex >= flat.Count Then Return
            Dim a As New GridRowValidatingEventArgs(PrimaryGrid, flat(e.RowIndex))
            RaiseEvent RowValidating(Me, a)
            e.Cancel = a.Cancel
        End Sub

        Protected Overrides Sub OnScroll(e As ScrollEventArgs)
            MyBase.OnScroll(e)
            RaiseEvent Scroll(Me, New GridScrollEventArgs(PrimaryGrid, e))
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            ' A wheel turn is a finished vertical scroll.
            Dim v = Math.Max(0, FirstDisplayedScrollingRowIndex)
            RaiseEvent Scroll(Me, New GridScrollEventArgs(PrimaryGrid, New ScrollEventArgs(ScrollEventType.EndScroll, v, v, ScrollOrientation.VerticalScroll)))
        End Sub

        Protected Overrides Sub OnDataError(displayErrorDialogIfNoHandler As Boolean, e As DataGridViewDataErrorEventArgs)
            ' A value the column can't show is shown blank rather than stopping the user with a dialog.
            e.ThrowException = False
        End Sub
    End Class
End Namespace
