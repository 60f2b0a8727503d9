Imports cspModCommon

Public Class CcRepository
    ''' <summary>
    ''' Loads cc rows for gubun, with the values written directly into the SQL text. The jinchal
    ''' filter is added only when jinchal is non-empty; Nothing also equals "" in VB, so it is
    ''' skipped too.
    ''' </summary>
    Shared Function GetCcNodes(gubun As String, Optional jinchal As String = Nothing) As List(Of CcNode)
        Dim ccNodes As New List(Of CcNode)
        Dim query = $" 
SELECT cc_code, cc_myung, cc_bunryu, cc_etc1, cc_etc2, cc_etc3
FROM cc 
WHERE cc_gubun = '{gubun}' "
        If jinchal <> "" Then query = query & $" 
AND cc_jinchal = '{jinchal}' "

        Using ccTable = modCommon.My_SELECT(modCommon.DbConnection, query, modCommon.WSREC.DBDir)
            For Each r As DataRow In ccTable.Rows
                ccNodes.Add(New CcNode(r))
            Next
        End Using

        Return ccNodes
    End Function
End Class
