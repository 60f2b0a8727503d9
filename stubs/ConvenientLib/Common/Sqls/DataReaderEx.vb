' Stand-in for the maker's ConvenientLib.Common.Sqls.DataReaderEx: copies a row's columns into an object's
' fields or properties of the same name (case ignored; a column prefixed like jr_chart also fills Chart).
Imports System.Reflection
Namespace ConvenientLib.Common.Sqls

    Public Class DataReaderEx
        ''' <summary>A record class given as Nothing is made first.</summary>
        Public Shared Sub SetFieldsFromStruct(Of T)(ByRef target As T, row As Object)
            If target Is Nothing AndAlso Not GetType(T).IsAbstract AndAlso GetType(T) IsNot GetType(Object) Then target = Activator.CreateInstance(Of T)()
            ' Fill hands back the very box it filled (a boxed record passed on as Object may be copied).
            target = Fill(target, row)
        End Sub
        Public Shared Sub SetProperties(target As Object, row As Object)
            Fill(target, row)
        End Sub
        Private Shared Function Fill(target As Object, row As Object) As Object
            Dim names As New List(Of String)
            If TypeOf row Is IDataRecord Then
                Dim r = CType(row, IDataRecord)
                For i = 0 To r.FieldCount - 1 : names.Add(r.GetName(i)) : Next
            ElseIf TypeOf row Is DataRow Then
                For Each c As DataColumn In CType(row, DataRow).Table.Columns : names.Add(c.ColumnName) : Next
            End If
            Dim t = target.GetType(), fl = BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase
            ' A record (structure) is filled through a ValueType reference: handing it on as Object would fill a copy.
            Dim box As ValueType = TryCast(target, ValueType)
            For Each n In names
                Dim v = row(n)
                If IsDBNull(v) Then Continue For
                Dim key = If(n.Contains("_"), n.Substring(n.IndexOf("_"c) + 1), n)
                For Each k In {n, key}
                    Dim f = t.GetField(k, fl)
                    If f IsNot Nothing Then
                        If box IsNot Nothing Then f.SetValue(box, Conv(v, f.FieldType)) Else f.SetValue(target, Conv(v, f.FieldType))
                        Exit For
                    End If
                    Dim p = t.GetProperty(k, fl)
                    If p IsNot Nothing AndAlso p.CanWrite AndAlso p.GetIndexParameters().Length = 0 Then
                        If box IsNot Nothing Then p.SetValue(box, Conv(v, p.PropertyType)) Else p.SetValue(target, Conv(v, p.PropertyType))
                        Exit For
                    End If
                Next
            Next
            If box IsNot Nothing Then Return box
            Return target
        End Function
        Private Shared Function Conv(v As Object, t As Type) As Object
            If t Is GetType(Object) OrElse t.IsInstanceOfType(v) Then Return v
            If t Is GetType(String) Then Return CStr(v)
            ' A blank text column read into a number field (jr_etc14 into Etc14) reads as 0.
            If t.IsPrimitive AndAlso TypeOf v Is String AndAlso Trim(CStr(v)) = "" Then Return Activator.CreateInstance(t)
            Return CTypeDynamic(v, t)
        End Function
    End Class
End Namespace
