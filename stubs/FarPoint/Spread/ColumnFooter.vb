' Stand-in for FarPoint.Win.Spread.ColumnFooter: the footer rows under a sheet's columns, with their own cells, rows and
' style; the same model as the column header, hidden until shown.
Namespace FarPoint.Win.Spread
    Public Class ColumnFooter
        Inherits ColumnHeader

        Friend Sub New(sheet As SheetView, sheetColumns As List(Of Column))
            MyBase.New(sheet, sheetColumns, False)
        End Sub
    End Class
End Namespace
