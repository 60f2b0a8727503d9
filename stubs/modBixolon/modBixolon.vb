' Stand-in for modBixolon, the driver module of a label printer (a device). Plain stand-in: it keeps the label's
' texts and lines as they are sent (positions in printer dots, 203 a inch) and prints the label on the named
' Windows printer when Prints is called; no printer command language is spoken.
Imports System.Drawing.Printing

Public Module modBixolon
    Private Const Dpi As Single = 203
    Private _printer As String = ""
    Private ReadOnly _items As New List(Of Action(Of Graphics))
    Private _paper As New Size(812, 1200)

    ''' <summary>The print orientation that SetConfigOfPrinter takes: the label printed from its bottom edge ('B').</summary>
    Public Const BOTTOM As Integer = 66

    Private Function Hi(dots As Integer) As Single
        Return dots * 100.0F / Dpi
    End Function

    ''' <summary>Takes the printer to print on; False when no such printer is installed.</summary>
    Public Function ConnectPrinter(printerName As String) As Boolean
        Dim s As New PrinterSettings With {.PrinterName = printerName}
        If Not s.IsValid Then Return False
        _printer = printerName
        Return True
    End Function

    Public Sub StartLabel()
        _items.Clear()
    End Sub

    Public Sub EndLabel()
        _items.Clear()
    End Sub

    Public Sub ClearBuffer()
        _items.Clear()
    End Sub

    ''' <summary>Speed, density, orientation and cutting are the device's own settings; kept for the call.</summary>
    Public Sub SetConfigOfPrinter(speed As Integer, density As Integer, orientation As Integer, autoCut As Boolean, offset As Integer, cutAtEnd As Boolean)
    End Sub

    ''' <summary>The label's size in dots.</summary>
    Public Sub SetPaper(x As Integer, y As Integer, width As Integer, length As Integer, mediaType As Integer, gap As Integer, gapLength As Integer)
        _paper = New Size(Math.Max(1, width), Math.Max(1, length))
    End Sub

    ''' <summary>A text at (x, y) in the printer's font of the number given, widened and heightened by the factors.</summary>
    Public Sub PrintDeviceFont(x As Integer, y As Integer, fontSelection As Integer, hMultiplier As Integer, vMultiplier As Integer,
                               rotation As Integer, bold As Boolean, text As String)
        Dim size = 9.0F * Math.Max(1, vMultiplier)
        _items.Add(Sub(g)
                       Using f As New Font("Gulim", size, If(bold, FontStyle.Bold, FontStyle.Regular))
                           g.DrawString(If(text, ""), f, Brushes.Black, Hi(x), Hi(y))
                       End Using
                   End Sub)
    End Sub

    ''' <summary>A filled block (a rule) from (x1, y1) to (x2, y2).</summary>
    Public Sub PrintBlock(x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer, [option] As Integer, thickness As Integer)
        _items.Add(Sub(g) g.FillRectangle(Brushes.Black, Hi(x1), Hi(y1), Math.Max(0.5F, Hi(x2 - x1)), Math.Max(0.5F, Hi(y2 - y1))))
    End Sub

    ''' <summary>Prints the label kept so far, copies times.</summary>
    Public Sub Prints(sets As Integer, copies As Integer)
        If _printer = "" OrElse _items.Count = 0 Then Return
        Dim items = _items.ToList()
        Using doc As New PrintDocument
            doc.PrinterSettings.PrinterName = _printer
            doc.PrinterSettings.Copies = CShort(Math.Max(1, sets * copies))
            doc.DefaultPageSettings.PaperSize = New PaperSize("Label", CInt(Hi(_paper.Width)), CInt(Hi(_paper.Height)))
            doc.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
            AddHandler doc.PrintPage, Sub(s, e)
                                          e.Graphics.PageUnit = GraphicsUnit.Display
                                          For Each a In items
                                              a(e.Graphics)
                                          Next
                                      End Sub
            doc.Print()
        End Using
    End Sub
End Module
