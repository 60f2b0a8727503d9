Imports System.Runtime.CompilerServices
Imports FarPoint.Win.Spread

''' <summary>Sheet helpers called as members of the sheet: a cell by its column's label, or the cells between two.</summary>
Public Module SpreadXExtensionMethods
    <Extension()>
    Public Function CellX(sheet As SheetView, row As Integer, label As String) As Cell
        Return sheet.Cells(row, sheet.Columns(label).Index)
    End Function
    <Extension()>
    Public Function CellX(sheet As SheetView, row As Integer, column As Integer) As Cell
        Return sheet.Cells(row, column)
    End Function
    <Extension()>
    Public Function CellX(sheet As SheetView, row As Integer, label As String, row2 As Integer, label2 As String) As Cell
        Return cspModComSpread.modComSpread.CellX(sheet, row, label, row2, label2)
    End Function
End Module
