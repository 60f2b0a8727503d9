' Stand-in for the maker's cspModComSpread.modComSpread module (second part): group rows, row moves, block and check
' helpers and the column lookups that the screens call.
Imports FarPoint.Win.Spread

Namespace cspModComSpread
    ''' <summary>What GetColumnDict maps: labels and tags, or those and the column numbers too.</summary>
    Public Enum ColumnDictKind
        기본
        번호포함
    End Enum

    Partial Public Module modComSpread
        ' ---- group rows

        ''' <summary>Makes the cell a group head button showing firstImage; clicking it swaps to secondImage and opens or
        ''' closes the rows of the key (SubNode_Add).</summary>
        Public Sub Node_Create(sheet As SheetView, row As Integer, col As Integer, key As String, Optional text As String = "",
                               Optional firstImage As Image = Nothing, Optional secondImage As Image = Nothing)
            Dim cell = sheet.Cells(row, col)
            cell.CellType = New GroupNodeCellType With {.Key = If(key, ""), .FirstImage = firstImage, .SecondImage = secondImage}
            cell.Value = If(text, "")
            cell.Locked = False
        End Sub

        ''' <summary>Puts the cell's row in the group of the key, hidden or shown; the head above follows its state.</summary>
        Public Sub SubNode_Add(sheet As SheetView, row As Integer, col As Integer, key As String, Optional text As String = "", Optional hidden As Boolean = True)
            Dim cell = sheet.Cells(row, col)
            cell.CellType = New GroupSubNodeCellType With {.Key = If(key, "")}
            cell.Value = If(text, "")
            sheet.Rows(row).Visible = Not hidden
            For r = row - 1 To 0 Step -1
                Dim head = TryCast(sheet.Cells(r, col).CellType, GroupNodeCellType)
                If head IsNot Nothing AndAlso head.Key = key Then head.Expanded = Not hidden : Exit For
            Next
        End Sub

        ''' <summary>ButtonClicked handler: opens or closes the group head clicked (the rows of its key right under it).</summary>
        Public Sub SprNode_ButtonClicked(sender As Object, e As EditorNotifyEventArgs)
            ToggleGroup(sender, e, False)
        End Sub

        ''' <summary>ButtonClicked handler: opens or closes the group head clicked (every row of its key in the sheet,
        ''' wherever sorting put it).</summary>
        Public Sub SprNode_ButtonClicked_Desc(sender As Object, e As EditorNotifyEventArgs)
            ToggleGroup(sender, e, True)
        End Sub

        Private Sub ToggleGroup(sender As Object, e As EditorNotifyEventArgs, anywhere As Boolean)
            Dim sheet = TryCast(sender, FpSpread)?.ActiveSheet
            If sheet Is Nothing OrElse e.Row < 0 OrElse e.Row >= sheet.RowCount Then Return
            Dim head = TryCast(sheet.Cells(e.Row, e.Column).CellType, GroupNodeCellType)
            If head Is Nothing Then Return
            head.Expanded = Not head.Expanded
            Dim img = head.FirstImage : head.FirstImage = head.SecondImage : head.SecondImage = img
            sheet.Cells(e.Row, e.Column).Value = sheet.Cells(e.Row, e.Column).Value
            For r = If(anywhere, 0, e.Row + 1) To sheet.RowCount - 1
                Dim s = TryCast(sheet.Cells(r, e.Column).CellType, GroupSubNodeCellType)
                If s IsNot Nothing AndAlso s.Key = head.Key Then
                    sheet.Rows(r).Visible = head.Expanded
                ElseIf Not anywhere AndAlso r <> e.Row Then
                    Exit For
                End If
            Next
        End Sub

        ' ---- finding and moving rows

        ''' <summary>Asks for a text and moves to the next row (after the active one, then from the top) whose cell in the
        ''' column contains it.</summary>
        Public Sub SprSearchShow(spread As FpSpread, sheetIndex As Integer, col As Integer, caption As Object)
            Dim sheet = spread.Sheets(sheetIndex)
            Dim find = Trim(InputBox("찾을 내용을 입력하세요.", CStr(If(caption, "")) & " 찾기"))
            If find = "" OrElse sheet.RowCount = 0 Then Return
            For i = 1 To sheet.RowCount
                Dim r = (sheet.ActiveRowIndex + i) Mod sheet.RowCount
                If CStr(If(sheet.Cells(r, col).Value, "")).IndexOf(find, StringComparison.OrdinalIgnoreCase) >= 0 Then
                    sheet.SetActiveCell(r, col)
                    sheet.ClearSelection()
                    sheet.AddSelection(r, -1, 1, -1)
                    Return
                End If
            Next
            MessageBox.Show($"'{find}'을(를) 찾을 수 없습니다.")
        End Sub

        ''' <summary>Moves the active row one place up or down (swapping it with its neighbour) and keeps it active.</summary>
        Public Sub SpreadRow_UPandDown(sheet As SheetView, up As Boolean)
            Dim r = sheet.ActiveRowIndex
            Dim other = If(up, r - 1, r + 1)
            If r < 0 OrElse other < 0 OrElse other >= sheet.RowCount OrElse r >= sheet.RowCount Then Return
            SwapRows(sheet, r, other)
            sheet.SetActiveCell(other, sheet.ActiveColumnIndex)
            sheet.ClearSelection()
            sheet.AddSelection(other, -1, 1, -1)
        End Sub

        ''' <summary>Moves the dragged rows to the row they were dropped on.</summary>
        Public Sub SpreadDragDrop(sheet As SheetView, e As DragDropBlockEventArgs)
            Dim first = Math.Max(0, e.RowBegin), last = Math.Min(e.RowEnd, sheet.RowCount - 1)
            Dim dest = Math.Max(0, Math.Min(e.DestinationRowBegin, sheet.RowCount - 1))
            If last < first OrElse dest = first Then Return
            Dim count = last - first + 1
            If dest > first Then dest = Math.Min(dest, sheet.RowCount - count)
            Dim rows = Enumerable.Range(first, count).Select(Function(r) RowCells(sheet, r)).ToList()
            If dest < first Then
                For r = first - 1 To dest Step -1
                    PutRow(sheet, r + count, RowCells(sheet, r))
                Next
            Else
                For r = last + 1 To dest + count - 1
                    PutRow(sheet, r - count, RowCells(sheet, r))
                Next
            End If
            For i = 0 To count - 1
                PutRow(sheet, dest + i, rows(i))
            Next
            sheet.ClearSelection()
            sheet.AddSelection(dest, -1, count, -1)
            sheet.SetActiveCell(dest, sheet.ActiveColumnIndex)
        End Sub

        Private Function RowCells(sheet As SheetView, r As Integer) As Object()()
            Return Enumerable.Range(0, sheet.ColumnCount).Select(Function(c) New Object() {sheet.Cells(r, c).Value, sheet.Cells(r, c).Tag}).ToArray()
        End Function

        Private Sub PutRow(sheet As SheetView, r As Integer, cells As Object()())
            For c = 0 To cells.Length - 1
                sheet.Cells(r, c).Value = cells(c)(0)
                sheet.Cells(r, c).Tag = cells(c)(1)
            Next
        End Sub

        Private Sub SwapRows(sheet As SheetView, a As Integer, b As Integer)
            Dim keep = RowCells(sheet, a)
            PutRow(sheet, a, RowCells(sheet, b))
            PutRow(sheet, b, keep)
        End Sub

        ' ---- blocks, columns and checks

        ''' <summary>Whether a block (more than one cell, or whole rows or columns) is selected on the sheet.</summary>
        Public Function IsBlockedSpread(spread As FpSpread, sheetIndex As Integer) As Boolean
            Dim sheet = spread.Sheets(sheetIndex)
            For i = 0 To sheet.SelectionCount - 1
                Dim s = sheet.GetSelection(i)
                If s.Row < 0 OrElse s.Column < 0 OrElse s.RowCount > 1 OrElse s.ColumnCount > 1 OrElse sheet.SelectionCount > 1 Then Return True
            Next
            Return False
        End Function

        ''' <summary>The index of the column with that label or tag on the active sheet (-1 when none).</summary>
        Public Function GetActiveSheetColumnIndex(spread As FpSpread, name As String, label As String) As Integer
            Dim d = GetColumnDict(spread.ActiveSheet)
            Return If(d.ContainsKey(label), d(label), -1)
        End Function

        ''' <summary>The sheet's columns by label and by tag (the first column of a name wins); with 번호포함 by number too.</summary>
        Public Function GetColumnDict(sheet As SheetView, Optional kind As ColumnDictKind = ColumnDictKind.기본) As Dictionary(Of String, Integer)
            Dim d As New Dictionary(Of String, Integer)
            For c = 0 To sheet.ColumnCount - 1
                Dim col = sheet.Columns(c)
                For Each name In {col.Label, CStr(If(col.Tag, "")), If(kind = ColumnDictKind.번호포함, CStr(c), "")}
                    If Not String.IsNullOrEmpty(name) AndAlso Not d.ContainsKey(name) Then d(name) = c
                Next
            Next
            Return d
        End Function

        ''' <summary>CellClick handler part: a left click on the header of a check column checks every row, or clears them
        ''' all when all are checked.</summary>
        Public Sub CheckAll_SpreadHeader(sender As Object, e As CellClickEventArgs)
            Dim sheet = TryCast(sender, FpSpread)?.ActiveSheet
            If sheet Is Nothing OrElse Not e.ColumnHeader Then Return
            e.Cancel = True
            SetAutoCheckedByAllRows(sheet, e.Column)
        End Sub

        Public Sub SetCheckedByAllRows(sheet As SheetView, col As Integer, value As Boolean)
            For r = 0 To sheet.RowCount - 1
                If Not sheet.Cells(r, col).Locked Then sheet.Cells(r, col).Value = value
            Next
        End Sub

        Public Sub SetCheckedBySelectionRows(sheet As SheetView, col As Integer, value As Boolean)
            For Each r In GetSelectionRowList(sheet)
                If Not sheet.Cells(r, col).Locked Then sheet.Cells(r, col).Value = value
            Next
        End Sub

        ''' <summary>Checks every row of the column, or clears them all when every row is checked already.</summary>
        Public Sub SetAutoCheckedByAllRows(sheet As SheetView, col As Integer)
            Dim all = Enumerable.Range(0, sheet.RowCount).All(Function(r) IsChecked(sheet.Cells(r, col).Value))
            SetCheckedByAllRows(sheet, col, Not all)
        End Sub

        Private Function IsChecked(v As Object) As Boolean
            If v Is Nothing OrElse IsDBNull(v) Then Return False
            If TypeOf v Is Boolean Then Return CBool(v)
            Dim s = v.ToString().Trim()
            Return s = "1" OrElse s.Equals("True", StringComparison.OrdinalIgnoreCase)
        End Function
    End Module
End Namespace
