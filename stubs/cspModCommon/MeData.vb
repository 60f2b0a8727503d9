' Stand-in for the maker's cspModCommon.MeData: the messages left for a department's station (me).
Namespace cspModCommon
    Public Class MeData
        ''' <summary>Leaves the message text of day ymd for the department bu at the station, of the kind gubun.</summary>
        Public Shared Sub Add(neyong As String, ymd As String, bu As String, station As String, gubun As String)
            modCommon.DpExecute(modCommon.DbConnection, "INSERT INTO me (me_neyong, me_ymd, me_bu, me_station, me_gubun) VALUES (@neyong, @ymd, @bu, @station, @gubun)",
                                New With {neyong, ymd, bu, station, gubun}, modCommon.WSREC.DBDir)
        End Sub
    End Class
End Namespace
