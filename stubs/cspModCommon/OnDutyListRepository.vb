' Stand-in for the maker's cspModCommon.OnDutyListRepository: the treatments of a 당직일지 (table ondutylist, columns odl_*).
Namespace cspModCommon
    Public Class OnDutyListRepository
        ''' <summary>The treatments not deleted of the log odAuto, with the patient's name (wj).</summary>
        Public Shared Function GetListByOpAuto(odAuto As Long) As List(Of OnDutyListModel)
            Return modCommon.DpQuery(Of OnDutyListModel)(modCommon.DbConnection,
                "SELECT odl_auto Auto, odl_odauto OpAuto, odl_ymd Ymd, odl_time Time, odl_chart Chart, odl_gubun Gubun, odl_text Memo,
                        (SELECT wj_suname FROM wj WHERE wj_chart = odl_chart LIMIT 1) Name
                 FROM ondutylist WHERE odl_odauto = @odAuto AND odl_dc = '0'", New With {odAuto}, modCommon.WSREC.DBDir).ToList()
        End Function
    End Class
End Namespace
