' Stand-in for the maker's cspModCommon.PictureBoxDrawController: draws on the image of a PictureBox with the mouse
' (pen, text, line, circle, square), keeps each step for undo/redo and raises MouseRightClicked on a right click.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace cspModCommon
    Public Class PictureBoxDrawController
        Public Enum DrawMode
            None
            Pen
            Text
            Line
            Circle
            Square
        End Enum

        Public Event MouseRightClicked()

        Private ReadOnly _pic As PictureBox
        Private ReadOnly _steps As New List(Of Bitmap)
        Private _index As Integer = -1
        Private _mode As DrawMode = DrawMode.None
        Private _color As Color = Color.Black
        Private _width As Single = 1
        Private _dash As DashStyle = DashStyle.Solid
        Private _font As New Font("맑은 고딕", 12)
        Private _start As Point, _last As Point, _down As Boolean, _before As Bitmap

        Public Sub New(pic As PictureBox)
            _pic = pic
            AddHandler _pic.MouseDown, AddressOf OnDown
            AddHandler _pic.MouseMove, AddressOf OnMove
            AddHandler _pic.MouseUp, AddressOf OnUp
        End Sub

        ''' <summary>Shows a copy of the image as the first step.</summary>
        Public Sub SetImage(img As Image)
            _steps.Clear() : _index = -1
            Push(New Bitmap(img))
        End Sub

        Public Function GetImage() As Image
            Return _pic.Image
        End Function

        Public Sub SetClear()
            _steps.Clear() : _index = -1
            _pic.Image = Nothing
        End Sub

        Public Sub SetPrevImage()
            If _index > 0 Then _index -= 1 : Show()
        End Sub

        Public Sub SetNextImage()
            If _index < _steps.Count - 1 Then _index += 1 : Show()
        End Sub

        ''' <summary>Back to the image as it was loaded.</summary>
        Public Sub SetFirst()
            If _steps.Count = 0 Then Return
            _steps.RemoveRange(1, _steps.Count - 1) : _index = 0 : Show()
        End Sub

        Public Sub SetDrawMode(mode As DrawMode)
            _mode = mode
        End Sub
        Public Sub SetColor(c As Color)
            _color = c
        End Sub
        Public Sub SetPenWidth(w As Single)
            _width = w
        End Sub
        ' The dash of the line tool (solid or dotted); the other tools draw solid.
        Public Sub SetPenDashStyle(d As DashStyle)
            _dash = d
        End Sub
        Public Function GetFont() As Font
            Return _font
        End Function
        Public Sub SetFont(f As Font)
            _font = f
        End Sub

        Public Sub SetResizeImage(size As Size)
            If _pic.Image Is Nothing OrElse size.Width <= 0 OrElse size.Height <= 0 Then Return
            Push(New Bitmap(_pic.Image, size))
        End Sub

        Public Sub SetRotate(r As RotateFlipType)
            If _pic.Image Is Nothing Then Return
            Dim b As New Bitmap(_pic.Image)
            b.RotateFlip(r)
            Push(b)
        End Sub

        Private Sub Push(b As Bitmap)
            If _index < _steps.Count - 1 Then _steps.RemoveRange(_index + 1, _steps.Count - _index - 1)
            _steps.Add(b) : _index = _steps.Count - 1
            Show()
        End Sub

        Private Sub Show()
            _pic.Image = New Bitmap(_steps(_index))
            _pic.Size = _pic.Image.Size
        End Sub

        Private Sub OnDown(sender As Object, e As MouseEventArgs)
            If e.Button = MouseButtons.Right Then RaiseEvent MouseRightClicked() : Return
            If e.Button <> MouseButtons.Left OrElse _mode = DrawMode.None OrElse _pic.Image Is Nothing Then Return
            If _mode = DrawMode.Text Then
                Dim t = InputBox("", "Text")
                If t = "" Then Return
                Dim b As New Bitmap(_pic.Image)
                Using g = Graphics.FromImage(b), br As New SolidBrush(_color)
                    g.DrawString(t, _font, br, e.Location)
                End Using
                Push(b) : Return
            End If
            _down = True : _start = e.Location : _last = e.Location
            _before = New Bitmap(_pic.Image)
        End Sub

        Private Sub OnMove(sender As Object, e As MouseEventArgs)
            If Not _down Then Return
            Dim b = If(_mode = DrawMode.Pen, CType(_pic.Image, Bitmap), New Bitmap(_before))
            Using g = Graphics.FromImage(b), p As New Pen(_color, _width) With {.DashStyle = If(_mode = DrawMode.Line, _dash, DashStyle.Solid)}
                g.SmoothingMode = SmoothingMode.AntiAlias
                Dim r As New Rectangle(Math.Min(_start.X, e.X), Math.Min(_start.Y, e.Y), Math.Abs(e.X - _start.X), Math.Abs(e.Y - _start.Y))
                Select Case _mode
                    Case DrawMode.Pen : g.DrawLine(p, _last, e.Location)
                    Case DrawMode.Line : g.DrawLine(p, _start, e.Location)
                    Case DrawMode.Circle : g.DrawEllipse(p, r)
                    Case DrawMode.Square : g.DrawRectangle(p, r)
                End Select
            End Using
            _last = e.Location
            _pic.Image = b : _pic.Invalidate()
        End Sub

        Private Sub OnUp(sender As Object, e As MouseEventArgs)
            If Not _down Then Return
            _down = False
            Push(New Bitmap(_pic.Image))
        End Sub
    End Class
End Namespace
