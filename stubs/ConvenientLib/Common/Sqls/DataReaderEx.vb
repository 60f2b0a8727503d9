' Stand-in for the maker's ConvenientLib.Common.Sqls.DataReaderEx: copies a row's columns into an object's
' fields or properties of the same name (case ignored; a column prefixed like jr_chart also fills Chart).
Imports System.Reflection
Namespace ConvenientLib.Common.Sqls

    Public Class DataReaderEx
        Public Shared Sub SetFieldsFromStruct(ByRef target As Object, row As Object)
            ' A structure is filled in one box held as ValueType: Visual Basic copies a boxed structure each time
            ' an Object is handed on, so fields set through an Object would land in a copy.
            Dim boxed As ValueType = TryCast(target, ValueType)
            If boxed Is Nothing Then Fill(target, row) : Return
            Fill(boxed, row)
            target = boxed
        End Sub
        Public Shared Sub SetProperties(target As Object, row As Object)
            Fill(target, row)
        End Sub
        Private Shared Sub Fill(Of TTarget As Class)(target As TTarget, row As Object)
            Dim names As New List(Of String)
            If TypeOf row Is IDataRecord Then
                Dim r = CType(row, IDataRecord)
                For i = 0 To r.FieldCount - 1 : names.Add(r.GetName(i)) : Next
            ElseIf TypeOf row Is DataRow Then
                For Each c As DataColumn In CType(row, DataRow).Table.Columns : names.Add(c.ColumnName) : Next
            End If
            Dim t = target.GetType(), fl = BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase
            For Each n In names
                Dim v = row(n)
                If IsDBNull(v) Then Continue For
                Dim key = If(n.Contains("_"), n.Substring(n.IndexOf("_"c) + 1), n)
                For Each k In {n, key}
                    Dim f = t.GetField(k, fl)
                    If f IsNot Nothing Then f.SetValue(target, Conv(v, f.FieldType)) : Exit For
                    Dim p = t.GetProperty(k, fl)
                    If p IsNot Nothing AndAlso p.CanWrite AndAlso p.GetIndexParameters().Length = 0 Then p.SetValue(target, Conv(v, p.PropertyType)) : Exit For
                Next
            Next
        End Sub
        Private Shared Function Conv(v As Object, t As Type) As Object
            If t Is GetType(Object) OrElse t.IsInstanceOfType(v) Then Return v
            If t Is GetType(String) Then Return CStr(v)
            Return CTypeDynamic(v, t)
        End Function
    End Class
End Namespace
