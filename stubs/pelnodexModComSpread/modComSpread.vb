' Stand-in for the maker's pelnodexModComSpread.modComSpread, the twin of cspModComSpread.modComSpread: each helper
' forwards to the csp one.
Namespace pelnodexModComSpread
    Public Module modComSpread
        Public Function CellX(sheet As Object, row As Integer, label As String) As Object
            Return cspModComSpread.modComSpread.CellX(sheet, row, label)
        End Function
        Public Sub SpreadSetCursor(owner As Control)
            cspModComSpread.modComSpread.SpreadSetCursor(owner)
        End Sub
        Public Sub SetActiveCell_RClick(spread As Object, e As Object)
            cspModComSpread.modComSpread.SetActiveCell_RClick(spread, e)
        End Sub
        Public Sub SpreadSort(spread As Object, e As Object)
            cspModComSpread.modComSpread.SpreadSort(spread, e)
        End Sub
        Public Function GetSelectionRowList(sheet As Object) As List(Of Integer)
            Return cspModComSpread.modComSpread.GetSelectionRowList(sheet)
        End Function
    End Module
End Namespace
