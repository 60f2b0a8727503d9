' Stand-in for DevComponents.Editors.ComboItem: an item of a ComboBoxEx list with its shown text and its value.
Namespace DevComponents.Editors
    Public Class ComboItem
        Public Property Text As String = ""
        Public Property Value As Object
        Public Property Tag As Object

        Public Sub New()
        End Sub

        Public Sub New(text As String)
            Me.Text = text
        End Sub

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class
End Namespace
