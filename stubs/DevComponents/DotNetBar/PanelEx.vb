' Stand-in for DevComponents.DotNetBar.PanelEx: a Panel that paints its style (gradient, border, caption text).
Namespace DevComponents.DotNetBar
    Public Class PanelEx
        Inherits System.Windows.Forms.Panel

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw Or
                     ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public ReadOnly Property Style As New PanelStyle
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property DisabledBackColor As Color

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

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim r = ClientRectangle
            If r.Width <= 0 OrElse r.Height <= 0 Then Return
            ' Only the Color of each style entry is painted here. A ColorSchemePart is ignored,
            ' though DotNetBar takes the colour from that scheme part, so a panel styled only by
            ' scheme parts paints no gradient in this stub.
            Dim c1 = Style.BackColor1.Color
            If Not c1.IsEmpty Then
                Dim c2 = If(Style.BackColor2.Color.IsEmpty, c1, Style.BackColor2.Color)
                Using b As New Drawing2D.LinearGradientBrush(r, c1, c2, CSng(Style.GradientAngle))
                    e.Graphics.FillRectangle(b, r)
                End Using
            End If
            If Style.Border = eBorderType.SingleLine Then
                Dim bc = If(Style.BorderColor.Color.IsEmpty, SystemColors.ControlDark, Style.BorderColor.Color)
                Using p As New Pen(bc)
                    e.Graphics.DrawRectangle(p, 0, 0, r.Width - 1, r.Height - 1)
                End Using
            End If
            If Not String.IsNullOrEmpty(Text) Then
                Dim fc = If(Style.ForeColor.Color.IsEmpty, ForeColor, Style.ForeColor.Color)
                Dim tr = New Rectangle(r.X + Style.MarginLeft, r.Y, r.Width - Style.MarginLeft, r.Height)
                Using sf As New StringFormat With {.Alignment = Style.Alignment, .LineAlignment = Style.LineAlignment}, b As New SolidBrush(fc)
                    e.Graphics.DrawString(Text, If(Style.Font, Font), b, tr, sf)
                End Using
            End If
        End Sub
    End Class
End Namespace
