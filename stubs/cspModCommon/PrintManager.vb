' Stand-in for the maker's cspModCommon.PrintManager: prints a doctor's 당직일지 (onduty header, handover notes and the
' treatments of ondutylist) on the default printer after the caller's confirmation.
Imports System.Drawing
Imports System.Drawing.Printing

Namespace cspModCommon
    Public Class PrintManager
        Public Shared Sub PrintOnDuty(id As String, ymd As String, confirm As Func(Of OnDutyModel, DialogResult), onError As Action(Of String), Optional jinchal As String = "")
            Dim od = modCommon.DpQuery(Of OnDutyModel)(modCommon.DbConnection,
                "SELECT od_auto Auto, od_id Id, od_name Name, od_ymd Ymd, od_time Time, od_eymd Eymd, od_etime Etime, od_tki Tki, od_ingye Ingye
                 FROM onduty WHERE od_id = @id AND od_ymd = @ymd AND od_dc = '0'", New With {id, ymd}, modCommon.WSREC.DBDir).FirstOrDefault()
            If od Is Nothing Then onError("출력할 당직일지가 없습니다.") : Return
            If confirm(od) <> DialogResult.Yes Then Return
            Dim lines As New List(Of String) From {
                $"당직일지  {od.Ymd} {od.Time} ~ {od.Eymd} {od.Etime}", $"당직의: {od.Name}({od.Id}) {jinchal}", "",
                "[인수사항]", OnDutyToRepository.GetInsuText(od.Ymd), "", "[특기사항]", od.Tki, "", "[인계사항]", od.Ingye, "", "[환자처치내용]"}
            For Each l In OnDutyListRepository.GetListByOpAuto(od.Auto).OrderBy(Function(x) x.Ymd & x.Time)
                lines.Add($"{l.Ymd} {l.Time} {l.Chart} {l.Name} {l.Gubun}  {l.Memo}")
            Next
            Try
                Using doc As New PrintDocument, f As New Font("맑은 고딕", 10)
                    AddHandler doc.PrintPage, Sub(s, e) e.Graphics.DrawString(String.Join(vbCrLf, lines), f, Brushes.Black, e.MarginBounds)
                    doc.Print()
                End Using
            Catch ex As Exception
                onError(ex.Message)
            End Try
        End Sub
    End Class
End Namespace
