' Stand-in for the maker's cspModCommon.EyeExamData module: fills the registration kind (jd_gubun, code group
' 접수구분) and the visit reason (jd_sayu) of the charts' registrations of the day into a list sheet.
Imports MySql.Data.MySqlClient
Namespace cspModCommon
    Public Module EyeExamData
        ''' <summary>Row i of sheet holds charts(i): its 구분 and 내원사유 cells get that chart's registration of ymd.</summary>
        Public Sub Set_Gubun_Sayu_FromJd(sheet As FarPoint.Win.Spread.SheetView, ymd As String, charts As String())
            If charts Is Nothing OrElse charts.Length = 0 Then Return
            Dim inList = String.Join(",", charts.Select(Function(c) $"'{MySqlHelper.EscapeString(c)}'"))
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT jd_chart, jd_gubun, jd_sayu FROM jd WHERE jd_ymd = '{MySqlHelper.EscapeString(ymd)}' AND jd_chart IN ({inList}) AND jd_check < '4' ORDER BY jd_time", modCommon.WSREC.DBDir)
            For i = 0 To Math.Min(charts.Length, sheet.RowCount) - 1
                Dim c = charts(i)
                Dim r = dt.Rows.Cast(Of DataRow).FirstOrDefault(Function(x) Trim(x("jd_chart") & "") = c)
                If r Is Nothing Then Continue For
                sheet.Cells(i, sheet.Columns("구분").Index).Value = modCommon.CodeMyungSeek("접수구분", Trim(r("jd_gubun") & ""), False, "", False)
                sheet.Cells(i, sheet.Columns("내원사유").Index).Value = Trim(r("jd_sayu") & "")
                sheet.Cells(i, sheet.Columns("내원사유").Index).Tag = Trim(r("jd_sayu") & "")
            Next
        End Sub
    End Module
End Namespace
