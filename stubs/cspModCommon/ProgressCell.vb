' Stand-in for the maker's cspModCommon.ProgressCell: the eye-examination progress of charts on a day
' (optometry rows not deleted: examined / requested), written into a list cell.
Imports MySql.Data.MySqlClient
Namespace cspModCommon
    Public Class ProgressCell
        Private ReadOnly _byChart As New Dictionary(Of String, (Done As Integer, All As Integer))

        Public Sub New(ymd As String, charts As String())
            If charts Is Nothing OrElse charts.Length = 0 Then Return
            Dim inList = String.Join(",", charts.Select(Function(c) $"'{MySqlHelper.EscapeString(c)}'"))
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT op_chart, SUM(op_state = '2') done, COUNT(*) cnt FROM optometry WHERE op_ymd = '{MySqlHelper.EscapeString(ymd)}' AND op_dc <> '1' AND op_chart IN ({inList}) GROUP BY op_chart", modCommon.WSREC.DBDir)
            For Each r As DataRow In dt.Rows
                _byChart(Trim(r("op_chart") & "")) = (CInt(Val(r("done") & "")), CInt(Val(r("cnt") & "")))
            Next
        End Sub

        Public Sub SetCell(cell As FarPoint.Win.Spread.Cell, chart As String)
            Dim p As (Done As Integer, All As Integer)
            If Not _byChart.TryGetValue(chart, p) Then cell.Value = "" : Return
            cell.Value = $"{p.Done}/{p.All}"
            cell.ForeColor = If(p.Done >= p.All, Color.Gray, Color.Blue)
        End Sub
    End Class
End Namespace
