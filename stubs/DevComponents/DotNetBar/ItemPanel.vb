' Stand-in for DevComponents.DotNetBar.ItemPanel: a panel showing a row of items (buttons).
Namespace DevComponents.DotNetBar
    Public Class ItemPanel
        Inherits ItemStripControl

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property ContainerControlProcessDialogKey As Boolean
        Public Property DragDropSupport As Boolean
        Public Property LicenseKey As String
        Public Property ItemSpacing As Integer
    End Class
End Namespace
