' Stand-in for the maker's cspModCommon.McData: reads the order-code table mc (hmc for 한방).
Namespace cspModCommon
    Public Class McData
        ''' <summary>The first code matching where (an empty model when none).</summary>
        Public Shared Function GetModel(fields As String, where As String, Optional hanbang As Boolean = False) As McModel
            Return If(DataRows.Load(Of McModel)(If(hanbang, "hmc", "mc"), fields, where).FirstOrDefault(), New McModel)
        End Function
    End Class
End Namespace
