Imports cspModCommon.modCommon

Partial Public Class frmPrescriptions
    ''' <summary>코드처방내역: 선택한 줄의 코드가 이번 달 진료내역(jy)에 처방된 날들 (원내에서만 메뉴가 보인다).</summary>
    Private Sub 처방코드처방내역_Click(sender As Object, e As EventArgs) Handles 처방코드처방내역.Click
        ' SelectedOrderCode gives "" when no row is active or the active sheet has no 코드 column,
        ' and then the menu item does nothing.
        Dim code = SelectedOrderCode()
        If code = "" Then Return
        ' The table is JYTABLE plus the first six characters of the visit's Ymd, so only that
        ' month is listed. Rows are filtered by business, chart, Weibgu and code through the @p
        ' parameters, and sorted by date and then dup.
        Dim dt = SeekTable(DBNAME & CurrentRecord.Saup, $"SELECT jy_ymd AS 일자, jy_myung AS 명칭, jy_ilto AS 일투, jy_haesu AS 횟수, jy_chongto AS 일수, jy_dc AS DC FROM {JYTABLE}{Strings.Left(CurrentRecord.Ymd, 6)}
WHERE jy_saup = @p0 AND jy_chart = @p1 AND jy_weibgu = @p2 AND jy_yscode = @p3 ORDER BY jy_ymd, jy_dup", CurrentRecord.Saup, CurrentRecord.Chart, CurrentRecord.Weibgu, code)
        ShowCodeList("코드처방내역 - " & code, dt)
    End Sub

    ''' <summary>코드과거내역: 선택한 줄의 코드가 이 환자에게 처방된 과거 내역(처방 히스토리 dd), 최근 것부터.</summary>
    Private Sub 처방코드과거내역_Click(sender As Object, e As EventArgs) Handles 처방코드과거내역.Click
        Dim code = SelectedOrderCode()
        If code = "" Then Return
        ' HistoryTableNameSeek picks the table from the chart and Hanbang. Unlike the monthly
        ' list, this one is not filtered by Weibgu and shows the newest dates first.
        Dim dt = SeekTable(WSREC.DBDir, $"SELECT dd_ymd AS 일자, dd_weibgu AS 외입, dd_myung AS 명칭, dd_ilto AS 일투, dd_haesu AS 횟수, dd_chongto AS 일수, dd_yongbup AS 용법
FROM {HistoryTableNameSeek(CurrentRecord.Chart, Hanbang)} WHERE dd_saup = @p0 AND dd_chart = @p1 AND dd_code = @p2 ORDER BY dd_ymd DESC, dd_dup", CurrentRecord.Saup, CurrentRecord.Chart, code)
        ShowCodeList("코드과거내역 - " & code, dt)
    End Sub

    Private Function SelectedOrderCode() As String
        With PrescriptionSpread.ActiveSheet
            If .ActiveRowIndex < 0 OrElse .Columns("코드") Is Nothing Then Return ""
            ' Appending "" turns a Nothing cell value into an empty string before Trim.
            Return Trim(.Cells(.ActiveRowIndex, .Columns("코드").Index).Value & "")
        End With
    End Function

    Private Sub ShowCodeList(title As String, dt As DataTable)
        ' Using disposes the dialog, with its grid, once ShowDialog returns. The dialog is modal
        ' to this control.
        Using f As New Form With {.Text = title, .Size = New Size(640, 400), .StartPosition = FormStartPosition.CenterParent}
            f.Controls.Add(New DataGridView With {.Dock = DockStyle.Fill, .DataSource = dt, .ReadOnly = True, .AllowUserToAddRows = False,
                                                  .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells})
            f.ShowDialog(Me)
        End Using
    End Sub
End Class
