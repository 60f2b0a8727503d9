' Stand-in for the maker's cspModComSpread.modComSpread (selection part): whether a block of cells or rows is selected.
Imports FarPoint.Win.Spread

Namespace cspModComSpread
    Partial Public Module modComSpread
        ''' <summary>True when the sheet of the spread has a selection of more than one cell (a block, whole rows or columns).</summary>
        Public Function IsBlockedSpread(spread As FpSpread, sheetIndex As Integer) As Boolean
            Dim sheet = spread.Sheets(sheetIndex)
            For i = 0 To sheet.SelectionCount - 1
                Dim r = sheet.GetSelection(i)
                If r.Row < 0 OrElse r.Column < 0 OrElse r.RowCount > 1 OrElse r.ColumnCount > 1 Then Return True
            Next
            Return False
        End Function
    End Module
End Namespace
