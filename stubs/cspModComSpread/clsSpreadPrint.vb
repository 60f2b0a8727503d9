' Stand-in for the maker's cspModComSpread.clsSpreadPrint: prints a sheet of a spread with a title and header text,
' the orientation and the row/column headers chosen, through the spread's own printing.
Imports FarPoint.Win.Spread

Namespace cspModComSpread
    Public Class clsSpreadPrint
        ''' <summary>Prints the sheet; landscape turns the page; the header shows the title over the header text.</summary>
        Public Shared Sub SpreadEasyPrint(spread As FpSpread, sheetIndex As Integer, title As String, header As String, subHeader As String, footer As String,
                                          Optional landscape As Boolean = False, Optional rowHeader As PrintHeader = PrintHeader.Inherit,
                                          Optional colHeader As PrintHeader = PrintHeader.Inherit, Optional preview As Boolean = False)
            EasyPrint(spread, sheetIndex, title, header, subHeader, footer, If(landscape, PrintOrientation.Landscape, PrintOrientation.Portrait), rowHeader, colHeader, preview, False)
        End Sub

        ''' <summary>Prints the sheet with the orientation given; showDialog lets the user pick the printer first.</summary>
        Public Shared Sub EasyPrint(spread As FpSpread, sheetIndex As Integer, title As String, header As String, subHeader As String, footer As String,
                                    Optional orientation As PrintOrientation = PrintOrientation.Auto, Optional rowHeader As PrintHeader = PrintHeader.Inherit,
                                    Optional colHeader As PrintHeader = PrintHeader.Inherit, Optional preview As Boolean = False, Optional showDialog As Boolean = False)
            If spread Is Nothing OrElse sheetIndex < 0 OrElse sheetIndex >= spread.Sheets.Count Then Return
            With spread.Sheets(sheetIndex).PrintInfo
                .JobName = If(title, "")
                .Header = String.Join(vbLf, {title, header, subHeader}.Where(Function(t) Not String.IsNullOrEmpty(t)))
                .Footer = If(footer, "")
                .Orientation = orientation
                .ShowRowHeader = rowHeader
                .ShowColumnHeader = colHeader
                .Preview = preview
                .ShowPrintDialog = showDialog
            End With
            If showDialog Then
                Using d As New PrintDialog With {.UseEXDialog = True}
                    If d.ShowDialog() <> DialogResult.OK Then Return
                    spread.Sheets(sheetIndex).PrintInfo.Printer = d.PrinterSettings.PrinterName
                End Using
            End If
            spread.PrintSheet(sheetIndex)
        End Sub
    End Class
End Namespace
