' Reads rows for one day from a per-year table and returns one SnModel for each distinct
' combination of the four grouped columns. Only rows whose sn_saup is 01, 02 or 03 and whose
' sn_weibgu and sn_sunapgu flags match are included.
Imports cspModCommon
Imports ConvenientLib
Imports MySql.Data.MySqlClient

Public Class SnRepository

    Public Shared Function GetSnsWereSunap(ymd As String) As List(Of SnModel)
        Dim ret As New List(Of SnModel)
        ' The table name takes the first four characters of ymd, so a ymd beginning with 1234
        ' reads table sn1234.
        Dim tabName As String = String.Format("sn{0}", Left(ymd, 4))
        Dim myFields = "sn_saup, sn_chart, sn_yuhyung, sn_jinchal"
        Dim Sql As String = $"
SELECT {myFields}, sn_username FROM {tabName}
WHERE sn_saup IN ('01', '02', '03')
AND sn_weibgu = '2'
AND sn_ymd = '{MySqlHelper.EscapeString(If(ymd, ""))}'
AND sn_sunapgu = '1' 
GROUP BY {myFields}"
        Using Ds = MyReader(DbConnection, Sql, WSREC.DBDir)
            While Ds.Read
                Dim vo As New SnModel
                Common.Sqls.DataReaderEx.SetFieldsFromStruct(vo, Ds)
                ret.Add(vo)
            End While
        End Using

        Return ret

    End Function

End Class
