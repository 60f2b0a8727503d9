' Stand-in for the maker's cspModCommon.OnDutyRepository: the 당직일지 headers (table onduty, columns od_*).
Namespace cspModCommon
    Public Class OnDutyRepository
        ''' <summary>The logs not deleted whose duty day lies from symd to eymd (yyyyMMdd).</summary>
        Public Shared Function GetAllByYmdRange(symd As String, eymd As String) As List(Of OnDutyModel)
            Return modCommon.DpQuery(Of OnDutyModel)(modCommon.DbConnection,
                "SELECT od_auto Auto, od_id Id, od_name Name, od_ymd Ymd, od_time Time, od_eymd Eymd, od_etime Etime, od_tki Tki, od_ingye Ingye
                 FROM onduty WHERE od_ymd >= @symd AND od_ymd <= @eymd AND od_dc = '0'", New With {symd, eymd}, modCommon.WSREC.DBDir).ToList()
        End Function
    End Class
End Namespace
