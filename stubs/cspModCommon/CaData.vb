' Stand-in for the maker's cspModCommon.CaData: reads the chart capture table ca into CaModel.
Namespace cspModCommon
    Public Class CaData
        ''' <summary>SELECT fields FROM ca WHERE 1=1 where (the caller's condition text), each row as a CaModel.</summary>
        Public Shared Function GetList(fields As String, where As String) As List(Of CaModel)
            Return DataRows.Load(Of CaModel)("ca", fields, where)
        End Function
    End Class
End Namespace
