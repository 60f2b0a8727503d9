' Stand-in for the maker's cspModComSpread.modComSpread: helpers over the FarPoint Spread stand-in (cell by column
' label, right-click activation, header sort, selected rows, borders, export). The sheet, spread and event
' arguments are taken as Object and used late-bound until the Spread types are in the same build.
Imports System.IO

Namespace cspModComSpread
    Partial Public Module modComSpread
        ''' <summary>The cell of a row in the column whose label is given.</summary>
        Public Function CellX(sheet As Object, row As Integer, label As String) As Object
            Return sheet.Cells(row, sheet.Columns(label).Index)
        End Function

        ''' <summary>Gives every spread on the form or control the arrow cursor.</summary>
        Public Sub SpreadSetCursor(owner As Control)
            For Each c As Control In owner.Controls
                If c.GetType().Name = "FpSpread" Then c.Cursor = Cursors.Default
                If c.HasChildren Then SpreadSetCursor(c)
            Next
        End Sub

        ''' <summary>Makes the right-clicked cell the active cell.</summary>
        Public Sub SetActiveCell_RClick(spread As Object, e As Object)
            If e.Button <> MouseButtons.Right OrElse e.ColumnHeader OrElse e.RowHeader OrElse e.Row < 0 Then Return
            spread.ActiveSheet.SetActiveCell(e.Row, e.Column)
        End Sub

        ''' <summary>Sorts the active sheet by the clicked header's column, turning the order at each click.</summary>
        Public Sub SpreadSort(spread As Object, e As Object)
            If Not e.ColumnHeader Then Return
            Dim sheet = spread.ActiveSheet
            Dim ascending As Boolean = Not (sheet.Tag IsNot Nothing AndAlso sheet.Tag.ToString() = "asc" & e.Column)
            sheet.SortRows(e.Column, ascending, True)
            sheet.Tag = If(ascending, "asc" & e.Column, "")
        End Sub

        ''' <summary>The rows of the sheet's selections (the active row when nothing is selected), each once, in order.</summary>
        Public Function GetSelectionRowList(sheet As Object) As List(Of Integer)
            Dim rows As New SortedSet(Of Integer)
            For i As Integer = 0 To sheet.SelectionCount - 1
                Dim r = sheet.GetSelection(i)
                Dim first As Integer = If(r.Row < 0, 0, r.Row)
                Dim count As Integer = If(r.Row < 0, sheet.RowCount, r.RowCount)
                For j = first To first + count - 1
                    rows.Add(j)
                Next
            Next
            If rows.Count = 0 AndAlso sheet.ActiveRowIndex >= 0 AndAlso sheet.ActiveRowIndex < sheet.RowCount Then rows.Add(sheet.ActiveRowIndex)
            Return rows.ToList()
        End Function

        ''' <summary>Draws the given border side on the chosen edges of a block of cells.</summary>
        Public Sub BorderSet(sheet As Object, row As Integer, col As Integer, rowCount As Integer, colCount As Integer, side As Object,
                             left As Boolean, top As Boolean, right As Boolean, bottom As Boolean)
            Dim t = GetType(modComSpread).Assembly.GetType("FarPoint.Win.ComplexBorder")
            Dim border = Activator.CreateInstance(t, If(left, side, Nothing), If(top, side, Nothing), If(right, side, Nothing), If(bottom, side, Nothing))
            sheet.Cells(row, col, row + Math.Max(rowCount, 1) - 1, col + Math.Max(colCount, 1) - 1).Border = border
        End Sub

        ''' <summary>Saves the active sheet, with its column labels, as a tab-separated file Excel opens.</summary>
        Public Sub SaveExcel(title As String, spread As Object, askPath As Boolean)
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
    End Module
End Namespace
