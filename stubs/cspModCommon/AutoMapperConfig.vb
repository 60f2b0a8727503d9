' Stand-in for the maker's cspModCommon.AutoMapperConfig: copies the same-named members (fields or properties,
' any case) of one model into a new one of another type.
Imports System.Reflection
Namespace cspModCommon
    Public Class AutoMapperConfig
        Public Shared Function MapSingle(Of TSource, TDest)(source As TSource) As TDest
            Const fl = BindingFlags.Public Or BindingFlags.Instance
            Dim dest As Object = Activator.CreateInstance(GetType(TDest))
            If source Is Nothing Then Return CType(dest, TDest)
            Dim values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For Each f In GetType(TSource).GetFields(fl) : values(f.Name) = f.GetValue(source) : Next
            For Each p In GetType(TSource).GetProperties(fl)
                If p.CanRead AndAlso p.GetIndexParameters().Length = 0 Then values(p.Name) = p.GetValue(source)
            Next
            For Each f In GetType(TDest).GetFields(fl)
                Dim v As Object = Nothing
                If values.TryGetValue(f.Name, v) Then
                    Try : f.SetValue(dest, If(v Is Nothing OrElse f.FieldType.IsInstanceOfType(v), v, CTypeDynamic(v, f.FieldType))) : Catch : End Try
                End If
            Next
            For Each p In GetType(TDest).GetProperties(fl)
                Dim v As Object = Nothing
                If p.CanWrite AndAlso p.GetIndexParameters().Length = 0 AndAlso values.TryGetValue(p.Name, v) Then
                    Try : p.SetValue(dest, If(v Is Nothing OrElse p.PropertyType.IsInstanceOfType(v), v, CTypeDynamic(v, p.PropertyType))) : Catch : End Try
                End If
            Next
            Return CType(dest, TDest)
        End Function
    End Class
End Namespace
