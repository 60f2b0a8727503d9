' Stand-in for the maker's cspModCommon.NsData: reads nursing records (table ns, nso for outpatients) into
' cspModels.Cs2002.Ns; an ns_* column goes to the property of its name.
Namespace cspModCommon
    Public Class NsData
        ''' <summary>The rows matching where (text after WHERE 1=1) of nso when outpatient, else of ns.</summary>
        Public Shared Function GetList(fields As String, where As String, Optional outpatient As Boolean = False) As List(Of cspModels.Cs2002.Ns)
            Return modCommon.DpQuery(Of cspModels.Cs2002.Ns)(modCommon.DbConnection, $"SELECT {fields} FROM {If(outpatient, "nso", "ns")} WHERE 1=1 {where}", Nothing, modCommon.WSREC.DBDir).ToList()
        End Function
    End Class
End Namespace
