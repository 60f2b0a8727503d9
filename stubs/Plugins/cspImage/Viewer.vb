' Stand-in for the plug-in cspImage.exe, class Viewer: a window that shows a patient's images one at a time.
Namespace cspImage
    Public Class Viewer
        Inherits Form

        Private ReadOnly _images As Image()
        Private _at As Integer
        Private ReadOnly _picture As New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom, .BackColor = Color.Black}
        Private ReadOnly _caption As String

        ''' <summary>Shows images from the start-th (1 the first) for the chart, date and code given.</summary>
        Public Sub New(images As Image(), start As Integer, owner As Form, chart As String, ymd As String, code As String)
            _images = If(images, New Image() {})
            _at = Math.Max(0, Math.Min(start - 1, _images.Length - 1))
            _caption = $"{chart} {ymd} {code}"
            Me.Owner = owner
            StartPosition = FormStartPosition.CenterScreen
            Size = New Size(900, 700)
            Dim prev As New Button With {.Text = "◀", .Dock = DockStyle.Left, .Width = 40}
            Dim [next] As New Button With {.Text = "▶", .Dock = DockStyle.Right, .Width = 40}
            AddHandler prev.Click, Sub() Go(-1)
            AddHandler [next].Click, Sub() Go(1)
            Controls.AddRange({_picture, prev, [next]})
            Go(0)
        End Sub

        Private Sub Go(by As Integer)
            If _images.Length = 0 Then Text = _caption : Return
            _at = Math.Max(0, Math.Min(_at + by, _images.Length - 1))
            _picture.Image = _images(_at)
            Text = $"{_caption} ({_at + 1}/{_images.Length})"
        End Sub
    End Class
End Namespace
