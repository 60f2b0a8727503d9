' Stand-in for DevComponents.DotNetBar.Controls.ProgressBarX: a ProgressBar with the DotNetBar styling.
Namespace DevComponents.DotNetBar.Controls
    Public Class ProgressBarX
        Inherits System.Windows.Forms.ProgressBar

        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle

        <System.ComponentModel.Browsable(True)>
        Public Overrides Property Text As String
    End Class
End Namespace
