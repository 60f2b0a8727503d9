' Stand-in for DevComponents.DotNetBar.Controls.TextBoxX: a TextBox with custom buttons and a watermark text.
Namespace DevComponents.DotNetBar.Controls
    Public Class TextBoxX
        Inherits System.Windows.Forms.TextBox

        Private ReadOnly watermark As New Label With {.ForeColor = SystemColors.GrayText, .BackColor = SystemColors.Window,
            .AutoSize = False, .Dock = DockStyle.Fill, .Visible = False, .Cursor = Cursors.IBeam}
        Private mWatermarkText As String

        Public Sub New()
            ButtonCustom = New TextBoxButton(Me)
            ButtonCustom2 = New TextBoxButton(Me)
            Controls.Add(watermark)
            AddHandler ButtonCustom.Button.Click, Sub(s, e) RaiseEvent ButtonCustomClick(Me, e)
            AddHandler ButtonCustom2.Button.Click, Sub(s, e) RaiseEvent ButtonCustom2Click(Me, e)
            AddHandler watermark.Click, Sub(s, e) Focus()
        End Sub

        Public Event ButtonCustomClick As EventHandler
        Public Event ButtonCustom2Click As EventHandler

        Public ReadOnly Property Border As New DevComponents.DotNetBar.ElementStyle
        Public ReadOnly Property ButtonCustom As TextBoxButton
        Public ReadOnly Property ButtonCustom2 As TextBoxButton
        Public Property PreventEnterBeep As Boolean
        Public Property WatermarkBehavior As DevComponents.DotNetBar.eWatermarkBehavior

        Public Property WatermarkText As String
            Get
                Return mWatermarkText
            End Get
            Set(v As String)
                mWatermarkText = v
                watermark.Text = v
                ShowWatermark()
            End Set
        End Property

        Private Sub ShowWatermark()
            watermark.Visible = Not String.IsNullOrEmpty(mWatermarkText) AndAlso TextLength = 0 AndAlso
                (WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty OrElse Not Focused)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            ShowWatermark()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            ShowWatermark()
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            ShowWatermark()
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If PreventEnterBeep AndAlso e.KeyChar = ChrW(13) AndAlso Not Multiline Then e.Handled = True
        End Sub
    End Class
End Namespace
