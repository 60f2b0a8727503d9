' Stand-in for the maker's cspModCommon.AutoMapperUtils: copies the like-named fields and properties of one object to another.
Imports System.Reflection

Namespace cspModCommon
    Public Class AutoMapperUtils
        Public Shared Sub Map(source As Object, target As Object)
            Dim fl = BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase
            Dim values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For Each f In source.GetType().GetFields(fl) : values(f.Name) = f.GetValue(source) : Next
            For Each p In source.GetType().GetProperties(fl).Where(Function(x) x.CanRead AndAlso x.GetIndexParameters().Length = 0)
                values(p.Name) = p.GetValue(source)
            Next
            For Each kv In values
                Dim tf = target.GetType().GetField(kv.Key, fl)
                Dim tp = target.GetType().GetProperty(kv.Key, fl)
                If tf IsNot Nothing Then
                    tf.SetValue(target, Convert.ChangeType(kv.Value, tf.FieldType))
                ElseIf tp IsNot Nothing AndAlso tp.CanWrite AndAlso (kv.Value Is Nothing OrElse tp.PropertyType.IsInstanceOfType(kv.Value) OrElse TypeOf kv.Value Is IConvertible) Then
                    tp.SetValue(target, If(kv.Value Is Nothing, Nothing, Convert.ChangeType(kv.Value, tp.PropertyType)))
                End If
            Next
        End Sub
    End Class
End Namespace
