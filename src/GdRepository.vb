' Returns gd_auto of the first row in the given table for one site, weibgu, chart, yuhyung,
' jinchal and day, skipping rows whose gd_dc is '1'; 0 means no such row was found.
Imports cspModCommon

Public Class GdRepository
    Public Shared Function GetAuto(tableName As String, saup As String, weibgu As String, chart As String,
                            yuhyung As String, jinchal As String, ymd As String) As Long
        Dim sSql = $"
SELECT gd_auto FROM {tableName} 
WHERE gd_saup = '{SqlStr(saup, 0)}' 
AND gd_weibgu = '{SqlStr(weibgu, 0)}' 
AND gd_chart = '{SqlStr(chart, 0)}' 
AND gd_yuhyung = '{SqlStr(yuhyung, 0)}'
AND gd_jinchal = '{SqlStr(jinchal, 0)}' 
AND gd_ymd = '{SqlStr(ymd, 0)}' 
AND gd_dc <> '1' "

        Using kreader As MySql.Data.MySqlClient.MySqlDataReader = MyReader(DbConnection, sSql, WSREC.DBDir)
            If kreader.Read Then
                Return kreader.Item("gd_auto")
            Else
                Return 0
            End If
        End Using
    End Function
End Class
