' Stand-in for DevComponents.DotNetBar.MessageBoxEx: shows a MessageBox.
Namespace DevComponents.DotNetBar
    Public Class MessageBoxEx
        Public Shared Function Show(text As String, Optional caption As String = "",
                                    Optional buttons As MessageBoxButtons = MessageBoxButtons.OK,
                                    Optional icon As MessageBoxIcon = MessageBoxIcon.None) As DialogResult
            ' Shows the plain system message box, not DotNetBar's styled one.
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
    End Class
End Namespace
