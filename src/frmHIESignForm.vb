Imports System.IO
Imports cspModCommon

''' <summary>
''' 마우스 서명: the signer draws with the mouse; 확인 saves the drawing to tmp\hiesign.jpg under BasePath, where the
''' consent form reads it back.
''' </summary>
Public Class frmHIESignForm
    Inherits Form

    Friend WithEvents picSign As New PictureBox With {.Dock = DockStyle.Fill, .BackColor = Color.White, .BorderStyle = BorderStyle.FixedSingle}
    Friend WithEvents btnOk As New Button With {.Text = "확인", .Size = New Size(80, 28)}
    Friend WithEvents btnClear As New Button With {.Text = "지우기", .Size = New Size(80, 28)}
    Friend WithEvents btnExit As New Button With {.Text = "닫기", .Size = New Size(80, 28)}
    ''' <summary>
    ''' Drawing surface and saved image in one; its 460 by 200 size matches the picture area, since
    ''' 244 minus the 44-pixel button bar leaves 200.
    ''' </summary>
    Private ReadOnly _bmp As New Bitmap(460, 200)
    ''' <summary>
    ''' Previous mouse point of the current stroke; Nothing when no left-button stroke is under way,
    ''' so moves then draw nothing.
    ''' </summary>
    Private _last As Point?

    Public Sub New()
        Text = "서명"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MinimizeBox = False : MaximizeBox = False
        ClientSize = New Size(460, 244)
        Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 44, .FlowDirection = FlowDirection.RightToLeft, .Padding = New Padding(6)}
        bar.Controls.AddRange({btnExit, btnOk, btnClear})
        Controls.Add(picSign)
        ' Added after picSign, the bar docks first, and the Fill picture takes only the space left
        ' above it.
        Controls.Add(bar)
        ' A new Bitmap starts transparent and JPEG keeps no alpha, so it is painted white before
        ' any stroke.
        ClearSign()
    End Sub

    Private Sub ClearSign()
        Using g = Graphics.FromImage(_bmp)
            g.Clear(Color.White)
        End Using
        picSign.Image = _bmp
        picSign.Invalidate()
    End Sub

    Private Sub picSign_MouseDown(sender As Object, e As MouseEventArgs) Handles picSign.MouseDown
        If e.Button = MouseButtons.Left Then _last = e.Location
    End Sub

    Private Sub picSign_MouseMove(sender As Object, e As MouseEventArgs) Handles picSign.MouseMove
        If _last Is Nothing OrElse e.Button <> MouseButtons.Left Then Return
        Using g = Graphics.FromImage(_bmp), p As New Pen(Color.Black, 2)
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            ' Each move joins the last point to the new one, so fast strokes stay continuous lines
            ' rather than dots.
            g.DrawLine(p, _last.Value, e.Location)
        End Using
        _last = e.Location
        ' Drawing into _bmp does not repaint the PictureBox by itself.
        picSign.Invalidate()
    End Sub

    Private Sub picSign_MouseUp(sender As Object, e As MouseEventArgs) Handles picSign.MouseUp
        _last = Nothing
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        ClearSign()
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Dim signFile As String = BasePath & "\tmp\hiesign.jpg"
        Directory.CreateDirectory(Path.GetDirectoryName(signFile))
        ' FileMode.Create overwrites any earlier signature saved at the same path.
        Using fs As New FileStream(signFile, FileMode.Create)
            _bmp.Save(fs, Imaging.ImageFormat.Jpeg)
        End Using
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' Writes no file and does not set DialogResult to OK.
        Close()
    End Sub
End Class
