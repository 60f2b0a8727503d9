' Stand-in for DevComponents.DotNetBar.Controls.CircularProgress: a spinning progress circle drawn on a Control.
Namespace DevComponents.DotNetBar.Controls
    Public Class CircularProgress
        Inherits System.Windows.Forms.Control

        Private WithEvents spin As New System.Windows.Forms.Timer With {.Interval = 100}
        Private angle As Integer
        Private mRunning As Boolean

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            DoubleBuffered = True
        End Sub

        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public Property FocusCuesEnabled As Boolean
        Public Property ProgressColor As Color = SystemColors.HotTrack
        Public Property ProgressTextVisible As Boolean
        Public Property Style As DevComponents.DotNetBar.eDotNetBarStyle
        Public Property Value As Integer
        Public Property Maximum As Integer = 100

        Public Property IsRunning As Boolean
            Get
                Return mRunning
            End Get
            Set(v As Boolean)
                mRunning = v
                spin.Enabled = v
                Invalidate()
            End Set
        End Property

        Private Sub spin_Tick(sender As Object, e As EventArgs) Handles spin.Tick
            angle = (angle + 30) Mod 360
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim d = Math.Max(10, Math.Min(Width, Height) - 20)
            Dim r As New Rectangle((Width - d) \ 2, (Height - d) \ 2, d, d)
            Using p As New Pen(ProgressColor, 6)
                e.Graphics.DrawArc(p, r, angle, 90)
            End Using
            If ProgressTextVisible AndAlso Maximum > 0 Then
                TextRenderer.DrawText(e.Graphics, CInt(Value * 100 / Maximum) & "%", Font, r, ForeColor,
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End If
        End Sub
    End Class
End Namespace
