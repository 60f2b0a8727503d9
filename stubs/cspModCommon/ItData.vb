' Stand-in for the maker's cspModCommon.ItData: admission (it) look-ups of the shared database.
Namespace cspModCommon
    Public Class ItData
        ''' <summary>True when the patient left one admission on ymd and was admitted again on the same day (재입원).</summary>
        Public Shared Function IsReIbwon(chart As String, ymd As String) As Boolean
            Dim n = modCommon.DpQueryFirst(Of Integer)(modCommon.DbConnection,
                "SELECT COUNT(*) FROM it a INNER JOIN it b ON b.it_chart = a.it_chart AND b.it_ibymd = @ymd AND IFNULL(b.it_dc, '0') <> '1' " &
                "WHERE a.it_chart = @chart AND a.it_teymd = @ymd AND a.it_ibymd < @ymd AND IFNULL(a.it_dc, '0') <> '1'",
                New With {.chart = If(chart, ""), .ymd = If(ymd, "")}, modCommon.WSREC.DBDir)
            Return n > 0
        End Function
    End Class
End Namespace
