' Stand-in for the plug-in cspDaysBesik.dll, class clsDaysBesik: the day's meal orders of all patients of this
' project's table besiklist (kind 1 medical, 2 herbal), to look at and print.
Imports Plugins.PluginDialogs

Namespace cspDaysBesik
    Public Class clsDaysBesik
        Public Sub DaysBesik(conn As Object, wsRec As Object, setups As Object, user As Object, gubun As String)
            Dim sql = "SELECT * FROM besiklist WHERE bl_ymd = @ymd AND bl_yh = @gubun ORDER BY bl_saup, bl_chart"
            ShowRows("일별 식이", Query(conn, wsRec, sql, New With {.ymd = Date.Today.ToString("yyyyMMdd"), gubun}))
        End Sub
    End Class
End Namespace
