' Reads the medindate stays for one patient whose period spans a given day, and turns each row
' into a MedinDateModel.
Imports cspModCommon
Imports cspModCommon.modCommon

Public Class MedinDateRepository
    ''' <summary>
    ''' 미완료 재원기간 리턴
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function GetUnfinishedList(saup As String, chart As String, ymd As String, yuhyung As String, jinchal As String) As List(Of MedinDateModel)
        ' Only rows with mid_weibgu '2' count. A stay must start strictly before ymd and end on or
        ' after it, so a stay that begins on ymd itself is left out.
        Dim sql = $"
SELECT mid_ymd, mid_sungilyun, mid_sungtoyeo, mid_chongto FROM medindate 
WHERE mid_saup = '{SqlText(saup)}' 
  AND mid_weibgu = '2' 
  AND mid_chart = '{SqlText(chart)}' 
  AND mid_yuhyung = '{SqlText(yuhyung)}'
  AND mid_jinchal = '{SqlText(jinchal)}'  
  AND mid_ymd < '{SqlText(ymd)}' 
  AND mid_eymd >= '{SqlText(ymd)}' "

        Using reader = MyReader(DbConnection, sql, WSREC.DBDir)
            Dim result As New List(Of MedinDateModel)
            Do While reader.Read
                result.Add(New MedinDateModel(reader))
            Loop
            Return result
        End Using
    End Function

    ''' <summary>
    ''' A Nothing value becomes an empty string before escaping, so a missing argument matches only
    ''' empty columns.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function
End Class
