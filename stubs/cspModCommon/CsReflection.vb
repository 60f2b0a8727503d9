' Stand-in for the maker's cspModCommon.CsReflection: reads and sets a field of a record (structure) by its name.
Namespace cspModCommon
    Public Class CsReflection
        ''' <summary>The text of the field name of the record ("" when it has none); T names the kind of record.</summary>
        Public Shared Function GetStructValue(Of T)(record As Object, name As String) As String
            Dim f = record?.GetType().GetField(name)
            Return If(f Is Nothing, "", modCommon.ReadString(f.GetValue(record)))
        End Function
        ''' <summary>Sets the field name of the record.</summary>
        Public Shared Sub SetStructValue(Of T)(ByRef record As T, name As String, value As Object)
            Dim box As Object = record
            Dim f = box.GetType().GetField(name)
            If f Is Nothing Then Return
            f.SetValue(box, If(value Is Nothing, Nothing, Convert.ChangeType(value, f.FieldType)))
            record = CType(box, T)
        End Sub
    End Class
End Namespace
