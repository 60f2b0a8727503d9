' Stand-in for the plug-in cspChPrint.dll, class clsChPrint: prints the prescription of an outpatient visit.
' Plain stand-in: it prints the visit's orders (jy of the month in the site database) as plain lines on the
' default Windows printer.
Imports System.Drawing.Printing
Imports cspModCommon

Namespace cspChPrint
    Public Class clsChPrint
        Public Sub ChPrint(user As Object, saup As String, chart As String, ymd As String, yuhyung As String, jinchal As String)
            Dim db = modCommon.WSREC.JinryoDir & saup, tbl = "jy" & Left(ymd, 6)
            Dim lines As New List(Of String) From {$"처방전  {chart}  {ymd}  {yuhyung}  {jinchal}"}
            If TableManagement.Instance.Exists(db, tbl) Then
                lines.AddRange(modCommon.DpQuery(Of String)(modCommon.DbConnection, $"SELECT CONCAT(jy_code, ' ', IFNULL(jy_myung, '')) FROM {db}.{tbl} WHERE jy_chart = @c AND jy_ymd = @y",
                                                           New With {.c = chart, .y = ymd}, modCommon.WSREC.DBDir))
            End If
            PrintLines("처방전", lines)
        End Sub

        ''' <summary>Prints the lines plainly, one under another, on the default printer.</summary>
        Friend Shared Sub PrintLines(name As String, lines As List(Of String))
            Using doc As New PrintDocument With {.DocumentName = name}
                AddHandler doc.PrintPage, Sub(sender, e)
                                              Using f As New Font("Gulim", 10)
                                                  Dim y = CSng(e.MarginBounds.Top)
                                                  For Each l In lines
                                                      e.Graphics.DrawString(l, f, Brushes.Black, e.MarginBounds.Left, y)
                                                      y += f.GetHeight(e.Graphics) + 2
                                                  Next
                                              End Using
                                          End Sub
                doc.Print()
            End Using
        End Sub
    End Class
End Namespace
