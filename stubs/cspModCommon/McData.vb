' Stand-in for the maker's cspModCommon.McData: reads the bundle table mc (hmc for 한방) into McModel.
Namespace cspModCommon
    Public Class McData
        ''' <summary>The first bundle matching where (an empty model when none).</summary>
        Public Shared Function GetModel(fields As String, where As String, Optional hanbang As Boolean = False) As McModel
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT {fields} FROM {If(hanbang, "h", "")}mc WHERE 1=1 {where}", modCommon.WSREC.DBDir)
            Return If(dt.Rows.Cast(Of DataRow).Select(Function(r) BrData.ModelOf(Of McModel)(r)).FirstOrDefault(), New McModel)
        End Function
    End Class
End Namespace
