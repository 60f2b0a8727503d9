' Stand-in for the maker's cspModCommon.OptometryData: the optometry room's queue (table optometry, one row a
' requested examination: op_state "1" waiting, "2" examined; op_dc "1" deleted).
Imports MySql.Data.MySqlClient
Namespace cspModCommon
    Public Class OptometryData
        ''' <summary>The queue rows; each argument given (Nothing, or "*" for state, = any) narrows them.</summary>
        Public Shared Function GetList(auto As String, chart As String, ymd As String, weibgu As String, jinchal As String, dc As String, kind As String, state As String) As List(Of OptometryModel)
            Dim w As String = ""
            For Each kv In {("op_auto", auto), ("op_chart", chart), ("op_ymd", ymd), ("op_weibgu", weibgu), ("op_jinchal", jinchal), ("op_dc", dc), ("op_kind", kind), ("op_state", If(state = "*", Nothing, state))}
                If kv.Item2 IsNot Nothing Then w &= $" AND {kv.Item1} = '{MySqlHelper.EscapeString(kv.Item2)}'"
            Next
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT * FROM optometry WHERE 1=1 {w} ORDER BY op_indate, op_auto", modCommon.WSREC.DBDir)
            Return dt.Rows.Cast(Of DataRow).Select(Function(r)
                                                        Dim m As New OptometryModel
                                                        ConvenientLib.Common.Sqls.DataReaderEx.SetProperties(m, r)
                                                        Return m
                                                    End Function).ToList()
        End Function

        ''' <summary>Fills name, type, site and hold flag of each row from that day's registration of its chart (jd).</summary>
        Public Shared Sub JdIntoOpList(lst As List(Of OptometryModel), charts As String(), ymd As String)
            If charts Is Nothing OrElse charts.Length = 0 Then Return
            Dim inList = String.Join(",", charts.Select(Function(c) $"'{MySqlHelper.EscapeString(c)}'"))
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT jd_chart, jd_suname, jd_yuhyung, jd_saup, jd_boryu FROM jd WHERE jd_ymd = '{MySqlHelper.EscapeString(ymd)}' AND jd_chart IN ({inList})", modCommon.WSREC.DBDir)
            For Each m In lst
                Dim r = dt.Rows.Cast(Of DataRow).FirstOrDefault(Function(x) Trim(x("jd_chart") & "") = m.chart)
                If r Is Nothing Then Continue For
                If m.suname = "" Then m.suname = Trim(r("jd_suname") & "")
                If m.yuhyung = "" Then m.yuhyung = Trim(r("jd_yuhyung") & "")
                If m.saup = "" Then m.saup = Trim(r("jd_saup") & "")
                m.bo = Trim(r("jd_boryu") & "")
            Next
        End Sub

        Public Shared Function GetStateToString(item As OptometryModel) As String
            Dim s = If(item.state = "2", "검사완료", If(item.state = "1", "검사대기", ""))
            Return If(item.add = "1" AndAlso s <> "", s & "(추가)", s)
        End Function

        Public Shared Function GetStateToColor(state As String, add As String, dc As String) As Color
            If dc = "1" Then Return Color.Red
            If state = "2" Then Return Color.Gray
            Return If(add = "1", Color.Blue, Color.Black)
        End Function

        ''' <summary>Marks deleted the rows of the chart on ymd (auto 0) or the one row auto.</summary>
        Public Shared Sub Delete(userId As String, auto As Integer, chart As String, ymd As String)
            modCommon.DpExecute(modCommon.DbConnection, "UPDATE optometry SET op_dc = '1', op_upuser = @u WHERE op_chart = @c AND op_ymd = @y AND (@a = 0 OR op_auto = @a)",
                                New With {.u = userId, .c = chart, .y = ymd, .a = auto}, modCommon.WSREC.DBDir)
        End Sub

        Public Shared Sub ChangeKind(kind As String, userId As String, auto As Integer, chart As String, ymd As String)
            modCommon.DpExecute(modCommon.DbConnection, "UPDATE optometry SET op_kind = @k, op_upuser = @u WHERE op_auto = @a AND op_chart = @c AND op_ymd = @y",
                                New With {.k = kind, .u = userId, .a = auto, .c = chart, .y = ymd}, modCommon.WSREC.DBDir)
        End Sub
    End Class
End Namespace
