' Stand-in for the maker's cspModCommon.SkData: reads a diagnosis table into SkModel.
Namespace cspModCommon
    Public Class SkData
        ''' <summary>The first row of table matching where (an empty model when none).</summary>
        Public Shared Function GetModel(table As String, fields As String, where As String) As SkModel
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT {fields} FROM {table} WHERE 1=1 {where}", modCommon.WSREC.DBDir)
            Return If(dt.Rows.Cast(Of DataRow).Select(Function(r) BrData.ModelOf(Of SkModel)(r)).FirstOrDefault(), New SkModel)
        End Function
    End Class
End Namespace
