' Stand-in for the maker's cspDrawPrint.clsDrawPrint: draws a printed page on a grid. Set_Position divides the
' page's margin box into columns and rows; texts and boxes are then placed by row and column numbers.
Imports System.Drawing.Printing

Namespace cspDrawPrint
    Public Class clsDrawPrint
        Private _e As PrintPageEventArgs
        Private _cols As Single = 100, _rows As Single = 150
        Private _dx, _dy As Single
        Private _font As New Font("Gulim", 10)

        ''' <summary>The page to draw on, split into the given columns and rows, moved by the offsets (in hundredths of an inch).</summary>
        Public Sub Set_Position(e As PrintPageEventArgs, columns As Integer, rows As Integer, offsetX As Integer, offsetY As Integer)
            _e = e : _cols = Math.Max(1, columns) : _rows = Math.Max(1, rows) : _dx = offsetX : _dy = offsetY
        End Sub

        Private Function X(col As Single) As Single
            Return _e.MarginBounds.Left + _dx + _e.MarginBounds.Width * col / _cols
        End Function

        Private Function Y(row As Single) As Single
            Return _e.MarginBounds.Top + _dy + _e.MarginBounds.Height * row / _rows
        End Function

        ''' <summary>The font of the texts drawn next.</summary>
        Public Sub Font(name As String, size As Single, style As FontStyle, unit As GraphicsUnit, charSet As Byte, vertical As Boolean)
            _font = New Font(name, size, style, unit, charSet, vertical)
        End Sub

        ''' <summary>Draws a text in the box of rows y1..y2 and columns x1..x2, aligned "L", "C" or "R"; fit 1 shrinks
        ''' the font until the text fits the box's width.</summary>
        Public Sub myText_ForVB(text As Object, y1 As Single, y2 As Single, x1 As Single, x2 As Single, Optional align As String = "L",
                                Optional foreColor As Object = Nothing, Optional backColor As Object = Nothing, Optional border As Object = Nothing,
                                Optional fit As Integer = 0)
            If _e Is Nothing Then Return
            Dim t = If(text Is Nothing, "", text.ToString())
            Dim rc As New RectangleF(X(x1), Y(y1), X(x2) - X(x1), Y(y2) - Y(y1))
            If TypeOf backColor Is Color Then Using b As New SolidBrush(CType(backColor, Color)) : _e.Graphics.FillRectangle(b, rc) : End Using
            ' A text line's box is one row high, lower than its font: the text is centred on it, not cut to it.
            Using sf As New StringFormat With {.LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.Character, .FormatFlags = StringFormatFlags.NoClip}
                sf.Alignment = If(UCase(align) = "C", StringAlignment.Center, If(UCase(align) = "R", StringAlignment.Far, StringAlignment.Near))
                If fit = 1 Then sf.FormatFlags = sf.FormatFlags Or StringFormatFlags.NoWrap
                Dim f = _font
                If fit = 1 Then
                    While f.Size > 5 AndAlso _e.Graphics.MeasureString(t, f).Width > rc.Width
                        f = New Font(f.FontFamily, f.Size - 0.5F, f.Style)
                    End While
                End If
                Using b As New SolidBrush(If(TypeOf foreColor Is Color, CType(foreColor, Color), Color.Black))
                    _e.Graphics.DrawString(t, f, b, rc, sf)
                End Using
            End Using
        End Sub

        ''' <summary>Draws a box from (x1, y1) to (x2, y2) by column and row; a box of one row is a line.</summary>
        Public Sub myDrawBox(x1 As Single, y1 As Single, x2 As Single, y2 As Single)
            If _e Is Nothing Then Return
            If y1 = y2 OrElse x1 = x2 Then
                _e.Graphics.DrawLine(Pens.Black, X(x1), Y(y1), X(x2), Y(y2))
            Else
                _e.Graphics.DrawRectangle(Pens.Black, X(x1), Y(y1), X(x2) - X(x1), Y(y2) - Y(y1))
            End If
        End Sub
    End Class
End Namespace
