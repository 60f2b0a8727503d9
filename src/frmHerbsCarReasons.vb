' Shows each distinct non-empty cd_reason from hcheopdata in sprList, optionally narrowed by a
' substring typed in txtSeek, and lets the user pick one by double-clicking it. firstSetting must
' run before the form is shown and returns False when no reasons are stored. The picked text is
' left in herbsCarReason before the form closes, so callers read that field afterwards.
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports cspModCommon
Imports cspModComSpread

Public Class frmHerbsCarReasons

    ''' <summary>
    ''' Holds the chosen reason; only a double-click on a non-blank row sets it.
    ''' </summary>
    Friend herbsCarReason As String

    Public Function firstSetting() As Boolean
        Call modComSpread.SpreadSetCursor(Me)

        If listLoad() = False Then
            Call modCommon.Msg("저장된 한의사 소견이 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        Return True
    End Function

    Private Function listLoad(Optional seekReason As String = "") As Boolean
        Dim sql As String
        With sprList.Sheets(0)
            ' Clears earlier results so each search replaces the list instead of appending to it.
            If .RowCount > 0 Then .RemoveRows(0, .RowCount)
            .RowCount = 0
        End With

        sql = " SELECT cd_reason FROM hcheopdata
      WHERE cd_reason <> '' "
        If Trim(seekReason) <> "" Then
            ' Wraps the term as %term% for a substring match, doubling backslashes and single
            ' quotes before they go into the string literal.
            sql &= vbLf & " AND cd_reason LIKE '%" & seekReason.Replace("\", "\\").Replace("'", "''") & "%' "
        End If
        ' GROUP BY makes each reason appear once, sorted.
        sql &= vbLf & "  GROUP BY cd_reason
      ORDER BY cd_reason "

        Dim dt As DataTable = modCommon.My_SELECT(modCommon.DbConnection, sql, WSREC.DBDir)
        ' With no match the list stays empty; the search handlers ignore the False result.
        If dt.Rows.Count < 1 Then
            dt.Dispose()
            dt = Nothing

            Return False
        End If

        ' Starts at -1 so the first increment fills row 0.
        Dim cnt As Integer = -1

        With sprList.Sheets(0)
            .RowCount = dt.Rows.Count

            For Each dr As DataRow In dt.Rows
                cnt += 1

                modComSpread.CellX(sprList.Sheets(0), cnt, "소견내용").Value = RTrim(dr("cd_reason") & "")
            Next

            Dim lastRowIdx As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)

            ' Resizes each filled row to fit its text.
            For i As Integer = 0 To lastRowIdx
                .Rows(i).Height = .GetPreferredRowHeight(i, True)
            Next
        End With

        dt.Dispose()
        dt = Nothing

        Return True
    End Function


    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmHerbsCarReasons_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Private Sub txtSeek_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSeek.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Call listLoad(txtSeek.Text)
        End Select
    End Sub

    Private Sub cmdSeek_Click(sender As Object, e As EventArgs) Handles cmdSeek.Click
        Call listLoad(txtSeek.Text)
    End Sub

    Private Sub sprList_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprList.CellDoubleClick
        If e.ColumnHeader = True Then Exit Sub

        Dim reason As String

        reason = RTrim(modComSpread.CellX(sprList.Sheets(0), e.Row, "소견내용").Value)
        ' A blank cell leaves herbsCarReason unchanged and keeps the form open.
        If Trim(reason) = "" Then Exit Sub

        Me.herbsCarReason = reason

        Me.Close()
    End Sub

End Class
