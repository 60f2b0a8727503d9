' Stand-in for DevComponents.DotNetBar.Controls.RichTextBoxEx: a RichTextBox with the DotNetBar border style.
Namespace DevComponents.DotNetBar.Controls
    Public Class RichTextBoxEx
        Inherits System.Windows.Forms.RichTextBox

        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle
    End Class
End Namespace
