' Returns the trimmed dp_yoyangkiho of the first dp row matching gubun and code, or Nothing when
' no row matches; a null column gives an empty string instead.
Imports cspModCommon

Public Class DpRepository
    Public Shared Function GetYoyangKiho(dpGubun As String, dpCode As String) As String
        Dim sSql = $"
SELECT dp_yoyangkiho FROM dp 
WHERE dp_gubun = '{SqlStr(dpGubun, 0)}' 
AND dp_code = '{SqlStr(dpCode, 0)}' "

        Using kreader As MySql.Data.MySqlClient.MySqlDataReader = MyReader(DbConnection, sSql, WSREC.DBDir)
            If kreader.Read Then
                Return Trim(kreader.Item("dp_yoyangkiho") & "")
            Else
                Return Nothing
            End If
        End Using
    End Function
End Class
