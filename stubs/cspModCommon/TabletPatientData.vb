' Stand-in for the maker's cspModCommon.TabletPatientData: reads the tablet registrations of patients (tp).
Namespace cspModCommon
    Public Class TabletPatientData
        Public Shared Function GetList(fields As String, where As String) As List(Of TabletPatientModel)
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT {fields} FROM tp WHERE 1=1 {where}", modCommon.WSREC.DBDir)
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) BrData.ModelOf(Of TabletPatientModel)(r)).ToList()
        End Function
    End Class
End Namespace
