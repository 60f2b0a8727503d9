' Stand-in for the maker's cspModCommon.ChunaLib: the patient's chuna (추나) treatment history. The maker's library asks
' the national review service; this stand-in reads the site's own chuna records (chunalist) of the visit's year. Use tells a chuna order line.
Imports Dapper
Imports MySql.Data.MySqlClient
Namespace cspModCommon
    Public Class ChunaLib
        Public Shared Function Create() As ChunaLib
            Return New ChunaLib
        End Function
        ''' <summary>The chuna treatments of the patient in the year of jr.Ymd, oldest first; each carries the year's count.</summary>
        Public Function GetPatientDatas(jr As cspCalculateStructure.clsCalculateStructure.jrRecord, wj As cspCalculateStructure.clsCalculateStructure.wjtRecord) As List(Of ChunaHiraHospInfoData)
            Using c As New MySqlConnection(modCommon.DbConnection.ConnectionString)
                c.Open() : c.ChangeDatabase(modCommon.WSREC.DBDir)
                Dim list = c.Query(Of String)("SELECT cl_ymd FROM chunalist WHERE cl_chart = @chart AND cl_ymd LIKE @year AND cl_dc <> '1' ORDER BY cl_ymd",
                                              New With {.chart = jr.Chart, .year = Left(If(jr.Ymd, ""), 4) & "%"}) _
                                   .Select(Function(y) New ChunaHiraHospInfoData With {.Ymd = y}).ToList()
                list.ForEach(Sub(x) x.TotalCount = list.Count)
                Return list
            End Using
        End Function
        ''' <summary>A 한방 추나 line (항 04, 목 53/54) on the 한방 screens from 2019-04-08, where the site uses chuna.</summary>
        Public Shared Function Use(hanbang As Boolean, pgName As String, yuhyung As String, ymd As String, saupKiho As String, hCode As String, mCode As String) As Boolean
            Return hanbang AndAlso UCase(modCommon.WSREC.UseChuna) = "Y" AndAlso Trim(ymd) >= "20190408" AndAlso
                (yuhyung = "04" Or yuhyung = "05" Or yuhyung = "07") AndAlso Trim(hCode) = "04" AndAlso (Trim(mCode) = "53" Or Trim(mCode) = "54")
        End Function
        ''' <summary>False (with the message) when the patient has had 20 chuna lines this year before ymd.</summary>
        Public Function CheckChartCount(saup As String, suname As String, jumin As String, yuhyung As String, gongsang As String, ymd As String, acceptNo As String) As Boolean
            Dim n = modCommon.DpQuery(Of Long)(modCommon.DbConnection,
                "SELECT COUNT(*) FROM chunalist WHERE cl_chart IN (SELECT wj_chart FROM wj WHERE wj_jumin = @j) AND cl_ymd >= @y0 AND cl_ymd < @y AND cl_dc <> '1'",
                New With {.j = jumin, .y0 = Left(ymd, 4) & "0101", .y = ymd}, modCommon.WSREC.DBDir).FirstOrDefault()
            If n < 20 Then Return True
            modCommon.Msg($"{suname}님은 올해 추나요법을 {n}회 받았습니다.!! (연 20회)", MessageBoxButtons.OK, 1, "")
            Return False
        End Function
    End Class
End Namespace
