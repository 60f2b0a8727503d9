' Stand-in for the plug-ins cspImage.exe and pelnodexImage.exe, class CaViewModel (one class serves both): reads the
' chart images of this project's tables, ca (one row an image record) and cap + year (its captures, compressed).
Imports cspModCommon
Imports Plugins.PluginDialogs

Namespace cspImage
    Public Class CaViewModel
        ''' <summary>With capAuto: the captures of that image record (their pictures when SelectColumnGubun is 1).
        ''' Otherwise the image records of the chart from Ymd to eYmd of kind Gubun.</summary>
        Public Function GetModelsCap(Optional Chart As String = "", Optional Ymd As String = "", Optional eYmd As String = "", Optional Gubun As String = "",
                                     Optional capAuto As Long = 0, Optional SelectColumnGubun As Integer = 0) As List(Of CaViewItem)
            Dim list As New List(Of CaViewItem)
            If capAuto <> 0 Then
                Dim table = "cap" & Left(Ymd, 4)
                If Not modCommon.TableExist(modCommon.DbConnection, "", modCommon.WSREC.DBDir, table) Then Return list
                For Each r As DataRow In Query(Nothing, Nothing, $"SELECT * FROM {table} WHERE cap_caauto = @capAuto ORDER BY cap_no", New With {capAuto}).Rows
                    list.Add(New CaViewItem With {.Auto = CLng(Val(Text(r("cap_auto")))), .Ymd = Text(r("cap_ymd")),
                             .Image = If(SelectColumnGubun = 1, modCommon.ImgLoad(modCommon.DecompressByte_FromByte(r("cap_image"))), Nothing)})
                Next
                Return list
            End If
            Dim sql = "SELECT * FROM ca WHERE ca_chart = @Chart AND ca_ymd BETWEEN @Ymd AND @e" & If(Gubun <> "", " AND ca_gubun = @Gubun", "") & " ORDER BY ca_ymd, ca_auto"
            For Each r As DataRow In Query(Nothing, Nothing, sql, New With {Chart, Ymd, .e = If(eYmd = "", Ymd, eYmd), Gubun}).Rows
                list.Add(New CaViewItem With {.Auto = CLng(Val(Text(r("ca_auto")))), .Chart = Text(r("ca_chart")), .Ymd = Text(r("ca_ymd")), .Gubun = Text(r("ca_gubun")),
                         .Etc = Text(r("ca_etc")), .Yuhyung = If(r.Table.Columns.Contains("ca_yuhyung"), Text(r("ca_yuhyung")), "")})
            Next
            Return list
        End Function

        ''' <summary>The distinct values of column fromQuery (e.g. ca_ymd) of the chart's image records, as Ymd, with the
        ''' caller's extra condition.</summary>
        Public Function GetCaList(chart As String, fromQuery As String, Optional whereQuery As String = "") As List(Of CaViewItem)
            Dim sql = $"SELECT DISTINCT {fromQuery} AS ymd FROM ca WHERE ca_chart = @chart {whereQuery} ORDER BY 1"
            Return Query(Nothing, Nothing, sql, New With {chart}).Rows.Cast(Of DataRow).Select(Function(r) New CaViewItem With {.Chart = chart, .Ymd = Text(r(0))}).ToList()
        End Function
    End Class
End Namespace
