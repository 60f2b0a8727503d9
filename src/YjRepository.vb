' Reads from tables picked by flags. GetYsComboValues lists code, name and ys_wechk triples for
' rows that are still active on a given day, filtered by a name substring. GetHYsJaboCntChk
' reports whether ys_jabocntchk is "1" for one code in hys.
Imports cspModCommon
Imports MySql.Data.MySqlClient

Public Class YjRepository

    Public Shared Function GetYsComboValues(ymd As String, Optional myung As String = "",
                                            Optional hanbang As Boolean = False, Optional notSelf As Boolean = False) As List(Of (String, String, String))
        Dim ret As New List(Of (String, String, String))
        ' Setting hanbang reads the hyj table instead of yj.
        Dim myTab = If(hanbang, "hyj", "yj")

        ' A row counts as active when ys_jungji is blank or sorts after ymd as a string. An empty
        ' myung gives LIKE '%%', which matches every non-null name. Codes starting with ZZZ are
        ' excluded.
        Dim Sql = $"
SELECT ys_code, jk_kormyung, ys_wechk FROM {myTab}
WHERE ( ys_jungji > '{MySqlHelper.EscapeString(If(ymd, ""))}' OR ys_jungji = '' ) 
AND LEFT(ys_code, 3) <> 'ZZZ' 
AND jk_kormyung LIKE '%{MySqlHelper.EscapeString(If(myung, ""))}%' "

        ' notSelf drops only rows that combine an hcode of 03 or 04 with an mcode of 90.
        If (notSelf) Then
            Sql += "
AND NOT ((ys_hcode = '03' OR ys_hcode = '04') AND ys_mcode = '90') "
        End If

        Sql += "
ORDER BY jk_kormyung ASC "

        Using ds As MySql.Data.MySqlClient.MySqlDataReader = MyReader(DbConnection, Sql, WSREC.DBDir)
            While (ds.Read)
                Dim ysCode As String = Trim(ds.Item("ys_code") & "")
                Dim jkMyung As String = Trim(ds.Item("jk_kormyung") & "")
                Dim wechk As String = Trim(ds.Item("ys_wechk") & "")
                ret.Add((ysCode, jkMyung, wechk))
            End While
        End Using

        Return ret
    End Function

    Public Shared Function GetHYsJaboCntChk(ysCode As String, Ymd As String) As Boolean
        Dim Sql As String = $" SELECT ys_jabocntchk FROM hys WHERE ys_code = '{MySqlHelper.EscapeString(If(ysCode, ""))}' 
                           AND (ys_jungji = '' or ys_jungji > '{MySqlHelper.EscapeString(If(Ymd, ""))}') "
        Dim ret As Boolean
        Using Ds = MyReader(DbConnection, Sql, WSREC.DBDir)
            ' When several rows match, the last one read decides the result. When no row matches,
            ' ret keeps its default of False.
            While Ds.Read
                If Ds.Item("ys_jabocntchk") = "1" Then
                    ret = True
                Else
                    ret = False
                End If
            End While
            Return ret
        End Using
    End Function

End Class
