' Shows one patient's visit records over a date range and lets the user mark each one in the "미적용"
' checkbox column, then write that mark back to the database. On load, FirstSetting fills the
' header from Public_Main.jr and sets the range to that visit's month, and IljaLoad then reads one
' monthly table at a time into sprBs. Each grid row keeps its date and jr_auto key in a
' pipe-joined Row.Tag, which btnSave_Click splits to address its UPDATE. The right-click menu
' buttons only change checkboxes in the grid, so nothing reaches the database until Save runs.
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread
Imports FarPoint.Win

Public Class frmSangGupByungsil

    ''' <summary>
    ''' Late-bound object that must be assigned before the form loads, since FirstSetting, IljaLoad
    ''' and both button handlers read Public_Main.jr from it.
    ''' </summary>
    Public Public_Main
    Private HuhyuAll As Boolean

    ''' <summary>
    ''' With no chart, it clears the header fields and sets today's date. Otherwise it shows the
    ''' current visit and sets the range to that visit's whole month, e.g. jr.ymd "20240315" gives
    ''' 2024-03-01 as the start and, as the end, the day NalsuGaesan2 returns for year 2024, month
    ''' 03.
    ''' </summary>
    Public Sub FirstSetting()
        If Public_Main.Jr.chart = "" Then
            txtChart.Text = "" : txtSuname.Text = ""
            dtpSYmd.Value = Format(Now.Date, "yyyy-MM-dd")
            txtWeibgu.Text = "" : txtWeibgu.Tag = ""
            txtYuhyung.Text = "" : txtYuhyung.Tag = ""
        Else
            txtChart.Text = Public_Main.jr.chart
            txtSuname.Text = Public_Main.jr.suname

            dtpSYmd.Value = Format(Val(Public_Main.jr.ymd), "0000-00-00")
            txtWeibgu.Text = IIf(Public_Main.jr.weibgu = "1", "입원", "외래")
            txtWeibgu.Tag = Public_Main.jr.weibgu
            txtYuhyung.Text = CodeMyungSeek("유형", Public_Main.jr.yuhyung, False, "", False)
            txtYuhyung.Tag = Public_Main.jr.yuhyung

            dtpSYmd.Value = Format(Val(Microsoft.VisualBasic.Left(Public_Main.jr.ymd, 6) & "01"), "0000-00-00")
            dtpEYmd.Value = Format(Val(Microsoft.VisualBasic.Left(Public_Main.jr.ymd, 6) & NalsuGaesan2(Microsoft.VisualBasic.Left(Public_Main.jr.ymd, 4), Mid(Public_Main.jr.ymd, 5, 2))), "0000-00-00")
        End If
    End Sub
    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Appending "" turns Nothing into an empty string before MySqlHelper escapes it. Every caller
    ''' puts the result inside single quotes.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(CStr(value & ""))
    End Function

    ''' <summary>
    ''' Saves every filled row, not only changed ones, and each row is one UPDATE. The value written
    ''' is the checkbox's current state, not the first Tag field captured at load time.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        If Public_Main.jr.Chart = "" Then Call Msg("차트번호를 확인하세요!", MessageBoxButtons.OK, 1, "") : Exit Sub
        Me.Enabled = False
        With sprBs.Sheets(0)
            Dim Str As String, TableName As String
            Dim vArr() As String
            For i As Integer = 0 To .GetLastNonEmptyRow(Spread.NonEmptyItemFlag.Data)
                ' The Tag is "flag|yyyy-MM-dd|room|room name|visit type|time|jr_auto|", so index 1
                ' is the date and index 6 is the record key.
                vArr = Split(CStr(.Rows(i).Tag), "|")
                ' The monthly table name is "cjr" or "jr" plus yyyyMM taken from the row's own
                ' date, matching the rule IljaLoad used to read it.
                If Public_Main.PGNAME = "처방등록" AndAlso UCase(wsRec.Setup4) = "Y" Then TableName = "cjr" & Microsoft.VisualBasic.Left(Replace(vArr(1), "-", ""), 6) Else TableName = "jr" & Microsoft.VisualBasic.Left(Replace(vArr(1), "-", ""), 6)
                Str = " UPDATE " & TableName & " SET "
                Str &= vbLf & " jr_toyak = '" & IIf(.Cells(i, .Columns("미적용").Index).Value = True, 1, 0) & "' "
                Str &= vbLf & " WHERE jr_auto = " & Val(vArr(6)) & " "
                Str &= vbLf & " AND jr_ymd = '" & SqlText(Replace(vArr(1), "-", "")) & "' "
                ' The target database is MisDir or JinryoDir plus the saup code, chosen by
                ' kSetup11. This is the same choice the read in IljaLoad makes.
                My_EXECUTE(DbConnection, Str, (If(PatientSetupRecords(Public_Main.jr.saup).kSetup11 = "Y", WSREC.MisDir, WSREC.JinryoDir)) & Public_Main.jr.saup)
            Next
        End With
        Me.Enabled = True
        Msg("저장되었습니다.", MessageBoxButtons.OK, 1, "")
    End Sub

    Private Sub btnstart_Click(sender As System.Object, e As System.EventArgs) Handles btnStart.Click

        If Public_Main.jr.Chart = "" Then Call Msg("차트번호를 확인하세요!", MessageBoxButtons.OK, 1, "") : Exit Sub
        Dim Symd As String = Format(dtpSYmd.Value, "yyyyMMdd")
        Dim Eymd As String = Format(dtpEYmd.Value, "yyyyMMdd")
        ' A string comparison is valid here because both dates are fixed-width yyyyMMdd.
        If Trim(Symd) > Trim(Eymd) Then Call Msg("시작일자가 종료일자보다 더 큽니다.!!", MessageBoxButtons.OK, 1, "") : dtpEYmd.Focus() : Exit Sub
        IljaLoad(Symd, Eymd)

    End Sub

    ''' <summary>
    ''' Clears the grid, then walks month by month from Symd to Eymd. Months whose table does not
    ''' exist are skipped. The row counter il carries on across months, so rows append in date
    ''' order.
    ''' </summary>
    Sub IljaLoad(ByVal Symd As String, ByVal Eymd As String)

        Me.Enabled = False
        With sprBs.Sheets(0)
            If .RowCount > 0 Then .ClearRange(0, 0, .RowCount, .ColumnCount, True)
            .RowCount = 0
        End With
        Dim Str As String
        Dim di As DataTable
        Dim il As Integer = 0
        Dim ymd As String = Symd
        Dim Syear As Integer
        Dim Smonth As Integer
        Dim TableName As String
        Dim StartDay As String
        Dim EndDay As String
        Dim JinchalName As String
        Dim j_data, S_toyak, s_ymd, s_chojae, s_time As String, s_auto As Double
        ' yyyyMM strings compare correctly as text because they have a fixed width. The loop
        ' therefore covers every month from Symd's through Eymd's.
        Do While Microsoft.VisualBasic.Left(ymd, 6) <= Microsoft.VisualBasic.Left(Eymd, 6)
            Syear = Microsoft.VisualBasic.Left(ymd, 4) : Smonth = Mid(ymd, 5, 2)
            If (Public_Main.PGNAME = "처방등록" And UCase(WSREC.Setup4) = "Y") Then TableName = "cjr" & Microsoft.VisualBasic.Left(ymd, 6) Else TableName = "jr" & Microsoft.VisualBasic.Left(ymd, 6)
            If TableManagement.Instance.Exists((If(PatientSetupRecords(Public_Main.jr.saup).kSetup11 = "Y", WSREC.MisDir, WSREC.JinryoDir)) & Public_Main.jr.saup, TableName) = True Then
                ' Picks the day bounds within the month. For example, with 20240115 to 20240310,
                ' January reads 15 to its end day, February reads 01 to its end day, and March
                ' reads 01 to 10. The bounds are two-digit strings because jr_dd is compared as
                ' text.
                If Microsoft.VisualBasic.Left(ymd, 6) = Microsoft.VisualBasic.Left(Symd, 6) Then
                    StartDay = Mid(Symd, 7, 2)
                    If Microsoft.VisualBasic.Left(ymd, 6) = Microsoft.VisualBasic.Left(Eymd, 6) Then
                        EndDay = Mid(Eymd, 7, 2)
                    Else
                        EndDay = NalsuGaesan2(Microsoft.VisualBasic.Left(ymd, 4), Mid(ymd, 5, 2))
                    End If
                Else
                    If Microsoft.VisualBasic.Left(ymd, 6) = Microsoft.VisualBasic.Left(Eymd, 6) Then
                        StartDay = "01"
                        EndDay = Mid(Eymd, 7, 2)
                    Else
                        StartDay = "01"
                        EndDay = NalsuGaesan2(Microsoft.VisualBasic.Left(ymd, 4), Mid(ymd, 5, 2))
                    End If
                End If

                Str = " SELECT jr_auto, jr_toyak, jr_jinchal, jr_ymd, jr_chojae, jr_time FROM " & TableName & " "
                Str &= vbLf & " WHERE jr_saup = '" & SqlText(Public_Main.jr.Saup) & "' "
                Str &= vbLf & " AND jr_weibgu = '" & SqlText(Public_Main.jr.Weibgu) & "' "
                Str &= vbLf & " AND jr_chart = '" & SqlText(Public_Main.jr.Chart) & "' "
                Str &= vbLf & " AND jr_yuhyung = '" & SqlText(Public_Main.jr.Yuhyung) & "' "
                Str &= vbLf & " AND jr_dd >= '" & SqlText(StartDay) & "' "
                Str &= vbLf & " AND jr_dd <= '" & SqlText(EndDay) & "' "
                ' Rows with jr_dc = '1' are left out. The rows come back sorted by day, then by
                ' room.
                Str &= vbLf & " AND jr_dc <> '1' "
                Str &= vbLf & " ORDER BY jr_dd ASC, jr_jinchal ASC "
                di = My_SELECT(DbConnection, Str, (If(PatientSetupRecords(Public_Main.jr.saup).kSetup11 = "Y", WSREC.MisDir, WSREC.JinryoDir)) & Public_Main.jr.saup)
                ' When a month has no rows, the jump still reaches the month increment below, so
                ' the loop keeps moving.
                If di.Rows.Count = 0 Then di = Nothing : GoTo next_loop
                With sprBs.Sheets(0)
                    For Each dr As DataRow In di.Rows
                        s_auto = dr("jr_auto")
                        s_ymd = Trim(dr("jr_ymd") & "")
                        S_toyak = dr("jr_toyak")
                        j_data = Trim(dr("jr_jinchal") & "")
                        JinchalName = jinchalMyungSeek(j_data, s_ymd, "")
                        s_chojae = Trim(dr("jr_chojae") & "")
                        s_time = Trim(dr("jr_time") & "")

                        ' The sheet grows by one row per record before that row's cells are
                        ' written.
                        .RowCount = il + 1
                        ' A new checkbox cell type per row shows a green picture when checked and
                        ' no picture when unchecked. A jr_toyak of "1" loads as checked.
                        Dim vcb As New FarPoint.Win.Spread.CellType.CheckBoxCellType()
                        vcb.Picture.True = My.Resources.Green_checked
                        vcb.Picture.False = Nothing
                        .Cells(il, .Columns("미적용").Index).CellType = vcb
                        .Cells(il, .Columns("미적용").Index).Value = IIf(Trim(S_toyak) = "1", True, False)
                        ' The Tag is built field by field in display order, and btnSave_Click
                        ' relies on this order to find indices 1 and 6.
                        .Rows(il).Tag = .Cells(il, .Columns("미적용").Index).Value & "|"

                        .Cells(il, .Columns("진료일자").Index).Value = Format(Val(s_ymd), "0000-00-00")
                        .Rows(il).Tag &= .Cells(il, .Columns("진료일자").Index).Value.ToString & "|"
                        .Cells(il, .Columns("진료실").Index).Value = j_data
                        .Rows(il).Tag &= .Cells(il, .Columns("진료실").Index).Value.ToString & "|"
                        .Cells(il, .Columns("진료실명칭").Index).Value = JinchalName
                        .Rows(il).Tag &= .Cells(il, .Columns("진료실명칭").Index).Value.ToString & "|"
                        .Cells(il, .Columns("초재진").Index).Value = chojaeNameSeek(Public_Main.jr.weibgu, s_chojae, s_ymd)
                        .Rows(il).Tag &= .Cells(il, .Columns("초재진").Index).Value.ToString & "|"
                        .Cells(il, .Columns("진료시간").Index).Value = Format(Val(s_time), "00:00")
                        .Rows(il).Tag &= .Cells(il, .Columns("진료시간").Index).Value.ToString & "|"
                        .Cells(il, .Columns("jrauto").Index).Value = s_auto
                        .Rows(il).Tag &= .Cells(il, .Columns("jrauto").Index).Value.ToString & "|"

                        il += 1

                    Next
                End With
                di = Nothing
            End If
next_loop:
            ' Rolls December over to January of the next year. ymd is then reset to the first day
            ' of the next month.
            Smonth += 1 : If Smonth > 12 Then Syear += 1 : Smonth = 1
            ymd = Format(Syear, "0000") & Format(Smonth, "00") & "01"
        Loop
        Me.Enabled = True
    End Sub

    ''' <summary>
    ''' Disposes the form when it closes, so each showing needs a new instance.
    ''' </summary>
    Private Sub frmSanhu_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub frmSanhu_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        SpreadSetCursor(Me)
        FirstSetting()

        ' Uses the range FirstSetting just set, so the grid fills as soon as the form opens.
        Dim Symd As String = Format(dtpSYmd.Value, "yyyyMMdd")
        Dim Eymd As String = Format(dtpEYmd.Value, "yyyyMMdd")
        IljaLoad(Symd, Eymd)

    End Sub

    Private Sub sprBs_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprBs.CellClick
        If (e.ColumnHeader = True) Or (e.ColumnHeader = True) Then Exit Sub
        ' An empty grid gets no context menu. When there are rows, a right-click enables both menu
        ' buttons before the menu is attached.
        If sprBs.Sheets(0).GetLastNonEmptyRow(Spread.NonEmptyItemFlag.Data) < 0 Then Exit Sub

        If (e.Button = Windows.Forms.MouseButtons.Right) Then
            btnSangY.Enabled = True
            btnSangN.Enabled = True
        End If
        MenuBar.SetContextMenuEx(sprBs, mnuBS)

    End Sub

    ''' <summary>
    ''' Both menu buttons share this handler. A sender whose Tag equals 0 checks the selected rows,
    ''' and any other Tag unchecks them.
    ''' </summary>
    Private Sub btnSangY_Click(sender As System.Object, e As System.EventArgs) Handles btnSangY.Click, btnSangN.Click
        If sender.tag = 0 Then BlockSelected(True) Else BlockSelected(False)
    End Sub

    ''' <summary>
    ''' Acts only while a block selection exists. A row changes only when its "진료일자" cell is inside
    ''' the selection, so a selection that misses that column changes nothing.
    ''' </summary>
    Private Sub BlockSelected(Selecting As Boolean)
        With sprBs.Sheets(0)
            For i As Integer = 0 To .GetLastNonEmptyRow(Spread.NonEmptyItemFlag.Data)
                If .IsBlockSelected = True And .SelectionCount > 0 Then
                    If .IsSelected(i, .Columns("진료일자").Index) = True Then
                        .Cells(i, .Columns("미적용").Index).Value = Selecting
                    End If
                End If
            Next
        End With
    End Sub

End Class
