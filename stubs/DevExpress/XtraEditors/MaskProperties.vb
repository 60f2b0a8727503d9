' Stand-in for the MaskSettings of a DevExpress editor: named mask settings, kept as set and read back by
' the editor that uses them.
Namespace DevExpress.XtraEditors
    Public Class MaskProperties
        Private ReadOnly values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Public Sub [Set](name As String, value As Object)
            values(name) = value
        End Sub

        Public Function [Get](name As String) As Object
            Dim v As Object = Nothing
            values.TryGetValue(name, v)
            Return v
        End Function
    End Class
End Namespace
