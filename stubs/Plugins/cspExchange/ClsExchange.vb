' Stand-in for the plug-in cspExchange.dll, class ClsExchange: changes the licence of a diagnosis row to that of a
' doctor working on the date (table doctor), picked from the list.
Imports Plugins.PluginDialogs

Namespace cspExchange
    Public Class ClsExchange
        Public Function LicenseExchange(conn As Object, ymd As String, kind As String, no As String, ByRef newKind As String, ByRef newNo As String,
                                        user As Object, hanbang As Boolean) As Boolean
            Dim sql = $"SELECT doctor_kind AS 면허종류, doctor_meonheo AS 면허번호, doctor_name AS 성명, doctor_code AS 코드 FROM doctor
 WHERE doctor_ymd <= @ymd AND (IFNULL(doctor_jungji, '') = '' OR doctor_jungji >= @ymd) AND doctor_kwamok {If(hanbang, ">=", "<")} '80' ORDER BY doctor_code"
            Dim rows = Pick("면허 변경", Query(conn, Nothing, sql, New With {ymd}), False, Trim(kind))
            If rows.Count = 0 Then Return False
            newKind = Text(rows(0)(0)) : newNo = Text(rows(0)(1))
            Return True
        End Function
    End Class
End Namespace
