' Stand-in for the maker's pelnodexModComSpread.modComSpread, the twin of cspModComSpread.modComSpread: each helper
' forwards to the csp one.
Imports FarPoint.Win.Spread

Namespace pelnodexModComSpread
    Public Module modComSpread
        Public Function CellX(sheet As SheetView, row As Integer, label As String) As Cell
            Return cspModComSpread.modComSpread.CellX(sheet, row, label)
        End Function
        Public Sub SpreadSetCursor(owner As Control)
            cspModComSpread.modComSpread.SpreadSetCursor(owner)
        End Sub
        Public Sub SetActiveCell_RClick(spread As FpSpread, e As CellClickEventArgs)
            cspModComSpread.modComSpread.SetActiveCell_RClick(spread, e)
        End Sub
        Public Sub SpreadSort(spread As FpSpread, e As CellClickEventArgs)
            cspModComSpread.modComSpread.SpreadSort(spread, e)
        End Sub
        Public Function GetSelectionRowList(sheet As SheetView) As List(Of Integer)
            Return cspModComSpread.modComSpread.GetSelectionRowList(sheet)
        End Function
        Public Sub SaveExcel(title As String, spread As FpSpread, askPath As Boolean)
            cspModComSpread.modComSpread.SaveExcel(title, spread, askPath)
        End Sub
        Public Sub sNode_Create(sheet As SheetView, row As Integer, col As Integer, key As String, Optional text As String = "",
                                Optional plusImage As Image = Nothing, Optional minusImage As Image = Nothing, Optional imageSize As Object = Nothing)
            cspModComSpread.modComSpread.sNode_Create(sheet, row, col, key, text, plusImage, minusImage, imageSize)
        End Sub
        Public Sub sNode_SubCreate(sheet As SheetView, row As Integer, col As Integer, key As String, Optional text As String = "",
                                   Optional foreColor As Color = Nothing)
            cspModComSpread.modComSpread.sNode_SubCreate(sheet, row, col, key, text, foreColor)
        End Sub
        Public Sub sNode_HideMode(sheet As SheetView, startRow As Integer, ParamArray cols As Integer())
            cspModComSpread.modComSpread.sNode_HideMode(sheet, startRow, cols)
        End Sub
        Public Sub sNode_HideMode(spread As FpSpread, sheetIndex As Integer, startRow As Integer, cols As Integer())
            cspModComSpread.modComSpread.sNode_HideMode(spread, sheetIndex, startRow, cols)
        End Sub
        Public Sub sNode_ButtonClickedEvent(sender As Object, e As EditorNotifyEventArgs)
            cspModComSpread.modComSpread.sNode_ButtonClickedEvent(sender, e)
        End Sub
        Public Sub SprNode_ButtonClicked_Desc(sender As Object, e As EditorNotifyEventArgs)
            cspModComSpread.modComSpread.SprNode_ButtonClicked_Desc(sender, e)
        End Sub
        Public Function IsBlockedSpread(spread As FpSpread, sheetIndex As Integer) As Boolean
            Return cspModComSpread.modComSpread.IsBlockedSpread(spread, sheetIndex)
        End Function
    End Module
End Namespace
