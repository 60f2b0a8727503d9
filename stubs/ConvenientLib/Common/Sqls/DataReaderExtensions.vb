' Stand-in for the maker's ConvenientLib.Common.Sqls record extensions: rec.SetFieldsFromStruct(reader) fills a record
' structure in place from a row, as DataReaderEx.SetFieldsFromStruct does.
Imports System.Runtime.CompilerServices
Namespace ConvenientLib.Common.Sqls
    Public Module DataReaderExtensions
        <Extension>
        Public Sub SetFieldsFromStruct(Of T As Structure)(ByRef target As T, row As Object)
            ' Handing a boxed record on as Object fills a copy: take back the box that was filled.
            DataReaderEx.SetFieldsFromStruct(target, row)
        End Sub
    End Module
End Namespace
