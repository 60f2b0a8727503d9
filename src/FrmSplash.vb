''' <summary>
''' Splash form whose load resets Bar to 0 of 100, positions the form from Public_Main's size and
''' starts Bar. SplashRestart starts Bar again, and Paint draws a 2-pixel border.
''' </summary>
Public Class FrmSplash
    Public Public_Main As Object = New Object

    Private Sub FrmSplash_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Bar.Visible = True
        Bar.Show()

        Bar.Value = 0
        Bar.Maximum = 100

        ' Public_Main is read late-bound, so it must hold an object with Width and Height before
        ' the form loads.
        Me.Location = New Point(Public_Main.Width / 2 - (Bar.Width / 2), Public_Main.Height / 2 - (Bar.Height / 2))

        Bar.IsRunning = True
    End Sub

    Private Sub FrmSplash_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Using borderPen As New Pen(Brushes.DeepSkyBlue, 2)
            e.Graphics.DrawRectangle(borderPen, 1, 1, Me.Width - 2, Me.Height - 2)
        End Using
    End Sub

    Public Sub SplashRestart()
        Bar.IsRunning = True
    End Sub

End Class
