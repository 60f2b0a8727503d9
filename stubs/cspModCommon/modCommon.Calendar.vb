' Stand-in for the maker's cspModCommon.modCommon module (visit-calendar part): the month's visit table of a site,
' made when missing (the DUR cancel of deleted visit days is in OrderSaves.vb).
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
    End Module
End Namespace
