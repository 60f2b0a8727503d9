' Stand-in for the maker's cspModCommon.CsReflection: reads and writes a field of a record structure by name.
Imports System.Reflection
Namespace cspModCommon
    Public Class CsReflection
        Private Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.IgnoreCase

        ''' <summary>The field (or property) name of target as text ("" when there is none); T names the kind of record,
        ''' the field is looked for on the record given.</summary>
        Public Shared Function GetStructValue(Of T)(target As Object, name As String) As String
            Dim ty = If(target?.GetType(), GetType(T))
            Dim f = ty.GetField(name, Flags)
            Dim v = If(f IsNot Nothing, f.GetValue(target), ty.GetProperty(name, Flags)?.GetValue(target))
            Return If(v Is Nothing, "", v.ToString())
        End Function

        ''' <summary>Sets the field name of a structure held by the caller (boxed, set, copied back).</summary>
        Public Shared Sub SetStructValue(Of T)(ByRef target As T, name As String, value As Object)
            Dim boxed As Object = target
            Dim f = GetType(T).GetField(name, Flags)
            If f Is Nothing Then Return
            f.SetValue(boxed, If(f.FieldType Is GetType(String), CStr(value), CTypeDynamic(value, f.FieldType)))
            target = CType(boxed, T)
        End Sub
    End Class
End Namespace
