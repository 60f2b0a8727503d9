' Part of the stand-in for the maker's cspModComSpread.modComSpread: the older names of the tree-row helpers.
Imports FarPoint.Win.Spread

Namespace cspModComSpread
    Partial Public Module modComSpread
        ''' <summary>The older name of sNode_Create: a tree head with a +/- button.</summary>
        Public Sub Node_Create(sheet As SheetView, row As Integer, col As Integer, key As String, text As String, plusImage As Image, minusImage As Image)
            sNode_Create(sheet, row, col, key, text, plusImage, minusImage)
        End Sub
        ''' <summary>A row under the tree head of key, hidden (closed) or shown.</summary>
        Public Sub SubNode_Add(sheet As SheetView, row As Integer, col As Integer, key As String, text As String, hidden As Boolean)
            sNode_SubCreate(sheet, row, col, key, text)
            sheet.Rows(row).Visible = Not hidden
        End Sub
    End Module
End Namespace
