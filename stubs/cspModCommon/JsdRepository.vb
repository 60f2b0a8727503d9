' Stand-in for the maker's cspModCommon.JsdRepository and JsdModel2: the discharge waiting rows of jsd (jsd_gubun '2').
Namespace cspModCommon
    Public Class JsdModel2
        Public Property Chart As String = ""
        Public Property Ymd As String = ""
        Public Property Chk As String = ""
    End Class

    Public Class JsdRepository
        ''' <summary>The discharge rows (jsd_gubun '2') of saup ('' for all), latest first.</summary>
        Public Shared Function GetTewonDaegiList(saup As String) As List(Of JsdModel2)
            Dim result As New List(Of JsdModel2)
            Using r = modCommon.MyReaderP("SELECT jsd_chart, jsd_ymd, jsd_chk FROM jsd WHERE jsd_gubun = '2' AND (@p0 = '' OR jsd_saup = @p0) ORDER BY jsd_ymd DESC, jsd_time DESC", If(saup, ""))
                While r.Read()
                    result.Add(New JsdModel2 With {.Chart = r("jsd_chart") & "", .Ymd = r("jsd_ymd") & "", .Chk = r("jsd_chk") & ""})
                End While
            End Using
            Return result
        End Function
    End Class
End Namespace
