' Stand-in for DevComponents.DotNetBar.ToastNotification: shows a brief message over a control in a small borderless
' window that closes itself.
Namespace DevComponents.DotNetBar
    Public Class ToastNotification
        Public Shared Sub Show(parent As Control, message As String, position As eToastPosition)
            Show(parent, message, Nothing, 2000, eToastGlowColor.None, position)
        End Sub

        Public Shared Sub Show(parent As Control, message As String, image As Image, timeoutMs As Integer, glow As eToastGlowColor,
                               Optional position As eToastPosition = eToastPosition.MiddleCenter)
            If parent Is Nothing OrElse Not parent.IsHandleCreated Then Return
            ' The glow colour only tints the background here; DotNetBar draws it as a glow around
            ' the toast.
            Dim lbl As New Label With {.Text = message, .AutoSize = True, .Padding = New Padding(12, 8, 12, 8),
                .ForeColor = Color.White, .Image = image, .ImageAlign = ContentAlignment.MiddleLeft,
                .BackColor = If(glow = eToastGlowColor.Red, Color.DarkRed, If(glow = eToastGlowColor.Blue, Color.SteelBlue, Color.FromArgb(64, 64, 64)))}
            Dim f As New Form With {.FormBorderStyle = FormBorderStyle.None, .ShowInTaskbar = False, .TopMost = True,
                .StartPosition = FormStartPosition.Manual, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink,
                .BackColor = lbl.BackColor}
            f.Controls.Add(lbl)
            Dim r = parent.RectangleToScreen(parent.ClientRectangle)
            Dim sz = lbl.PreferredSize
            Dim col = CInt(position) Mod 3, row = CInt(position) \ 3
            f.Location = New Point(r.X + (r.Width - sz.Width) * col \ 2, r.Y + (r.Height - sz.Height) * row \ 2)
            Dim t As New Timer With {.Interval = Math.Max(500, timeoutMs)}
            AddHandler t.Tick, Sub()
                                   t.Dispose()
                                   f.Close()
                               End Sub
            AddHandler f.Click, Sub() f.Close()
            AddHandler lbl.Click, Sub() f.Close()
            f.Show(parent.FindForm())
            t.Start()
        End Sub
    End Class
End Namespace
