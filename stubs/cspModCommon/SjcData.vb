' Stand-in for the maker's cspModCommon.SjcData: reads the patients' special-condition rows (sjc).
Namespace cspModCommon
    Public Class SjcData
        ''' <summary>The sjc rows matching where (text after WHERE 1=1), from the 한방 table hsjc when hanbang.</summary>
        Public Shared Function GetList(fields As String, where As String, Optional hanbang As Boolean = False) As List(Of SjcModel)
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT {fields} FROM {If(hanbang, "h", "")}sjc WHERE 1=1 {where}", modCommon.WSREC.DBDir)
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) BrData.ModelOf(Of SjcModel)(r)).ToList()
        End Function
    End Class
End Namespace
