' Stand-in for the plug-in cspInfectManagement.dll, class clsInfectManagement: the list of infectious disease reports
' of this project's table infectlist (live rows, newest first), to look at and print.
Imports Plugins.PluginDialogs

Namespace cspInfectManagement
    Public Class clsInfectManagement
        Public Sub infectionManagement(conn As Object, wsRec As Object, user As Object, basePath As String)
            Dim sql = "SELECT il_ymd AS 일자, il_chart AS 차트, il_suname AS 성명, il_infectcode AS 코드, il_infectname AS 감염병, il_status AS 상태,
 il_docname AS 의사 FROM infectlist WHERE IFNULL(il_dc, '') <> '1' ORDER BY il_ymd DESC, il_auto DESC"
            ShowRows("감염병 신고 관리", Query(conn, wsRec, sql))
        End Sub
    End Class
End Namespace
