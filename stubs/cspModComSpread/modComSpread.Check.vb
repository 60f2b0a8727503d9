' Stand-in for the maker's cspModComSpread.modComSpread (the check-column part): checks or clears the check-box
' column of the selected rows or of every row of a sheet.
Namespace cspModComSpread
    Partial Public Module modComSpread
        ''' <summary>Sets the check column of every selected row.</summary>
        Public Sub SetCheckedBySelectionRows(sheet As Object, col As Integer, value As Boolean)
            For Each r In GetSelectionRowList(sheet)
                sheet.Cells(r, col).Value = value
            Next
        End Sub

        ''' <summary>Sets the check column of every row.</summary>
        Public Sub SetCheckedByAllRows(sheet As Object, col As Integer, value As Boolean)
            For r = 0 To sheet.RowCount - 1
                sheet.Cells(r, col).Value = value
            Next
        End Sub

        ''' <summary>Checks every row, or clears them all when every row is checked already (a header click).</summary>
        Public Sub SetAutoCheckedByAllRows(sheet As Object, col As Integer)
            Dim allChecked = True
            For r = 0 To sheet.RowCount - 1
                If Not CBool(If(sheet.Cells(r, col).Value, False)) Then allChecked = False : Exit For
            Next
            SetCheckedByAllRows(sheet, col, Not allChecked)
        End Sub
    End Module
End Namespace
