' Stand-in for DevComponents.DotNetBar.Controls.TextBoxX: a TextBox with custom buttons at its right edge.
Namespace DevComponents.DotNetBar.Controls
    Public Class TextBoxX
        Inherits System.Windows.Forms.TextBox

        Public Sub New()
            ButtonCustom = New TextBoxButton(Me)
            ButtonCustom2 = New TextBoxButton(Me)
            AddHandler ButtonCustom.Button.Click, Sub(s, e) RaiseEvent ButtonCustomClick(Me, e)
            AddHandler ButtonCustom2.Button.Click, Sub(s, e) RaiseEvent ButtonCustom2Click(Me, e)
        End Sub

        Public Event ButtonCustomClick As EventHandler
        Public Event ButtonCustom2Click As EventHandler

        Public ReadOnly Property Border As New DevComponents.DotNetBar.ElementStyle
        Public ReadOnly Property ButtonCustom As TextBoxButton
        Public ReadOnly Property ButtonCustom2 As TextBoxButton
        Public Property PreventEnterBeep As Boolean
        Public Property WatermarkBehavior As DevComponents.DotNetBar.eWatermarkBehavior

        ''' <summary>
        ''' Stored only, so an empty box shows no watermark here, whereas DotNetBar's TextBoxX draws
        ''' this text in an empty box.
        ''' </summary>
        Public Property WatermarkText As String

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If PreventEnterBeep AndAlso e.KeyChar = ChrW(13) AndAlso Not Multiline Then e.Handled = True
        End Sub
    End Class
End Namespace
