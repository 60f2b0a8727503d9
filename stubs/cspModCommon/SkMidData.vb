' Stand-in for the maker's cspModCommon.SkMidData: reads skmid into SkMidModel, in code order.
Namespace cspModCommon
    Public Class SkMidData
        Public Shared Function GetList(fields As String, where As String) As List(Of SkMidModel)
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT {fields} FROM skmid WHERE 1=1 {where} ORDER BY smd_hcode, smd_mcode", modCommon.WSREC.DBDir)
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) BrData.ModelOf(Of SkMidModel)(r)).ToList()
        End Function
    End Class
End Namespace
