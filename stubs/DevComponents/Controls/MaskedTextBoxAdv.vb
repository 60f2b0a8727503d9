' Stand-in for DevComponents.DotNetBar.Controls.MaskedTextBoxAdv: a MaskedTextBox with the DotNetBar styling.
Namespace DevComponents.DotNetBar.Controls
    Public Class MaskedTextBoxAdv
        Inherits System.Windows.Forms.MaskedTextBox

        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public Property Style As DevComponents.DotNetBar.eDotNetBarStyle
    End Class
End Namespace
