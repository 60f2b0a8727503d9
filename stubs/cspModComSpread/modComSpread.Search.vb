' Stand-in for the maker's cspModComSpread.modComSpread (header helpers): ticking every row from a check column's
' header and finding a row by a column's text. Late-bound like the rest of the module.
Namespace cspModComSpread
    Partial Public Module modComSpread
        ''' <summary>A click on a check column's header ticks every row, or clears them all when all are ticked.</summary>
        Public Sub CheckAll_SpreadHeader(spread As Object, e As Object)
            If Not e.ColumnHeader Then Return
            Dim sheet = spread.ActiveSheet
            Dim allTicked As Boolean = sheet.RowCount > 0
            For r As Integer = 0 To sheet.RowCount - 1
                If Not CBool(If(sheet.Cells(r, e.Column).Value, False)) Then allTicked = False : Exit For
            Next
            For r As Integer = 0 To sheet.RowCount - 1
                sheet.Cells(r, e.Column).Value = Not allTicked
            Next
        End Sub

        ''' <summary>Asks for a text and makes the first row of sheet sheetIndex whose column holds it the active row.</summary>
        Public Sub SprSearchShow(spread As Object, sheetIndex As Integer, column As Integer, caption As String)
            Dim text = Trim(InputBox(caption & " 검색", caption))
            If text = "" Then Return
            Dim sheet = spread.Sheets(sheetIndex)
            For r As Integer = 0 To sheet.RowCount - 1
                If CStr(If(sheet.Cells(r, column).Text, "")).Contains(text) Then
                    sheet.SetActiveCell(r, column)
                    Return
                End If
            Next
        End Sub
    End Module
End Namespace
