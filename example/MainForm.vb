''' <summary>The host's main window: the screens read what they need of it through Public_Main.</summary>
Public Class MainForm
    Inherits Form

    Public Sub New()
        Text = "ComPublic"
        Size = New Size(1400, 900)
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
