' Stand-in for the maker's report assembly DevExpressReports: ReportLib prints a report model, one "name: value" line
' a property, through the print preview.
Imports System.Drawing.Printing
Namespace DevExpressReports
    Public Class ReportLib
        Public Shared Sub Print(Of T)(model As T)
            Dim lines = GetType(T).GetProperties().Select(Function(p) $"{p.Name.Replace("_", "/")}: {p.GetValue(model)}").ToList()
            Using doc As New PrintDocument With {.DocumentName = GetType(T).Name}, font As New Font("Gulim", 10)
                AddHandler doc.PrintPage,
                    Sub(s, e)
                        Dim y As Single = e.MarginBounds.Top
                        For Each l In lines
                            Dim size = e.Graphics.MeasureString(l, font, e.MarginBounds.Width)
                            e.Graphics.DrawString(l, font, Brushes.Black, New RectangleF(e.MarginBounds.Left, y, e.MarginBounds.Width, size.Height))
                            y += size.Height + 4
                        Next
                    End Sub
                Using dlg As New PrintPreviewDialog With {.Document = doc}
                    dlg.ShowDialog()
                End Using
            End Using
        End Sub
    End Class
End Namespace
