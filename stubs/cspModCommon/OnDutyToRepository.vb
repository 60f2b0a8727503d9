' Stand-in for the maker's cspModCommon.OnDutyToRepository: the handover notes (table ondutyto, columns odto_*).
Namespace cspModCommon
    Public Class OnDutyToRepository
        ''' <summary>The notes handed over for the day ymd, each under its writer's name, one after another.</summary>
        Public Shared Function GetInsuText(ymd As String) As String
            Dim notes = modCommon.DpQuery(Of OnDutyModel)(modCommon.DbConnection,
                "SELECT odto_name Name, odto_ingye Ingye FROM ondutyto WHERE odto_ymd = @ymd AND odto_dc = '0' ORDER BY odto_auto",
                New With {ymd}, modCommon.WSREC.DBDir)
            Return String.Join(vbCrLf & vbCrLf, notes.Select(Function(n) $"[{n.Name}]{vbCrLf}{n.Ingye}"))
        End Function
    End Class
End Namespace
