' Stand-in for the maker's cspModCommon.FixedFormRepository: the filled fixed forms (table ff: ff_gubun the form
' name, e.g. 낙상, MMSE) of a patient's admission.
Namespace cspModCommon
    Public Class FixedFormRepository
        ''' <summary>The newest form of each kind written from the admission (ibymd, or fymd when later) up to ymd.</summary>
        Public Shared Function GetLatestDict(chart As String, ibymd As String, fymd As String, ymd As String) As Dictionary(Of String, FixedFormModel)
            Dim from = If(String.Compare(fymd, ibymd) > 0, fymd, ibymd)
            Dim res As New Dictionary(Of String, FixedFormModel)
            For Each m In modCommon.DpQuery(Of FixedFormModel)(modCommon.DbConnection,
                    "SELECT ff_auto Auto, ff_chart Chart, ff_ymd Ymd, ff_gubun Gubun, ff_score Score FROM ff WHERE ff_chart = @c AND LEFT(ff_ymd, 8) >= @f AND LEFT(ff_ymd, 8) <= @y ORDER BY ff_ymd DESC, ff_auto DESC",
                    New With {.c = chart, .f = If(from, ""), .y = ymd}, modCommon.WSREC.DBDir)
                If Not res.ContainsKey(m.Gubun) Then res.Add(m.Gubun, m)
            Next
            Return res
        End Function
    End Class
End Namespace
