' Stand-in for DevComponents.DotNetBar.Controls.GroupPanel: a Panel with a caption, drawn with its style.
Namespace DevComponents.DotNetBar.Controls
    Public Class GroupPanel
        Inherits System.Windows.Forms.Panel

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public ReadOnly Property Style As New DevComponents.DotNetBar.ElementStyle
        Public ReadOnly Property StyleMouseDown As New DevComponents.DotNetBar.ElementStyle
        Public ReadOnly Property StyleMouseOver As New DevComponents.DotNetBar.ElementStyle
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As DevComponents.DotNetBar.eDotNetBarStyle
        Public Property DisabledBackColor As Color
        ''' <summary>
        ''' Ignored here, since OnPaint draws the caption whenever Text is set, whereas DotNetBar's
        ''' GroupPanel leaves out the title box when this is False.
        ''' </summary>
        Public Property DrawTitleBox As Boolean = True

        <System.ComponentModel.Browsable(True)>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(v As String)
                MyBase.Text = v
                Invalidate()
            End Set
        End Property

        ' Children sit below the caption line when there is a caption.
        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Dim r = MyBase.DisplayRectangle
                If String.IsNullOrEmpty(Text) Then Return r
                Dim h = Font.Height + 2
                Return New Rectangle(r.X, r.Y + h, r.Width, Math.Max(0, r.Height - h))
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Style.Paint(e.Graphics, ClientRectangle)
            If Not Style.HasBorder Then ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            If Not String.IsNullOrEmpty(Text) Then
                TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(2, 1, Width - 4, Font.Height + 2),
                    If(Style.TextColor.IsEmpty, ForeColor, Style.TextColor), TextFormatFlags.HorizontalCenter Or TextFormatFlags.Top)
            End If
        End Sub
    End Class
End Namespace
