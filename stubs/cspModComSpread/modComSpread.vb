' Stand-in for the maker's cspModComSpread.modComSpread: helpers over the FarPoint Spread stand-in (cell by column
' label, right-click activation, header sort, selected rows, borders, export, a control laid over a column header)
' and the tree rows drawn in a sheet (sNode_*: a head row with a +/- button hides or shows the rows under it).
Imports System.IO
Imports FarPoint.Win
Imports FarPoint.Win.Spread

Namespace cspModComSpread
    Partial Public Module modComSpread
        ''' <summary>The cell of a row in the column whose label is given.</summary>
        Public Function CellX(sheet As SheetView, row As Integer, label As String) As Cell
            Return sheet.Cells(row, sheet.Columns(label).Index)
        End Function
        ''' <summary>The cell at a row and column index.</summary>
        Public Function CellX(sheet As SheetView, row As Integer, column As Integer) As Cell
            Return sheet.Cells(row, column)
        End Function
        ''' <summary>The cells from a row in one labelled column to a row in another.</summary>
        Public Function CellX(sheet As SheetView, row As Integer, label As String, row2 As Integer, label2 As String) As Cell
            Return sheet.Cells(row, sheet.Columns(label).Index, row2, sheet.Columns(label2).Index)
        End Function

        ''' <summary>Gives every spread on the form or control the arrow cursor.</summary>
        Public Sub SpreadSetCursor(owner As Control)
            For Each c As Control In owner.Controls
                If TypeOf c Is FpSpread Then c.Cursor = Cursors.Default
                If c.HasChildren Then SpreadSetCursor(c)
            Next
        End Sub

        ''' <summary>Makes the right-clicked cell the active cell, unless it lies in the selected block (which its callers then act on).</summary>
        Public Sub SetActiveCell_RClick(spread As FpSpread, e As CellClickEventArgs)
            If e.Button <> MouseButtons.Right OrElse e.ColumnHeader OrElse e.RowHeader OrElse e.Row < 0 Then Return
            If spread.ActiveSheet.IsSelected(e.Row, e.Column) Then Return
            spread.ActiveSheet.SetActiveCell(e.Row, e.Column)
        End Sub

        ''' <summary>Sorts the active sheet by the clicked header's column, turning the order at each click.</summary>
        Public Sub SpreadSort(spread As FpSpread, e As CellClickEventArgs)
            If Not e.ColumnHeader Then Return
            Dim sheet = spread.ActiveSheet
            Dim ascending As Boolean = Not (sheet.Tag IsNot Nothing AndAlso sheet.Tag.ToString() = "asc" & e.Column)
            sheet.SortRows(e.Column, ascending, True)
            sheet.Tag = If(ascending, "asc" & e.Column, "")
        End Sub

        ''' <summary>The rows of the sheet's selections (the active row when nothing is selected), each once, in order.</summary>
        Public Function GetSelectionRowList(sheet As SheetView) As List(Of Integer)
            Dim rows As New SortedSet(Of Integer)
            For i As Integer = 0 To sheet.SelectionCount - 1
                Dim r = sheet.GetSelection(i)
                Dim first As Integer = If(r.Row < 0, 0, r.Row)
                Dim count As Integer = If(r.Row < 0, sheet.RowCount, r.RowCount)
                For j = first To Math.Min(first + count, sheet.RowCount) - 1
                    rows.Add(j)
                Next
            Next
            If rows.Count = 0 AndAlso sheet.ActiveRowIndex >= 0 AndAlso sheet.ActiveRowIndex < sheet.RowCount Then rows.Add(sheet.ActiveRowIndex)
            Return rows.ToList()
        End Function

        ''' <summary>Draws the given border side on the chosen edges of a block of cells.</summary>
        Public Sub BorderSet(sheet As SheetView, row As Integer, col As Integer, rowCount As Integer, colCount As Integer, side As ComplexBorderSide,
                             left As Boolean, top As Boolean, right As Boolean, bottom As Boolean)
            Dim border As New ComplexBorder(If(left, side, Nothing), If(top, side, Nothing), If(right, side, Nothing), If(bottom, side, Nothing))
            sheet.Cells(row, col, row + Math.Max(rowCount, 1) - 1, col + Math.Max(colCount, 1) - 1).Border = border
        End Sub

        ''' <summary>Saves the active sheet, with its column labels, as a tab-separated file Excel opens.</summary>
        Public Sub SaveExcel(title As String, spread As FpSpread, askPath As Boolean)
            Dim path As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), title & ".xls")
            If askPath Then
                Using d As New SaveFileDialog With {.FileName = title & ".xls", .Filter = "Excel (*.xls)|*.xls", .Title = title}
                    If d.ShowDialog() <> DialogResult.OK Then Return
                    path = d.FileName
                End Using
            End If
            Dim sheet = spread.ActiveSheet
            Using w As New StreamWriter(path, False, Text.Encoding.UTF8)
                Dim cells As New List(Of String)
                For c As Integer = 0 To sheet.ColumnCount - 1
                    cells.Add(CStr(sheet.Columns(c).Label & ""))
                Next
                w.WriteLine(String.Join(vbTab, cells))
                For r As Integer = 0 To sheet.RowCount - 1
                    cells.Clear()
                    For c As Integer = 0 To sheet.ColumnCount - 1
                        cells.Add(Replace(Replace(CStr(sheet.Cells(r, c).Text & ""), vbTab, " "), vbCrLf, " "))
                    Next
                    w.WriteLine(String.Join(vbTab, cells))
                Next
            End Using
        End Sub

        ''' <summary>Lays a control (a search box or list) over the header cell of a column of a sheet of the spread,
        ''' shows it and gives it the focus. headerRow is the header row to cover; -1 covers the whole header.</summary>
        Public Sub SprHeader_Ctrl(spread As FpSpread, column As Integer, ctrl As Control, sheetIndex As Integer, headerRow As Integer)
            Dim sheet = spread.Sheets(sheetIndex)
            If column < 0 OrElse column >= sheet.ColumnCount Then Return
            Dim x As Single = If(sheet.RowHeader.Visible, Enumerable.Range(0, sheet.RowHeader.ColumnCount).Sum(Function(c) sheet.RowHeader.Columns(c).Width), 0)
            Dim left = spread.GetViewportLeftColumn(0)
            For c = 0 To column - 1
                If c >= sheet.FrozenColumnCount AndAlso c < left Then Continue For
                If sheet.Columns(c).Visible Then x += sheet.Columns(c).Width
            Next
            Dim ch = sheet.ColumnHeader
            Dim y As Single = 0, h As Single = 0
            For r = 0 To ch.RowCount - 1
                If headerRow < 0 OrElse r = headerRow Then
                    h += ch.Rows(r).Height
                ElseIf r < headerRow Then
                    y += ch.Rows(r).Height
                End If
            Next
            Dim host = If(ctrl.Parent, spread.Parent)
            Dim p = host.PointToClient(spread.PointToScreen(New Point(CInt(x), CInt(y))))
            If ctrl.Parent Is Nothing Then host.Controls.Add(ctrl)
            ctrl.SetBounds(p.X, p.Y, Math.Max(20, CInt(sheet.Columns(column).Width)), If(h > 0, Math.Max(ctrl.Height, CInt(h)), ctrl.Height))
            ctrl.Visible = True
            ctrl.BringToFront()
            ctrl.Focus()
        End Sub

        ' ---- tree rows

        ''' <summary>Makes the cell a tree head: a +/- button (shown open) that hides or shows the rows under it.</summary>
        Public Sub sNode_Create(sheet As SheetView, row As Integer, col As Integer, key As String, Optional text As String = "",
                                Optional plusImage As Image = Nothing, Optional minusImage As Image = Nothing, Optional imageSize As Object = Nothing)
            Dim cell = sheet.Cells(row, col)
            cell.CellType = New NodeCellType With {.Key = If(key, ""), .PlusImage = plusImage, .MinusImage = minusImage}
            cell.Value = If(text, "")
            cell.Locked = False
        End Sub

        ''' <summary>Marks the cell's row as lying under the tree head of the key, with the text and colour given.</summary>
        Public Sub sNode_SubCreate(sheet As SheetView, row As Integer, col As Integer, key As String, Optional text As String = "",
                                   Optional foreColor As Color = Nothing)
            Dim cell = sheet.Cells(row, col)
            cell.CellType = New SubNodeCellType With {.Key = If(key, "")}
            cell.Value = If(text, "")
            If Not foreColor.IsEmpty Then cell.ForeColor = foreColor
        End Sub

        ''' <summary>Closes every tree head in the given columns from startRow on.</summary>
        Public Sub sNode_HideMode(sheet As SheetView, startRow As Integer, ParamArray cols As Integer())
            For r = Math.Max(0, startRow) To sheet.RowCount - 1
                For Each c In cols
                    Dim n = TryCast(sheet.Cells(r, c).CellType, NodeCellType)
                    If n IsNot Nothing Then n.Expanded = False
                Next
            Next
            ShowTree(sheet, startRow, False)
        End Sub

        ''' <summary>Closes every tree head in the given columns of a sheet of the spread from startRow on.</summary>
        Public Sub sNode_HideMode(spread As FpSpread, sheetIndex As Integer, startRow As Integer, cols As Integer())
            sNode_HideMode(spread.Sheets(sheetIndex), startRow, cols)
        End Sub

        ''' <summary>ButtonClicked handler: opens or closes the tree head clicked (the rows right under it).</summary>
        Public Sub sNode_ButtonClickedEvent(sender As Object, e As EditorNotifyEventArgs)
            Toggle(sender, e, False)
        End Sub

        ''' <summary>ButtonClicked handler: opens or closes the tree head clicked, finding its rows further down too
        ''' where other rows come between.</summary>
        Public Sub sNode_FindContinueButtonClickedEvent(sender As Object, e As EditorNotifyEventArgs)
            Toggle(sender, e, True)
        End Sub

        Private Sub Toggle(sender As Object, e As EditorNotifyEventArgs, findContinue As Boolean)
            Dim spread = TryCast(sender, FpSpread)
            Dim sheet = If(spread?.ActiveSheet, e.View?.Sheets(e.View.ActiveSheetIndex))
            If sheet Is Nothing OrElse e.Row < 0 OrElse e.Row >= sheet.RowCount Then Return
            Dim n = TryCast(sheet.Cells(e.Row, e.Column).CellType, NodeCellType)
            If n Is Nothing Then Return
            n.Expanded = Not n.Expanded
            sheet.Cells(e.Row, e.Column).Value = sheet.Cells(e.Row, e.Column).Value
            ShowTree(sheet, e.Row, findContinue)
        End Sub

        ''' <summary>The tree cells of each row: column and cell type of its heads and rows under heads.</summary>
        Private Function TreeCells(sheet As SheetView) As List(Of KeyValuePair(Of Integer, CellType.BaseCellType))()
            Dim res(sheet.RowCount - 1) As List(Of KeyValuePair(Of Integer, CellType.BaseCellType))
            For r = 0 To sheet.RowCount - 1
                res(r) = New List(Of KeyValuePair(Of Integer, CellType.BaseCellType))
                For c = 0 To sheet.ColumnCount - 1
                    Dim ct = sheet.Cells(r, c).CellType
                    If TypeOf ct Is NodeCellType OrElse TypeOf ct Is SubNodeCellType Then res(r).Add(New KeyValuePair(Of Integer, CellType.BaseCellType)(c, ct))
                Next
            Next
            Return res
        End Function

        ''' <summary>The rows under the head at (row, col): the rows after it up to the next head in a column at or left of
        ''' col, or the next row under another head in such a column; with findContinue, every later row kept under the
        ''' same key in col.</summary>
        Private Function NodeRows(tree As List(Of KeyValuePair(Of Integer, CellType.BaseCellType))(), row As Integer, col As Integer, key As String, findContinue As Boolean) As List(Of Integer)
            Dim res As New List(Of Integer)
            For r = row + 1 To tree.Length - 1
                Dim stops = False, mine = False
                For Each p In tree(r)
                    If p.Key > col Then Continue For
                    Dim s = TryCast(p.Value, SubNodeCellType)
                    If s IsNot Nothing AndAlso p.Key = col AndAlso s.Key = key Then mine = True Else stops = True
                Next
                If findContinue Then
                    If mine Then res.Add(r)
                    Continue For
                End If
                If stops AndAlso Not mine Then Exit For
                res.Add(r)
            Next
            Return res
        End Function

        ''' <summary>Shows or hides the rows under the tree heads from startRow on after their states.</summary>
        Private Sub ShowTree(sheet As SheetView, startRow As Integer, findContinue As Boolean)
            Dim tree = TreeCells(sheet)
            Dim under As New HashSet(Of Integer), hidden As New HashSet(Of Integer)
            For r = 0 To tree.Length - 1
                For Each p In tree(r)
                    Dim n = TryCast(p.Value, NodeCellType)
                    If n Is Nothing Then Continue For
                    Dim rows = NodeRows(tree, r, p.Key, n.Key, findContinue)
                    under.UnionWith(rows)
                    If Not n.Expanded Then hidden.UnionWith(rows)
                Next
            Next
            For Each r In under
                If r >= startRow Then sheet.Rows(r).Visible = Not hidden.Contains(r)
            Next
        End Sub
    End Module
End Namespace
