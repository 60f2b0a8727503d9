' Stand-in for the plug-in cspChPrint.dll, class clsBarcode: prints a patient-safety wristband/barcode label on a
' label printer (a device). Plain stand-in: it prints the label's lines plainly, the barcode as its text, on the
' default Windows printer.
Imports System.Drawing.Printing

Namespace cspChPrint
    Public Class clsBarcode
        Public Sub PatientSafeBarCodePrint(s As Object, room As Object, barcode As Object, name As Object, etc As Object)
            Dim lines = {name, room, s, etc, barcode}.Select(Function(x) If(x, "").ToString()).Where(Function(x) x <> "").ToList()
            Using doc As New PrintDocument With {.DocumentName = "Barcode"}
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
