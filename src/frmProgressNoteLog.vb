' Shows a progress note's change history: GetPnList fetches logged versions matching the note's
' chart, ymd and auto values, newest first, and ListLoad writes them into the sprHis grid.
Imports cspModCommon
Imports MySql.Data.MySqlClient

Public Class frmProgressNoteLog
    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.

    End Sub

    Public Shared Function GetPnList(ByVal pn As ProgressNoteModel) As List(Of ProgressNoteModel)
        ' Each filter value is escaped through SqlText, so a quote in chart, ymd or auto cannot
        ' end the SQL literal.
        GetPnList = ProgressNoteData.GetList("prog_logdatetime, prog_loguser, prog_progress, prog_rtf", $"
            AND prog_chart = '{SqlText(pn.chart)}' 
            AND prog_ymd = '{SqlText(pn.ymd)}' 
            AND prog_auto = '{SqlText(pn.auto)}' 
            ORDER BY prog_logdatetime DESC", True)
    End Function

    Private Shared Function SqlText(ByVal value As Object) As String
        ' A Nothing value filters against an empty string.
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value.ToString())
    End Function

    Public Sub ListLoad(ByVal pnList As List(Of ProgressNoteModel))
        With sprHis.Sheets(0)
            ' Zeroing first discards rows left from an earlier load.
            .RowCount = 0
            .RowCount = pnList.Count

            If pnList.Count = 0 Then Return

            For i As Integer = 0 To pnList.Count - 1
                Dim pn As ProgressNoteModel = pnList(i)
                .Cells(i, .Columns("변경일시").Index).Value = pn.logdatetime.ToString("yyyy-MM-dd HH:mm:ss")
                ' VB treats Nothing as equal to "", so an empty or missing rtf falls back to the
                ' plain progress text.
                .Cells(i, .Columns("내용").Index).Value = If(pn.rtf <> "", pn.rtf, pn.progress)
                .Cells(i, .Columns("변경ID").Index).Value = pn.loguser
                .Rows(i).Height = Clamp(.GetPreferredRowHeight(i, True, True), 0.0F, 300.0F)
            Next
        End With

    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
