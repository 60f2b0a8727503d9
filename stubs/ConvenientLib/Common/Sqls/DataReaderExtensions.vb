' Stand-in for the maker's ConvenientLib.Common.Sqls record extensions: rec.SetFieldsFromStruct(reader) fills a record
' structure in place from a row, as DataReaderEx.SetFieldsFromStruct does.
Imports System.Runtime.CompilerServices
Namespace ConvenientLib.Common.Sqls
    Public Module DataReaderExtensions
        <Extension>
        Public Sub SetFieldsFromStruct(Of T As Structure)(ByRef target As T, row As Object)
            Dim boxed As Object = target
            DataReaderEx.SetProperties(boxed, row)
            target = CType(boxed, T)
        End Sub
    End Module
End Namespace
