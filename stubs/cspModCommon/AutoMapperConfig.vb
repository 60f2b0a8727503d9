' Stand-in for the maker's cspModCommon.AutoMapperConfig: copies a model into a record (and back) member by
' member, matching names without regard to case or, where a map pairs them otherwise (JdIbModel.ToRecord's pairs), by
' that pair; members the source lacks keep their value.
Imports System.Reflection

Namespace cspModCommon
    Public Class AutoMapperConfig
        ''' <summary>The destination members filled from a source member of another name: "source type.member" to that name.</summary>
        Private Shared ReadOnly Pairs As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"JdIbModel.Ymd", "Date"}, {"JdIbModel.Sex", "Gender"}, {"JdIbModel.Nai", "Age"}, {"JdIbModel.Gaewol", "AgeInMonths"}, {"JdIbModel.Ibymd", "AdmissionDate"}}

        Public Shared Function MapSingle(Of TSource, TDestination)(source As TSource) As TDestination
            Dim target As Object = Activator.CreateInstance(GetType(TDestination))
            If source Is Nothing Then Return DirectCast(target, TDestination)
            ' A record structure is filled in its box: passed on as Object, Visual Basic would hand over a copy.
            Dim box As ValueType = TryCast(target, ValueType)
            Const F = BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase
            Dim st = source.GetType()
            For Each m As MemberInfo In GetType(TDestination).GetMembers(F)
                Dim value As Object = Nothing, found = False, name As String = Nothing
                If Not Pairs.TryGetValue(st.Name & "." & m.Name, name) Then name = m.Name
                Dim sp = st.GetProperty(name, F)
                If sp IsNot Nothing AndAlso sp.CanRead AndAlso sp.GetIndexParameters().Length = 0 Then
                    value = sp.GetValue(source) : found = True
                Else
                    Dim sf = st.GetField(name, F)
                    If sf IsNot Nothing Then value = sf.GetValue(source) : found = True
                End If
                If Not found Then Continue For
                Try
                    If TypeOf m Is FieldInfo Then
                        Dim fi = DirectCast(m, FieldInfo)
                        If Not fi.IsInitOnly Then If box IsNot Nothing Then fi.SetValue(box, Conv(value, fi.FieldType)) Else fi.SetValue(target, Conv(value, fi.FieldType))
                    ElseIf TypeOf m Is PropertyInfo Then
                        Dim pi = DirectCast(m, PropertyInfo)
                        If pi.CanWrite AndAlso pi.GetIndexParameters().Length = 0 Then If box IsNot Nothing Then pi.SetValue(box, Conv(value, pi.PropertyType)) Else pi.SetValue(target, Conv(value, pi.PropertyType))
                    End If
                Catch ex As Exception When TypeOf ex Is InvalidCastException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
                End Try
            Next
            Return DirectCast(target, TDestination)
        End Function

        Private Shared Function Conv(value As Object, t As Type) As Object
            If value Is Nothing OrElse IsDBNull(value) Then Return If(t Is GetType(String), "", If(t.IsValueType, Activator.CreateInstance(t), Nothing))
            If t.IsAssignableFrom(value.GetType()) Then Return value
            If t Is GetType(String) Then Return CStr(value)
            If t Is GetType(Boolean) AndAlso TypeOf value Is String Then Return CStr(value) = "1" OrElse CStr(value).ToUpper() = "Y" OrElse CStr(value).ToUpper() = "TRUE"
            If t.IsPrimitive OrElse t Is GetType(Decimal) Then Return Convert.ChangeType(If(TypeOf value Is String AndAlso Trim(CStr(value)) = "", 0, value), t)
            Return Microsoft.VisualBasic.CompilerServices.Conversions.ChangeType(value, t)
        End Function
    End Class
End Namespace
