' Stand-in for the maker's cspModCommon.modCommon module (visit-calendar part): the month's visit table of a site,
' made when missing, and the cancel of the DUR reports of deleted visit days, sent to the DUR service (an outside
' server, not reached from here).
Namespace cspModCommon
    Partial Public Module modCommon
        ''' <summary>Makes the visit table of ymd's month in the site's database (WSREC.JinryoDir + saup) from its template
        ''' when missing: table + yyyyMM (table "" is jr; cjr from the reception side when Setup4 is "Y"). hanbang: an
        ''' oriental-medicine room, whose visits share the jr layout here.</summary>
        Public Sub jinryoTableCheck(fromEntry As Boolean, saup As String, ymd As String, hanbang As Boolean, Optional table As String = "")
            If Trim(saup) = "" OrElse Len(Trim(ymd)) < 6 OrElse DbConnection Is Nothing Then Return
            If Trim(table) = "" Then table = If(fromEntry AndAlso UCase(WSREC.Setup4) = "Y", "cjr", "jr")
            TableCreate(DbConnection, table, WSREC.JinryoDir & Trim(saup), table & Strings.Left(Trim(ymd), 6))
        End Sub

        ''' <summary>Cancels the DUR reports of the visits from frYmd to toYmd (the days listed in ymdList when given) at the
        ''' DUR service. Without a connection to it (durClient Nothing) no report was sent, so there is nothing to cancel.
        ''' retMsg and ableMsg get the service's messages.</summary>
        Public Function HIRADUR2Cancel(durClient As Object, user As Object, saup As String, weibgu As String, chart As String,
                                       yuhyung As String, jinchal As String, frYmd As String, toYmd As String, isHira2 As Boolean,
                                       ymdList As String, ByRef retMsg As String, ByRef ableMsg As String) As Boolean
            retMsg = "" : ableMsg = ""
            If durClient Is Nothing Then Return True
            retMsg = "DUR 서비스에 연결할 수 없습니다."
            Return False
        End Function
    End Module
End Namespace
