' Stand-in for the maker's cspModCommon.KtData: reads the code-name table kt (hkt for 한방 when asked).
Namespace cspModCommon
    Public Class KtData
        Public Shared Function GetList(fields As String, where As String, Optional hanbang As Boolean = False) As List(Of KtModel)
            Return DataRows.Load(Of KtModel)(If(hanbang, "hkt", "kt"), fields, where)
        End Function
    End Class
End Namespace
