' Stand-in for the maker's DevExpressReports.ReportLib, which prints a designed report for a model. Plain stand-in:
' the report designs are not in this project, so Print lays the model out plainly, the title (the model's type name)
' over one line a field (name and value, in declaration order, long values wrapped), on the default printer.
Imports System.Drawing.Printing

Namespace DevExpressReports
    Public NotInheritable Class ReportLib
        Public Shared Sub Print(Of T)(model As T)
            If model Is Nothing Then Return
            Dim lines = GetType(T).GetProperties().Select(Function(p) (p.Name.Replace("_", "/"), CStr(If(p.GetValue(model), "")))).ToList()
            Dim nextLine = 0
            Using doc As New PrintDocument With {.DocumentName = GetType(T).Name}
                AddHandler doc.PrintPage, Sub(s, e)
                                              Dim b = e.MarginBounds, y = CSng(b.Top)
                                              Using title As New Font("Gulim", 16, FontStyle.Bold), f As New Font("Gulim", 10)
                                                  If nextLine = 0 Then
                                                      e.Graphics.DrawString(GetType(T).Name, title, Brushes.Black, b.Left, y)
                                                      y += title.GetHeight(e.Graphics) * 2
                                                  End If
                                                  While nextLine < lines.Count
                                                      Dim l = lines(nextLine)
                                                      Dim h = e.Graphics.MeasureString(l.Item2, f, CInt(b.Width * 0.75)).Height + 6
                                                      If y + h > b.Bottom AndAlso y > b.Top Then Exit While
                                                      e.Graphics.DrawString(l.Item1, f, Brushes.Black, b.Left, y)
                                                      e.Graphics.DrawString(l.Item2, f, Brushes.Black, New RectangleF(b.Left + b.Width * 0.25F, y, b.Width * 0.75F, h))
                                                      y += h
                                                      nextLine += 1
                                                  End While
                                              End Using
                                              e.HasMorePages = nextLine < lines.Count
                                          End Sub
                doc.Print()
            End Using
        End Sub
    End Class
End Namespace
