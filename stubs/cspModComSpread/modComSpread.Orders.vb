' Stand-in for the maker's cspModComSpread.modComSpread (the column-name part used by the order panels): a column's
' index from its tag or label.
Imports System.Runtime.CompilerServices
Imports FarPoint.Win.Spread

Namespace cspModComSpread
    Partial Public Module modComSpread
        ''' <summary>The index of the column whose tag (or label) is name; -1 when none.</summary>
        <Extension>
        Public Function GetColIndexByName(sheet As SheetView, name As String) As Integer
            Dim c = sheet.Columns(name)
            Return If(c Is Nothing, -1, c.Index)
        End Function
    End Module
End Namespace
