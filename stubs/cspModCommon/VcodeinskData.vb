' Stand-in for the maker's cspModCommon.VcodeinskData: reads vcodeinsk (the special codes a diagnosis takes).
Namespace cspModCommon
    Public Class VcodeinskData
        ''' <summary>SELECT fields FROM vcodeinsk WHERE 1=1 where (the caller's own condition text).</summary>
        Public Shared Function GetList(fields As String, where As String) As List(Of VcodeinskModel)
            Return DataRows.Load(Of VcodeinskModel)("vcodeinsk", fields, where)
        End Function
    End Class
End Namespace
