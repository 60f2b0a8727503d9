' Loads a chart's history entries with ca_gubun 'A', returning their ca_auto, ca_ymd and ca_etc
' columns, with the chart value escaped before it enters the filter.
Imports cspModCommon
Imports MySql.Data.MySqlClient

Public Class CaRepository
    Private Shared Function SqlText(ByVal value As Object) As String
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value.ToString())
    End Function

    Public Shared Function GetCasInHistory(chart As String) As List(Of CaModel)
        Return CaData.GetList("ca_auto, ca_ymd, ca_etc", $"AND ca_chart = '{SqlText(chart)}' AND ca_gubun = 'A' ")
    End Function
End Class
