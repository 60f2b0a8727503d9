' Stand-in for the maker's cspModCommon.ChunaLib: the patient's chuna (추나) treatment history. The maker's library asks
' the national review service; this stand-in reads the site's own chuna records (chunalist) of the visit's year.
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
    End Class
End Namespace
